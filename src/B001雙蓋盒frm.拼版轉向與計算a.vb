' Lays out copies of a box drawing on a sheet and works out the sheet size and sheet count for a
' box order. 計算a reads the form's text boxes, check boxes and radio buttons into shared fields
' such as box sizes, gaps, tuck, ear and row-overlap sizes. From those it derives the sheet width
' and height, the page offsets MoveX and MoveY, and the sheet counts. 拼版轉向 tiles copies of the
' group "Dstr_BoxGroup" in rows and columns using InsertSize, UseCommon_distance, Gap_W, Gap_H,
' Model_W and Model_H, so those fields must be current from 計算a before it runs.
Option Strict Off
Option Explicit On
Partial Public Class B001雙蓋盒frm
	Inherits System.Windows.Forms.Form
    Sub 拼版轉向()

        Dim f, g As Single
        Dim i, j As Integer
        f = 0
        g = 0


        S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup")

        S1.Rotate(90.0)
        ' After the quarter turn swaps the group's width and height, the group is shifted right
        ' and down by half their difference; for example, with Wd 20 and Hd 30 it moves 5 right
        ' and 5 down.
        S1.Move((singModel_Hd - singModel_Wd) / 2, (singModel_Hd - singModel_Wd) / -2)
        ' CheckBox8 uses two templates: after 雙插盒換邊, "Dstr_BoxGroup2" gets the same turn and shift
        ' and supplies the even rows.
        If CheckBox8.Checked = True Then
            雙插盒換邊()
            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2")
            S1.Rotate(90.0)
            S1.Move((singModel_Hd - singModel_Wd) / 2, (singModel_Hd - singModel_Wd) / -2)
            ' Every copy is duplicated from a template that stays where it is, so g (the row
            ' offset, given as x) and f (the column offset, given as y) are cumulative distances
            ' from that template.
            For i = 1 To Model_H
                If i = 1 Then
                    g = 0
                Else
                    ' Each row step subtracts UseCommon_distance so neighbouring rows share an
                    ' edge; with Hd 30, Gap_H 0.5 and UseCommon_distance 10, the rows start at 0,
                    ' 20.5 and 41.
                    g = g + singModel_Hd + Gap_H - UseCommon_distance
                End If
                If (i Mod 2 = 0) Then
                    f = UseCommon_distanceX
                Else
                    f = 0
                End If
                For j = 1 To Model_W
                    If i = 1 Then
                        ' In row 1, column 1 is the template itself, so only columns from 2 on get
                        ' copies, each one Wd plus Gap_W further on; with Wd 20 and Gap_W 0.5 that
                        ' gives 20.5, 41 and so on.
                        If j <> 1 Then
                            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                            S1.Name = "Dstr_BoxGroup" & i
                            If (i Mod 2 = 0) Then
                                S1.Rotate(180)
                                f = f + singModel_Hd + Gap_W - UseCommon_distance
                            Else
                                If (j Mod 2 = 0) Then
                                    f = f + singModel_Wd + Gap_W
                                Else
                                    f = f + singModel_Wd + Gap_W
                                End If
                            End If

                            S1.Move(g, f)

                        End If

                    Else

                        ' After the first row, even rows copy the second template and odd rows
                        ' copy the first.
                        If (i Mod 2 = 0) Then
                            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2").Duplicate
                        Else
                            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                        End If

                        S1.Name = "Dstr_BoxGroup" & i & "-" & j

                        If (j > 1) Then
                            f = f + singModel_Wd + Gap_W
                        End If

                        S1.Move(g, f)
                    End If
                Next
            Next
            ' The second template is removed once every even-row copy has been made from it.
            Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2").Delete()
        Else
            For i = 1 To Model_H
                If i = 1 Then
                    g = 0
                Else
                    g = g + singModel_Hd + Gap_H - UseCommon_distance
                End If
                ' Without the second template, even rows start at UseCommon_distanceX, less
                ' InsertSize unless PastLeft_Check or RadioButton5 is checked.
                If (i Mod 2 = 0) Then
                    If PastLeft_Check.Checked Then
                        f = UseCommon_distanceX
                    Else
                        If RadioButton5.Checked Then
                            f = UseCommon_distanceX
                        Else
                            f = UseCommon_distanceX - InsertSize
                        End If
                    End If
                Else
                    f = 0
                End If
                For j = 1 To Model_W
                    If i = 1 Then
                        If j <> 1 Then
                            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                            S1.Name = "Dstr_BoxGroup" & i
                            If (i Mod 2 = 0) Then
                                S1.Rotate(180)
                                f = f + singModel_Hd + Gap_W - UseCommon_distance
                            Else
                                If (j Mod 2 = 0) Then
                                    f = f + singModel_Wd + Gap_W
                                Else
                                    f = f + singModel_Wd + Gap_W
                                End If
                            End If
                            S1.Move(g, f)
                        End If
                    Else

                        S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                        S1.Name = "Dstr_BoxGroup" & i
                        ' Even-row copies get a half turn unless RadioButton5 is checked.
                        If (i Mod 2 = 0) Then
                            If RadioButton5.Checked Then
                            Else
                                S1.Rotate(180.0)
                            End If
                        End If
                        If (j > 1) Then
                            f = f + singModel_Wd + Gap_W
                        End If
                        S1.Move(g, f)
                    End If
                Next
            Next
        End If
    End Sub
	Sub 計算a()
		
		' Nothing is computed until InitFlage is set.
		If Not InitFlage Then Exit Sub
		
        ' Entered sizes are divided by 10, into the units that the "公分" display shows unconverted.
        SL = Val(TextBox1.Text) / 10 '盒子長

        SW = Val(TextBox2.Text) / 10 '盒子寬

        SH = Val(TextBox3.Text) / 10 '盒子搞

        Gap_W = Val(txtGap_W.Text) / 10
        Gap_H = Val(txtGap_H.Text) / 10
        ' The copy counts are used as entered, not scaled.
        Model_W = Val(txtModel_W.Text) '台紙之模版幾張切
        Model_H = Val(txtModel_H.Text)
        Paper_Gap = Val(txtPaper_Gap.Text) / 10 '台紙咬口量
        AppraiseNumber = Val(txtAppraiseNumber.Text)

        If CheckBox5.Checked Then   '加印
            TonWD = Val(TextBox6.Text) / 10
            TonHe = Val(TextBox5.Text) / 10
        Else
            TonWD = 0
            TonHe = 0
        End If

        If RadioButton1.Checked = True Then
            A_Size = 0 : B_Size = 0.1
        ElseIf RadioButton2.Checked = True Then
            A_Size = 0.15 : B_Size = 0.15
        ElseIf RadioButton3.Checked = True Then
            A_Size = 0.2 : B_Size = 0.2
        ElseIf RadioButton4.Checked = True Then
            A_Size = Val(TextBox4.Text) / 10 : B_Size = Val(TextBox4.Text) / 10
        End If
        Yb = A_Size / 2 '定義圓的半徑

        ' The tuck size comes from bands of box height; for example, SH 8 gives 2 and SH 1 gives
        ' 0.8.
        If SH >= 15 Then
            InsertSize = 3
		ElseIf (SH < 15) And (SH > 5) Then 
            InsertSize = 2
		ElseIf (SH <= 5) And (SH >= 2) Then 
            InsertSize = 1.5
        Else
            InsertSize = SH - 0.2
        End If
		
        Grip_Size = Val(txtGrip_Size.Text) / 10
		
        ' With CheckBox6, a grip of 3 against a tuck of 2 becomes 1.5, and a grip of 1 against a
        ' tuck of 2 becomes 1.3.
        If CheckBox6.Checked Then
            If (Grip_Size - InsertSize > 0) Then
                Grip_Size = Grip_Size - (InsertSize - 0.5)
            Else
                Grip_Size = InsertSize - Grip_Size + 0.3
            End If
        End If

        ' The ear size is a share of SH, so SH 8 gives 4. It is then capped at SW/2 − 0.2 (SW 6
        ' gives 2.8) and, with CheckBox7, at (SH + InsertSize)/2.
        If SH >= 10 Then
            EarSize = SH * 0.35
        ElseIf (SH >= 7) And (SH < 10) Then
            EarSize = SH * 0.5
        ElseIf (SH > 5) And (SH < 7) Then
            EarSize = SH * 0.7
        ElseIf (SH <= 5) And (SH > 2) Then
            EarSize = SH * 0.7
        ElseIf (SH <= 2) Then
            EarSize = SH * 0.8
        End If

        If EarSize >= SW / 2 Then EarSize = SW / 2 - 0.2

        If CheckBox7.Checked Then
            If EarSize > (SH + InsertSize) / 2 Then EarSize = (SH + InsertSize) / 2
        End If

        ' The row overlap is SH + InsertSize, less half of what two ears exceed it by; with SH +
        ' InsertSize 10 and EarSize 6, that is 9.
        If EarSize * 2 > SH + InsertSize Then
            UseCommon_distance = SH + InsertSize - ((EarSize * 2) - (SH + InsertSize)) / 2
        Else
            UseCommon_distance = SH + InsertSize
        End If
        ' The lid shift is added to the width only with RadioButton6 on and CheckBox8 off.
        If RadioButton6.Checked Then
            If CheckBox8.Checked Then
                CoveMoveSize = 0
            Else
                If PastLeft_Check.Checked Then
                    CoveMoveSize = SH + InsertSize  '蓋子往上移
                Else
                    CoveMoveSize = SH - InsertSize  '蓋子往上移
                End If
            End If
        Else
            CoveMoveSize = 0
        End If

        If CheckBox5.Checked Then
            TonMoveSize = Val(TextBox5.Text) / 10
        Else
            TonMoveSize = 0
        End If

		'寬=2* (蓋子寬 + 蓋子高 + 蓋舌高 )*幾折 + 咬口 
        Wid_Size = ((SH + SW) * 2 + InsertSize) * Model_W + Gap_W * (Model_W - 1) + Paper_Gap * 2 + CoveMoveSize
        '盒子高= (蓋舌高 + 蓋子長 +蓋子高	)*幾折 + 咬口量

        Heig_size = ((SH + InsertSize) * 2 + SL) * Model_H + Gap_H * (Model_H - 1) - UseCommon_distance * (Model_H - 1) + Grip_Size + TonMoveSize

        TurnTo_Flage = False

        ' Example: SH 8, SW 6, SL 10, InsertSize 2, a 2 × 2 layout, both gaps 0.5, Paper_Gap 1,
        ' Grip_Size 1, no shifts and an overlap of 10 give a width of 62.5 and a height of 51.5,
        ' so the sheet is not turned.
        If Heig_size > Wid_Size Then
            ' When turned, the grip is added to the new height and the two Paper_Gap margins to
            ' the new width, and TurnTo_Flage records the turn.
            Heig_size = (((SH + SW) * 2) + InsertSize) * Model_W + Gap_W * (Model_W - 1) + Paper_Gap * 2 + CoveMoveSize + Grip_Size
            ' The turned width, like the unturned height, takes off the shared edge between every
            ' pair of rows (Model_H - 1 times).
            Wid_Size = ((SH + InsertSize) * 2 + SL) * Model_H + Gap_H * (Model_H - 1) - UseCommon_distance * (Model_H - 1) + Paper_Gap * 2 + TonMoveSize
            TurnTo_Flage = True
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
        MoveY = -(Heig_size) + (SL + SH + InsertSize) + Grip_Size
		If PastLeft_Check.Checked = True Then MoveX = -(InsertSize) - Paper_Gap Else MoveX = -(Paper_Gap)
        '並數-第幾折=總套數/(幾折*並數)
        Dim paperSum As Double
        ' Sheets needed = order / boxes per sheet.
        paperSum = AppraiseNumber / (Model_W * Model_H)

        ' (paperSum * 10) Mod 10 on a Double is non-zero for any fractional part, so the count
        ' rounds up: 12.5 becomes 13, while 12 stays 12.
        If paperSum * 10 Mod 10 <> 0 Then paperSum = Int(paperSum) + 1

        ' The sheet count is split into a remainder below 500 and the number of whole 500s; for
        ' example, 1230 sheets show as 230 and 2.
        LabPaper.Text = Int(paperSum Mod 500)
        If paperSum >= 500 Then
            labLin.Text = (paperSum - Val(LabPaper.Text)) / 500 '亮數
        Else
            labLin.Text = 0
        End If
	End Sub
End Class
