Imports Drawmarker.My

Public Class B001雙蓋盒測試
    ''' <summary>Opens the form with its defaults (box 100 x 60 x 30 mm, 2 x 2), lets Setup change them, then Body.</summary>
    Private Sub 用表(ByVal Setup As Action(Of Drawmarker.B001雙蓋盒frm), ByVal Body As Action(Of Drawmarker.B001雙蓋盒frm))
        介面.用表(Function() MyProject.Forms.B001雙蓋盒frm, Sub(表)
                                                       Setup(表)
                                                       Body(表)
                                                   End Sub)
    End Sub

    Private Sub 開始(ByVal Setup As Action(Of Drawmarker.B001雙蓋盒frm), ByVal Body As Action(Of Drawmarker.B001雙蓋盒frm))
        用表(Setup, Sub(表)
                      表.Button1.PerformClick()
                      Body(表)
                  End Sub)
    End Sub

    <Fact>
    Public Sub 計算依單位填出紙張大小與張數()
        用表(Sub(表) 表.txtAppraiseNumber.Text = "1234567",
            Sub(表)
                Assert.Equal({"40.3", "35.3"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                表.ComboBox1.Text = "吋"
                Assert.Equal({"15.866", "13.898"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                表.ComboBox1.Text = "寸"
                Assert.Equal({"13.299", "11.649"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
                ' 1234567 / 4 = 308641.75, rounded up to 308642 sheets: 617 lots of 500 and 142.
                Assert.Equal({"142", "617"}, {表.LabPaper.Text, 表.labLin.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub 單位在關閉時存下並在開啟時讀回()
        用表(Sub(表) 表.ComboBox1.Text = "吋", Sub(表) Return)
        介面.Run(Sub()
                   Dim 表 = MyProject.Forms.B001雙蓋盒frm
                   表.Show()
                   Assert.Equal("吋", 表.ComboBox1.Text)
                   Assert.Equal("15.866", 表.LabPaperWd.Text)
                   表.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub 開始畫出盒子並拼版()
        開始(Sub(表) 表.txtGap_H.Text = "5",
            Sub(表)
                Assert.Equal({40.3, 35.5}, 頁面())
                Assert.Contains(台紙.Shapes.List, Function(s) s.Text.Story = "100 X 60 X 30mm  紙大: 40.3 X 35.5公分")
                Dim 盒 = 盒群組()
                Assert.Equal(4, 盒.Count)
                ' Each box is 19.5 wide and 19 high; columns 19.5 + 0.3 apart, rows 19 + 0.5 - 4.5 apart.
                Dim 位置 = 盒位置()
                Assert.Equal({"0.5,0.5,19.5,19", "0.5,15.5,19.5,19", "20.3,0.5,19.5,19", "20.3,15.5,19.5,19"}, 位置)
                Dim 原 = 台紙.Shapes("Dstr_BoxGroup")
                Assert.Equal({"Dstr_Boxk_Line", "Dstr_BoxTM_Line"}, 原.Children.Select(Function(c) c.Name))
            End Sub)
    End Sub

    <Fact>
    Public Sub 外框一段接一段()
        開始(Sub(表) 表.RadioButton6.Checked = True,
            Sub(表)
                Dim 段 = 路徑(台紙.Shapes("Dstr_BoxGroup"), "Dstr_BoxTM_Line")
                For i = 1 To 段.Count - 1
                    Assert.True(近(段(i).StartPoint, 段(i - 1).EndPoint.X, 段(i - 1).EndPoint.Y), $"piece {i}")
                Next
                Assert.True(近(段(0).StartPoint, 段.Last.EndPoint.X, 段.Last.EndPoint.Y))
            End Sub)
    End Sub

    <Fact>
    Public Sub 舌扣開關()
        For Each 舌 In {False, True}
            開始(Sub(表) 表.CheckBox5.Checked = 舌,
                Sub(表)
                    Assert.Equal(舌, 表.TextBox5.Enabled)
                    Dim 盒 = 台紙.Shapes("Dstr_BoxGroup")
                    Dim 外 = 路徑(盒, "Dstr_BoxTM_Line"), 摺 = 路徑(盒, "Dstr_Boxk_Line")
                    ' The edge over the second panel (x 12.5 to 18.5, y 15) carries the 20 mm tongue,
                    ' standing 10 mm up, with the fold across its base as two creases.
                    Assert.Equal(舌, 外.Any(Function(p) p.Nodes.Any(Function(n) 近(n, 15.5, 16))))
                    Assert.Equal(Not 舌, 有線(外, 12.5, 15, 18.5, 15))
                    Assert.Equal(舌, 有線(摺, 14.5, 15, 15.5, 15) And 有線(摺, 15.5, 15, 16.5, 15))
                    ' The top lid's fold (x 3.5 to 9.5, y 18) holds the tongue's slot, 0.1 deep,
                    ' with a crease each side; without tongue it is one crease.
                    Assert.Equal(舌, 有線(摺, 3.5, 18, 5.5, 18) And 有線(摺, 7.5, 18, 9.5, 18))
                    Assert.Equal(舌, 外.Any(Function(p) p.Nodes.Any(Function(n) 近(n, 5.5, 18.1))))
                    Assert.Equal(Not 舌, 有線(摺, 3.5, 18, 9.5, 18))
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub 糊邊左右()
        開始(Sub(表) Return,
            Sub(表)
                Dim 盒 = 台紙.Shapes("Dstr_BoxGroup")
                Assert.True(有線(路徑(盒, "Dstr_Boxk_Line"), 18.5, 15, 18.5, 5))
                Assert.Equal(20, 盒.Bounds()(2), 3)
            End Sub)
        開始(Sub(表) 表.PastLeft_Check.Checked = True,
            Sub(表)
                Assert.Contains("請注意，糊邊的方向將會影響自動糊機器能否順利貼糊。", 介面.訊息)
                Dim 盒 = 台紙.Shapes("Dstr_BoxGroup")
                ' The box moves right by the flap's width, and the flap runs down the left edge.
                Assert.True(有線(路徑(盒, "Dstr_Boxk_Line"), 2, 15, 2, 5))
                Assert.True(路徑(盒, "Dstr_BoxTM_Line").Any(Function(p) 近(p.StartPoint, 2, 15) AndAlso p.Nodes.Any(Function(n) 近(n, 0.5, 14.5))))
                Assert.Equal({0.5, 20}, {Math.Round(盒.Bounds()(0), 3), Math.Round(盒.Bounds()(2), 3)})
            End Sub)
    End Sub

    <Fact>
    Public Sub 蓋子同邊或不同邊()
        ' The top lid stands over the first panel (x 3.5 to 9.5); the bottom lid hangs under the
        ' second panel for 不同邊 and under the first for 同邊, its tuck reaching y 0.5.
        For Each 同邊 In {False, True}
            開始(Sub(表) 表.RadioButton6.Checked = 同邊,
                Sub(表)
                    Dim 外 = 路徑(台紙.Shapes("Dstr_BoxGroup"), "Dstr_BoxTM_Line")
                    Assert.True(外.Any(Function(p) 近(p.Nodes(2), 4.25, 19.5) AndAlso 近(p.Nodes(3), 8.75, 19.5)))
                    Dim 底 = If(同邊, {8.75, 4.25}, {17.75, 13.25})
                    Assert.True(外.Any(Function(p) p.Nodes.Count = 6 AndAlso 近(p.Nodes(2), 底(0), 0.5) AndAlso 近(p.Nodes(3), 底(1), 0.5)))
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub 紙張轉向時轉向拼版()
        開始(Sub(表)
                表.TextBox1.Text = "200" : 表.txtModel_W.Text = "1"
            End Sub,
            Sub(表)
                ' Rows 29 high overlap by 4.5: 29 * 2 + 0.3 - 4.5 = 53.8 becomes the width.
                Assert.Equal({54.8, 21}, 頁面())
                Dim 盒 = 盒群組().Select(Function(g) g.Bounds()).OrderBy(Function(b) b(0)).ToList()
                Assert.Equal(2, 盒.Count)
                For Each b In 盒
                    Assert.Equal({29, 19.5}, {Math.Round(b(2) - b(0), 3), Math.Round(b(3) - b(1), 3)})
                Next
                Assert.Equal(24.8, 盒(1)(0) - 盒(0)(0), 3)
            End Sub)
    End Sub

    <Fact>
    Public Sub 插模換邊的偶數列用換邊盒()
        開始(Sub(表) 表.CheckBox8.Checked = True,
            Sub(表)
                Dim 盒 = 盒群組()
                Assert.Equal(4, 盒.Count)
                Assert.DoesNotContain(盒, Function(g) g.Name = "Dstr_BoxGroup2")
                ' The second row holds the swapped box, its top lid over the second panel.
                Dim 換邊 = 盒.Where(Function(g) g.Children(1).Name = "Dstr_Box2TM_Line").ToList()
                Assert.Equal(2, 換邊.Count)
                Assert.All(換邊, Sub(g) Assert.True(g.Bounds()(1) > 10))
                Dim 外 = 路徑(換邊(0), "Dstr_Box2TM_Line")
                Dim 左 = 換邊(0).Bounds()(0)
                Assert.True(外.Any(Function(p) p.Nodes.Count = 6 AndAlso 近(p.Nodes(0), 左 + 12, p.Nodes(0).Y) AndAlso p.Nodes(2).Y > p.Nodes(0).Y))
            End Sub)
    End Sub

    <Fact>
    Public Sub 張數進位且空欄不中斷計算()
        用表(Sub(表)
                表.txtModel_W.Text = "5" : 表.txtModel_H.Text = "5"
            End Sub,
            Sub(表)
                ' 2501 / 25 = 100.04 sheets, which takes 101.
                表.txtAppraiseNumber.Text = "2501"
                Assert.Equal({"101", "0"}, {表.LabPaper.Text, 表.labLin.Text})
                表.txtAppraiseNumber.Text = ""
                Assert.Equal({"0", "0"}, {表.LabPaper.Text, 表.labLin.Text})
                ' The tongue's height box emptied while the tongue is on counts as 0.
                Dim 高 = 表.LabPaperHd.Text
                表.CheckBox5.Checked = True : 表.TextBox5.Text = ""
                Assert.Equal(高, 表.LabPaperHd.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub 計算a扣去每兩列共用的邊()
        用表(Sub(表)
                表.txtModel_W.Text = "3" : 表.txtModel_H.Text = "3"
                表.CheckBox5.Checked = True : 表.TextBox5.Text = ""
            End Sub,
            Sub(表)
                表.計算a()
                ' Rows 19 high, 3 of them with 0.3 gaps, less the shared 4.5 twice, plus the 1 grip.
                Assert.Equal({"60.1", "49.6"}, {表.LabPaperWd.Text, 表.LabPaperHd.Text})
            End Sub)
    End Sub

    <Fact>
    Public Sub 第二種耳片的最後一角接上左邊()
        ' 不同邊 ends the outline with the ear under the first panel, then the left edge, which
        ' starts 0.1 up with 0.2 mm slots.
        開始(Sub(表)
                表.RadioButton3.Checked = True : 表.EarRadioButton2.Checked = True
            End Sub,
            Sub(表)
                Dim 段 = 路徑(台紙.Shapes("Dstr_BoxGroup"), "Dstr_BoxTM_Line")
                Assert.True(近(段.Last.StartPoint, 0.5, 5.1))
                Assert.True(近(段(段.Count - 2).EndPoint, 0.5, 5.1))
            End Sub)
    End Sub
End Class
