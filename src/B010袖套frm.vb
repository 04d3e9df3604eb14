' Builds a four-panel sleeve box with a paste flap as a drawing from sizes typed in mm, then tiles
' copies of it across one sheet. 計算 reads every input and derives the flap width, sheet size,
' layout direction and sheet count; each input's change handler reruns it once Load has set
' InitFlage. Button1 reruns it, opens a new document sized to the sheet, and draws one box with
' Sleevebox1, which calls K線 and groups the result as "Dstr_BoxGroup". It then passes that group
' to 拼版, or to 拼版轉向 when the sheet was turned. The form-level fields carry the derived sizes from
' 計算 to the drawing methods, so 計算 must run before them.
Option Strict Off
Option Explicit On
Partial Public Class B010袖套frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Corner points of one box, set in Sleevebox1: indices 1 to 5 run left to right along the top
    ''' edge, and 8 to 12 run right to left along the bottom edge, SL lower.
    ''' </summary>
    Dim Ax(50) As Single
    Dim Ay(50) As Single
    Dim InsertSize As Single
    Dim DX(50) As Single
    Dim DY(50) As Single
    ''' <summary>
    ''' Fold-line endpoints, copied in top/bottom pairs from Ax/Ay by K線.
    ''' </summary>
    Dim CX(40) As Single
    Dim CY(40) As Single
    Dim Wid_size As Single
    Dim Heig_Size As Single
    ''' <summary>
    ''' Ends of the closing edge on the side opposite the paste flap.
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
    Dim TonMoveSize As Single
    Dim Gap_W As Single
    Dim Gap_H As Single
    Dim AppraiseNumber As Long
    ''' <summary>
    ''' Stays False until Load finishes, so change handlers that fire while the designer fills the
    ''' controls do not run 計算 early.
    ''' </summary>
    Dim InitFlage As Boolean
    ''' <summary>
    ''' Set by 計算 when the tiled height exceeds the width; Button1 then lays the boxes out with
    ''' 拼版轉向.
    ''' </summary>
    Dim TurnTo_Flage As Boolean
    Dim SingModel_Wd As Single
    Dim singModel_Hd As Single = 0
    Dim UseCommon_distance As Single
    Dim Paper_Gap As Single
    Dim Grip_Size As Single
    Dim Model_W As Integer
    Dim Model_H As Integer
    Dim s2 As Object

    Private Sub 袖套frm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        InitFlage = False
        ' Restores the unit saved at close, falling back to "寸" when none is stored.
        ComboBox1.Text = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\DrawMaker", "UnitSet", "寸"), "寸")
        PictureBox5.Image = StarUp_frm.TitlePicture.Image
        Select Case SoftFunction
            Case 4
            Case 3
            Case 2
            Case 1
            ' A SoftFunction of 0 shows a message and ends the whole program; 1 to 4 pass through.
            Case 0
                MsgBox("體驗版到期")
                End
        End Select

        ' Calculation is enabled only once the controls hold their starting values, then runs once
        ' to fill the result labels.
        InitFlage = True
        計算()


    End Sub



    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        StarUp_frm.Show()
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try


            If OpenCorelDraw() = False Then Exit Sub
            Me.WindowState = FormWindowState.Minimized '縮小 袖套1_frm

            計算()
            ' The recalculation just before this gives the page size and layout flag for the
            ' current inputs.
            SetNewPage()
            With DOC1.MasterPage

                ' The page takes the full sheet size, margins and grip included, already swapped
                ' when TurnTo_Flage is set.
                .SetSize(Wid_size, Heig_Size)
            End With

            ''=============== Make User Name ============
            UsersName(0, -(Heig_Size / 2 - 0.5), SL * 10 & " X " & SW * 10 & " X " & SH * 10 & "mm")

            Call Sleevebox1()
            If TurnTo_Flage = True Then
                Call 拼版轉向()
            Else
                Call 拼版()
            End If

            全螢幕預覽()


        Catch ex As Exception
            ' Any exception ends the click with its message shown in a box.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The same unit code is set on the application and on the new document, and the layer named by
    ''' the resource 尺寸台紙 is added for Sleevebox1 to draw on.
    ''' </summary>
    Sub SetNewPage()
        Draw.Unit = 4
        DOC1 = Draw.CreateDocument
        DOC1.Unit = 4
        DOC1.Pages(1).CreateLayer(My.Resources.尺寸台紙)


    End Sub


    Sub Sleevebox1()


        ' Example: SW 10, SH 5, SL 20, paste left, InsertSize 1.5 and Paper_Gap 0.5 give movex -2
        ' and movey 20.5, so the top edge runs through x 2, 12, 17, 27 and 32 at y 20.5, and the
        ' bottom edge lies at y 0.5.
        Ax(1) = -movex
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

        ' The closing edge is the side without the flap: the left edge when pasting right, the
        ' right edge otherwise.
        If PastRight_Check.Checked = True Then
            BX(0) = Ax(1)
            BY(0) = Ay(1)
            BX(1) = Ax(12)
            BY(1) = Ay(12)
        Else
            BX(0) = Ax(8)
            BY(0) = Ay(8)
            BX(1) = Ax(5)
            BY(1) = Ay(5)
            End If


        ''海基線======================================================
        Draw.ActivePage.Layers(My.Resources.尺寸台紙).Activate
        ''=================================================================================
        crv = Draw.ActiveDocument.CreateCurve
        sx = Draw.ActiveLayer.CreateLineSegment(Ax(1), Ay(1), Ax(1), Ay(1))
        ' Both branches issue the same pieces in different orders; the flap is anchored at the
        ' top-right corner for "R" and the top-left corner for "L".
        If PastRight_Check.Checked = True Then
            LineGO1(Ax, Ay, 1, 5, 0) : PastSide(Ax(5), Ay(5), SL, InsertSize, "R") : LineGO1(Ax, Ay, 8, 12, 0) : LineGO1(BX, BY, 0, 1, 0)
        Else : LineGO1(Ax, Ay, 1, 5, 0) : LineGO1(BX, BY, 0, 1, 0) : LineGO1(Ax, Ay, 8, 12, 0) : PastSide(Ax(1), Ay(1), SL, InsertSize, "L")
        End If
        ' crv is copied into the shape only after every segment call, so the outline must be
        ' complete before this line.
        sX.Curve.CopyAssign(crv)
        sX.Fill.ApplyNoFill()
        sX.Name = "Dstr_BoxTM_Line"
        sX.Selected = True
        SetOutLineColor(0, sX) ''底色 ''04/18/2008

        ''保留顏色
        ''''=================================================================================
        ''J製作------------------------------------------------------------
        K線()
        ''海基線--------------------------------------------------------------
        Draw.ActiveDocument.CreateSelection(Draw.ActivePage.Layers(My.Resources.尺寸台紙).SelectableShapes("Dstr_Boxk_Line"), Draw.ActivePage.Layers(My.Resources.尺寸台紙).SelectableShapes("Dstr_BoxTM_Line"))

        ' One group holding the outline and fold lines gives the layout methods a single shape to
        ' duplicate and move.
        S1 = Draw.ActiveSelection.Group
        S1.Name = "Dstr_BoxGroup"
        Draw.ActivePage.Layers(My.Resources.尺寸台紙).Activate


    End Sub

    ''' <summary>
    ''' Draws the vertical fold lines as one shape: the panel boundaries at Ax(2), Ax(3) and Ax(4),
    ''' plus the edge where the flap joins, which is the left edge when pasting left and the right
    ''' edge when pasting right.
    ''' </summary>
    Sub K線()
        If PastRight_Check.Checked = False Then
            CX(1) = Ax(1) : CY(1) = Ay(1)
            CX(2) = Ax(12) : CY(2) = Ay(12)

            crv = Draw.ActiveDocument.CreateCurve
            sx = Draw.ActiveLayer.CreateLineSegment(CX(1), CY(1), CX(1), CY(1)) : LineGO1(CX, CY, 1, 2, 1)

        Else
            crv = Draw.ActiveDocument.CreateCurve
            sx = Draw.ActiveLayer.CreateLineSegment(CX(3), CY(3), CX(3), CY(3))
        End If
        CX(3) = Ax(2) : CY(3) = Ay(2)
        CX(4) = Ax(11) : CY(4) = Ay(11) : LineGO1(CX, CY, 3, 4, 1)

        CX(5) = Ax(3) : CY(5) = Ay(3)
        CX(6) = Ax(10) : CY(6) = Ay(10) : LineGO1(CX, CY, 5, 6, 1)


        CX(7) = Ax(4) : CY(7) = Ay(4)
        CX(8) = Ax(9) : CY(8) = Ay(9) : LineGO1(CX, CY, 7, 8, 1)


        If PastRight_Check.Checked = True Then
            CX(9) = Ax(5) : CY(9) = Ay(5)
            CX(10) = Ax(8) : CY(10) = Ay(8) : LineGO1(CX, CY, 9, 10, 1)

        End If

        sX.Curve.CopyAssign(crv)
        sX.Fill.ApplyNoFill()
        sX.Name = "Dstr_Boxk_Line"


    End Sub

    Private Sub 袖套frm_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Saving the unit here lets the next Load restore it.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\DrawMaker", "UnitSet", ComboBox1.Text)
        StarUp_frm.Show()
    End Sub

    Private Sub 袖套frm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Shows PictureBox2 when PastLeft_Check is checked and PictureBox1 otherwise.
    ''' </summary>
    Sub ShowPicture()
        Dim PictureBoxs() As PictureBox = {PictureBox1, PictureBox2}
        Dim PicIndex As Integer

        If PastLeft_Check.Checked = True Then
            PicIndex = 1
        Else
            PicIndex = 0
        End If

        For i As Integer = 0 To 1
            If i = PicIndex Then
                PictureBoxs(i).Visible = True
            Else
                PictureBoxs(i).Visible = False
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Also wired to PastRight_Check, so a change there runs this handler and the next one;
    ''' recalculation is needed because movex depends on the flap side.
    ''' </summary>
    Private Sub PastLeft_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastLeft_Check.CheckedChanged, PastRight_Check.CheckedChanged
        ShowPicture()
        計算()

    End Sub

    Private Sub PastRight_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PastRight_Check.CheckedChanged
        ShowPicture()

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Public Sub New()
        MyBase.New()

        If LanguageID <> "" Then


            ' The culture is set before InitializeComponent so the form's localized resources load
            ' in LanguageID's culture.
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(LanguageID)

        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Sub 計算()

        If InitFlage = False Then Exit Sub


        ' Lengths are typed in mm and divided by 10; Button1 multiplies them back for the label.
        ' Val yields 0 for empty or non-numeric text.
        SL = Val(TextBox1.Text) / 10
        SW = Val(TextBox2.Text) / 10
        SH = Val(TextBox3.Text) / 10
        Model_H = Val(txtModel_H.Text)
        Model_W = Val(txtModel_W.Text)
        Paper_Gap = Val(txtPaper_Gap.Text) / 10
        Grip_Size = Val(txtGrip_Size.Text) / 10
        Gap_W = Val(txtGap_W.Text) / 10
        Gap_H = Val(txtGap_H.Text) / 10
        AppraiseNumber = Val(txtAppraiseNumber.Text)


        SH1 = SH - 0.2
        ' Rounded down to two decimals: SH 7.37 gives SR1 1.47 and SH2 7.37 + 3.68 = 11.05, which
        ' is then capped at SW/2 - 0.1.
        SR1 = Int(SH / 5 * 100) / 100 ''機器內建挖床
        SH2 = SH + Int(SH / 2 * 100) / 100
        If SH2 > SW / 2 Then SH2 = SW / 2 - 0.1
        A_Size = 0 : B_Size = 0.1

        ' Flap width by SH: 15 and up gives 3, above 5 gives 2, 3 to 5 gives 1.5, 2 up to 3 gives
        ' 1, and below 2 it is half of SH, so 1.2 gives 0.6.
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

        ' Two SW panels, two SH panels and the flap, less Walensize; SW 10, SH 5 and InsertSize
        ' 1.5 give 31.5 before the subtraction.
        SingModel_Wd = (SH + SW) * 2 + InsertSize - Walensize

        singModel_Hd = SL

        ' Gaps fall only between boxes: 3 columns with Gap_W 0.3 give 31.5 × 3 + 0.3 × 2 = 95.1.
        Wid_size = SingModel_Wd * Model_W + Gap_W * (Model_W - 1)

        Heig_Size = SL * Model_H + Gap_H * (Model_H - 1)

        ' The first box is offset by 1 plus Paper_Gap when the flap is on the right, or by the
        ' flap width plus Paper_Gap when it is on the left, leaving room for it.
        If PastRight_Check.Checked = True Then
            movex = -1 - Paper_Gap
        Else
            movex = -(InsertSize) - Paper_Gap
        End If

        movey = SL + Paper_Gap

        ' A layout taller than wide is swapped and flagged, so Button1 uses 拼版轉向.
        If Heig_Size > Wid_size Then
            Dim temp As Single
            temp = Heig_Size
            Heig_Size = Wid_size : Wid_size = temp
            TurnTo_Flage = True
        Else
            TurnTo_Flage = False
        End If

        ' Margins are added after the swap; CheckBox10 removes the extra 0.5 again.
        Wid_size = Wid_size + Paper_Gap * 2
        Heig_Size = Heig_Size + Paper_Gap + 0.5
        Heig_Size = Heig_Size + Grip_Size
        If CheckBox10.Checked = True Then
            Heig_Size = Heig_Size - 0.5
        End If
        ' Only the labels are converted; a ComboBox1 text matching none of these cases leaves them
        ' unchanged.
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


        Dim paperSum As Double
        paperSum = AppraiseNumber / (Model_W * Model_H)

        ' (paperSum × 10) Mod 10 is nonzero for a fractional count, so 1000 boxes at 3 × 2 per
        ' sheet give 166.67, rounded up to 167, while 1200 give exactly 200.
        If paperSum * 10 Mod 10 <> 0 Then
            paperSum = Int(paperSum) + 1 '20090104
        End If

        ' 1234 sheets show 234 here and 2 whole groups of 500 in labLin.
        labPaper.Text = Int(paperSum Mod 500)

        If paperSum >= 500 Then
            labLin.Text = (paperSum - Val(labPaper.Text)) / 500
        Else
            labLin.Text = 0
        End If

    End Sub

    ''' <summary>
    ''' The drawn group stays as the first cell and every other cell gets a duplicate, shifted by
    ''' SingModel_Wd - UseCommon_distance + Gap_W per column and singModel_Hd + Gap_H per row; a 2
    ''' by 3 grid makes five duplicates.
    ''' </summary>
    Sub 拼版() 'SingModel_Wd 為橫幅, singModel_Hd 為長度
        Dim i As Integer
        Dim j As Integer
        Dim XMove As Single
        Dim YMove As Single
        XMove = 0 : YMove = 0
        For j = 1 To Model_W
            If j = 1 And i = 1 Then
                XMove = 0
            ElseIf j = 1 Then
                XMove = 0
            Else
                XMove = XMove + SingModel_Wd - UseCommon_distance + Gap_W
            End If
            YMove = 0

            For i = 1 To Model_H
                If i = 1 Then
                    If j > 1 Then

                        s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                        s2.Name = "Dstr_BoxGroup" & j

                        s2.Move(XMove, YMove)


                    End If

                Else



                    ''乾淨的圖

                    YMove = YMove + singModel_Hd + Gap_H

                    s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    s2.Name = "Dstr_BoxGroup" & j
                    s2.Move(XMove, YMove)

                End If
            Next
        Next
    End Sub

    Sub 拼版轉向() 'SingModel_Wd 為橫幅, singModel_Hd 為長度
        Dim i As Integer
        Dim j As Integer
        Dim XMove As Single
        Dim YMove As Single
        XMove = 0 : YMove = 0
        s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup")
        s2.Rotate(90)
        ' After the turn the group is shifted by half the difference of its sides: singModel_Hd 20
        ' and SingModel_Wd 31.5 give -5.75 in x and 5.75 in y.
        s2.Move((singModel_Hd - SingModel_Wd) / 2, -(singModel_Hd - SingModel_Wd) / 2)

        s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
        s2.Name = "Dstr_BoxGroupB"
        ' The copy turned a further 180° serves even columns, so adjacent columns face opposite
        ' ways.
        s2.Rotate(180)
        For j = 1 To Model_W
            If j = 1 Then
                XMove = 0
            Else
                XMove = XMove + SingModel_Wd - UseCommon_distance + Gap_W
            End If
            If i = 1 Then
                YMove = 0
            End If
            YMove = 0
            For i = 1 To Model_H
                If i = 1 Then
                    If j <> 1 Then

                        If (j Mod 2) = 0 Then
                            s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroupB").Duplicate
                        Else
                            s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                        End If
                        s2.Name = "Dstr_BoxGroup" & i
                        If i = 1 Then
                            YMove = 0
                        Else
                            YMove = YMove + singModel_Hd + Gap_H
                        End If

                        ' Arguments are swapped because after the turn, columns step along y. Each
                        ' step keeps its own gap: Gap_W between columns, Gap_H between rows.
                        s2.Move(YMove, XMove)
                    End If

                Else
                    If (j Mod 2) = 0 Then
                        s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroupB").Duplicate
                    Else
                        s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    End If

                    s2.Name = "Dstr_BoxGroup" & i

                    YMove = YMove + singModel_Hd + Gap_H
                    s2.Move(YMove, XMove)
                End If
            Next
        Next
        ' After the loop j is Model_W + 1, so the 180° template is removed whenever at least one
        ' column was laid out.
        If j > 1 Then
            '刪掉原稿
            Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroupB").Delete()
        End If

    End Sub

    ''' <summary>
    ''' Every size change recalculates at once; before Load the call returns immediately.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox3.TextChanged, TextBox2.TextChanged
        計算()
    End Sub

    Private Sub txtGrip_Size_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGrip_Size.TextChanged, txtPaper_Gap.TextChanged, txtGap_W.TextChanged, txtGap_H.TextChanged, txtModel_W.TextChanged, txtModel_H.TextChanged, txtAppraiseNumber.TextChanged
        計算()
    End Sub

    ''' <summary>
    ''' Toggles the 0.5 height allowance, so the sheet size is recalculated.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        計算()

    End Sub
End Class
