' Collects the box's sizes and options, shows a plan image that matches the glue side,
' RadioButton5 and CheckBox5, and reruns 計算 whenever any input changes. Button1 opens the drawing
' program, recalculates and creates a new document sized Wid_Size by Heig_size. It then writes a
' caption with the box and paper sizes, draws the box, and lays out copies either turned or plain
' depending on TurnTo_Flage. Measurement adds dimension lines between points stored in Ax/Ay, then
' hides that layer. The unit choice in ComboBox1 is read from the registry on load and written
' back on closing.
Partial Public Class B001雙蓋盒frm
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents PastRight_Check As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Outline points of the box. Dim Ax(50) gives indices 0 to 50, and Measurement reads indices 1
    ''' through 44 of Ax/Ay, so these must hold the drawn points before it runs.
    ''' </summary>
    Dim Ax(50) As Single
    Dim Ay(50) As Single
    Dim BX(5) As Single
    Dim BY(5) As Single
    Dim CX(30) As Single
    Dim CY(30) As Single
    Dim DX(50) As Single
    Dim DY(50) As Single
    Dim KLineX(30) As Single
    Dim KLINEY(30) As Single


    ''' <summary>
    ''' Dimension lines are offset by half the page size plus one. For example, Heig_size 40 gives
    ''' 21 for every width line, so the lines stay in step with the page set in Button1.
    ''' </summary>
    Sub Measurement()
        Dim middle As Single
        middle = Heig_size / 2
        ' The dimension layer is activated first so that the lines drawn next belong to it; it is
        ' hidden again at the end.
        Draw.ActivePage.Layers(My.Resources.尺寸標示).Activate()

        ' Widths chain from point 1 to 8, 8 to 13, 14 to 20 and 20 to 21; there is no segment from
        ' 13 to 14.
        Call SizelineW1(Ax(1), Ay(1), Ax(8), middle + 1, 0)
        Call SizelineW1(Ax(8), Ay(8), Ax(13), middle + 1, 0)
        Call SizelineW1(Ax(14), Ay(14), Ax(20), middle + 1, 0)
        Call SizelineW1(Ax(20), Ay(20), Ax(21), middle + 1, 0)
        '**********************
        middle = Wid_Size / 2
        Call SizelineH1(Ay(10), Ax(8), Ay(8), -middle - 1, Ay(10) - middle - 2, 0)
        ' The x position here is shifted left by SH from point 8.
        Call SizelineH1(Ay(8), Ax(8) - SH, Ay(1), -middle - 1, 0, 0)
        Call SizelineH1(Ay(1), Ax(1), Ay(44), -middle - 1, 0, 0)
        ' The last two height lines depend on RadioButton5: when it is checked they use points 24,
        ' 25 and 27; otherwise they run down from point 37 by SH and then by InsertSize.
        If RadioButton5.Checked = True Then
            Call SizelineH1(Ay(24), Ax(24), Ay(24) - SH, middle + 1, 0, 0)
            Call SizelineH1(Ay(25), Ax(25), Ay(27), middle + 1, Ay(25) - middle + 2, 0)
        Else
            Call SizelineH1(Ay(37), Ax(37) - SW, Ay(37) - SH, -middle + 1, 0, 0)
            Call SizelineH1(Ay(37) - SH, Ax(37) - SW, Ay(37) - SH - InsertSize, -middle - 2, Ay(37) - SH - InsertSize - middle, 0)
        End If
        '---------------關閉圖層
        With Draw.ActivePage.Layers(My.Resources.尺寸標示)
            ' Left hidden, locked and unprintable, so the dimensions stay out of the artwork and
            ' the printout until the layer is switched back on.
            .Visible = False
            .Editable = False
            .Printable = False
        End With

    End Sub


    ''' <summary>
    ''' Picks one of eight images from three options. If neither glue radio is checked, the current
    ''' image is left unchanged.
    ''' </summary>
    Sub ShowPicture()
        If PastLeft_Check.Checked = True Then
            If RadioButton5.Checked = True Then
                If CheckBox5.Checked = True Then
                    Me.PictureBox1.Image = My.Resources.雙蓋盒蓋子不同邊左糊加舌扣平面圖
                Else
                    Me.PictureBox1.Image = My.Resources.雙蓋盒蓋子不同邊左糊不加舌扣平面圖
                End If
            Else
                If CheckBox5.Checked = True Then
                    Me.PictureBox1.Image = My.Resources.雙蓋盒蓋子同邊左糊加舌扣平面圖
                Else
                    Me.PictureBox1.Image = My.Resources.雙蓋盒蓋子同邊左糊不加舌扣平面圖
                End If
            End If
        ElseIf PastRight_Check.Checked = True Then
            If RadioButton5.Checked = True Then
                If CheckBox5.Checked = True Then
                    Me.PictureBox1.Image = My.Resources.雙蓋盒蓋子不同邊右糊舌扣平面圖
                Else
                    Me.PictureBox1.Image = My.Resources.雙蓋盒蓋子不同邊右糊無舌扣平面圖
                End If
            Else
                If CheckBox5.Checked = True Then
                    Me.PictureBox1.Image = My.Resources.雙蓋盒蓋子同邊右糊舌扣平面圖
                Else
                    Me.PictureBox1.Image = My.Resources.雙蓋盒蓋子同邊右糊無舌扣平面圖
                End If
            End If
        End If
    End Sub

    Private Sub 雙蓋盒frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InitFlage stays False while the unit saved on closing is restored, so the change
        ' handlers skip 計算 until the form is ready.
        InitFlage = False
        ' GetValue returns "寸" when the value is absent but Nothing when the key itself is
        ' missing; the If fallback covers that second case.
        ComboBox1.Text = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\DrawMaker", "UnitSet", "寸"), "寸")
        InitFlage = True
        ' Runs after InitFlage is True, so the first preview and calculation reflect the restored
        ' unit.
        ShowPicture()
        計算()
    End Sub

    Private Sub 雙蓋盒frm_FormClosing(ByVal eventSender As System.Object, _
            ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saved on every close, including the one started by Button2.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\DrawMaker", "UnitSet", ComboBox1.Text)
        StarUp_frm.Show()
    End Sub

    Private Sub 雙蓋盒frm_FormClosed(ByVal eventSender As System.Object, _
            ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Public Sub New()

        ' 此為設計工具所需的呼叫。
        If LanguageID <> "" Then
            ' Set before InitializeComponent so the form's localized resources load in
            ' LanguageID's culture; an empty LanguageID keeps the thread's current culture.
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(LanguageID)
        End If
        InitializeComponent()
        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。

    End Sub


    Sub SetNewPage()   '設定繪圖紙張大小以及標題
        Draw.Unit = 4
        ' Doc1 is replaced by a new document each time, and the 尺寸台紙 layer added to its first page
        ' is the one Button1 activates next.
        Doc1 = Draw.CreateDocument

        Doc1.Unit = 4
        Doc1.Pages(1).CreateLayer(My.Resources.尺寸台紙)

    End Sub


    Private Sub RadioButton5_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        ShowPicture()
        計算()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Cursor = Cursors.WaitCursor    '將滑鼠變成RUN
        ' If the drawing program cannot be opened, the cursor is restored and nothing is minimized
        ' or drawn.
        If OpenCorelDraw() = False Then Cursor = Cursors.Default : Return
        Me.WindowState = FormWindowState.Minimized

        計算()
        SetNewPage()
        ' The master page uses the sizes that 計算 has just refreshed.
        Doc1.MasterPage.SetSize(Wid_Size, Heig_size)

        '開始畫圖
        Draw.ActivePage.Layers(My.Resources.尺寸台紙).Activate()
        '-------------***********************
        '製作使用者姓名文字檔
        UsersName(0.3, (-1), (SL * 10) & " X " & (SW * 10) & " X " & (SH * 10) & _
                  "mm  紙大: " & Val(LabPaperWd.Text) & " X " & Val(LabPaperHd.Text) & ComboBox1.Text)
        '--------------------*********************
        '開始畫圖

        TwoLidBOX雙蓋盒()
        ' TurnTo_Flage chooses between the turned and the plain layout of copies.
        If TurnTo_Flage Then
            拼版轉向()
        Else
            拼版()
        End If

        Cursor = Cursors.Default
        全螢幕預覽()


    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        StarUp_frm.Show()
        ' Closing also triggers FormClosing, which saves the unit and shows StarUp_frm again.
        Me.Close()
    End Sub


    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        ShowPicture()

        ' The two tab size boxes are editable only while CheckBox5 is checked.
        TextBox5.Enabled = CheckBox5.Checked
        TextBox6.Enabled = CheckBox5.Checked
        計算()
    End Sub

    Private Sub PastLeft_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastLeft_Check.CheckedChanged
        If PastLeft_Check.Checked = True Then
            ' The warning appears only when left glue becomes checked, not when it is cleared; the
            ' preview and calculation run either way.
            MsgBox("請注意，糊邊的方向將會影響自動糊機器能否順利貼糊。")
        End If
        ShowPicture()
        計算()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' RadioButton4 is also handled by RadioButton1_CheckedChanged, so this toggle and 計算 both
        ' run on each change.
        TextBox4.Enabled = RadioButton4.Checked
    End Sub


    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged


        ShowPicture()
        計算()
    End Sub

    ''' <summary>
    ''' Each keystroke in these fields, or a change to the unit text, recalculates.
    ''' </summary>
    Private Sub TxtBoxe_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaper_Gap.TextChanged, txtGrip_Size.TextChanged, txtGap_H.TextChanged, txtGap_W.TextChanged, txtModel_H.TextChanged, txtModel_W.TextChanged, ComboBox1.TextChanged, txtAppraiseNumber.TextChanged
        計算()
    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, CheckBox8.CheckedChanged
        計算()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged, TextBox6.TextChanged, TextBox5.TextChanged, TextBox3.TextChanged, TextBox2.TextChanged, TextBox1.TextChanged
        計算()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged, RadioButton3.CheckedChanged, RadioButton2.CheckedChanged, RadioButton1.CheckedChanged
        計算()
    End Sub

    ''' <summary>
    ''' Unlike the left-glue handler, this one does not refresh the picture itself.
    ''' </summary>
    Private Sub PastRight_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastRight_Check.CheckedChanged

        計算()
    End Sub


    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub EarRadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        計算()
    End Sub

    Private Sub GroupBox13_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox13.Enter

    End Sub

    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim tabindex As Integer
        tabindex = TabControl1.SelectedIndex
        If tabindex = 1 Then

        End If
    End Sub


End Class
