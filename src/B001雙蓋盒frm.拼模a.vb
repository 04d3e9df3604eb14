' Lays out a grid of copies of a box die-line group in the active CorelDRAW document, in one of
' two orientations. Both methods compute a column pitch from SH, SW, InsertSize and Gap_W and a
' row pitch from SH, InsertSize, SL, Gap_H and UseCommon_distance. They first fill out the line
' that holds the original Dstr_BoxGroup on the 尺寸台紙 layer, then add Model_H - 1 more lines of
' Model_W copies each. When CheckBox8 is ticked, 雙插盒換邊 runs first and odd lines use
' Dstr_BoxGroup2; otherwise RadioButton6 turns odd lines by 180 degrees.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class B001雙蓋盒frm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Form-level layout settings shared by both methods; Gap_W and Gap_H widen the pitch between
	''' copies.
	''' </summary>
	Dim InsertSize As Single
	Dim Gap_W As Single
	Dim Gap_H As Single
	''' <summary>
	''' Model_W is the copy count per line and Model_H the line count, including the line with the
	''' original.
	''' </summary>
	Dim Model_W As Integer
	Dim Model_H As Integer
	'設定中立值
	Dim CoveMoveSize As Single
	''' <summary>
	''' TonMoveSize is subtracted from every added line's offset along the line-step axis.
	''' </summary>
	Dim TonMoveSize As Single
	''' <summary>
	''' Subtracted from the row pitch, so a positive value pulls rows closer.
	''' </summary>
	Dim UseCommon_distance As Single

	Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
	Friend WithEvents txtModel_W As System.Windows.Forms.TextBox
	Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox

	Public Sub 拼模a()
        '正向摺疊

        Dim I As Integer
        Dim L_Index As Integer
        Dim H_Index As Integer

        Dim L_MoveSize As Double

        Dim W_Distance As Double
        Dim H_Distance As Double

        Dim Temp As Object

        ' Example: SH=50, SW=80, InsertSize=15, Gap_W=5 gives (130)*2+20 = 280.
        W_Distance = (SH + SW) * 2 + InsertSize + Gap_W

        ' Example: SH=50, InsertSize=15, SL=100, Gap_H=5, UseCommon_distance=0 gives 130+105 =
        ' 235.
        H_Distance = (SH + InsertSize) * 2 + SL + Gap_H - UseCommon_distance

        Temp = VB.CreateObject(" CorelDRAW.Shape", "")

        L_MoveSize = 0

        ' Completes the first row rightward from the original; this count comes from the text box,
        ' not Model_W, and a non-numeric entry gives 0 so no copies are made.
        For L_Index = 1 To Val(txtModel_W.Text) - 1
            Temp = mod_Module1.Draw.ActiveLayer.Shapes("Dstr_BoxTM_Line").Duplicate '尺寸台紙的印版
            Temp = mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
            Temp.Move(W_Distance * L_Index, L_MoveSize * I)
            Temp.OrderToFront()

            Temp.Name = "Dstr_BoxTM_Line_W" & L_Index

        Next L_Index

        '插模換邊
        If CheckBox8.Checked = True Then
            雙插盒換邊()
            ' Rows start at index 1 because the first row is already done; each of them also fills
            ' column 0.
            For H_Index = 1 To Model_H - 1
                L_Index = 0
                ' Reset per row, so in this branch columns sit exactly on the W_Distance pitch.
                CoveMoveSize = 0
                For I = 1 To Model_W
                    ' Odd rows take the Dstr_BoxGroup2 variant, even rows the original group.
                    If ((H_Index Mod 2)) = 1 Then
                        Temp = mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2").Duplicate
                    Else
                        Temp = mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    End If

                    ' Rows go downward: with H_Distance=235 and TonMoveSize=0, row 2 lands at y =
                    ' -470.
                    Temp.Move(W_Distance * L_Index + CoveMoveSize, -H_Distance * H_Index - TonMoveSize)
                    Temp.OrderToFront()

                    ' Names carry only the column index, so the same name recurs in every row.
                    Temp.Name = "Dstr_BoxTM_Line_W" & L_Index

                    L_Index = L_Index + 1
                Next I
            Next H_Index
            ' Dstr_BoxGroup2 must exist before the loop and is removed once all copies are made.
            mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2").Delete()
        Else
            For H_Index = 1 To Model_H - 1
                L_Index = 0
                For I = 1 To Model_W
                    Temp = mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    If RadioButton6.Checked = True Then
                        If ((H_Index Mod 2)) = 1 Then
                            Temp.Rotate(180)
                        End If
                    End If
                    ' CoveMoveSize is not reset here, so its current value shifts every copy
                    ' sideways.
                    Temp.Move(W_Distance * L_Index + CoveMoveSize, -H_Distance * H_Index - TonMoveSize)
                    Temp.OrderToFront()

                    Temp.Name = "Dstr_BoxTM_Line_W" & L_Index

                    L_Index = L_Index + 1
                Next I
            Next H_Index
        End If


    End Sub
    Public Sub 拼模轉向a()
        '轉向
        Dim H_Index As Integer
        Dim L_Index As Integer
        Dim N_Index As Integer
        Dim H_MoveSize As Double
        Dim H_Distance As Double
        Dim W_Distance As Double
        Dim Temp As Object
        Dim RotateValue As Single

        H_MoveSize = 0

        ' Same pitches as 拼模a, but W_Distance now steps downward and H_Distance steps rightward.
        W_Distance = (SH + SW) * 2 + InsertSize + Gap_W
        H_Distance = (SH + InsertSize) * 2 + SL + Gap_H - UseCommon_distance
        Temp = VB.CreateObject(" CorelDRAW.Shape", "")

        ' Builds the first column downward from the original using Model_W.
        For L_Index = 1 To Model_W - 1
            Temp = mod_Module1.Draw.ActiveLayer.Shapes("Dstr_BoxTM_Line").Duplicate '尺寸台紙的印版
            Temp = mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate

            Temp.Move(H_MoveSize * L_Index, -(W_Distance * L_Index))
            Temp.OrderToFront()

            Temp.Name = "Dstr_BoxTM_Line_W" & L_Index

        Next L_Index


        '插模換邊
        If CheckBox8.Checked = True Then
            雙插盒換邊()

            For H_Index = 1 To Model_H - 1
                L_Index = 0
                CoveMoveSize = 0
                For N_Index = 1 To Model_W
                    If ((H_Index Mod 2)) = 1 Then
                        Temp = mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2").Duplicate
                    Else
                        Temp = mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    End If

                    ' Axes are swapped: H_Index sets x and the column index sets a negative y.
                    Temp.Move(H_Distance * H_Index - TonMoveSize, -W_Distance * L_Index + CoveMoveSize)
                    Temp.OrderToFront()

                    Temp.Name = "Dstr_BoxTM_Line_W" & L_Index

                    L_Index = L_Index + 1
                Next N_Index
            Next H_Index
            mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2").Delete()
        Else
            For H_Index = 1 To Model_H - 1
                L_Index = 0
                For N_Index = 1 To Model_W
                    Temp = mod_Module1.Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    If RadioButton6.Checked = True Then
                        ' RotateValue is only assigned here, so with RadioButton6 unchecked it
                        ' stays 0.
                        If ((H_Index Mod 2)) = 0 Then
                            '不旋轉
                            RotateValue = 0
                        Else
                            Temp.Rotate(-180.0)
                            ' The rotated copy is shifted by -CoveMoveSize; with CoveMoveSize=10
                            ' its y drops by 10.
                            RotateValue = -CoveMoveSize
                        End If
                    End If
                    Temp.Move(H_Distance * H_Index - TonMoveSize, -W_Distance * L_Index + RotateValue)
                    Temp.OrderToFront()

                    Temp.Name = "Dstr_BoxTM_Line_W" & L_Index

                    L_Index = L_Index + 1
                Next N_Index
            Next H_Index
        End If


    End Sub
End Class
