Imports Drawmarker.My

''' <summary>
''' Tests of the sleeve form. Each Fact opens a fresh form through the shared helper, with the unit
''' set to 公分. It then checks either the paper labels or what Button1 drew on layer 尺寸台紙.
''' </summary>
Public Class B009袖套測試
    ''' <summary>
    ''' Opens the form with its defaults (sleeve 100 x 60 x 30 mm, 2 x 2, glued left), behind its
    ''' trial check: the test sets SoftFunction itself, as nothing in the program does.
    ''' </summary>
    Private Sub 用表(ByVal Body As Action(Of Drawmarker.B009袖套frm))
        Drawmarker.DrawStar1.SoftFunction = 1
        介面.用表(Function() MyProject.Forms.B009袖套frm, Body)
    End Sub

    <Fact>
    Public Sub 計算依單位填出紙張大小與張數()
        用表(Sub(表)
                ' These are the defaults in 公分: 250 sheets and 0 in labLin at the form's own
                ' quantity.
                Assert.Equal({"40.3", "22.3"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                Assert.Equal({"250", "0"}, {表.labPaper.Text, 表.labLin.Text})
                表.ComboBox1.Text = "吋" : 表.txtAppraiseNumber.Text = "2001"
                ' The 吋 sizes are the 公分 ones divided by 2.54, for example 40.3 / 2.54 = 15.866
                ' and 22.3 / 2.54 = 8.78.
                Assert.Equal({"15.866", "8.78"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                Assert.Equal({"1", "1"}, {表.labPaper.Text, 表.labLin.Text})
                表.ComboBox1.Text = "寸" : 表.PastRight_Check.Checked = True
                ' Gluing right leaves the sheet size as it was. Both 寸 values are the 公分 sizes
                ' divided by about 3.03, for example 40.3 / 13.299.
                Assert.Equal({"13.299", "7.359"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                ' Only PictureBox1 shows once the glue flap is on the right.
                Assert.Equal({True, False}, {表.PictureBox1.Visible, 表.PictureBox2.Visible})
            End Sub)
    End Sub

    <Fact>
    Public Sub 開始畫出袖套並拼版()
        用表(Sub(表)
                表.Button1.PerformClick()
                Dim 頁 = Drawmarker.mod_Module1.Draw.ActivePage
                Assert.Equal({40.3, 22.3}, 頁面())
                ' The first layer is skipped; the four after it must come in this order.
                Assert.Equal({"製稿圖層", "尺寸台紙", "裁切線", "尺寸標示"}, 頁.Layers.List.Skip(1).Select(Function(l) l.Name))
                Assert.Contains(頁.Shapes.List, Function(s) s.Text.Story = "100 X 60 X 30mm")
                ' Sleeves 19.5 x 10, columns 19.5 + 0.3 apart and rows 10 + 0.3 apart.
                Dim 位置 = 盒位置()
                ' 盒位置 sorts the strings, so both boxes of the first column come first. The second
                ' column starts at 0.5 + 19.5 + 0.3 = 20.3.
                Assert.Equal({"0.5,0.5,19.5,10", "0.5,10.8,19.5,10", "20.3,0.5,19.5,10", "20.3,10.8,19.5,10"}, 位置)
                Dim 摺 = 路徑(台紙.Shapes("Dstr_BoxGroup"), "Dstr_Boxk_Line")
                ' The sleeve's creases cross its full 10 cm length. The spacing is the 1.5 flap
                ' from 0.5 to 2, then panels of 6, 3 and 6, ending with 3 from 17 to 20, which
                ' makes 19.5 in all.
                For Each x In {2, 8, 11, 17}
                    ' The message names the x of a missing crease.
                    Assert.True(有線(摺, x, 10.5, x, 0.5), $"fold at {x}")
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub 糊邊在右或左()
        ' Each side gets its own form, because 用表 closes the form when Body ends.
        For Each 右 In {True, False}
            用表(Sub(表)
                    表.PastRight_Check.Checked = 右
                    表.Button1.PerformClick()
                    Dim 原 = 台紙.Shapes("Dstr_BoxGroup")
                    Dim 外 = 路徑(原, "Dstr_BoxTM_Line"), 摺 = 路徑(原, "Dstr_Boxk_Line")
                    ' Glued right, the box starts at 1.5 and the flap folds at Ax(5) = 19.5 out to
                    ' 21; glued left it folds at Ax(1) = 2 out to 0.5, and the other side is cut.
                    Dim 摺處 = If(右, 19.5, 2.0), 邊 = If(右, 21.0, 0.5), 切 = If(右, 1.5, 20.0)
                    Assert.True(有線(摺, 摺處, 10.5, 摺處, 0.5))
                    Assert.Contains(外, Function(p) 近(p.StartPoint, 摺處, 10.5) AndAlso 近(p.Nodes(1), 邊, 10) AndAlso 近(p.EndPoint, 摺處, 0.5))
                    ' The cut edge may be stored in either direction, so both are accepted.
                    Assert.True(有線(外, 切, 10.5, 切, 0.5) Or 有線(外, 切, 0.5, 切, 10.5))
                    ' The side without the flap is only cut, never creased.
                    Assert.False(有線(摺, 切, 10.5, 切, 0.5))
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub 紙張轉向時轉向拼版()
        用表(Sub(表)
                表.txtModel_W.Text = "1" : 表.txtModel_H.Text = "3"
                表.Button1.PerformClick()
                ' With 1 x 3 turned sleeves the width is 0.5 + 3 × 10 + 2 × 0.3 + 0.5 = 31.6.
                Assert.Equal({31.6, 21.5}, 頁面())
                Dim 盒 = 盒群組()
                ' This layout makes no group named Dstr_BoxGroupB.
                Assert.DoesNotContain(盒, Function(g) g.Name = "Dstr_BoxGroupB")
                Dim 位置 = 盒位置()
                ' All three turned sleeves, 10 x 19.5, sit in one row, 10 + 0.3 apart.
                Assert.Equal({"0.5,0.5,10,19.5", "10.8,0.5,10,19.5", "21.1,0.5,10,19.5"}, 位置)
            End Sub)
    End Sub

    <Fact>
    Public Sub 張數進位且空欄不中斷計算()
        用表(Sub(表)
                ' 2501 / 25 = 100.04 sheets, which takes 101.
                表.txtModel_W.Text = "5" : 表.txtModel_H.Text = "5" : 表.txtAppraiseNumber.Text = "2501"
                ' At 5 x 5 a sheet holds 25 sleeves.
                Assert.Equal({"101", "0"}, {表.labPaper.Text, 表.labLin.Text})
                表.txtAppraiseNumber.Text = ""
                ' An empty quantity yields zeros instead of an error.
                Assert.Equal({"0", "0"}, {表.labPaper.Text, 表.labLin.Text})
            End Sub)
    End Sub
End Class
