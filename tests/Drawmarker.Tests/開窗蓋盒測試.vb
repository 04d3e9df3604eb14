Imports Drawmarker.My

Public Class 開窗蓋盒測試
    ''' <summary>Opens the form with its defaults (box 100 x 60 x 30 mm, window 50 x 30 mm, corner 10, 2 x 2), then Body.</summary>
    Private Sub 用表(ByVal Body As Action(Of Drawmarker.開窗蓋盒frm))
        介面.用表(Function() MyProject.Forms.開窗蓋盒frm, Body)
    End Sub

    <Fact>
    Public Sub 計算依單位填出紙張大小與張數()
        用表(Sub(表)
                Assert.Equal({"55.7", "35.8"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                Assert.Equal({"250", "0"}, {表.labPaper.Text, 表.labLin.Text})
                表.ComboBox1.Text = "吋"
                Assert.Equal({"21.929", "14.094"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                表.ComboBox1.Text = "寸" : 表.txtAppraiseNumber.Text = "2001"
                Assert.Equal({"18.381", "11.814"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                Assert.Equal({"1", "1"}, {表.labPaper.Text, 表.labLin.Text})
                ' 2501 / 25 = 100.04 sheets, which takes 101; an emptied quantity needs none.
                表.txtModel_W.Text = "5" : 表.txtModel_H.Text = "5" : 表.txtAppraiseNumber.Text = "2501"
                Assert.Equal({"101", "0"}, {表.labPaper.Text, 表.labLin.Text})
                表.txtAppraiseNumber.Text = ""
                Assert.Equal({"0", "0"}, {表.labPaper.Text, 表.labLin.Text})
                Assert.Empty(介面.訊息)
            End Sub)
    End Sub

    <Fact>
    Public Sub 開窗尺寸檢查()
        Const 太大 = "開窗尺寸必須比盒子的長度與寬度各小至少 20 mm。", 為零 = "開窗尺寸不能為零。"
        用表(Sub(表)
                ' A 90 mm window leaves less than 20 mm of the 100 mm box: the message, and the
                ' labels keep what they had while it stays.
                表.TextBoxSL.Text = "90"
                表.txtAppraiseNumber.Text = "2001"
                Assert.Equal({太大, 太大}, 介面.訊息)
                Assert.Equal("250", 表.labPaper.Text)
                介面.訊息.Clear()
                表.TextBoxSL.Text = "50"
                Assert.Equal("1", 表.labPaper.Text)
                表.TextBoxSW.Text = "41"
                Assert.Equal({太大}, 介面.訊息)
                介面.訊息.Clear()
                ' A window of size zero gives its message, and the sheet is still worked out.
                表.TextBoxSW.Text = "0" : 表.txtAppraiseNumber.Text = "1000"
                Assert.Equal({為零, 為零}, 介面.訊息)
                Assert.Equal("250", 表.labPaper.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub 開始畫出盒子開窗並拼版()
        用表(Sub(表)
                表.Button1.PerformClick()
                Assert.Equal({55.7, 35.8}, 頁面())
                Assert.Same(台紙, Drawmarker.mainModule.LR1)
                Assert.False(台紙.Editable)
                Assert.Contains(台紙.Shapes.List, Function(s) s.Text.Story = "100 X 60 X 30mm  紙大: 55.7 X 35.8公分")
                ' Boxes 27.2 x 18.8, columns 27.2 + 0.3 apart, rows 19 + 0.3 - 4.5 apart.
                Assert.Equal({"0.5,0.6,27.2,18.8", "0.5,15.4,27.2,18.8", "28,0.6,27.2,18.8", "28,15.4,27.2,18.8"}, 盒位置())
                ' The 30 x 50 mm window is centred on the panel from x 20.4 to 26.2, y 5 to 15.
                Dim 窗 = 台紙.Shapes("Dstr_BoxGroup").Children.Single(Function(c) c.Type = CorelDRAW.cdrShapeType.cdrRectangleShape)
                Assert.Equal("21.8,7.5,24.8,12.5", String.Join(",", 窗.Bounds().Select(Function(v) v.ToString("0.##"))))
                Assert.Equal({10, 10, 10, 10}, 窗.CornerRadius)
                Assert.True(窗.Fill.NoFill)
            End Sub)
    End Sub

    <Fact>
    Public Sub 舌扣與插孔對齊()
        For Each 槽 In {1, 3}
            用表(Sub(表)
                    If 槽 = 3 Then 表.RadioButton3.Checked = True
                    表.Button1.PerformClick()
                    Dim 外 = 路徑(台紙.Shapes("Dstr_BoxGroup"), "Dstr_BoxTM_Line")
                    Dim B = If(槽 = 3, 0.2, 0.1)
                    ' The square tongue stands left of the edge; the slot is one line down the
                    ' panel that takes it, B_Size beyond the tongue at each end.
                    Dim 舌 = 外.Single(Function(p) p.Nodes.Count = 4 AndAlso p.Nodes(1).X < p.StartPoint.X AndAlso Math.Abs(p.EndPoint.X - p.StartPoint.X) < 0.001)
                    Dim 孔 = 外.Single(Function(p) p.Nodes.Count = 2 AndAlso Math.Abs(p.StartPoint.X - p.EndPoint.X) < 0.001 AndAlso p.StartPoint.Y > p.EndPoint.Y)
                    Assert.Equal(舌.EndPoint.Y + B, 孔.StartPoint.Y, 3)
                    Assert.Equal(舌.StartPoint.Y - B, 孔.EndPoint.Y, 3)
                    Assert.Equal(3, 舌.EndPoint.Y - 舌.StartPoint.Y, 3)
                End Sub)
        Next
    End Sub
End Class
