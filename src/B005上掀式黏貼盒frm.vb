''' <summary>
''' Draws one flat box outline in the drawing application reached through Draw, tiles copies of it
''' across a sheet, and reports the sheet size and sheet count. 計算 reads the text boxes into the
''' shared size fields and derives the tile size, page size, start offsets movex and movey, and
''' whether the layout is turned; it reruns on every input edit once InitFlage is set. Button1_Click
''' then calls 計算, SetNewPage, 上掀式黏貼盒 and 拼版 or 拼版轉向, in that order, because each step reads fields
''' or shapes the one before it produced. 上掀式黏貼盒 builds the outline path and K線 the inner line path,
''' and the two are grouped as Dstr_BoxGroup, which the tiling routines duplicate.
''' </summary>
Public Class B005上掀式黏貼盒frm
    ''' <summary>
    ''' Ax/Ay hold the outline's corner points, indexed 1 to 25 in drawing order. BX/BY hold 26
    ''' points that K線 reads in pairs, each even index with the next one giving one segment.
    ''' </summary>
    Private BX(30) As Single, BY(30) As Single, Ax(30) As Single, Ay(30) As Single
    Private CX(50) As Single, CY(50) As Single
    '////////////////////
    Private Prof_Height As Single, Prof_Width As Single, Prof_Dh As Single, Prof_Eh As Single, Prof_Fh As Single, Prof_Gh As Single
    Private wid_size As Single, heig_size As Single
    ''' <summary>
    ''' Slots 1 to 16 are filled four at a time from Kline_X/Kline_Y after each tongue call in
    ''' 上掀式黏貼盒, and K線 joins them as eight pairs, 1-2 through 15-16.
    ''' </summary>
    Private KLineX(20) As Single, KLiney(20) As Single
    Private Right_ax(6) As Single, Right_aY(6) As Single
    Private Hx(5) As Single, Hy(5) As Single
    Private LeftDown_ax(6) As Single, LeftDown_ay(6) As Single
    Private Tongue_height As Single, Tongue_width As Single, Tongue_arc As Single
    Private movey As Single, movex As Single
    ''' <summary>
    ''' prof_hh is set to a seventh of Prof_Dh in 計算 and places points 3, 10, 13 and 20; with
    ''' Prof_Dh 3 it is about 0.43.
    ''' </summary>
    Private prof_hh As Single, TonMoveSize As Single, Gap_W As Single, Gap_H As Single
    Private AppraiseNumber As Long
    Private InitFlage As Boolean

    ''' <summary>
    ''' Set by 計算 when the tiled block is taller than it is wide; the page sides are then swapped
    ''' and Button1_Click tiles with 拼版轉向.
    ''' </summary>
    Private TurnTo_Flage As Boolean
    Private SingModel_Wd As Single, singModel_Hd As Single = 0
    ''' <summary>
    ''' UseCommon_distance is how far each row of tiles overlaps the row before it.
    ''' </summary>
    Private UseCommon_distance As Single, Paper_Gap As Single
    Private Grip_Size As Single
    Private Model_W As Integer, Model_H As Integer
    ''' <summary>
    ''' s2 holds the most recent duplicate made by the tiling routines.
    ''' </summary>
    Private s2 As Object


    Private Sub 上掀式黏貼盒frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitFlage = False
        ' If the DrawMaker key itself is absent, GetValue returns Nothing, and 寸 is taken. The key
        ' is written when the form closes.
        ComboBox1.Text = If(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\DrawMaker", "UnitSet", "寸"), "寸")
        TitlePictureBox.Image = StarUp_frm.TitlePicture.Image

        InitFlage = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        StarUp_frm.Show()
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Setting the flag here keeps 計算 from being skipped, even if a handler left the flag
            ' false.
            InitFlage = True
            If OpenCorelDraw() = False Then Exit Sub
            Me.WindowState = FormWindowState.Minimized
            計算()
            ' Creates DOC1 and the layer that the next lines size and activate.
            SetNewPage()

            DOC1.MasterPage.SetSize(wid_size, heig_size)

            Draw.ActivePage.Layers(My.Resources.尺寸台紙).Activate
            ' The title multiplies the stored sizes back by 10 and labels them mm, then appends
            ' the paper size from the labels in the chosen unit.
            UsersName(0.3, -1, (Prof_Height * 10) & " X " & (Prof_Width * 10) & " X " & (Prof_Dh * 10) & "mm  紙大: " & Val(LabPaperWd.Text) & " X " & Val(LabPaperHd.Text) & ComboBox1.Text)

            上掀式黏貼盒()                         '主要繪圖副程式
            ' Both tiling routines look up Dstr_BoxGroup, so they must follow 上掀式黏貼盒, which
            ' creates it.
            If TurnTo_Flage Then
                拼版轉向()
            Else
                拼版()
            End If
            全螢幕預覽()
        Catch ex As Exception
            ' Any failure in the drawing calls stops the whole run and is shown as a message.
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Tiles Model_H rows of Model_W boxes by duplicating the template and moving each copy
    ''' relative to it. Rows step up by singModel_Hd + Gap_H − UseCommon_distance, so they overlap;
    ''' with the example in 計算 (19, gap 0, overlap 3.5), each row sits 15.5 higher. Even rows are
    ''' turned 180 degrees and shifted left by Prof_Dh − Prof_Gh, which is why wid_size adds that
    ''' amount when there is more than one row.
    ''' </summary>
    Sub 拼版()
        Dim X As Integer, Y As Integer, Z As Integer
        Dim MX As Single = 0, MY As Single = 0
        For X = 1 To Model_H   'col
            If X = 1 Then
                MY = 0
            Else
                MY = MY + singModel_Hd + Gap_H - UseCommon_distance
            End If
            MX = 0
            If X Mod 2 = 0 Then
                MX = -(Prof_Dh - Prof_Gh)
            End If
            For Z = 1 To Model_W    'row
                If Z = 1 Then
                    ' Row 1, column 1 is the template itself, so nothing is duplicated there.
                    If X = 1 Then
                    Else
                        s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                        ' Renaming each copy leaves the template as the shape found under
                        ' Dstr_BoxGroup for the next duplicate.
                        s2.Name = "Dstr_BoxGroup" & Y
                        If X Mod 2 = 0 Then
                            s2.Rotate(180.0)
                        End If
                        s2.Move(MX, MY)

                    End If
                Else
                    ' MX grows by one tile width plus Gap_W per column, starting from the row's
                    ' shift.
                    MX = MX + SingModel_Wd + Gap_W
                    s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    s2.Name = "Dstr_BoxGroup" & Y
                    If X Mod 2 = 0 Then
                        s2.Rotate(180.0)
                    End If
                    s2.Move(MX, MY)

                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Same tiling as 拼版 with the axes exchanged: the template is given a quarter turn, and
    ''' Move(MY, MX) sends rows along x and columns along y. The even-row shift of Prof_Dh − Prof_Gh
    ''' therefore goes downward, which is why 計算 raises movey by that amount in the turned case.
    ''' </summary>
    Sub 拼版轉向()
        Dim X As Integer, Y As Integer, Z As Integer
        Dim MX As Single = 0, MY As Single = 0

        s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup")
        s2.Rotate(90.0)             '///轉容器
        ' Offsets the turned template by half the difference between tile height and tile width:
        ' +0.5 in x and −0.5 in y for a 19 by 18 tile.
        s2.Move((singModel_Hd - SingModel_Wd) / 2, -(singModel_Hd - SingModel_Wd) / 2)

        MY = 0
        For X = 1 To Model_H     'col
            If X > 1 Then
                MY = MY + singModel_Hd + Gap_H - UseCommon_distance
            Else
                MY = 0
            End If
            MX = 0
            For Z = 1 To Model_W   'row
                If X = 1 And Z = 1 Then
                    ' The first box of the first row is the turned template itself.
                ElseIf Z = 1 Then
                    If X Mod 2 = 0 Then
                        ' MX was reset to 0 for this row, so even rows start at −(Prof_Dh −
                        ' Prof_Gh).
                        MX = MX - (Prof_Dh - Prof_Gh)
                    End If
                    s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    s2.Name = "Dstr_BoxGroup" & Y
                    If X Mod 2 = 0 Then
                        s2.Rotate(180.0)
                    End If
                    s2.Move(MY, MX)
                Else
                    MX = MX + SingModel_Wd + Gap_W
                    s2 = Draw.ActivePage.Layers("尺寸台紙").Shapes("Dstr_BoxGroup").Duplicate
                    s2.Name = "Dstr_BoxGroup" & Y
                    If X Mod 2 = 0 Then
                        s2.Rotate(180.0)
                    End If
                    s2.Move(MY, MX)
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws one box as two paths and groups them. Ax/Ay trace a closed outline. With Ax(1) =
    ''' −movex, Ax(12) lands at Ax(1) + 2·Prof_Width + 2·Prof_Dh and Ax(23) at Ax(1) − Prof_Gh, a
    ''' span of SingModel_Wd, and point 25 returns to point 1. The lowest point, Ay(1) − Prof_Height
    ''' − Prof_Dh − Prof_Eh, equals Paper_Gap in the unturned case, because movey adds exactly those
    ''' lengths to Paper_Gap.
    ''' </summary>
    Sub 上掀式黏貼盒()

        Ay(1) = 0 + movey : Ax(1) = 0 - movex
        Ay(2) = Ay(1) : Ax(2) = Ax(1) + Prof_Width
        Ay(3) = Ay(2) + (Prof_Dh - prof_hh) : Ax(3) = Ax(2) + prof_hh
        Ay(4) = Ay(2) + Prof_Dh : Ax(4) = Ax(2) + Prof_Dh
        ' Prof_Fh equals Prof_Eh, so the Eh − Fh steps here and at points 15 and 19 have zero
        ' length.
        Ay(5) = Ay(4) + Prof_Eh - Prof_Fh : Ax(5) = Ax(4)
        Ay(6) = Ay(5) + Prof_Fh : Ax(6) = Ax(5) + Prof_Fh
        Ax(7) = Ax(6) + Prof_Width - Prof_Fh * 2 : Ay(7) = Ay(6)
        Ax(8) = Ax(7) + Prof_Fh : Ay(8) = Ay(7) - Prof_Fh
        Ax(9) = Ax(4) + Prof_Width : Ay(9) = Ay(4)
        Ax(10) = Ax(9) + (Prof_Dh - prof_hh) : Ay(10) = Ay(9) + (prof_hh * -1)
        Ax(11) = Ax(9) + Prof_Dh : Ay(11) = Ay(9) - Prof_Dh
        Ax(12) = Ax(11) : Ay(12) = Ay(11) - Prof_Height
        Ax(13) = Ax(12) - prof_hh : Ay(13) = Ay(12) - (Prof_Dh - prof_hh)
        Ax(14) = Ax(12) - Prof_Dh : Ay(14) = Ay(12) - Prof_Dh
        Ax(15) = Ax(14) : Ay(15) = Ay(14) - (Prof_Eh - Prof_Fh)
        Ax(16) = Ax(15) - Prof_Fh : Ay(16) = Ay(15) - Prof_Fh
        Ax(17) = Ax(16) - (Prof_Width - Prof_Fh * 2) : Ay(17) = Ay(16)
        Ax(18) = Ax(17) - Prof_Fh : Ay(18) = Ay(17) + Prof_Fh
        Ax(19) = Ax(18) : Ay(19) = Ay(18) + (Prof_Eh - Prof_Fh)
        Ax(20) = Ax(19) - (Prof_Dh - prof_hh) : Ay(20) = Ay(19) + prof_hh
        Ax(21) = Ax(19) - Prof_Dh : Ay(21) = Ay(19) + Prof_Dh
        Ax(22) = Ax(21) - Prof_Width : Ay(22) = Ay(21)
        Ax(23) = Ax(22) - Prof_Gh : Ay(23) = Ay(22) + Prof_Gh / 2
        Ax(24) = Ax(23) : Ay(24) = Ay(23) + (Prof_Height - Prof_Gh / 2 * 2)
        Ax(25) = Ax(24) + Prof_Gh : Ay(25) = Ay(24) + Prof_Gh / 2

        ' Hx/Hy are the corners of a Prof_Width by Prof_Height panel that starts Prof_Dh to the
        ' right of point 2; only corner 0 is read below.
        Hx(0) = Ax(2) + Prof_Dh : Hy(0) = Ay(2)
        Hx(1) = Hx(0) + Prof_Width : Hy(1) = Hy(0)
        Hx(2) = Hx(1) : Hy(2) = Hy(1) + Prof_Height
        Hx(3) = Hx(0) : Hy(3) = Hy(0) + Prof_Height

        ' crv is created fresh here and copied into sX after the tongue and line calls.
        crv = Draw.ActiveDocument.CreateCurve

        sX = Draw.ActiveLayer.CreateLineSegment(Ax(1), Ay(1), Ax(1), Ay(1))
        Call TonugLine1(Ax(1), Ay(1), Prof_Width, Tongue_height, Tongue_width, Tongue_arc, "up")
        ' Kline_X/Kline_Y slots 1 to 4 are read right after each tongue call, before the next
        ' call, and stored in the next four KLineX/KLiney slots.
        KLineX(1) = Kline_X(1) : KLiney(1) = Kline_Y(1)
        KLineX(2) = Kline_X(2) : KLiney(2) = Kline_Y(2)
        KLineX(3) = Kline_X(3) : KLiney(3) = Kline_Y(3)
        KLineX(4) = Kline_X(4) : KLiney(4) = Kline_Y(4)

        LineGO1(Ax, Ay, 2, 5, 0)
        LeftRadianNew(Ax(5), Ay(5), Prof_Fh, 0, 0, 1)
        LineGO1(Ax, Ay, 6, 7, 0)
        LeftRadianNew(Ax(7), Ay(7), Prof_Fh, 0, 1, 1)
        LineGO1(Ax, Ay, 8, 14, 0)
        LeftRadianNew(Ax(14), Ay(14), Prof_Fh, 0, 2, 1)
        LineGO1(Ax, Ay, 16, 17, 0)
        LeftRadianNew(Ax(17), Ay(17), Prof_Fh, 0, 3, 1)
        LineGO1(Ax, Ay, 18, 21, 0)
        Call TonugLine1(Ax(22), Ay(22), Prof_Width, Tongue_height, Tongue_width, Tongue_arc, "down")
        KLineX(5) = Kline_X(1) : KLiney(5) = Kline_Y(1)
        KLineX(6) = Kline_X(2) : KLiney(6) = Kline_Y(2)
        KLineX(7) = Kline_X(3) : KLiney(7) = Kline_Y(3)
        KLineX(8) = Kline_X(4) : KLiney(8) = Kline_Y(4)
        LineGO1(Ax, Ay, 22, 25, 0)


        ' Each BX/BY pair (2k, 2k+1) is one inner segment for K線; for example, 0-1 runs down
        ' Prof_Height from point 1, and 12-13 runs from point 21 to point 12.
        BX(0) = Ax(1) : BY(0) = Ay(1)
        BX(1) = BX(0) : BY(1) = BY(0) - Prof_Height
        BX(2) = Ax(2) : BY(2) = Ay(2)
        BX(3) = BX(2) : BY(3) = BY(2) - Prof_Height
        BX(4) = Ax(4) : BY(4) = Ay(4)

        BX(5) = Ax(19) : BY(5) = Ay(19)

        BX(6) = Ax(9) : BY(6) = Ay(9)
        BX(7) = Ax(14) : BY(7) = Ay(14)
        BX(8) = Ax(2) : BY(8) = Ay(2)
        BX(9) = Hx(0) : BY(9) = Hy(0)
        BX(10) = BX(9) : BY(10) = BY(9)
        BX(11) = Ax(11) : BY(11) = Ay(11)

        BX(12) = Ax(21) : BY(12) = Ay(21)

        BX(13) = Ax(12) : BY(13) = Ay(12)

        BX(14) = Ax(12) : BY(14) = Ay(12)
        BX(15) = Ax(12) : BY(15) = Ay(12)
        BX(16) = Ax(15) : BY(16) = Ay(15)
        BX(17) = Ax(15) : BY(17) = Ay(15)
        BX(18) = Ax(3) : BY(18) = Ay(3)
        BX(19) = Ax(2) + Prof_Dh : BY(19) = Ay(2)
        BX(20) = Ax(10) : BY(20) = Ay(10)
        BX(21) = Ax(11) - Prof_Dh : BY(21) = Ay(11)
        BX(22) = Ax(13) : BY(22) = Ay(13)
        BX(23) = Ax(12) - Prof_Dh : BY(23) = Ay(12)

        BX(24) = Ax(20) : BY(24) = Ay(20)
        BX(25) = Ax(21) + Prof_Dh : BY(25) = Ay(21)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ToungLineHolu1(Ax(4), Ay(4), Prof_Width, Tongue_width, "up")
        KLineX(9) = Kline_X(1) : KLiney(9) = Kline_Y(1)
        KLineX(10) = Kline_X(2) : KLiney(10) = Kline_Y(2)
        KLineX(11) = Kline_X(3) : KLiney(11) = Kline_Y(3)
        KLineX(12) = Kline_X(4) : KLiney(12) = Kline_Y(4)

        ToungLineHolu1(Ax(19), Ay(19), Prof_Width, Tongue_width, "down")
        KLineX(13) = Kline_X(1) : KLiney(13) = Kline_Y(1)
        KLineX(14) = Kline_X(2) : KLiney(14) = Kline_Y(2)
        KLineX(15) = Kline_X(3) : KLiney(15) = Kline_Y(3)
        KLineX(16) = Kline_X(4) : KLiney(16) = Kline_Y(4)

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        sX.Curve.CopyAssign(crv)
        sX.Fill.ApplyNoFill()
        Call SetOutLineColor(0, sX)
        sX.Name = "Dstr_BoxTM_Line"
        Call K線()

        ' Grouping both paths as Dstr_BoxGroup gives the tiling routines one shape to duplicate
        ' and turn.
        Draw.ActiveDocument.CreateSelection(Draw.ActivePage.Layers(My.Resources.尺寸台紙).SelectableShapes("Dstr_Boxk_Line"), Draw.ActivePage.Layers(My.Resources.尺寸台紙).SelectableShapes("Dstr_BoxTM_Line"))
        S1 = Draw.ActiveSelection.Group
        S1.Name = "Dstr_BoxGroup"
        Draw.ActivePage.Layers(My.Resources.尺寸台紙).Activate
    End Sub

    ''' <summary>
    ''' Builds the second path from 13 segments for the BX/BY pairs 0-1 through 24-25, then eight
    ''' segments for the KLineX/KLiney pairs. All are passed 1 as the last argument to LineGO1,
    ''' where the outline passes 0.
    ''' </summary>
    Sub K線()
        Dim ii As Integer, KX(2) As Single, KY(2) As Single
        Dim jj As Integer

        ii = 0
        crv = Draw.ActiveDocument.CreateCurve
        sX = Draw.ActiveLayer.CreateLineSegment(BX(0), BY(0), BX(0), BY(0))
        ' jj runs 0, 2, ..., 24, so jj + 1 reaches 25, the last BX index filled.
        For jj = 0 To 25 Step 2
            ii = ii + 1
            KX(1) = BX(jj) : KY(1) = BY(jj)
            KX(2) = BX(jj + 1) : KY(2) = BY(jj + 1)
            LineGO1(KX, KY, 1, 2, 1)
        Next jj

        Call LineGO1(KLineX, KLiney, 1, 2, 1)
        Call LineGO1(KLineX, KLiney, 3, 4, 1)
        Call LineGO1(KLineX, KLiney, 5, 6, 1)
        Call LineGO1(KLineX, KLiney, 7, 8, 1)
        Call LineGO1(KLineX, KLiney, 9, 10, 1)
        Call LineGO1(KLineX, KLiney, 11, 12, 1)
        Call LineGO1(KLineX, KLiney, 13, 14, 1)
        Call LineGO1(KLineX, KLiney, 15, 16, 1)


        sX.Curve.CopyAssign(crv)
        sX.Fill.ApplyNoFill()
        sX.Name = "Dstr_Boxk_Line"

    End Sub
    ''' <summary>
    ''' Recomputes every derived size from the inputs and refreshes the paper labels. It does
    ''' nothing while InitFlage is false, so TextChanged events raised before Load finishes cannot
    ''' run it. Inputs other than counts are divided by 10. For example, inputs 100, 50, 30 and 15
    ''' with tongue height 10 give Prof_Height 10, Prof_Width 5, Prof_Dh 3 and Prof_Eh 1.5, so
    ''' SingModel_Wd = (3+5)·2+2 = 18, singModel_Hd = (3+1.5)·2+10 = 19 and UseCommon_distance =
    ''' 3.5.
    ''' </summary>
    Sub 計算()
        If InitFlage = False Then Exit Sub
        Prof_Height = Val(TextBox1.Text) / 10                 '下襯紙長
        Prof_Width = Val(TextBox2.Text) / 10                  '下襯紙寬
        Prof_Dh = Val(TextBox3.Text) / 10                     '上襯紙長
        Prof_Eh = Val(TextBox7.Text) / 10                     '蓋片長
        Prof_Fh = Prof_Eh
        '--------------------
        Model_H = Val(txtModel_H.Text)  '縱向
        Model_W = Val(txtModel_W.Text)  '橫向
        Paper_Gap = Val(txtPaper_Gap.Text) / 10                                 '頭尾留空份
        Grip_Size = Val(txtGrip_Size.Text) / 10                                 '咬口
        Gap_W = Val(txtGap_W.Text) / 10              '橫距
        Gap_H = Val(txtGap_H.Text) / 10              '縱矩

        AppraiseNumber = Val(txtAppraiseNumber.Text)  '工令數

        ' Prof_Gh is fixed at 2 in the divided units and is added once to SingModel_Wd.
        Prof_Gh = 2
        Tongue_height = Val(TextBox5.Text) / 10
        Tongue_width = Val(TextBox6.Text) / 10
        Tongue_arc = 1
        prof_hh = Prof_Dh / 7
        '-------------------
        SingModel_Wd = (Prof_Dh + Prof_Width) * 2 + Prof_Gh
        singModel_Hd = (Prof_Dh + Prof_Eh) * 2 + Prof_Height
        UseCommon_distance = Prof_Dh + Prof_Eh - Tongue_height
        '///////////////////////////////////////////////////////////////////////
        If Model_H > 1 Then
            ' For a 2 by 2 layout of the example with no gaps, the width is 18·2 + (3 − 2) = 37
            ' and heig_size is 19·2 − 3.5 = 34.5, so there is no turn.
            wid_size = SingModel_Wd * Model_W + (Prof_Dh - Prof_Gh) + Gap_W * (Model_W - 1)
        Else
            wid_size = SingModel_Wd * Model_W + Gap_W * (Model_W - 1)
        End If
        heig_size = (singModel_Hd * Model_H) - (UseCommon_distance) * (Model_H - 1) + Gap_H * (Model_H - 1)
        ' The swap keeps wid_size the larger side, and TurnTo_Flage records that the tiles must be
        ' turned to fit.
        If heig_size > wid_size Then
            Dim tm1 As Single
            tm1 = heig_size : heig_size = wid_size : wid_size = tm1
            TurnTo_Flage = True
        Else
            TurnTo_Flage = False
        End If

        ' movex is negated into Ax(1); the extra Prof_Dh − Prof_Gh in the unturned multi-row case
        ' leaves room for the even rows that 拼版 shifts left.
        If Model_H > 1 Then
            If TurnTo_Flage Then
                movex = (-Prof_Gh) - Paper_Gap
            Else
                movex = -(Prof_Gh + Paper_Gap) - (Prof_Dh - Prof_Gh)
            End If
        Else
            movex = (-Prof_Gh) - Paper_Gap
        End If
        If TurnTo_Flage Then
            movey = Prof_Dh + Prof_Eh + Prof_Height + Paper_Gap + (Prof_Dh - Prof_Gh)
        Else
            movey = Prof_Dh + Prof_Eh + Prof_Height + Paper_Gap
        End If

        B_Size = 0.2
        '//////////////////////////////////////////////
        wid_size = wid_size + Paper_Gap * 2
        heig_size = heig_size + Paper_Gap + 0.5
        heig_size = heig_size + Grip_Size

        If CheckBox10.Checked Then
            heig_size = heig_size - 0.5
        End If

        ' Only the three listed unit texts update the labels; any other text leaves them as they
        ' were.
        Select Case ComboBox1.Text
            Case "公分"
                LabPaperWd.Text = wid_size                           '縱
                LabPaperHd.Text = heig_size                          '橫
            Case "吋"
                LabPaperWd.Text = 公分轉英吋(wid_size, 3)               '縱
                LabPaperHd.Text = 公分轉英吋(heig_size, 3)               '橫
            Case "寸"
                LabPaperWd.Text = 公分轉台寸(wid_size, 3)               '縱
                LabPaperHd.Text = 公分轉台寸(heig_size, 3)               '橫
        End Select

        Dim paperSum As Double
        ' Sheets are the order quantity over boxes per sheet. Any fraction rounds up, so 1000
        ' over 6 gives 166.67 and then 167.
        paperSum = AppraiseNumber / (Model_W * Model_H)   '開數
        If (paperSum * 10) Mod 10 <> 0 Then    '有正負數頭制,只取整數小數第一位數
            paperSum = Int(paperSum) + 1
        End If
        ' labPaper gets the sheets left over after whole 500s, and labLin the number of whole
        ' 500s: 1167 sheets give 167 and 2.
        labPaper.Text = Int(paperSum Mod 500)   '餘數令,份
        If paperSum >= 500 Then
            labLin.Text = (paperSum - Val(labPaper.Text)) / 500     '幾令,幾刀
        Else
            labLin.Text = 0
        End If
    End Sub

    Private Sub 上掀式黏貼盒frm_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This also brings back StarUp_frm, whichever way the form is closed.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\DrawMaker", "UnitSet", ComboBox1.Text)
        StarUp_frm.Show()
    End Sub
    Private Sub 上掀式黏貼盒frm_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub CheckBox18_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
        ' The flag is held false while the two boxes are enabled or disabled, then 計算 runs once
        ' explicitly.
        InitFlage = False
        TextBox5.Enabled = CheckBox18.Checked
        TextBox6.Enabled = CheckBox18.Checked
        InitFlage = True
        計算()
    End Sub
    ''' <summary>
    ''' The UI culture is set before InitializeComponent so the form's localized resources load in
    ''' LanguageID's culture; an empty LanguageID keeps the current culture.
    ''' </summary>
    Public Sub New()
        If LanguageID <> "" Then
            System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(LanguageID)
        End If
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Creates a fresh document in DOC1 with unit 4 for both the application and the document, and
    ''' adds the layer that the drawing and tiling code activate.
    ''' </summary>
    Sub SetNewPage()
        Draw.Unit = 4
        DOC1 = Draw.CreateDocument

        DOC1.Unit = 4
        DOC1.Pages(1).CreateLayer(My.Resources.尺寸台紙)
    End Sub

    ''' <summary>
    ''' Each of these edits recomputes the sizes and labels at once; nothing is drawn until Button1
    ''' is clicked.
    ''' </summary>
    Private Sub txtPaper_Gap_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPaper_Gap.TextChanged, txtModel_H.TextChanged, txtModel_W.TextChanged, txtGap_H.TextChanged, txtAppraiseNumber.TextChanged, txtGrip_Size.TextChanged, txtGap_W.TextChanged
        計算()
    End Sub
    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        計算()
    End Sub

    ''' <summary>
    ''' Box-size edits likewise refresh the paper labels as the user types.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, _
        TextBox7.TextChanged, _
        TextBox6.TextChanged, _
        TextBox5.TextChanged, _
        TextBox3.TextChanged, _
        TextBox2.TextChanged
        計算()
    End Sub

End Class
