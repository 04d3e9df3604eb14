''' <summary>
''' The start window: a button for each tool form. A button hides this window and shows its form;
''' the tool forms show this window again when they close, and the program ends when it closes.
''' </summary>
Public Class StarUp_frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 開窗蓋盒frm's Load copies this picture's Image into its own PictureBox5, so the title image is
    ''' set here once and shared with that form.
    ''' </summary>
    Friend WithEvents TitlePicture As New PictureBox With {.Location = New Point(12, 12), .Size = New Size(456, 60), .BorderStyle = BorderStyle.Fixed3D}
    Friend WithEvents B001Button As New Button With {.Text = "雙蓋盒", .Location = New Point(12, 84)}
    Friend WithEvents B005Button As New Button With {.Text = "上掀式黏貼盒", .Location = New Point(164, 84)}
    Friend WithEvents B009Button As New Button With {.Text = "袖套", .Location = New Point(316, 84)}
    Friend WithEvents 開窗蓋盒Button As New Button With {.Text = "開窗蓋盒", .Location = New Point(12, 130)}
    Friend WithEvents T003Button As New Button With {.Text = "稿件檢查器", .Location = New Point(164, 130)}
    Friend WithEvents 拼模Button As New Button With {.Text = "拼模", .Location = New Point(316, 130)}

    Public Sub New()
        ' Positions come from the declarations: three buttons per row, 152 pixels apart (140 wide
        ' plus a 12 gap, so x is 12, 164 and 316), in rows at y 84 and 130.
        For Each b As Button In New Button() {B001Button, B005Button, B009Button, 開窗蓋盒Button, T003Button, 拼模Button}
            b.Size = New Size(140, 36)
            Controls.Add(b)
        Next
        Controls.Add(TitlePicture)
        ' 480 leaves 24 pixels right of the last button, which ends at 316 + 140 = 456; the second
        ' row ends at 130 + 36 = 166.
        ClientSize = New Size(480, 180)
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "Drawmarker"
    End Sub

    Private Sub StarUp_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The outline settings SetOutLineColor reads: cut lines black, creases 0/100/100/0, both
        ' 0.3 wide once SetOutLineColor divides by 10.
        KnifeC = 0 : KnifeM = 0 : KnifeY = 0 : KnifeK = 100 : KnifeWidth = 3
        KlineC = 0 : KlineM = 100 : KlineY = 100 : KlineK = 0 : KlineWidth = 3
    End Sub

    ''' <summary>
    ''' The window is hidden, not closed, because closing it ends the program. The tool forms'
    ''' FormClosing handlers call StarUp_frm.Show() to bring it back.
    ''' </summary>
    Private Sub 開啟(ByVal Tool As Form)
        Hide()
        Tool.Show()
    End Sub

    ''' <summary>
    ''' Each handler passes a form's default instance, so a second click on the same button shows
    ''' that same form again while it is still open.
    ''' </summary>
    Private Sub B001Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B001Button.Click
        開啟(B001雙蓋盒frm)
    End Sub

    Private Sub B005Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B005Button.Click
        開啟(B005上掀式黏貼盒frm)
    End Sub

    Private Sub B009Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B009Button.Click
        開啟(B009袖套frm)
    End Sub

    Private Sub 開窗蓋盒Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開窗蓋盒Button.Click
        開啟(開窗蓋盒frm)
    End Sub

    Private Sub T003Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T003Button.Click
        開啟(T003_稿件檢查器frm)
    End Sub

    Private Sub 拼模Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 拼模Button.Click
        開啟(frm拼模)
    End Sub
End Class
