' Tiles copies of the box outline group on the 尺寸台紙 layer into a grid of Model_H rows by Model_W
' columns. Each copy is moved by X1/Y1 offsets: singModel_Wd + Gap_W per column, and singModel_Hd
' + Gap_H − UseCommon_distance per row. Even rows are shifted by UseCommon_distanceX. Those even
' rows either come from a second group, Dstr_BoxGroup2, prepared by 雙插盒換邊 when CheckBox8 is
' checked, or are rotated copies of the main group.
Partial Public Class B001雙蓋盒frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Horizontal shift applied to even rows so they stagger against the odd rows.
    ''' </summary>
    Private UseCommon_distanceX As Single

    ''' <summary>
    ''' Box height used in the vertical row step, which subtracts UseCommon_distance so neighbouring
    ''' rows overlap by that amount.
    ''' </summary>
    Private singModel_Hd As Single
    ''' <summary>
    ''' Box width; together with Gap_W it sets the column pitch.
    ''' </summary>
    Private singModel_Wd As Single

    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton

    Sub 拼版()
        Dim w As Integer, h As Integer
        Dim X1 As Single = 0
        Dim Y1 As Single = 0
        ' Checked: even rows copy the separately prepared Dstr_BoxGroup2 instead of being rotated,
        ' and that group is deleted once the grid is built.
        If CheckBox8.Checked = True Then
            雙插盒換邊()
            For h = 1 To Model_H
                If w = 1 And h = 1 Then
                    X1 = 0
                ElseIf h = 1 Then
                    X1 = 0
                Else
                    ' Example: singModel_Hd 200, Gap_H 10 and UseCommon_distance 30 put row 2 at
                    ' Y1 180 and row 3 at Y1 360.
                    Y1 = Y1 + singModel_Hd + Gap_H - UseCommon_distance
                    If h Mod 2 = 0 Then
                        X1 = UseCommon_distanceX
                    Else
                        X1 = 0
                    End If
                End If

                For w = 1 To Model_W
                    ' In row 1, column 1 is the original shape itself, so only columns 2 and up
                    ' are duplicated; later rows duplicate every column. Example: singModel_Wd 100
                    ' and Gap_W 5 give X1 105 and 210.
                    If h = 1 Then
                        If w > 1 Then
                            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                            S1.Name = "Dstr_BoxGroup" & h & "-" & w
                            If h Mod 2 = 0 Then
                                S1.Rotate(180.0)
                            End If
                            X1 = X1 + singModel_Wd + Gap_W
                            S1.Move(X1, Y1)
                        End If
                    Else
                        If w > 1 Then
                            X1 = X1 + singModel_Wd + Gap_W
                        End If
                        If h Mod 2 = 0 Then
                            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2").Duplicate
                        Else
                            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                        End If
                        S1.Name = "Dstr_BoxGroup" & h & "-" & w

                        S1.Move(X1, Y1)
                    End If
                Next
            Next
            ' Removing the second template leaves only the placed copies.
            Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup2").Delete()
        Else
            For h = 1 To Model_H
                If w = 1 And h = 1 Then
                    X1 = 0
                ElseIf h = 1 Then
                    X1 = 0
                Else
                    Y1 = Y1 + singModel_Hd + Gap_H - UseCommon_distance
                    If h Mod 2 = 0 Then
                        ' With RadioButton5 checked, PastLeft_Check keeps even rows at X1 0;
                        ' otherwise they shift by UseCommon_distanceX.
                        If RadioButton5.Checked Then
                            If PastLeft_Check.Checked Then
                                X1 = 0
                            Else
                                X1 = UseCommon_distanceX
                            End If
                        Else
                            X1 = UseCommon_distanceX
                        End If
                    Else
                        X1 = 0
                    End If
                End If

                For w = 1 To Model_W
                    If h = 1 Then
                        If w > 1 Then

                            S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                            ' These names carry only the column, so copies in different rows share
                            ' a name.
                            S1.Name = "Dstr_BoxGroup" & w
                            If h Mod 2 = 0 Then
                                S1.Rotate(180.0)
                            End If
                            X1 = X1 + singModel_Wd + Gap_W
                            S1.Move(X1, Y1)
                        End If
                    Else
                        If w > 1 Then
                            X1 = X1 + singModel_Wd + Gap_W
                        End If

                        S1 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                        S1.Name = "Dstr_BoxGroup" & w
                        ' Without RadioButton5, even-row copies are turned 180°.
                        If h Mod 2 = 0 Then
                            If RadioButton5.Checked Then

                            Else
                                S1.Rotate(180.0)
                            End If
                        End If

                        S1.Move(X1, Y1)
                    End If
                Next
            Next
        End If

    End Sub
End Class
