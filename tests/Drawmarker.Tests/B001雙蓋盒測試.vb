Imports Drawmarker.My

Public Class B001雙蓋盒測試
    <Fact>
    Public Sub 開始畫出並拼版()
        介面.Run(Sub()
                   Dim 表 = MyProject.Forms.B001雙蓋盒frm
                   表.Show()
                   表.ComboBox1.Text = "公分"
                   表.Button1.PerformClick()
                   Dim 層 = Drawmarker.mod_Module1.Draw.ActivePage.Layers("尺寸台紙")
                   Console.WriteLine(層.Shapes.Count)
                   For Each s As CorelDRAW.Shape In 層.Shapes
                       Console.WriteLine(s.Name & " " & String.Join(",", s.Bounds()))
                   Next
                   表.Close()
               End Sub)
    End Sub
End Class
