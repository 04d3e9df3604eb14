''' <summary>The drawing helpers of mod_Module1 and DrawStar1 that no tool calls yet, called directly.</summary>
Public Class 畫線工具測試
    ''' <summary>Runs Body on the form thread with a new document and a new shared curve.</summary>
    Private Sub 新文件(ByVal Body As Action)
        介面.Run(Sub()
                   Drawmarker.OpenCorelDraw()
                   Drawmarker.Draw.CreateDocument()
                   Drawmarker.crv = Drawmarker.Draw.ActiveDocument.CreateCurve()
                   Body()
               End Sub)
    End Sub

    <Fact>
    Public Sub 耳片加在共用曲線上並用傳入的B尺寸()
        新文件(Sub()
                 ' The example of BoxEarNew's summary: LR 0, Dh 0 at (0, 0), EarSize 5, width 10, A 1, B 2.
                 Drawmarker.BoxEarNew(0, 0, 5, 10, 1, 2, 0, 0)
                 Assert.Empty(Drawmarker.Draw.ActiveLayer.Shapes.List)
                 Dim 點 = Drawmarker.crv.SubPaths(0).Nodes.Select(Function(n) $"{n.X:0.###},{n.Y:0.###}")
                 Assert.Equal("0,0 2,0 2,1 1,5 9,5 9,0 10,0", String.Join(" ", 點))
                 Drawmarker.DrawStar1.B_Size = 0.1
                 Drawmarker.BoxEarNew1(0, 0, 5, 10, 1, 2, 0, 0)
                 Assert.Equal(2, Drawmarker.crv.SubPaths(1).Nodes(1).X, 3)
             End Sub)
    End Sub

    <Fact>
    Public Sub 後向左開的耳片畫出底邊而不跳訊息()
        新文件(Sub()
                 Drawmarker.DrawStar1.SH = 2 : Drawmarker.DrawStar1.SW = 5
                 Drawmarker.RightEar(0, 0, 2, 0.2, 1.5, 0.05)
                 Assert.Empty(介面.訊息)
                 ' The bottom edge, from (0, -6.45) to (-1.75, -6.25), closes the ear.
                 Assert.Contains(Drawmarker.Draw.ActiveLayer.Shapes.List, Function(s) 有線(s.Curve.SubPaths, 0, -6.45, -1.75, -6.25))
             End Sub)
    End Sub
End Class
