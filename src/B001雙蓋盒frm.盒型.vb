' Draws the die line of a double-lid box on the active drawing document. 雙插盒換邊 fills the vertex
' arrays Ax/Ay for four side panels (SH, SW, SH, SW wide) between two long edges SL apart. It then
' calls the panel helpers in a fixed order, copying each helper's crease endpoints from
' Kline_X/Kline_Y into numbered KLineX/KLINEY slots before K_Line1 runs. The form's checkboxes and
' radio buttons choose the ear helper, tongue or plain edge, paste-tab side and lid placement. The
' outline and creases are grouped under a name whose suffix separates the normal box from the
' swapped one.
Partial Public Class B001雙蓋盒frm
    Inherits System.Windows.Forms.Form

    '換邊
    Dim EarSize As Single
    ''' <summary>
    ''' TonHe and TonWD are passed to every TonugLine1 call, and TonWD also to every UP_lid1 call.
    ''' </summary>
    Dim TonWD As Single
    Dim TonHe As Single
    ''' <summary>
    ''' Yb shortens the left end edge at both ends: with SL = 100 and Yb = 2, that edge or its paste
    ''' tab runs 96 long.
    ''' </summary>
    Dim Yb As Single
    ''' <summary>
    ''' MoveX and MoveY are subtracted from vertex 1, so they shift the whole layout, since every
    ''' other vertex is built from it.
    ''' </summary>
    Dim MoveX As Single
    Dim MoveY As Single

    Friend WithEvents EarRadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Whichever end this does not select gets the paste tab; the selected end gets a plain edge.
    ''' </summary>
    Friend WithEvents PastLeft_Check As System.Windows.Forms.RadioButton


    ''' <summary>
    ''' The normal double-lid box: the top lid over the first side panel, grouped as "Dstr_BoxGroup"
    ''' with its outline "Dstr_BoxTM_Line" and creases "Dstr_Boxk_Line".
    ''' </summary>
    Public Sub TwoLidBOX雙蓋盒()
        雙插盒換邊(True)
    End Sub

    ''' <summary>
    ''' Lays out the swapped-side double-lid box, or with Normal the normal one, whose lids are the
    ''' other way round. It fills the Ax/Ay vertices from SL, SW, SH,
    ''' A_Size, B_Size, InsertSize and Yb. It draws each panel with the helpers and stores the
    ''' crease endpoints in KLineX/KLINEY. The result is grouped as "Dstr_BoxGroup2", the normal box
    ''' as "Dstr_BoxGroup".
    ''' </summary>
    Public Sub 雙插盒換邊(Optional ByVal Normal As Boolean = False)
        ' The suffix is "" for the normal box and "2" for the swapped one, so the names given
        ' below match the names searched for at the end.
        Dim 版 As String = If(Normal, "", "2")

        '且運算還是不太清楚
        Ax(1) = -MoveX
        ' Example with MoveX = MoveY = 0, SL = 100, SW = 50, SH = 30 and Yb = 2: the first long
        ' edge is y = 100, with x = 0, 30 (7), 80 (14), 110 (20) and 160 (21). The second long
        ' edge is y = 0, running back through 31 (110), 37 (80) and 38 (30) to 44 (0, 2).
        Ay(1) = -MoveY + SL
        Ax(2) = Ax(1) + B_Size
        Ay(2) = Ay(1)
        Ax(6) = Ax(1) + (SH - A_Size)
        Ay(6) = Ay(1)
        Ax(7) = Ax(1) + SH
        Ay(7) = Ay(1)
        Ax(8) = Ax(7)
        Ay(8) = Ay(7) + SH 'H1        
        Ax(10) = Ax(8) + InsertSize / 2
        Ay(10) = Ay(8) + InsertSize
        Ax(11) = Ax(8) + (SW - InsertSize / 2)
        Ay(11) = Ay(8) + InsertSize
        Ax(13) = Ax(8) + SW
        Ay(13) = Ay(8)
        Ax(14) = Ax(7) + SW
        Ay(14) = Ay(7)
        Ax(15) = Ax(14) + A_Size    'Second Right Line
        Ay(15) = Ay(14)
        Ax(19) = Ax(14) + (SH - B_Size)
        Ay(19) = Ay(14)
        Ax(20) = Ax(14) + SH
        Ay(20) = Ay(14) 'H1
        Ax(21) = Ax(20) + SW
        Ay(21) = Ay(20)
        Ax(22) = Ax(21) + InsertSize
        Ay(22) = Ay(21) - 0.5
        Ax(23) = Ax(22)
        Ay(23) = Ay(21) - (SL - 0.5)
        Ax(24) = Ax(21)
        Ay(24) = Ay(21) - SL
        Ax(25) = Ax(24)
        Ay(25) = Ay(24) - SH  'H1
        Ax(27) = Ax(25) - InsertSize / 2
        Ay(27) = Ay(25) - InsertSize
        Ax(28) = Ax(25) - (SW - InsertSize / 2)
        Ay(28) = Ay(27)
        Ax(30) = Ax(25) - SW
        Ay(30) = Ay(25)
        Ax(31) = Ax(24) - SW
        Ay(31) = Ay(24)
        Ax(32) = (Ax(24) - SW) - A_Size 'Line76       
        Ay(32) = Ay(24)
        Ax(36) = Ax(31) - (SH - B_Size)
        Ay(36) = Ay(31)
        Ax(37) = Ax(31) - SH
        Ay(37) = Ay(36) 'H1
        Ax(38) = Ax(37) - SW
        Ay(38) = Ay(37)
        Ax(39) = Ax(38) - B_Size
        Ay(39) = Ay(38)
        Ax(43) = Ax(38) - (SH - A_Size)
        Ay(43) = Ay(38)
        Ax(44) = Ax(38) - SH '(1=1)
        Ay(44) = Ay(38) + Yb 'Y1-H1-H1-(T1-H1=0)
        Ax(45) = Ax(1)
        Ay(45) = Ay(1) - Yb
                                    '第一區無雙插盒,只有海棉厚度
        '取開始點1() 到 起始點()
        '1-6l=6r  2-7l=7r--------------2 to 7

        '----樣式
        crv = Draw.ActiveDocument.CreateCurve
        ' The segment has zero length and only reserves the shape; its geometry is replaced from
        ' crv once every panel below has been drawn.
        sX = Draw.ActiveLayer.CreateLineSegment(Ax(1), Ay(2), Ax(1), Ay(2))          'BOX左

        ' The first long edge, from x = 0, takes ear, lid-or-tongue, ear and tongue-or-lid over
        ' widths SH, SW, SH, SW.
        If EarRadioButton1.Checked Then
            BoxEarNew1(Ax(1), Ay(2), EarSize, SH, A_Size, B_Size, 1, 0)

        Else
            BoxEarNew2(Ax(1), Ay(2), EarSize, SH, A_Size, B_Size, 1, 0)
        End If
        ' Ear creases are copied out right after each ear call, before the next helper also hands
        ' its results back through Kline_X/Kline_Y.
        KLineX(0) = Kline_X(1)      'Kline 全部的起始點-一個+
        KLINEY(0) = Kline_Y(1)
        KLineX(1) = Kline_X(2)
        KLINEY(1) = Kline_Y(2)
        If Normal Then 上蓋(Ax(7), Ay(7)) Else 上舌邊(Ax(7), Ay(7))

        'Line70=自己的左邊
        If EarRadioButton1.Checked = True Then
            BoxEarNew1(Ax(14), Ay(14), EarSize, SH, A_Size, B_Size, 0, 1)
        Else
            BoxEarNew2(Ax(14), Ay(14), EarSize, SH, A_Size, B_Size, 0, 1)
        End If
        KLineX(2) = Kline_X(1)
        KLINEY(2) = Kline_Y(1)
        KLineX(3) = Kline_X(2)
        KLINEY(3) = Kline_Y(2)

        If Normal Then 上舌邊(Ax(20), Ay(20)) Else 上蓋(Ax(20), Ay(20))

        '===================

        If PastLeft_Check.Checked Then      '連邊
            ' The right end gets a plain edge from 21 to 24 when PastLeft_Check is checked, and a
            ' paste tab otherwise.
            BX(1) = Ax(21) : BY(1) = Ay(21)
            BX(2) = Ax(24) : BY(2) = Ay(24)
            LineGO1(BX, BY, 1, 2, 0)

        Else
            PastSideNew(Ax(21), Ay(21), SL, InsertSize, "R")
        End If

        ' The swapped box with RadioButton6 unchecked, or the normal box with it checked, takes
        ' the usual order: a top line or tongue, then a dust flap, the lid, and a dust flap.
        ' Otherwise the lid moves to point 24 and the line or tongue moves to point 38.
        If RadioButton6.Checked = Normal Then
            '--BOX左---------------------------------------
            BX(1) = Ax(24) : BY(1) = Ay(24)
            BX(2) = Ax(31) : BY(2) = Ay(31)
            If CheckBox5.Checked Then
                ' The tongue starts at point 31 and spans SW back to point 24, opening "down",
                ' opposite to the "up" tongue on the first long edge.
                TonugLine1(BX(2), BY(2), SW, TonHe, TonWD, 1, "down")
                KLineX(24) = Kline_X(1)
                KLINEY(24) = Kline_Y(1)
                KLineX(25) = Kline_X(2)
                KLINEY(25) = Kline_Y(2)
                KLineX(26) = Kline_X(3)
                KLINEY(26) = Kline_Y(3)
                KLineX(27) = Kline_X(4)
                KLINEY(27) = Kline_Y(4)

            Else
                LineGO1(BX, BY, 1, 2, 0)          'LINE
            End If

            '=======================
            If EarRadioButton1.Checked = True Then
                BoxEarNew1(Ax(31), Ay(31), EarSize, SH, A_Size, B_Size, 3, 0)
            Else
                BoxEarNew2(Ax(31), Ay(31), EarSize, SH, A_Size, B_Size, 3, 0)
            End If
            KLineX(4) = Kline_X(1)
            KLINEY(4) = Kline_Y(1)
            KLineX(5) = Kline_X(2)
            KLINEY(5) = Kline_Y(2)
            '--BOX上---------------------------------------
            UP_lid1(Ax(37), Ay(37), SW, SH, InsertSize, TonWD, 1, Kline_X, Kline_Y)
            '----------------------------
            If CheckBox5.Checked Then
                ' With a tongue this lid fills slots 15-18, and without one it fills 13-14. 上蓋
                ' uses 11-14 only with a tongue and 11-12 without, so the two lids never overwrite
                ' each other's slots.
                KLineX(15) = Kline_X(1)
                KLINEY(15) = Kline_Y(1)
                KLineX(16) = Kline_X(2)
                KLINEY(16) = Kline_Y(2)
                KLineX(17) = Kline_X(3)
                KLINEY(17) = Kline_Y(3)
                KLineX(18) = Kline_X(4)
                KLINEY(18) = Kline_Y(4)


            Else
                KLineX(13) = Kline_X(1)        'LINE
                KLINEY(13) = Kline_Y(1)
                KLineX(14) = Kline_X(2)
                KLINEY(14) = Kline_Y(2)

            End If

            '--BOX右---------------------------------------
            If EarRadioButton1.Checked = True Then
                BoxEarNew1(Ax(38), Ay(38), EarSize, SH, A_Size, B_Size, 2, 1)
            Else
                BoxEarNew2(Ax(38), Ay(38), EarSize, SH, A_Size, B_Size, 2, 1)
            End If
            KLineX(6) = Kline_X(1)
            KLINEY(6) = Kline_Y(1)
            KLineX(7) = Kline_X(2)
            KLINEY(7) = Kline_Y(2)

        Else   '---用雙插盒兩邊都換---------------------------------------------
            ' Here the lid starts at point 24 and the line or tongue moves to 37-38, with the ear
            ' order arguments reversed to match.
            UP_lid1(Ax(24), Ay(24), SW, SH, InsertSize, TonWD, 1, Kline_X, Kline_Y)
            '----------------------------
            If CheckBox5.Checked Then
                KLineX(15) = Kline_X(1)
                KLINEY(15) = Kline_Y(1)
                KLineX(16) = Kline_X(2)
                KLINEY(16) = Kline_Y(2)
                KLineX(17) = Kline_X(3)
                KLINEY(17) = Kline_Y(3)
                KLineX(18) = Kline_X(4)
                KLINEY(18) = Kline_Y(4)
            Else
                KLineX(13) = Kline_X(1)        'LINE
                KLINEY(13) = Kline_Y(1)
                KLineX(14) = Kline_X(2)
                KLINEY(14) = Kline_Y(2)
            End If

            '=================
            If EarRadioButton1.Checked = True Then
                BoxEarNew1(Ax(31), Ay(31), EarSize, SH, A_Size, B_Size, 2, 0)
            Else
                BoxEarNew2(Ax(31), Ay(31), EarSize, SH, A_Size, B_Size, 2, 0)
            End If
            KLineX(4) = Kline_X(1)
            KLINEY(4) = Kline_Y(1)
            KLineX(5) = Kline_X(2)
            KLINEY(5) = Kline_Y(2)

            If CheckBox5.Checked Then       '上面翻波
                TonugLine1(Ax(38), Ay(38), SW, TonHe, TonWD, 1, "down")
                KLineX(24) = Kline_X(1)
                KLINEY(24) = Kline_Y(1)
                KLineX(25) = Kline_X(2)
                KLINEY(25) = Kline_Y(2)
                KLineX(26) = Kline_X(3)
                KLINEY(26) = Kline_Y(3)
                KLineX(27) = Kline_X(4)
                KLINEY(27) = Kline_Y(4)
            Else
                ' This branch passes Ax/Ay directly with indices 37 and 38, so no BX/BY copy is
                ' needed.
                LineGO1(Ax, Ay, 37, 38, 0)
            End If

            '=======================
            If EarRadioButton1.Checked = True Then
                BoxEarNew1(Ax(38), Ay(38), EarSize, SH, A_Size, B_Size, 3, 1)
            Else
                BoxEarNew2(Ax(38), Ay(38), EarSize, SH, A_Size, B_Size, 3, 1)
            End If
            KLineX(6) = Kline_X(1)
            KLINEY(6) = Kline_Y(1)
            KLineX(7) = Kline_X(2)
            KLINEY(7) = Kline_Y(2)
        End If


        '==========================
        If PastLeft_Check.Checked Then
            PastSideNew(Ax(1), Ay(1) - Yb, SL - Yb * 2, InsertSize, "L")
        Else
            LineGO1(Ax, Ay, 44, 45, 0)
        End If

        ' This must follow every panel call above, or the outline would miss panels.
        sX.Curve.CopyAssign(crv)
        sX.Fill.ApplyNoFill()
        sX.Name = "Dstr_Box" & 版 & "TM_Line"
        sX.Selected = True
        SetOutLineColor(0, sX)


        ' Runs after all KLineX/KLINEY slots for this variant have been filled.
        K_Line1(Normal)
        '-----------------

        '顏色被蓋到
        With Draw.ActivePage.Layers(My.Resources.尺寸台紙)
            ' The selection is found by name on the 尺寸台紙 layer, so both names must carry the same
            ' suffix 版 that was used for sX.
            Draw.ActiveDocument.CreateSelection(.SelectableShapes("Dstr_Box" & 版 & "k_Line"), .SelectableShapes("Dstr_Box" & 版 & "TM_Line"))
        End With

        ' Grouping both shapes lets the box be handled as one object named by the variant.
        S1 = Draw.ActiveSelection.Group()
        S1.Name = "Dstr_BoxGroup" & 版
        With Draw.ActivePage
            ' Leaves the 尺寸台紙 layer active for later drawing.
            .Layers(My.Resources.尺寸台紙).Activate()
        End With

    End Sub

    ''' <summary>
    ''' The top edge of a side panel from (x, y): the tongue with CheckBox5, its creases in KLineX 20-23,
    ''' else a plain edge SW long.
    ''' </summary>
    Private Sub 上舌邊(ByVal x As Single, ByVal y As Single)
        ' Index 0 stays unused because LineGO1 is called with indices 1 and 2.
        Dim BoxTopX(2) As Single
        Dim BoxTopY(2) As Single
        If CheckBox5.Checked Then            'BOOX 上面
            ' The tongue opens "up" and its four crease points go to slots 20-23, separate from
            ' the "down" tongue's 24-27.
            TonugLine1(x, y, SW, TonHe, TonWD, 1, "up")
            KLineX(20) = Kline_X(1)
            KLINEY(20) = Kline_Y(1)
            KLineX(21) = Kline_X(2)
            KLINEY(21) = Kline_Y(2)
            KLineX(22) = Kline_X(3)
            KLINEY(22) = Kline_Y(3)
            KLineX(23) = Kline_X(4)
            KLINEY(23) = Kline_Y(4)

        Else        'BOX 上面

            BoxTopX(1) = x : BoxTopY(1) = y
            BoxTopX(2) = x + SW : BoxTopY(2) = y
            LineGO1(BoxTopX, BoxTopY, 1, 2, 0)

        End If
    End Sub

    ''' <summary>The top lid over a side panel from (x, y), its creases in KLineX 11-14 (11-12 without tongue).</summary>
    Private Sub 上蓋(ByVal x As Single, ByVal y As Single)
        '===================
        '內裡
        UP_lid1(x, y, SW, SH, InsertSize, TonWD, 0, Kline_X, Kline_Y)
        ' The lid call's flag 0 leaves its creases in Kline_X/Kline_Y, four points with a tongue
        ' and two without. They are copied before any other helper can reuse those arrays.
        If CheckBox5.Checked Then
            KLineX(11) = Kline_X(1)
            KLINEY(11) = Kline_Y(1)
            KLineX(12) = Kline_X(2)
            KLINEY(12) = Kline_Y(2)
            KLineX(13) = Kline_X(3)
            KLINEY(13) = Kline_Y(3)
            KLineX(14) = Kline_X(4)
            KLINEY(14) = Kline_Y(4)

        Else
            KLineX(11) = Kline_X(1)        'LINE
            KLINEY(11) = Kline_Y(1)
            KLineX(12) = Kline_X(2)
            KLINEY(12) = Kline_Y(2)
        End If
    End Sub

End Class
