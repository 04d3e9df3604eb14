Imports Drawmarker.My

''' <summary>
''' Checks that each start-window button opens its tool and hides the start window until that tool
''' is closed.
''' </summary>
Public Class 開始視窗測試
    <Fact>
    Public Sub 按鈕開啟各工具視窗()
        介面.Run(Sub()
                   Dim 開始 = MyProject.Forms.StarUp_frm
                   開始.Show()
                   Dim 按鈕 As New Dictionary(Of Button, Func(Of Form)) From {
                       {開始.B001Button, Function() MyProject.Forms.B001雙蓋盒frm},
                       {開始.B005Button, Function() MyProject.Forms.B005上掀式黏貼盒frm},
                       {開始.開窗蓋盒Button, Function() MyProject.Forms.開窗蓋盒frm},
                       {開始.T003Button, Function() MyProject.Forms.T003_稿件檢查器frm},
                       {開始.拼模Button, Function() MyProject.Forms.frm拼模}}
                   For Each 項 In 按鈕
                       項.Key.PerformClick()
                       ' The Func reads the form's default instance, the one the button has just
                       ' shown.
                       Dim 工具 = 項.Value.Invoke()
                       Assert.True(工具.Visible, 工具.Name)
                       Assert.False(開始.Visible)
                       工具.Close()
                       ' Closing the tool brings the start window back, ready for the next button.
                       Assert.True(開始.Visible, 工具.Name & " closed")
                   Next
               End Sub)
    End Sub
End Class
