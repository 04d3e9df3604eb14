''' <summary>
''' Base of the tool forms that work on the open drawing: 開始 connects to CorelDRAW and runs
''' Go開始繪製, 返回 goes back to the start window, and closing shows the start window again.
''' </summary>
Public Class frmBase
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button1 As New Button With {.Text = "開始", .Location = New Point(500, 360), .Size = New Size(90, 36)}
    Friend WithEvents Button2 As New Button With {.Text = "返回", .Location = New Point(604, 360), .Size = New Size(90, 36)}

    Public Sub New()
        Controls.Add(Button1)
        Controls.Add(Button2)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    ''' <summary>The form's own work on the drawing; 開始 runs it once CorelDRAW is connected.</summary>
    Public Overridable Sub Go開始繪製()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenCorelDraw() Then Go開始繪製()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        StarUp_frm.Show()
        Me.Close()
    End Sub

    Private Sub frmBase_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        StarUp_frm.Show()
    End Sub
End Class
