Public Class frm拼模


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenCorelDraw() = False Then Exit Sub
        Dim s0 As CorelDRAW.Shape = Draw.ActiveLayer.Shapes(1)
        Dim s1 As CorelDRAW.Shape
        ' A copy for every place of the 左右模數 x 上下模數 grid but the first, which the shape itself
        ' holds. Places are a fixed step apart in document units, columns to the right, rows up.
        For Y As Integer = 1 To Val(TextBox2.Text)
            For X As Integer = 1 To Val(TextBox1.Text)
                If X > 1 Or Y > 1 Then
                    s1 = s0.Duplicate(0, 0)
                    s1.Move(65.5341 * (X - 1), 65.5341 * (Y - 1))
                    s1.OrderToFront()
                End If
            Next
        Next
    End Sub

    Private Sub frm拼模_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The start window hid itself to open this one, so it comes back when this one closes.
        StarUp_frm.Show()
    End Sub
End Class
