''' <summary>
''' Lays out a paper sleeve die-cut in CorelDRAW from the length, face width and side height typed
''' in millimetres, which are converted to centimetres. 計算 turns the inputs into the shared fields
''' (tab size, single-piece and sheet size, offsets, the rotate flag and the paper count) and runs
''' on every input change. Button1 re-runs 計算, then builds a document, draws one outline plus its
''' fold lines, and groups them as "Dstr_BoxGroup". That group is then copied across a Model_W by
''' Model_H grid by 拼版, or by 拼版轉向 when the sheet would be taller than wide. InitFlage keeps 計算 idle
''' until Load has passed the licence check.
''' </summary>
Public Class B009袖套frm

    Private lr1 As CorelDRAW.Layer
    Private doc1 As CorelDRAW.Document

    ''' <summary>
    ''' Corner points of one outline: 1 to 5 run left to right along the top edge, and 8 to 12 are
    ''' the same x values along the bottom, stored right to left.
    ''' </summary>
    Dim Ax(50) As Single
    Dim Ay(50) As Single
    Dim InsertSize As Single '插角大小

    Dim DX(50) As Single
    Dim DY(50) As Single

    ''' <summary>
    ''' End-point pairs for the fold lines drawn by K線: (1,2), (3,4) and so on, each a top corner
    ''' and the bottom corner below it.
    ''' </summary>
    Dim CX(40) As Single
    Dim CY(40) As Single

    Dim Wid_size As Single  ' 頁寬長
    Dim Heig_Size As Single
    Dim SA(10) As CorelDRAW.Shape
    ''' <summary>
    ''' The two ends of the plain edge that closes the outline on the side opposite the paste tab.
    ''' </summary>
    Dim BX(5) As Single
    Dim BY(5) As Single
    Dim SH1 As Single
    Dim SH2 As Single
    Dim A_Size As Single
    Dim B_Size As Single
    Dim SR1 As Single
    Dim Walensize As Single
    Dim movey As Single
    Dim movex As Single
    Dim TonMoveSize As Single    'Model1+Gap
    Dim Gap_W As Single    'Gap
    Dim Gap_H As Single    'Gap
    Dim AppraiseNumber As Long  '鑑定數量
    ''' <summary>
    ''' Stays False until Load finishes, so TextChanged events raised inside InitializeComponent do
    ''' not make 計算 read controls early.
    ''' </summary>
    Dim InitFlage As Boolean
    ''' <summary>
    ''' Set by 計算 when the grid is taller than wide; Button1 then picks the rotated layout.
    ''' </summary>
    Dim TurnTo_Flage As Boolean
    Dim SingModel_Wd As Single
    Dim singModel_Hd As Single = 0
    Dim UseCommon_distance As Single
    Dim Paper_Gap As Single '图纸间距
    Dim Grip_Size As Single '咬口大小

    Dim Model_W As Integer
    Dim Model_H As Integer

    Dim S2 As CorelDRAW.Shape

    Private Sub 袖套frm_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        InitFlage = False
        PictureBox5.Image = StarUp_frm.TitlePicture.Image
        ' Licence levels 1 to 4 simply continue; level 0 shows the expiry message and ends the
        ' process, so 計算 never runs.
        Select Case SoftFunction
            Case 4    '專業版
                Exit Select
            Case 3    '教育版
                Exit Select
            Case 2     '銷售製造
                Exit Select
            Case 1     '體驗版
                Exit Select
            Case 0     '體驗過期
                MsgBox("體驗版到期")
                End
        End Select
        InitFlage = True
        計算()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        StarUp_frm.Show()
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            If OpenCorelDraw() = False Then Exit Sub
            Me.WindowState = FormWindowState.Minimized

            計算()
            SetNewPage()

            ' Wid_size and Heig_Size are already swapped for the rotated layout and include the
            ' paper gap and grip margins.
            doc1.MasterPage.SetSize(Wid_size, Heig_Size)
            ' Converts the centimetre sizes back to millimetres for the label, e.g. SL = 20 gives
            ' "200".
            UsersName(0, -(Heig_Size / 2 - 0.5), SL * 10 & " X " & SW * 10 & " X " & SH * 10 & "mm")
            Sleevebox1()

            If TurnTo_Flage = True Then
                拼版轉向()
            Else
                拼版()
            End If
            DrawStar1.全螢幕預覽()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Later code finds layers by these names, so these four calls define them; lr1 ends up holding
    ''' the last one.
    ''' </summary>
    Sub SetNewPage()
        draw.Unit = 4   'cdrCentimeter: sizes here are in cm

        doc1 = draw.CreateDocument
        doc1.Unit = 4

        lr1 = doc1.Pages.Item(1).CreateLayer(My.Resources.製稿圖層)
        lr1 = doc1.Pages.Item(1).CreateLayer(My.Resources.尺寸台紙)
        lr1 = doc1.Pages.Item(1).CreateLayer(My.Resources.裁切線)
        lr1 = doc1.Pages.Item(1).CreateLayer(My.Resources.尺寸標示)

    End Sub

    Sub Sleevebox1()

        ' With the tab on the right and SW=5, SH=3, SL=10, Paper_Gap=0: movex=-1 and movey=10, so
        ' the top x values are 1, 6, 9, 14, 17 at y=10, and the bottom points sit at y=0.
        Ax(1) = 0 - movex
        Ay(1) = 0 + movey
        Ax(2) = Ax(1) + SW
        Ay(2) = Ay(1)
        Ax(3) = Ax(2) + SH
        Ay(3) = Ay(2)

        Ax(4) = Ax(3) + SW
        Ay(4) = Ay(3)
        Ax(5) = Ax(4) + SH
        Ay(5) = Ay(4)

        Ax(8) = Ax(5)
        Ay(8) = Ay(5) - SL

        Ax(9) = Ax(4)
        Ay(9) = Ay(4) - SL

        Ax(10) = Ax(3)
        Ay(10) = Ay(3) - SL

        Ax(11) = Ax(2)
        Ay(11) = Ay(2) - SL

        Ax(12) = Ax(1)
        Ay(12) = Ay(1) - SL

        ' With the right tab, the left edge 1→12 closes the outline and the tab hangs off Ax(5).
        ' Otherwise the right edge 8→5 closes it and the tab goes on Ax(1).
        If PastRight_Check.Checked = True Then
            BX(0) = Ax(1) : BY(0) = Ay(1)
            BX(1) = Ax(12) : BY(1) = Ay(12)
        Else
            BX(0) = Ax(8)  '開放留空處
            BY(0) = Ay(8)
            BX(1) = Ax(5)
            BY(1) = Ay(5)
        End If

        ' 台紙
        draw.ActivePage.Layers.Item(My.Resources.尺寸台紙).Activate()
        crv = draw.ActiveDocument.CreateCurve
        ' The segment starts as a zero-length placeholder; its geometry is replaced by crv at
        ' CopyAssign below.
        sX = draw.ActiveLayer.CreateLineSegment(Ax(1), Ay(1), Ax(1), Ay(1))  '建立线段
        If PastRight_Check.Checked = True Then
            LineGO1(Ax, Ay, 1, 5, 0)
            PastSide(Ax(5), Ay(5), SL, InsertSize, "R")
            LineGO1(Ax, Ay, 8, 12, 0)
            LineGO1(BX, BY, 0, 1, 0)
        Else

            LineGO1(Ax, Ay, 1, 5, 0)
            LineGO1(BX, BY, 0, 1, 0)          ' 開放留白 空白處
            LineGO1(Ax, Ay, 8, 12, 0)
            PastSide(Ax(1), Ay(1), SL, InsertSize, "L")
        End If
        sX.Curve.CopyAssign(crv)
        sX.Fill.ApplyNoFill()
        sX.Name = "Dstr_BoxTM_Line"
        sX.Selected = True
        SetOutLineColor(0)

        ' K線 draws on the still-active size layer, so both named shapes can be found there and
        ' grouped.
        K線()
        draw.ActiveDocument.CreateSelection(draw.ActivePage.Layers.Item(My.Resources.尺寸台紙).SelectableShapes.Item("Dstr_Boxk_Line"), draw.ActivePage.Layers.Item(My.Resources.尺寸台紙).SelectableShapes.Item("Dstr_BoxTM_Line"))
        Dim SC As CorelDRAW.Shape
        SC = draw.ActiveSelection.Group
        ' The template that both layout routines duplicate by this name.
        SC.Name = "Dstr_BoxGroup"
        draw.ActivePage.Layers.Item(My.Resources.尺寸台紙).Activate()
        draw.ActivePage.Layers.Item(My.Resources.製稿圖層).Activate()

    End Sub

    Sub K線()
        ' Whichever outer edge meets the paste tab becomes a fold: the left edge Ax(1)/Ax(12)
        ' here, and the right edge Ax(5)/Ax(8) further down when the tab is on the right.
        If PastRight_Check.Checked = False Then
            CX(1) = Ax(1)
            CY(1) = Ay(1)
            CX(2) = Ax(12)
            CY(2) = Ay(12)
            crv = draw.ActiveDocument.CreateCurve
            sX = draw.ActiveLayer.CreateLineSegment(CX(1), CY(1), CX(1), CY(1))  '建立线段
            LineGO1(CX, CY, 1, 2, 1)
        Else
            crv = draw.ActiveDocument.CreateCurve
            sX = draw.ActiveLayer.CreateLineSegment(CX(3), CY(3), CX(3), CY(3))  '建立线段
        End If
        ' The inner folds between the four faces always sit at Ax(2), Ax(3) and Ax(4).
        CX(3) = Ax(2)
        CY(3) = Ay(2)
        CX(4) = Ax(11)
        CY(4) = Ay(11)
        LineGO1(CX, CY, 3, 4, 1)

        CX(5) = Ax(3)
        CY(5) = Ay(3)
        CX(6) = Ax(10)
        CY(6) = Ay(10)
        LineGO1(CX, CY, 5, 6, 1)

        CX(7) = Ax(4)
        CY(7) = Ay(4)
        CX(8) = Ax(9)
        CY(8) = Ay(9)
        LineGO1(CX, CY, 7, 8, 1)
        If PastRight_Check.Checked = True Then
            CX(9) = Ax(5)
            CY(9) = Ay(5)
            CX(10) = Ax(8)
            CY(10) = Ay(8)
            LineGO1(CX, CY, 9, 10, 1)
        End If
        sX.Curve.CopyAssign(crv) '点刷新形成贝塞尔
        sX.Fill.ApplyNoFill()
        sX.Name = "Dstr_Boxk_Line"

    End Sub

    Private Sub 袖套frm_FormClosing(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        StarUp_frm.Show()
    End Sub

    Private Sub 袖套frm_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    ''' <summary>
    ''' Shows PictureBox2 when the left tab is chosen and PictureBox1 otherwise.
    ''' </summary>
    Sub ShowPicture()
        Dim icount As Integer
        Dim PictureBox(1) As PictureBox
        Dim iFlage As Integer

        PictureBox(0) = PictureBox1
        PictureBox(1) = PictureBox2

        If PastLeft_Check.Checked = True Then
            iFlage = 1
        Else
            iFlage = 0
        End If

        For icount = 0 To 1

            If icount = iFlage Then
                PictureBox(icount).Visible = True
            Else
                PictureBox(icount).Visible = False
            End If
        Next icount

    End Sub


    ''' <summary>
    ''' Handles both tab options, because the tab side changes movex and the cut layout.
    ''' </summary>
    Private Sub PastLeft_Check_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PastLeft_Check.CheckedChanged, PastRight_Check.CheckedChanged
        ShowPicture()
        計算()
    End Sub

    Private Sub PastRight_Check_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles PastRight_Check.CheckedChanged
        ShowPicture()
    End Sub

    Private Sub GroupBox3_Enter(sender As System.Object, e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
    Sub New()
        ' The culture is set before InitializeComponent so localized resources load in that
        ' language.
        If LanguageID <> "" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(LanguageID)
        End If

        InitializeComponent()

    End Sub

    Sub 計算()
        Dim dP As Single
        Dim paperSum As Double

        If InitFlage = False Then Exit Sub
        ' Inputs are millimetres, divided by 10 to give centimetres; Val gives 0 for non-numeric
        ' text.
        SL = Val(TextBox1.Text) / 10
        SW = Val(TextBox2.Text) / 10
        SH = Val(TextBox3.Text) / 10
        Model_H = Val(txtModel_H.Text)
        Model_W = Val(txtModel_W.Text)
        Paper_Gap = Val(txtPaper_Gap.Text) / 10 '图纸间距
        Grip_Size = Val(txtGrip_Size.Text) / 10 '咬口大小
        Gap_W = Val(txtGap_W.Text) / 10
        Gap_H = Val(txtGap_H.Text) / 10
        AppraiseNumber = Val(txtAppraiseNumber.Text)
        SH1 = SH - 0.2
        SR1 = Int(SH / 5 * 100) / 100

        ' Example: SH=3 and SW=5 give SH2 = 3 + 1.5 = 4.5, which is capped to 5/2 - 0.1 = 2.4.
        SH2 = SH + Int(SH / 2 * 100) / 100
        If SH2 > SW / 2 Then SH2 = (SW / 2 - 0.1)

        A_Size = 0
        B_Size = 0.1
        ' Tab width by side height: 15 or more gives 3, between 5 and 15 gives 2, 3 to 5 gives
        ' 1.5, 2 to under 3 gives 1, and below 2 gives half of SH. For example, SH=4 gives 1.5.
        If SH >= 15 Then
            InsertSize = 3
        ElseIf SH < 15 And SH > 5 Then
            InsertSize = 2
        ElseIf SH <= 5 And SH >= 3 Then
            InsertSize = 1.5
        ElseIf SH < 3 And SH >= 2 Then
            InsertSize = 1
        Else
            InsertSize = SH / 2
        End If

        ' Unfolded width is two faces plus two sides plus the tab, e.g. (3+5)*2 + 1.5 = 17.5
        ' before Walensize is taken off.
        SingModel_Wd = (SH + SW) * 2 + InsertSize - Walensize
        singModel_Hd = SL

        ' Example: two across with Gap_W=0.3 gives 17.5*2 + 0.3 = 35.3.
        Wid_size = SingModel_Wd * Model_W + Gap_W * (Model_W - 1)
        Heig_Size = SL * Model_H + Gap_H * (Model_H - 1)

        ' Shifts the first outline right by the paper gap plus the tab width when the tab is on
        ' the left, or plus 1 when it is on the right.
        If PastRight_Check.Checked = True Then
            movex = -1 - Paper_Gap
        Else
            movex = -(InsertSize) - Paper_Gap
        End If

        movey = SL + Paper_Gap
        ' Keeps the sheet wider than tall; the swap flag later chooses the rotated layout.
        If Heig_Size > Wid_size Then
            dP = Heig_Size
            Heig_Size = Wid_size
            Wid_size = dP
            TurnTo_Flage = True
        Else
            TurnTo_Flage = False
        End If
        ' Width gets the paper gap on both sides; height gets one gap, 0.5 and the grip, and
        ' CheckBox10 removes the 0.5.
        Wid_size = Wid_size + Paper_Gap * 2 '图纸宽度
        Heig_Size = Heig_Size + Paper_Gap + 0.5 '图纸高度加间距
        Heig_Size = Heig_Size + Grip_Size '宽度加咬口大小

        If CheckBox10.Checked = True Then
            Heig_Size = Heig_Size - 0.5
        End If

        Select Case ComboBox1.Text
            Case "公分"
                LabPaperWd.Text = Wid_size
                LabPaperHd.Text = Heig_Size
            Case "吋"
                LabPaperWd.Text = 公分轉英吋(Wid_size, 3)
                LabPaperHd.Text = 公分轉英吋(Heig_Size, 3)
            Case "寸"
                LabPaperWd.Text = 公分轉台寸(Wid_size, 3)
                LabPaperHd.Text = 公分轉台寸(Heig_Size, 3)
        End Select

        '用打样数量除以模切数得出所需用纸数，结果给用纸数标签
        paperSum = AppraiseNumber / (Model_W * Model_H)
        ' Rounds up using the first decimal only. For example, 1000/(2*3) = 166.67: 1666.7 Mod 10
        ' is not 0, so the result becomes 167.
        If paperSum * 10 Mod 10 <> 0 Then
            paperSum = Int(paperSum) + 1
        End If

        ' Splits the sheet count into 500-sheet lots: 1167 sheets gives labPaper 167 and labLin
        ' (1167-167)/500 = 2.
        labPaper.Text = Int(paperSum Mod 500)
        If paperSum >= 500 Then
            labLin.Text = (paperSum - Val(labPaper.Text)) / 500
        Else
            labLin.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The original group is the first cell and stays in place. Each other cell is a duplicate
    ''' moved by one column step (piece width plus Gap_W minus UseCommon_distance) and one row step
    ''' (SL plus Gap_H).
    ''' </summary>
    Sub 拼版()
        Dim TmY1 As Single
        Dim TmX1 As Single

        Dim I1 As Integer
        Dim I2 As Integer

        TmX1 = 0
        TmY1 = 0
        For I1 = 1 To Model_W
            If I1 = 1 And I2 = 1 Then
                TmX1 = 0
            ElseIf I1 = 1 Then
                TmX1 = 0
            Else
                TmX1 = TmX1 + SingModel_Wd - UseCommon_distance + Gap_W
            End If
            TmY1 = 0
            For I2 = 1 To Model_H
                If I2 = 1 Then
                    If I1 > 1 Then
                        S2 = draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroup").Duplicate(0, 0)
                        ' Copies are named by column index, so every copy in a column shares one
                        ' name.
                        S2.Name = "Dstr_BoxGroup" & I1
                        S2.Move(TmX1, TmY1)
                    End If
                Else
                    TmY1 = TmY1 + singModel_Hd + Gap_H
                    S2 = draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroup").Duplicate(0, 0)
                    S2.Name = "Dstr_BoxGroup" & I1
                    S2.Move(TmX1, TmY1)

                End If
            Next I2
        Next I1

    End Sub

    Sub 拼版轉向()
        Dim TmX1 As Single
        Dim TmY1 As Single
        Dim I1 As Integer
        Dim I2 As Integer

        TmX1 = 0
        TmY1 = 0

        ' Turns the template a quarter turn and shifts it by half the difference between height
        ' and width, so it lines up with the swapped sheet.
        S2 = draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroup")
        S2.Rotate(90)
        S2.Move((singModel_Hd - SingModel_Wd) / 2, -(singModel_Hd - SingModel_Wd) / 2)

        ' A second template turned a further 180 degrees fills the even columns, so neighbouring
        ' columns face opposite ways.
        S2 = draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroup").Duplicate(0, 0)
        S2.Name = "Dstr_BoxGroupB"
        S2.Rotate(180)

        For I1 = 1 To Model_W
            If I1 = 1 Then

                TmY1 = 0
            Else
                ' In this layout the column step runs along y and the row step (SL plus Gap_H)
                ' runs along x, because the pieces are rotated.
                TmY1 = TmY1 + SingModel_Wd - UseCommon_distance + Gap_W
            End If
            If I2 = 1 Then
                TmX1 = 0
            End If
            TmX1 = 0
            For I2 = 1 To Model_H
                If I2 = 1 Then
                    If I1 = 1 Then
                    Else
                        If (I1 Mod 2) = 0 Then
                            S2 = draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroupB").Duplicate(0, 0)
                        Else
                            S2 = draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroup").Duplicate(0, 0)
                        End If
                        S2.Name = "Dstr_BoxGroup" & I2
                        If I2 = 1 Then
                            TmX1 = 0
                        Else
                            TmX1 = TmX1 + singModel_Hd + Gap_H
                        End If
                        S2.Move(TmX1, TmY1)
                    End If
                Else
                    If (I1 Mod 2) = 0 Then
                        S2 = draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroupB").Duplicate(0, 0)
                    Else
                        S2 = draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroup").Duplicate(0, 0)
                    End If
                    S2.Name = "Dstr_BoxGroup" & I2
                    TmX1 = TmX1 + singModel_Hd + Gap_H
                    S2.Move(TmX1, TmY1)
                End If
            Next I2
        Next I1
        ' After the loop I1 is Model_W+1, so the extra template is removed whenever at least one
        ' column was laid out.
        If I1 > 1 Then '測試有Jiu寬大於1開始計算
            draw.ActivePage.Layers.Item("尺寸台紙").Shapes.Item("Dstr_BoxGroupB").Delete()
        End If

    End Sub

    ''' <summary>
    ''' Any size change recalculates the sheet size and paper counts right away.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged, TextBox3.TextChanged, TextBox2.TextChanged
        計算()
    End Sub

    Private Sub txtGrip_Size_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtModel_W.TextChanged, txtModel_H.TextChanged, txtGrip_Size.TextChanged, txtGap_W.TextChanged, txtGap_H.TextChanged, txtAppraiseNumber.TextChanged, txtPaper_Gap.TextChanged
        計算()
    End Sub

    Private Sub CheckBox10_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox10.CheckedChanged
        計算()
    End Sub

End Class
