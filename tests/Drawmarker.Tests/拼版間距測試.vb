Imports Drawmarker.My

Public Class 拼版間距測試
    ''' <summary>
    ''' With 左右間距 20 and 上下間距 2 mm, 開始 of each form that lays out in rows sizes the sheet
    ''' by the gaps its layout steps by: every box group lies on the page, normal and turned. Each
    ''' case sets one field, which turns the sheet at its second value.
    ''' </summary>
    <Fact>
    Public Sub 間距不同時盒子都在頁內()
        Drawmarker.DrawStar1.SoftFunction = 1
        Dim 例 As (表 As Func(Of Form), 欄 As String, 值 As String, 頁 As Double())() = {
            (Function() MyProject.Forms.B005上掀式黏貼盒frm, "TextBox1", "100", {44.0, 38.2}),
            (Function() MyProject.Forms.B005上掀式黏貼盒frm, "TextBox1", "300", {77.2, 45.0}),
            (Function() MyProject.Forms.B009袖套frm, "TextBox1", "100", {42.0, 22.2}),
            (Function() MyProject.Forms.B009袖套frm, "TextBox1", "400", {81.2, 43.0}),
            (Function() MyProject.Forms.開窗蓋盒frm, "txtModel_H", "2", {57.4, 35.7}),
            (Function() MyProject.Forms.開窗蓋盒frm, "txtModel_H", "4", {64.1, 58.4})}
        For Each 一 In 例
            介面.用表(一.表, Sub(表)
                             Dim 欄 = Function(Name As String) 表.Controls.Find(Name, True)(0)
                             欄("txtGap_W").Text = "20" : 欄("txtGap_H").Text = "2" : 欄(一.欄).Text = 一.值
                             CType(欄("Button1"), Button).PerformClick()
                             Assert.Equal(一.頁, 頁面())
                             Assert.Empty(出頁盒())
                         End Sub)
        Next
    End Sub
End Class
