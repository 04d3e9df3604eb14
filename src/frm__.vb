Public Class frm拼模


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenCorelDraw() = False Then Exit Sub
        Dim s1 As CorelDRAW.Shape
        s1 = Draw.ActiveLayer.Shapes(1).Duplicate(0, 0)
        ' Fixed horizontal step in document units; the copy never moves vertically.
        s1.Move(65.5341, 0)
        s1.OrderToFront()
    End Sub

    Private Sub frm拼模_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The start window hid itself to open this one, so it comes back when this one closes.
        StarUp_frm.Show()
    End Sub
End Class
