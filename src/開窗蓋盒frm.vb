' Builds a CorelDRAW die-cut layout for a box with a lid and a rectangular window, and sizes the
' printing sheet for it. Every input change runs 計算. It turns millimetre entries into centimetres,
' derives panel, ear and insert sizes and the size of one box and of the tiled sheet, then shows
' the sheet size and sheet count in the chosen unit. Button1 reruns 計算 and opens a page of that
' size. 開窗蓋盒 then draws one outline, its crease lines and the window as the group Dstr_BoxGroup,
' and 拼版 or 拼版轉向 duplicates that group across the sheet. All methods share the class-level sizes
' and point arrays, so 計算 must run before any drawing.
Option Explicit On

Imports Drawmarker.mainModule
Imports Drawmarker.DrawStar1
Imports Drawmarker.Mod單位轉換
Public Class 開窗蓋盒frm
    ''' <summary>
    ''' Outline points of one box in centimetres; 開窗蓋盒 fills only the indices it uses, and the
    ''' helper calls refer to them by index.
    ''' </summary>
    Dim Ax(60), Ay(60), Bx(60), By(60) As Single
    Dim SL, SW, SH, SL1, SW1, SRag, W1, W2, Ld, Ld2 As Single
    Dim H1, H2, H3 As Single
    Dim EarSize, InsertSize, Wid_Size, Heig_size As Single
    Dim MoveX, Movey As Single

    ''' <summary>
    ''' Crease endpoints written by Kline in consecutive pairs; each pair goes to LineGO1 as one
    ''' segment.
    ''' </summary>
    Dim Kx(35), Ky(35) As Single
    Dim Kline_X1, Kline_Y1, Kline_X2, Kline_Y2 As Single
    ''' <summary>
    ''' Keeps the two fold points from each UP_lid1 call (slots 1–2 from the first call, 3–4 from
    ''' the second), because Kline_X/Kline_Y are reused by the next call.
    ''' </summary>
    Dim KLineX(10), KLineY(10) As Single
    Dim TonMoveSize As Single
    Dim Gap_W, Gap_H As Single '每拼間隔
    Dim AppraiseNumber As Long
    ''' <summary>
    ''' Stays False until Load finishes, so 計算 ignores change events raised while the controls are
    ''' first filled.
    ''' </summary>
    Dim InitFlage As Boolean
    ''' <summary>
    ''' Set by 計算 when the sheet came out taller than wide and its sides were swapped; Button1 then
    ''' uses the quarter-turned tiling.
    ''' </summary>
    Dim TurnTo_Flage As Boolean
    Dim SingModel_Wd, singModel_Hd As Single
    ''' <summary>
    ''' UseCommon_distance is how far consecutive rows overlap, because flipped neighbours share
    ''' their flap area.
    ''' </summary>
    Dim UseCommon_distance, Paper_Gap, Grip_Size As Single
    Dim Model_W, Model_H As Integer
    Dim TomSize As Single

    Private Sub 開窗蓋盒_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitFlage = False

        ' GetValue returns the given default when the value is missing and Nothing when the key is
        ' missing; the If covers the second case. Setting the text raises TextChanged, which 計算
        ' ignores while InitFlage is False.
        ComboBox1.Text = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\DrawMaker", "UnitSet", "寸"), "寸")
        PictureBox5.Image = StarUp_frm.TitlePicture.Image
        InitFlage = True
        計算()
    End Sub
    Private Sub 開窗蓋盒frm_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stores the chosen unit so the next Load can restore it.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\DrawMaker", "UnitSet", ComboBox1.Text)

        StarUp_frm.Show()
    End Sub
    Private Sub 開窗蓋盒frm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenCorelDraw() = False Then Exit Sub
        Dim cdr As Object
        Try
            Me.WindowState = FormWindowState.Minimized
            計算()
            Draw.Unit = 4

            cdr = Draw.CreateDocument

            cdr.Unit = 4

            ' The page is the full sheet including margins, with its sides already swapped when
            ' TurnTo_Flage is set.
            cdr.MasterPage.SetSize(Wid_Size, Heig_size)
            LR1 = cdr.Pages(1).CreateLayer(My.Resources.尺寸台紙)

            ' Box sizes are printed back in millimetres (centimetres × 10), followed by the sheet
            ' size in the chosen unit.
            UsersName(0.3, -1, SL * 10 & " X " & SW * 10 & " X " & SH * 10 & "mm  紙大: " & Val(LabPaperWd.Text) & " X " & Val(LabPaperHd.Text) & ComboBox1.Text)
            開窗蓋盒()

            ' The single box is always drawn upright; only the tiling step depends on the swap.
            If TurnTo_Flage Then
                '旋轉
                拼版轉向()
            Else
                拼版()
            End If

            Draw.ActivePage.Layers(My.Resources.尺寸台紙).Editable = False
            全螢幕預覽()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub 計算()
        ' Change events fire during loading, and this check keeps them from reading half-filled
        ' controls.
        If InitFlage = False Then Exit Sub

        ' Entries are millimetres, and dividing by 10 keeps all geometry in centimetres; SRag is
        ' passed to 圓角方框 undivided.
        SL = Val(TextBoxL.Text) / 10
        SW = Val(TextBoxW.Text) / 10
        SH = Val(TextBoxH.Text) / 10
        SL1 = Val(TextBoxSL.Text) / 10
        SW1 = Val(TextBoxSW.Text) / 10
        SRag = Val(TextBoxSR.Text)
        Model_H = Val(txtModel_H.Text)
        Model_W = Val(txtModel_W.Text)
        Paper_Gap = Val(txtPaper_Gap.Text) / 10
        Grip_Size = Val(txtGrip_Size.Text) / 10
        Gap_W = Val(txtGap_W.Text) / 10
        Gap_H = Val(txtGap_H.Text) / 10
        AppraiseNumber = Val(txtAppraiseNumber.Text)

        ' The window must be more than 2 cm shorter than the length and more than 2 cm narrower
        ' than the width; otherwise the rest is skipped and the previous results remain.
        If SL1 > SL - 2 Or SW1 > SW - 2 Then
            MsgBox(My.Resources.開窗尺寸必須)
            Exit Sub
        End If
        ' A zero or negative window only warns, and the calculation carries on.
        If SL1 <= 0 Or SW1 <= 0 Then
            MsgBox(My.Resources.開窗尺寸不能為零)

        End If
        ' If no option is checked, A_Size and B_Size keep their earlier values; option 4 reads
        ' TextBox4 in millimetres.
        If RadioButton1.Checked Then
            A_Size = 0
            B_Size = 0.1


        ElseIf RadioButton2.Checked Then

            A_Size = 0.15
            B_Size = 0.15

        ElseIf RadioButton3.Checked Then
            A_Size = 0.2
            B_Size = 0.2

        ElseIf RadioButton4.Checked Then

            A_Size = Val(TextBox4.Text) / 10
            B_Size = Val(TextBox4.Text) / 10
        End If

        ' Example with SH 6, SW 8 and B_Size 0.15: H1 5.85, H2 2.85, H3 1.425, W1 7.85, W2 7.7.
        H1 = SH - B_Size
        H2 = SH / 2 - B_Size
        H3 = H2 / 2
        W1 = SW - B_Size
        W2 = SW - B_Size * 2
        ' Ld is the whole-centimetre third of the length and Ld2 splits the remainder evenly, so
        ' Ld2 + Ld + Ld2 = SL; SL 10 gives Ld 3 and Ld2 3.5.
        Ld = Int(SL / 3)
        Ld2 = (SL - Ld) / 2

        ' The ear takes a smaller share of the height as the box gets taller; SH exactly 5 uses
        ' 0.7 and exactly 2 uses 0.8.
        If SH >= 10 Then
            EarSize = SH * 0.35
        ElseIf SH >= 7 And SH < 10 Then
            EarSize = SH * 0.55
        ElseIf SH > 5 And SH < 7 Then
            EarSize = SH * 0.7
        ElseIf SH <= 5 And SH > 2 Then
            EarSize = SH * 0.7
        ElseIf SH <= 2 Then
            EarSize = SH * 0.8
        End If

        ' Keeps the ear below half the width; SH 6 gives 4.2 first, and SW 8 then caps it at 3.8.
        If EarSize >= SW / 2 Then
            EarSize = SW / 2 - 0.2
        End If

        ' The insert depth steps with height; below 2 it is the height less 0.2.
        If SH >= 15 Then
            InsertSize = 3
        ElseIf SH < 15 And SH > 5 Then
            InsertSize = 2
        ElseIf SH <= 5 And SH >= 2 Then
            InsertSize = 1.5
        Else
            InsertSize = SH - 0.2
        End If

        ' The ear is also capped at half of SH + InsertSize; with SH 6 and InsertSize 2 the cap is
        ' 4, so 3.8 stays.
        If EarSize > (SH + InsertSize) / 2 Then
            EarSize = (SH + InsertSize) / 2
        End If

        UseCommon_distance = SH - InsertSize + 0.5

        ' This value is the one used: flipped neighbouring rows share SH + InsertSize, which is
        ' removed once per extra row from the sheet height.
        UseCommon_distance = SH + InsertSize
        ' The width sums the panels along the outline, 41.675 with the example values; the height
        ' is two flaps plus the length, 26 for SL 10.
        SingModel_Wd = H3 + H2 + SW + SH + W1 + H1 + W2 + InsertSize
        singModel_Hd = (SH + InsertSize) * 2 + SL
        ' Example with 2 across, 3 down and no gaps: width 83.35, height 3 × 26 − 2 × 8 = 62.
        Wid_Size = SingModel_Wd * Model_W + Gap_W * (Model_W - 1)
        Heig_size = singModel_Hd * Model_H + Gap_H * (Model_H - 1) - UseCommon_distance * (Model_H - 1)

        ' A taller layout is stored with its sides swapped, so the page is always landscape.
        If Heig_size > Wid_Size Then
            Dim t As Single
            t = Heig_size

            Heig_size = Wid_Size
            Wid_Size = t
            TurnTo_Flage = True
        Else
            TurnTo_Flage = False
        End If
        ' These place the first outline point so the smallest X among the outline points equals
        ' Paper_Gap and the smallest Y equals Paper_Gap + B_Size.
        MoveX = SingModel_Wd - InsertSize + Paper_Gap
        Movey = -(SH + InsertSize) - Paper_Gap

        '加放上下Margin

        Wid_Size = Wid_Size + Paper_Gap * 2

        ' The height gets Paper_Gap once, a fixed 0.5 and the grip size; CheckBox9 takes the 0.5
        ' back off.
        Heig_size = Heig_size + Paper_Gap + 0.5

        Heig_size = Heig_size + Grip_Size
        If CheckBox9.Checked Then
            Heig_size = Heig_size - 0.5
        End If

        ' Any other unit text leaves both labels unchanged.
        Select Case ComboBox1.Text
            Case "公分"
                LabPaperWd.Text = Wid_Size
                LabPaperHd.Text = Heig_size

            Case "吋"
                LabPaperWd.Text = 公分轉英吋(Wid_Size, 3)
                LabPaperHd.Text = 公分轉英吋(Heig_size, 3)
            Case "寸"
                LabPaperWd.Text = 公分轉台寸(Wid_Size, 3)
                LabPaperHd.Text = 公分轉台寸(Heig_size, 3)
        End Select
        Dim paperSum As Double
        ' Any fraction of the count rounds up to a whole sheet. For example, 1000 pieces at 6 per
        ' sheet give 166.67, which becomes 167.
        paperSum = AppraiseNumber / (Model_W * Model_H)
        ' Multiplying by 10 before Mod leaves a nonzero remainder whenever there is a fraction,
        ' for example 1666.67 Mod 10 = 6.67.
        If paperSum * 10 Mod 10 <> 0 Then
            paperSum = Int(paperSum) + 1
        End If

        ' Splits the count into multiples of 500 (labLin) and the rest (labPaper); 1200 sheets
        ' show 2 and 200.
        labPaper.Text = Int(paperSum Mod 500)
        If paperSum >= 500 Then

            labLin.Text = (paperSum - (Val(labPaper.Text))) / 500
        Else
            labLin.Text = 0
        End If

    End Sub
    ''' <summary>
    ''' The original group is left in cell 1,1, and every other cell gets a duplicate moved by
    ''' column offset Wd and row offset Hd.
    ''' </summary>
    Sub 拼版()
        Dim i, k As Integer
        Dim Wd, Hd As Single
        Wd = 0
        Hd = 0

        For k = 1 To Model_W
            If k = 1 And i = 1 Then
                Wd = 0
            ElseIf k = 1 Then
                Wd = 0
            Else
                ' Each column shifts by one box width plus Gap_W.
                Wd = Wd + SingModel_Wd + Gap_W
            End If
            Hd = 0
            For i = 1 To Model_H
                If i = 1 Then
                    If k > 1 Then
                        ' In the first row, only columns after the first need a copy.
                        S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                        ' The suffix keeps later lookups of the bare name on the original group.
                        S1.Name = "Dstr_BoxGroup" & k
                        S1.Move(Wd, Hd)

                    End If
                Else


                    ' The row step is the box height plus the gap, less the overlap: 26 + 0 − 8 =
                    ' 18, giving rows at 0, 18 and 36.
                    Hd = Hd + singModel_Hd + Gap_H - UseCommon_distance
                    S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate

                    S1.Name = "Dstr_BoxGroup" & k
                    ' Even rows are turned 180 so their flaps meet the neighbouring row's flaps.
                    If i Mod 2 <> 1 Then
                        S1.Rotate(180)

                    End If

                    S1.Move(Wd, Hd)
                End If
            Next
        Next

    End Sub
    Sub 拼版轉向()
        Dim i, k As Integer
        Dim Wd, Hd As Single
        Hd = 0
        Wd = 0

        S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup")
        ' Turning a rectangle a quarter about its centre shifts its corner by half the difference
        ' of its sides; the move undoes that, so 26 and 41.675 give −7.8375 in X and +7.8375 in Y.
        S1.Rotate(-90)
        S1.Move((singModel_Hd - SingModel_Wd) / 2, -(singModel_Hd - SingModel_Wd) / 2)
        For i = 1 To Model_H

            If i = 1 Then
                Wd = 0
            Else
                ' Rows now advance along X by the overlapped row step.
                Wd = Wd + singModel_Hd - UseCommon_distance + Gap_H
            End If
            If i = 1 Then
                Hd = 0
            End If
            Hd = 0
            For k = 1 To Model_W
                If i = 1 Then
                    If k <> 1 Then
                        S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate

                        S1.Name = "Dstr_BoxGroup" & i
                        ' Columns now advance along Y by one box width plus Gap_W.
                        Hd = Hd + SingModel_Wd + Gap_W
                        S1.Move(Wd, Hd)

                    End If

                Else
                    S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    S1.Name = "Dstr_BoxGroup" & i
                    ' As in 拼版, even rows are turned 180 to share their flaps.
                    If i Mod 2 = 0 Then

                        S1.Rotate(180)
                    End If
                    If k > 1 Then
                        Hd = Hd + SingModel_Wd + Gap_W
                    End If
                    S1.Move(Wd, Hd)
                End If
            Next
        Next


    End Sub

    Sub 開窗蓋盒()
        ' Ay(0) works out to SH + InsertSize + Paper_Gap.
        Ax(0) = MoveX
        Ay(0) = -Movey
        Ax(1) = Ax(0)
        Ay(1) = Ay(0)

        Ax(2) = Ax(1)
        Ay(2) = Ay(1) - (H1)

        Ax(4) = Ax(2)
        Ay(4) = Ay(2) - InsertSize

        ' From point 1 the outline runs leftward across W2, H1, W1, SH, SW and H2 to point 21,
        ' rises Ld2 + Ld + Ld2 = SL, then returns rightward to point 47, directly above point 1.
        Ax(8) = Ax(1) - (W2)
        Ay(8) = Ay(1)

        Ax(7) = Ax(8)
        Ay(7) = Ay(8) - (H1)

        Ax(9) = Ax(8) - A_Size
        Ay(9) = Ay(8) + (A_Size / 2)

        Ax(13) = Ax(8) - (H1)
        Ay(13) = Ay(8)

        Ax(12) = Ax(13) + (A_Size)
        Ay(12) = Ay(13) + (A_Size / 2)

        Ax(14) = Ax(13) - (W1)
        Ay(14) = Ay(13)

        Ax(15) = Ax(14) - (A_Size)
        Ay(15) = Ay(14) + (A_Size / 2)

        Ax(19) = Ax(14) - (SH)
        Ay(19) = Ay(14)

        Ax(18) = Ax(19) + (A_Size)
        Ay(18) = Ay(19) + (A_Size / 2)

        Ax(20) = Ax(19) - (SW)
        Ay(20) = Ay(19)

        Ax(21) = Ax(20) - (H2)
        Ay(21) = Ay(20)

        Ax(22) = Ax(21)
        Ay(22) = Ay(21) + (Ld2)

        Ax(23) = Ax(22) - (H3)
        Ay(23) = Ay(22)

        Ax(27) = Ax(22)
        Ay(27) = Ay(22) + (Ld)

        Ax(25) = Ax(27) - (H3)
        Ay(25) = Ay(27)

        Ax(26) = Ax(27) - (H3)
        Ay(26) = Ay(27)

        Ax(28) = Ax(27)
        Ay(28) = Ay(27) + (Ld2)

        Ax(29) = Ax(28) + (H2)
        Ay(29) = Ay(28)

        Ax(30) = Ax(29) + (SW)
        Ay(30) = Ay(29)

        Ax(31) = Ax(30) + (A_Size)
        Ay(31) = Ay(30) - (A_Size / 2)

        Ax(35) = Ax(30) + (SH)
        Ay(35) = Ay(30)

        Ax(34) = Ax(35) - (A_Size)
        Ay(34) = Ay(35) - (A_Size / 2)

        Ax(36) = Ax(35) + (W1)
        Ay(36) = Ay(35)

        Ax(37) = Ax(36) + (A_Size)
        Ay(37) = Ay(36) - (A_Size / 2)

        Ax(40) = Ax(36) + (H1)
        Ay(40) = Ay(36)

        Ax(41) = Ax(40)
        Ay(41) = Ay(40) + (H1)

        Ax(43) = Ax(41)
        Ay(43) = Ay(41) + (InsertSize)

        Ax(51) = Ax(40) - (A_Size)
        Ay(51) = Ay(35) - (A_Size / 2)

        Ax(47) = Ax(40) + (W2)
        Ay(47) = Ay(40)

        ' The paste side adds InsertSize past point 47, so the rightmost X is SingModel_Wd +
        ' Paper_Gap.
        Ax(48) = Ax(47) + (InsertSize)
        Ay(48) = Ay(47)

        Ax(46) = Ax(47)
        Ay(46) = Ay(47) + (H1)

        Ax(44) = Ax(46)
        Ay(44) = Ay(46) + (InsertSize)

        ' A fresh curve collects the helpers' segments; sX starts as a zero-length segment and
        ' later receives that curve.
        crv = Draw.ActiveDocument.CreateCurve
        sX = Draw.ActiveLayer.CreateLineSegment(Ax(1), Ay(1), Ax(1), Ay(1))
        '內激
        UP_lid1(Ax(1), Ay(1), W2, H1, InsertSize, 0, 1, Kline_X, Kline_Y)
        ' Copied out at once, because the second UP_lid1 call refills Kline_X/Kline_Y.
        KLineX(1) = Kline_X(1)
        KLineY(1) = Kline_Y(1)
        KLineX(2) = Kline_X(2)
        KLineY(2) = Kline_Y(2)
        BoxEarNew1(Ax(8), Ay(8), EarSize, H1, A_Size, B_Size, 2, 0)
        LineGO1(Ax, Ay, 13, 14, 0)
        BoxEarNew1(Ax(14), Ay(14), EarSize, SH, A_Size, B_Size, 3, 0)
        LineGO1(Ax, Ay, 19, 22, 0)
        左右方形舌扣(Ax(22), Ay(22), Ld, H3, 2)
        LineGO1(Ax, Ay, 27, 30, 0)
        BoxEarNew1(Ax(30), Ay(30), EarSize, SH, A_Size, B_Size, 1, 0)
        LineGO1(Ax, Ay, 35, 36, 0)
        BoxEarNew1(Ax(36), Ay(36), EarSize, H1, A_Size, B_Size, 6, 0)


        UP_lid1(Ax(40), Ay(40), W2, H1, InsertSize, 0, 0, Kline_X, Kline_Y)
        KLineX(3) = Kline_X(1)
        KLineY(3) = Kline_Y(1)
        KLineX(4) = Kline_X(2)
        KLineY(4) = Kline_Y(2)
        PastSide(Ax(47), Ay(47), SL, InsertSize, "R")
        ' The window is centred in the W2 × SL panel between points 8 and 1; SW1 5 in W2 7.7 gives
        ' a side offset of 1.35.
        S1 = 圓角方框(Ax(8) + (W2 - SW1) / 2, Ay(8) + (SL - SL1) / 2, SW1, SL1, SRag)
        單線插孔(Ax(36) + H1 / 2, Ay(27) + B_Size, Ld + (B_Size * 2), B_Size, 0)
        ' The outline is assigned and named before Kline, because Kline replaces both crv and sX.
        sX.Curve.CopyAssign(crv)
        sX.Fill.ApplyNoFill()
        sX.Name = "Dstr_BoxTM_Line"
        sX.Selected = True
        SetOutLineColor(0, sX)
        Kline()
        ' The outline, the creases and the window are grouped under the name that both tiling
        ' methods duplicate.
        Draw.ActiveDocument.CreateSelection(Draw.ActivePage.Layers(My.Resources.尺寸台紙).SelectableShapes("Dstr_Boxk_Line"), Draw.ActivePage.Layers(My.Resources.尺寸台紙).SelectableShapes("Dstr_BoxTM_Line"), S1)
        S1 = Draw.ActiveSelection.Group
        S1.Name = "Dstr_BoxGroup"
        Draw.ActivePage.Layers(My.Resources.尺寸台紙).Activate
    End Sub

    ''' <summary>
    ''' Pairs each panel-boundary point on one side of the body with its match on the other side (29
    ''' with 20, and so on), then the A_Size-offset points, then the lid folds kept in KLineX.
    ''' </summary>
    Sub Kline()
        Kx(1) = Ax(29)
        Ky(1) = Ay(29)
        Kx(2) = Ax(20)
        Ky(2) = Ay(20)
        crv = Draw.ActiveDocument.CreateCurve
        sX = Draw.ActiveLayer.CreateLineSegment(Kx(1), Ky(1), Kx(1), Ky(1))
        '基准線
        LineGO1(Kx, Ky, 1, 2, 1)
        Kx(3) = Ax(30)
        Ky(3) = Ay(30)
        Kx(4) = Ax(19)
        Ky(4) = Ay(19)
        LineGO1(Kx, Ky, 3, 4, 1)
        Kx(5) = Ax(35)
        Ky(5) = Ay(35)
        Kx(6) = Ax(14)
        Ky(6) = Ay(14)
        LineGO1(Kx, Ky, 5, 6, 1)
        Kx(7) = Ax(36)
        Ky(7) = Ay(36)
        Kx(8) = Ax(13)
        Ky(8) = Ay(13)
        LineGO1(Kx, Ky, 7, 8, 1)

        Kx(9) = Ax(40)
        Ky(9) = Ay(40)
        Kx(10) = Ax(8)
        Ky(10) = Ay(8)
        LineGO1(Kx, Ky, 9, 10, 1)
        Kx(11) = Ax(47)
        Ky(11) = Ay(47)
        Kx(12) = Ax(1)
        Ky(12) = Ay(1)
        LineGO1(Kx, Ky, 11, 12, 1)

        '底部山線
        Kx(21) = Ax(31)
        Ky(21) = Ay(31)
        Kx(22) = Ax(34)
        Ky(22) = Ay(34)
        LineGO1(Kx, Ky, 21, 22, 1)

        Kx(23) = Ax(37)
        Ky(23) = Ay(37)
        Kx(24) = Ax(51)
        Ky(24) = Ay(51)
        LineGO1(Kx, Ky, 23, 24, 1)

        Kx(25) = Ax(40)
        Ky(25) = Ay(40)
        Kx(26) = Ax(47)
        Ky(26) = Ay(47)
        LineGO1(Kx, Ky, 25, 26, 1)

        Kx(27) = Ax(18)
        Ky(27) = Ay(18)
        Kx(28) = Ax(15)
        Ky(28) = Ay(15)
        LineGO1(Kx, Ky, 27, 28, 1)

        Kx(29) = Ax(12)
        Ky(29) = Ay(12)
        Kx(30) = Ax(9)
        Ky(30) = Ay(9)
        LineGO1(Kx, Ky, 29, 30, 1)

        Kx(31) = Ax(8)
        Ky(31) = Ay(8)
        Kx(32) = Ax(1)
        Ky(32) = Ay(1)
        LineGO1(Kx, Ky, 31, 32, 1)

        LineGO1(KLineX, KLineY, 1, 2, 1)
        LineGO1(KLineX, KLineY, 3, 4, 1)
        sX.Curve.CopyAssign(crv)
        sX.Fill.ApplyNoFill()
        sX.Name = "Dstr_Boxk_Line"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        StarUp_frm.Show()
        Me.Close()


    End Sub

    Public Sub New()

        ' The culture is set before InitializeComponent so the controls load resources for that
        ' language.
        If LanguageID <> "" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(LanguageID)
        End If

        ' 此為設計工具所需的呼叫。
        InitializeComponent()

        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        ' TextBox4 can be edited only when the custom option is selected.
        TextBox4.Enabled = RadioButton4.Checked
        計算()
    End Sub

    Private Sub TextBoxSW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSW.TextChanged, TextBoxSR.TextChanged, TextBoxSL.TextChanged

        計算()

    End Sub

    ''' <summary>
    ''' Every sheet and count input, and the unit box, recomputes the labels.
    ''' </summary>
    Private Sub txtGrip_Size_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrip_Size.TextChanged, txtGap_W.TextChanged, ComboBox1.TextChanged, txtModel_W.TextChanged, txtModel_H.TextChanged, txtPaper_Gap.TextChanged, txtAppraiseNumber.TextChanged, txtGap_H.TextChanged
        計算()
    End Sub

    Private Sub CheckBox9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        計算()
    End Sub

    Private Sub TextBoxH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxH.TextChanged

    End Sub

    Private Sub TextBoxW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxW.TextChanged, TextBoxH.TextChanged, TextBoxL.TextChanged, TextBox4.TextChanged
        計算()
    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        計算()
    End Sub
End Class
