Imports Drawmarker.My

''' <summary>
''' Tests of the checker T003 and of frm拼模. Each first draws B001's default box, then inspects layer
''' 尺寸台紙 after the tool's Button1 runs.
''' </summary>
Public Class 稿件檢查器與拼模測試
    ''' <summary>Draws the default double-lid box through B001, as a user would before these tools.</summary>
    Private Sub 先畫盒子()
        介面.用表(Function() MyProject.Forms.B001雙蓋盒frm, Sub(表) 表.Button1.PerformClick())
    End Sub

    <Fact>
    Public Sub 稿件檢查器把文字轉成曲線()
        先畫盒子()
        ' B001 leaves exactly one text shape, its caption. The object is kept so its Type can be
        ' read again after the checker runs.
        Dim 標題 = 台紙.Shapes.List.Single(Function(s) s.Type = CorelDRAW.cdrShapeType.cdrTextShape)
        Dim 文件 = Drawmarker.mod_Module1.Draw.ActiveDocument
        介面.用表(Function() MyProject.Forms.T003_稿件檢查器frm, Sub(表) 表.Button1.PerformClick())
        ' The checker converts in place, in the document already active.
        Assert.Same(文件, Drawmarker.mod_Module1.Draw.ActiveDocument)
        ' The same shape object now reports itself as a curve.
        Assert.Equal(CorelDRAW.cdrShapeType.cdrCurveShape, 標題.Type)
        ' All four box groups remain.
        Assert.Equal(4, 盒群組().Count)
    End Sub

    <Fact>
    Public Sub 拼模把最前面的圖形複製到右邊()
        先畫盒子()
        ' Shapes(1) is the frontmost shape. The count is taken first so that exactly one added
        ' copy can be seen.
        Dim 前 = 台紙.Shapes(1), 數 = 台紙.Shapes.Count
        介面.用表(Function() MyProject.Forms.frm拼模, Sub(表) 表.Button1.PerformClick())
        Assert.Equal(數 + 1, 台紙.Shapes.Count)
        Dim 新 = 台紙.Shapes(1)
        Assert.NotSame(前, 新)
        ' Bounds' even entries are left and right, so the copy moves 65.5341 along x only.
        Assert.Equal(前.Bounds().Select(Function(v, i) If(i Mod 2 = 0, v + 65.5341, v)), 新.Bounds())
    End Sub

    <Fact>
    Public Sub 稿件檢查器只轉換勾選的文字()
        ' The caption is artistic text, which CheckBox1 converts; made paragraph text, CheckBox2 does.
        For Each 段落 In {False, True}
            先畫盒子()
            Dim 標題 = 台紙.Shapes.List.Single(Function(s) s.Type = CorelDRAW.cdrShapeType.cdrTextShape)
            ' On the second pass the caption is made paragraph text.
            If 段落 Then 標題.Text.Type = CorelDRAW.cdrTextType.cdrParagraphText
            介面.用表(Function() MyProject.Forms.T003_稿件檢查器frm, Sub(表)
                                                               表.CheckBox1.Checked = 段落 : 表.CheckBox2.Checked = Not 段落
                                                               表.Button1.PerformClick()
                                                           End Sub)
            ' Each pass ticks only the box for the other text type, so the caption stays text.
            Assert.Equal(CorelDRAW.cdrShapeType.cdrTextShape, 標題.Type)
        Next
    End Sub

    <Fact>
    Public Sub 拼模依左右與上下模數排成格子()
        先畫盒子()
        Dim 前 = 台紙.Shapes(1).Bounds(), 數 = 台紙.Shapes.Count
        介面.用表(Function() MyProject.Forms.frm拼模, Sub(表)
                                                  表.TextBox1.Text = "3" : 表.TextBox2.Text = "2"
                                                  表.Button1.PerformClick()
                                              End Sub)
        ' The grid has 3 × 2 = 6 places; the original fills one and 5 copies are added.
        Assert.Equal(數 + 5, 台紙.Shapes.Count)
        ' The copies fill the 3 x 2 grid, 65.5341 apart, but for the shape's own place.
        Dim 步 = 台紙.Shapes.List.Take(5).Select(Function(s) $"{(s.Bounds()(0) - 前(0)) / 65.5341:0.###},{(s.Bounds()(1) - 前(1)) / 65.5341:0.###}")
        ' The copies are the five frontmost shapes. Their sorted grid steps skip "0,0", the
        ' original's own place.
        Assert.Equal({"0,1", "1,0", "1,1", "2,0", "2,1"}, 步.OrderBy(Function(t) t))
    End Sub
End Class
