Imports Drawmarker.My

Public Class B005上掀式黏貼盒測試
    ''' <summary>Opens the form with its defaults (base 100 x 60, lid panel 30, lid flap 20, tongue 10 x 20 mm, 2 x 2), then Body.</summary>
    Private Sub 用表(ByVal Body As Action(Of Drawmarker.B005上掀式黏貼盒frm))
        介面.用表(Function() MyProject.Forms.B005上掀式黏貼盒frm, Body)
    End Sub

    <Fact>
    Public Sub 計算依單位填出紙張大小與張數()
        用表(Sub(表)
                表.txtAppraiseNumber.Text = "1001"
                Assert.Equal({"42.3", "38.3"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                Assert.Equal({"251", "0"}, {表.labPaper.Text, 表.labLin.Text})
                表.ComboBox1.Text = "吋" : 表.txtAppraiseNumber.Text = "2001"
                Assert.Equal({"16.654", "15.079"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                Assert.Equal({"1", "1"}, {表.labPaper.Text, 表.labLin.Text})
                表.ComboBox1.Text = "寸" : 表.CheckBox18.Checked = False
                Assert.False(表.TextBox5.Enabled)
                Assert.Equal({"13.959", "12.639"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub 開始畫出盒子並拼版()
        用表(Sub(表)
                表.Button1.PerformClick()
                Assert.Equal({42.3, 38.3}, 頁面())
                Assert.Contains(台紙.Shapes.List, Function(s) s.Type = CorelDRAW.cdrShapeType.cdrTextShape)
                ' Boxes 20 x 20; the second row is turned and sits 1 further left, 20 + 0.3 - 4 up.
                Dim 位置 = 盒位置()
                Assert.Equal({"0.5,16.8,20,20", "1.5,0.5,20,20", "20.8,16.8,20,20", "21.8,0.5,20,20"}, 位置)
                Dim 原 = 台紙.Shapes("Dstr_BoxGroup")
                Assert.Equal({"Dstr_Boxk_Line", "Dstr_BoxTM_Line"}, 原.Children.Select(Function(c) c.Name))
                ' Four corner arcs and the four tongue tips are the only curved segments.
                Assert.Equal(8, 路徑(原, "Dstr_BoxTM_Line").Sum(Function(p) p.Nodes.Where(Function(n) n.Controls IsNot Nothing).Count()))
            End Sub)
    End Sub

    <Fact>
    Public Sub 舌扣向外並有兩道摺線()
        用表(Sub(表)
                表.Button1.PerformClick()
                Dim 原 = 台紙.Shapes("Dstr_BoxGroup")
                Dim 外 = 路徑(原, "Dstr_BoxTM_Line"), 摺 = 路徑(原, "Dstr_Boxk_Line")
                ' The left panel spans y 5.5 to 15.5; its top tongue stands up to 16.5, its bottom
                ' one down to 4.5, each with the fold across its base as two creases.
                For Each 邊 In {(15.5, 16.5), (5.5, 4.5)}
                    Assert.Contains(外, Function(p) 近(p.StartPoint, 5.5, 邊.Item1) AndAlso 近(p.EndPoint, 7.5, 邊.Item1) AndAlso p.Nodes.Any(Function(n) 近(n, 6.5, 邊.Item2)))
                    Assert.True(有線(摺, 5.5, 邊.Item1, 6.5, 邊.Item1) And 有線(摺, 6.5, 邊.Item1, 7.5, 邊.Item1))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub 插槽在摺線中間兩側有摺線()
        用表(Sub(表)
                表.Button1.PerformClick()
                Dim 原 = 台紙.Shapes("Dstr_BoxGroup")
                Dim 外 = 路徑(原, "Dstr_BoxTM_Line"), 摺 = 路徑(原, "Dstr_Boxk_Line")
                ' The lids hinge from x 12.5 to 18.5 at y 18.5 and 2.5; the 20 mm slot sits in the
                ' middle, cut 0.2 into the lid flap.
                For Each 邊 In {(18.5, 18.7), (2.5, 2.3)}
                    Assert.Contains(外, Function(p) 近(p.StartPoint, 14.5, 邊.Item1) AndAlso 近(p.Nodes(1), 14.5, 邊.Item2) AndAlso 近(p.Nodes(2), 16.5, 邊.Item2) AndAlso 近(p.EndPoint, 16.5, 邊.Item1))
                    Assert.True(有線(摺, 12.5, 邊.Item1, 14.5, 邊.Item1) And 有線(摺, 16.5, 邊.Item1, 18.5, 邊.Item1))
                Next
            End Sub)
    End Sub

    ''' <summary>Opens the form with 下襯紙長 Length mm, the rest as it opens, runs 開始, then Body.</summary>
    Private Sub 開始(ByVal Length As String, ByVal Body As Action)
        用表(Sub(表)
                表.TextBox1.Text = Length
                表.Button1.PerformClick()
                Body()
            End Sub)
    End Sub

    <Fact>
    Public Sub 標題寫出本表的尺寸()
        開始("120", Sub() Assert.Contains(台紙.Shapes.List, Function(s) s.Text.Story = "120 X 60 X 30mm  紙大: 42.3 X 42.3公分"))
    End Sub

    <Fact>
    Public Sub 紙張轉向時轉向拼版()
        開始("300", Sub()
                      ' The template, turned, stays as the first box; the other three are its copies.
                      ' Rows 40 - 4 + 0.3 apart along x, boxes 20 + 0.3 apart along y, every other
                      ' row turned and 1 lower.
                      Assert.Equal({77.3, 43.3}, 頁面())
                      Assert.Equal({"0.5,1.5,40,20", "0.5,21.8,40,20", "36.8,0.5,40,20", "36.8,20.8,40,20"}, 盒位置())
                  End Sub)
    End Sub

    <Fact>
    Public Sub 張數進位且空欄不中斷計算()
        用表(Sub(表)
                ' 2501 / 25 = 100.04 sheets, which takes 101.
                表.txtModel_W.Text = "5" : 表.txtModel_H.Text = "5" : 表.txtAppraiseNumber.Text = "2501"
                Assert.Equal({"101", "0"}, {表.labPaper.Text, 表.labLin.Text})
                表.txtAppraiseNumber.Text = ""
                Assert.Equal({"0", "0"}, {表.labPaper.Text, 表.labLin.Text})
            End Sub)
    End Sub
End Class
