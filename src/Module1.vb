' Builds outline geometry in CorelDRAW through the Draw application object: box ears, hinge lines
' with tongues and slots, lids, flaps, inserts, guides and dimension lines. Two drawing styles sit
' side by side. Some routines make a finished shape on the active layer. The rest only append open
' subpaths to the shared curve crv, which the caller must create first and later turn into a
' shape. Outline colour and width come from SetOutLineColor, which styles the active selection, so
' its one-argument form depends on what is selected when it runs. Several routines also leave
' crease end points in Kline_X/Kline_Y, which the caller must read before the next such routine
' overwrites them.
Imports CorelDRAW

Module mod_Module1
    ''' <summary>The connection to CorelDRAW that OpenCorelDraw makes; every drawing goes through it.</summary>
    Public Draw As CorelDRAW.Application
    ''' <summary>
    ''' Shared target curve: LineGO1, LeftRadianNew and every routine built on them append subpaths
    ''' here instead of making shapes, so it must already hold a Curve before any of them runs;
    ''' TongueBuckle swaps it out and back. LineGO, LineGO2 and LineGOB each declare a local crv
    ''' that hides this one.
    ''' </summary>
    Public crv As CorelDRAW.Curve
    Public sX As CorelDRAW.Shape


    ''' <summary>
    ''' Draws one rounded corner as its own shape on the active layer, starting at (Rad_X1, Rad_Y1);
    ''' RL picks which way the corner turns, and Direction with ContralSiez shifts its far control
    ''' point. Unlike LeftRadianNew, nothing is added to crv. An RL outside 0 to 5 leaves the end
    ''' point and control at 0, so the segment runs to the origin.
    ''' </summary>
    Public Sub LeftRadian(ByRef Rad_X1 As Single, ByRef Rad_Y1 As Single, ByRef RadiusLong As Single, ByRef ContralSiez As Single, _
                          ByRef RL As Short, ByRef Direction As Short)
        Dim OffRadX As Single
        Dim OffRadY As Single
        Dim EndRadX As Single
        Dim EndRadY As Single
        Dim CentRadX As Single
        Dim CentRadY As Single
        Dim PRadX As Single
        Dim PRadY As Single
        ' Direction 0 leaves OffRadX and OffRadY at their initial 0, so ContralSiez then matters
        ' only for RL 4 and 5; any other Direction moves the control by ContralSiez in y and swaps
        ' PRadX/PRadY, which only case 2 reads.
        If Direction = 0 Then
            PRadX = RadiusLong
            PRadY = 0
        Else
            OffRadX = 0
            OffRadY = ContralSiez

            PRadX = 0
            PRadY = RadiusLong
        End If

        ' CentRad becomes the segment's end point and EndRad its second control point. Example RL
        ' 2, Direction 0, start (10, 10), RadiusLong 1: PRad is (1, 0), so the curve ends at (9,
        ' 9) with its second control at (11, 10).
        Select Case RL
            Case 0
                EndRadX = Rad_X1
                EndRadY = (Rad_Y1 + RadiusLong) - OffRadY
                CentRadX = Rad_X1 + RadiusLong
                CentRadY = Rad_Y1 + RadiusLong
            Case 1
                EndRadX = Rad_X1 + RadiusLong
                EndRadY = Rad_Y1 - OffRadY
                CentRadX = Rad_X1 + RadiusLong
                CentRadY = Rad_Y1 - RadiusLong
            Case 2
                CentRadX = Rad_X1 - RadiusLong
                CentRadY = Rad_Y1 - RadiusLong
                EndRadX = Rad_X1 + (PRadX - OffRadX)
                EndRadY = Rad_Y1 - (PRadY - OffRadY)
            Case 3
                EndRadX = (Rad_X1 - RadiusLong) - OffRadX
                EndRadY = Rad_Y1 + OffRadY
                CentRadX = Rad_X1 - RadiusLong
                CentRadY = Rad_Y1 + RadiusLong
            Case 4
                CentRadX = Rad_X1 + RadiusLong
                CentRadY = Rad_Y1 - RadiusLong
                EndRadX = CentRadX - ContralSiez
                EndRadY = CentRadY
            Case 5
                CentRadX = Rad_X1 - RadiusLong
                CentRadY = Rad_Y1 - RadiusLong
                EndRadX = CentRadX + (RadiusLong - ContralSiez)
                EndRadY = CentRadY
        End Select


        Dim S0 As Shape
        ' CreateCurveSegment2 takes start, first control, second control, end: the first control
        ' sits on the start point, (EndRadX, EndRadY) is the second control and (CentRadX,
        ' CentRadY) the end point.
        S0 = Draw.ActiveLayer.CreateCurveSegment2(Rad_X1, Rad_Y1, Rad_X1, Rad_Y1, EndRadX, EndRadY, CentRadX, CentRadY)
        S0.Fill.ApplyNoFill()
        ' Styles the active selection with the cut colour rather than naming S0.
        SetOutLineColor(0)
    End Sub

    ''' <summary>
    ''' Appends one ear outline, points 1 to 7, to the shared crv as a single open subpath. LR 0, 1
    ''' and 6 run right from x; LR 2 to 5 run left. Dh moves the first or last point by half the
    ''' slot width A_Size, and the 0.2 * EarSize terms give the short slanted shoulder. An LR
    ''' outside 0 to 6 leaves every point at 0.
    ''' </summary>
    Public Sub BoxEarNew(ByRef x As Single, ByRef y As Single, ByRef EarSize1 As Single, ByRef BoxWidthSize As Single, ByRef A_Size As Single, ByRef B_Size As Single, ByRef LR As Short, ByVal Dh As Short)
        ' The arrays run 0 to 10 but only 1 to 7 are filled; all names in this Dim are Single, and
        ' EarR is half the slot width A_Size.
        Dim EarS(10), EarSY(10), EarR As Single, EarSize As Single
        EarSize = EarSize1
        EarR = A_Size / 2 '槽寬
        ' Example, LR 0 with x 0, y 0, EarSize 2, BoxWidthSize 10, A_Size 0.4, B_Size 1, Dh 0: the
        ' points are (0,0), (1,0), (1,0.4), (0.4,2), (9.6,2), (9.6,0), (10,0).
        If LR = 0 Then  '大燕尾
            EarS(1) = x
            If Dh = 1 Then EarSY(1) = y - EarR Else EarSY(1) = y
            EarS(2) = x + B_Size
            EarSY(2) = EarSY(1)
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) + (EarSize * 0.2)
            EarS(4) = EarS(1) + (EarSize * 0.2)
            EarSY(4) = EarSY(2) + EarSize
            EarS(5) = EarS(1) + BoxWidthSize - A_Size
            EarSY(5) = EarSY(4)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) + BoxWidthSize
            EarSY(7) = y
        ElseIf LR = 1 Then '小燕尾 (上)
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x + A_Size
            EarSY(2) = EarSY(1) - EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) + EarSize
            EarS(4) = EarS(1) + BoxWidthSize - (EarSize * 0.2)
            EarSY(4) = EarSY(3)
            EarS(5) = EarS(1) + BoxWidthSize - B_Size
            EarSY(5) = EarSY(2) + (EarSize * 0.2)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) + BoxWidthSize
            EarSY(7) = EarSY(1)

        ElseIf LR = 2 Then '上
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - A_Size
            EarSY(2) = EarSY(1) + EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - EarSize
            EarS(4) = EarS(1) - (BoxWidthSize - EarSize * 0.2)
            EarSY(4) = EarSY(3)
            EarS(5) = EarS(1) - (BoxWidthSize - B_Size)
            EarSY(5) = EarSY(1) - (EarSize * 0.2)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            If Dh = 1 Then EarSY(7) = y + EarR Else EarSY(7) = y

        ElseIf LR = 3 Then '小燕尾 (下)
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - B_Size
            EarSY(2) = EarSY(1) + EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - (EarSize * 0.2)
            EarS(4) = EarS(2) - (EarSize * 0.2)
            EarSY(4) = y - EarSize
            EarS(5) = EarS(1) - (BoxWidthSize - A_Size)
            EarSY(5) = EarSY(4)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            If Dh = 1 Then EarSY(7) = EarSY(2) Else EarSY(7) = EarSY(1)
        ElseIf LR = 4 Then  '大燕尾下
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - B_Size
            EarSY(2) = EarSY(1) + EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - (EarSize * 0.2)
            EarS(4) = EarS(2) - (EarSize * 0.2)
            EarSY(4) = y - EarSize
            EarS(5) = EarS(1) - (BoxWidthSize - A_Size)
            EarSY(5) = EarSY(4)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            EarSY(7) = EarSY(1)
        ElseIf LR = 5 Then '大燕尾中
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - A_Size
            EarSY(2) = EarSY(1) + EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - EarSize
            EarS(4) = EarS(1) - (BoxWidthSize - (EarSize * 0.2))
            EarSY(4) = EarSY(3)
            EarS(5) = EarS(1) - (BoxWidthSize - B_Size)
            EarSY(5) = EarSY(1) - (EarSize * 0.2)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            EarSY(7) = EarSY(2)
        ElseIf LR = 6 Then '小燕尾上
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x + B_Size
            EarSY(2) = EarSY(1) - EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) + (EarSize * 0.2)
            EarS(4) = EarS(1) + (EarSize * 0.2)
            EarSY(4) = EarSY(2) + EarSize
            EarS(5) = EarS(1) + BoxWidthSize - A_Size
            EarSY(5) = EarSY(4)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) + BoxWidthSize
            If Dh = 0 Then EarSY(7) = EarSY(1) Else If Dh = 2 Then EarSY(7) = EarSY(1) - EarR
        End If

        ' Points 1 to 7 go in as one subpath, so crv must exist; no shape is made and no outline
        ' is set here.
        LineGO1(EarS, EarSY, 1, 7, 0)
    End Sub

    ''' <summary>
    ''' Draws the hinge line of length L from (x, y) with a gap tw wide in its middle: the two side
    ''' pieces go into the shared crv, while the tongue in the gap becomes its own shape, which is
    ''' returned. Example L 10, tw 4 from x 0: the pieces run 0 to 3 and 7 to 10, and the tongue
    ''' spans 3 to 7.
    ''' </summary>
    Public Function TonugLine(ByRef x As Single, ByRef y As Single, ByRef L As Single, ByRef TL As Single, ByRef tw As Single, ByRef TR As Single, ByRef UpDown As String) As Shape  '輸入開始x.y,,L寬, TL  舌頭高.tw  舌頭寬.tr  舌頭/ 兩側邊距.UpDown 上不下"up" or "down"
        Dim Shape(10) As CorelDRAW.Shape
        Dim S(20), SY(20), Direction As Single
        ' Direction is TL for "up", -TL for "down" and 0 for any other string; the tongue routine
        ' adds TL back on the named side, so its fold edge lands on y in both cases.
        Select Case UpDown
            Case "up"
                Direction = TL
            Case "down"
                Direction = -TL
        End Select
        S(0) = x
        SY(0) = y
        S(1) = S(0) + ((L - tw) / 2)
        SY(1) = SY(0)
        S(2) = S(1) + tw
        SY(2) = SY(1)
        S(3) = S(0) + L
        SY(3) = SY(1)
        ' Only segments 0-1 and 2-3 go into crv; the tongue's own outline starts at S(1) and ends
        ' at S(2) on the same y, closing the gap.
        LineGO1(S, SY, 0, 1, 0)
        ' TongueBuckle puts crv back before returning, so the second piece below still goes into
        ' the caller's curve; it does overwrite Kline_X/Kline_Y with the tongue's fold.
        Shape(2) = TongueBuckle(S(1), SY(1) - Direction, TL, tw, TR, UpDown)

        LineGO1(S, SY, 2, 3, 0)
        Return Shape(2)
    End Function


    ''' <summary>
    ''' Makes a standalone open polyline shape through points StarX to EndRX inclusive and names it
    ''' "DrawStar_Line". A zero-length line shape is created first only to hold the geometry;
    ''' CopyAssign then replaces its curve with the one built here. With StarX equal to EndRX the
    ''' path is a single node.
    ''' </summary>
    Public Sub LineGO(ByRef Lox() As Single, ByRef Loy() As Single, ByRef StarX As Short, ByRef EndRX As Short, ByRef COL As Short)
        Dim i As Integer
        ' This local crv hides the shared module curve, so LineGO never touches what LineGO1
        ' builds.
        Dim crv As CorelDRAW.Curve

        Dim s0 As CorelDRAW.Shape
        s0 = Draw.ActiveLayer.CreateLineSegment(Lox(StarX), Loy(StarX), Lox(StarX), Loy(StarX))
        s0.Fill.ApplyNoFill()
        crv = Draw.ActiveDocument.CreateCurve()

        With crv.CreateSubPath(Lox(StarX), Loy(StarX))
            For i = StarX + 1 To EndRX
                .AppendLineSegment(Lox(i), Loy(i), False)
            Next i
        End With

        s0.Curve.CopyAssign(crv)
        ' Styling goes through the active selection, not through s0 by name.
        SetOutLineColor(COL)
        s0.Name = "DrawStar_Line"
    End Sub
    ''' <summary>
    ''' Rectangle with square corners between (X1, Y1) and (X2, Y2) and no fill; COL picks cut,
    ''' crease or the third outline as SetOutLineColor does, applied to the active selection.
    ''' </summary>
    Public Function 方塊(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal COL As Integer) As CorelDRAW.Shape
        Dim s0 As CorelDRAW.Shape
        s0 = Draw.ActiveLayer.CreateRectangle(X1, Y1, X2, Y2, 0, 0, 0, 0)

        With s0
            .Fill.ApplyNoFill()
        End With
        SetOutLineColor(COL)
        Return s0
    End Function
    ''' <summary>
    ''' Lays out an insert as points 0 to 40 in Insert_X/Insert_Y, in four runs, and appends them to
    ''' the shared crv as straight runs, with inner corners rounded to radius Zitem by
    ''' LeftRadianNew. fm becomes the gap fss kept between pieces; lr 0 puts the receiving plate at
    ''' the left, otherwise everything starts one InsSW further right.
    ''' </summary>
    Sub InsertdowA(ByRef x As Single, ByRef y As Single, ByRef lr As Single, ByRef InsSL As Single, ByRef InsSW As Single, ByRef InsSH As Single, ByRef fm As Single)  '輸入  x,y為插銷左下角頂點 mTipL:指頭長 mTipW:指頭寬 fm:Form物件
        Dim Insert_X(50), Insert_Y(50), IX0, IY0, IX00, IY00, m As Single
        Dim fss, tw, GX, GY, BW, Zitem, BH, GX2, gy2, BW2, HalfH As Single
        fss = fm
        If tw > 0.2 Then
            GY = 0.2
        Else
            GY = 0.1
        End If
        ' BH, the receiving-plate length, is two thirds of InsSW truncated to 0.01: InsSW 3 gives
        ' Int(100) / 100 * 2 = 2.
        BH = Int(InsSW / 3 * 100) / 100 * 2    '承接板長
        ' BW2 is a quarter of InsSH truncated to 0.01 and capped at half of InsSW: InsSH 8 with
        ' InsSW 3 gives 2, cut to 1.5.
        BW2 = Int(InsSH / 4 * 100) / 100   '--燕尾槽寬
        If BW2 > (InsSW / 2) Then BW2 = InsSW / 2 '防止錯誤
        BW = Int(InsSW / 2 * 100) / 100
        ' Zitem, the corner radius, is BH / 9 truncated to 0.1: BH 2 gives Int(2.22) / 10 = 0.2.
        Zitem = Int(BH / 9 * 10) / 10
        ' IX00 is where the first piece starts and IX0 where it ends, with the gap fss taken off
        ' both sides: x 0, fss 0.1, InsSH 8 give 0.1 and 7.9 for lr 0, each shifted by InsSW
        ' otherwise.
        If lr = 0 Then
            IX00 = x + fss
            IY00 = y
            IX0 = IX00 + InsSH - (fss * 2)
        Else  '插銷向右
            IX00 = x + fss + InsSW
            IY00 = y
            IX0 = IX00 + InsSH - (fss * 2)
        End If
        '----跨義店
        If lr = 0 Then '插銷向左
            Insert_X(0) = x
            Insert_Y(0) = y
        Else   '插銷向右
            Insert_X(0) = IX00 - fss
            Insert_Y(0) = IY00
        End If
        If lr = 0 Then '' 承接板在左 
            Insert_Y(1) = IY00
            Insert_X(1) = IX00
        Else  '承接板在右
            Insert_Y(1) = IY00
            Insert_X(1) = IX00
        End If
        Insert_Y(2) = IY00 - BH
        Insert_X(2) = IX00
        '--- 承接板
        tw = BW2 - Zitem - (fss + GY)
        If tw > InsSW Then tw = InsSW '--燕尾開口大於承接板寬,
        GX2 = IX00 + ((BW2) - Zitem - (fss + GY))
        GY2 = IY00 - BH
        Insert_Y(3) = GY2
        Insert_X(3) = GX2
        Insert_X(4) = GY2 + Zitem
        Insert_Y(4) = GX2 + Zitem
        Insert_X(5) = GX2 + Zitem
        Insert_Y(5) = IY00 - BH + Zitem
        Insert_X(6) = GX2 + Zitem
        Insert_Y(6) = IY00 - BW
        Insert_X(7) = (IX0 - BW2) + (fss + GY)
        Insert_Y(7) = IY00 - BW
        Insert_X(8) = (IX0 - BW2) + (fss + GY)
        Insert_Y(8) = IY00 - BH + Zitem
        Insert_X(9) = (IX0 - BW2) + (fss + GY) + Zitem

        Insert_Y(9) = IY00 - BH
        '------
        Insert_X(10) = (IX0 - BW2) + (fss + GY) + Zitem
        Insert_Y(10) = IY00 - BH
        Insert_X(11) = IX0
        Insert_Y(11) = IY00 - BH
        Insert_X(12) = IX0
        Insert_Y(12) = IY00
        Insert_X(13) = IX0 + fss
        Insert_Y(13) = IY00
        '------中間部份
        HalfH = Int(InsSH / 2 * 100) / 100
        ' m, the drop of the middle pieces below y, is 1.5 times BW2 but never more than half of
        ' InsSH truncated to 0.01: BW2 1.5 with InsSH 8 stays 2.25.
        m = BW2 + (BW2 / 2)
        If m > HalfH Then m = HalfH '控制不可大於H/2
        If lr = 0 Then '插銷向左
            GX = IX00 + InsSH - fss
            gy2 = GX + InsSW - fss
            GY = y
        Else '插銷向右
            GX = IX00 + InsSH - fss
            gy2 = GX + InsSW - fss
            GY = y
        End If

        ' Points 14 to 21 form a middle piece: a slant BW across and BW2 down, straight down to m
        ' less Zitem, a rounded corner at 17, across to gy2 and back up to y.
        Insert_X(14) = GX
        Insert_Y(14) = GY
        Insert_X(15) = GX + BW
        Insert_Y(15) = GY - BW2
        Insert_X(16) = GX + BW
        Insert_Y(16) = GY - m + Zitem
        Insert_X(17) = GX + BW + Zitem
        Insert_Y(17) = GY - m
        Insert_X(18) = GX + BW + Zitem
        Insert_Y(18) = GY - m
        Insert_X(19) = gy2
        Insert_Y(19) = GY - m
        Insert_X(20) = gy2
        Insert_Y(20) = GY '新增
        Insert_X(21) = gy2 + fss
        Insert_Y(21) = GY
        '-----先畫一個矩型
        IX00 = gy2 + fss
        IY00 = gy2 + InsSH + fss
        IY0 = y
        Insert_X(22) = IX00
        Insert_Y(22) = IY0
        Insert_X(23) = IX00 + BW2
        Insert_Y(23) = IY0 - BW
        Insert_X(24) = IX00 + BW2
        Insert_Y(24) = IY0 - BH + Zitem
        Insert_X(25) = IX00 + BW2 + Zitem
        Insert_Y(25) = IY0 - BH
        Insert_X(26) = IX00 + BW2 + Zitem
        Insert_Y(26) = IY0 - BH
        Insert_X(27) = IY00 - (BW2 + Zitem)
        Insert_Y(27) = IY0 - BH
        Insert_X(28) = IY00 - BW2
        Insert_Y(28) = IY0 - BH + Zitem
        '-----12開始畫
        Insert_X(29) = IY00 - BW2
        Insert_Y(29) = IY0 - BH + Zitem
        Insert_X(30) = IY00 - BW2
        Insert_Y(30) = IY0 - BW
        Insert_X(31) = IY00
        Insert_Y(31) = IY0
        ' For lr other than 0 this last piece is placed at x, filling the InsSW left free before
        ' the first piece.
        If lr = 0 Then
            GX = IY00
            GY = y
            gy2 = GX + InsSW
        Else
            GX = x
            GY = y
            gy2 = x + InsSW
        End If
        Insert_X(33) = gy2
        Insert_Y(33) = GY
        Insert_X(34) = gy2 - BW
        Insert_Y(34) = GY - BW2
        Insert_X(35) = gy2 - BW
        Insert_Y(35) = GY - m + Zitem
        Insert_X(36) = gy2 - BW
        Insert_Y(36) = GY - m + Zitem
        Insert_X(37) = gy2 - BW - Zitem
        Insert_Y(37) = GY - m
        Insert_X(38) = GX + fss
        Insert_Y(38) = GY - m
        Insert_X(39) = GX + fss
        Insert_Y(39) = GY


        Insert_X(40) = GX
        Insert_Y(40) = GY

        '-- 畫圖
        LineGO1(Insert_X, Insert_Y, 0, 3, 0) '畫直線
        LeftRadianNew(Insert_Y(4), Insert_X(4), Zitem, 0, 2, 1)
        ' Styles the active selection, not crv.
        SetOutLineColor(0)

        LineGO1(Insert_X, Insert_Y, 5, 8, 0) '畫直線
        LeftRadianNew(Insert_X(9), Insert_Y(9), Zitem, 0, 3, 1)
        SetOutLineColor(0)

        LineGO1(Insert_X, Insert_Y, 10, 13, 0) '畫直線
        LineGO1(Insert_X, Insert_Y, 14, 16, 0) '畫直線
        LeftRadianNew(Insert_X(17), Insert_Y(17), Zitem, 0, 3, 0)
        SetOutLineColor(0)
        LineGO1(Insert_X, Insert_Y, 18, 21, 0) '畫直線
        LineGO1(Insert_X, Insert_Y, 22, 24, 0) '畫直線
        LeftRadianNew(Insert_X(25), Insert_Y(25), Zitem, 0, 3, 0)
        SetOutLineColor(0)
        LineGO1(Insert_X, Insert_Y, 26, 27, 0) '畫直線
        LeftRadianNew(Insert_X(28), Insert_Y(28), Zitem, 0, 2, 1)
        SetOutLineColor(0)
        LineGO1(Insert_X, Insert_Y, 29, 31, 0) '畫直線
        LineGO1(Insert_X, Insert_Y, 33, 35, 0) '畫直線

        LeftRadianNew(Insert_X(36), Insert_Y(36), Zitem, 0, 2, 1)
        SetOutLineColor(0)

        LineGO1(Insert_X, Insert_Y, 37, 40, 0) '畫直線
    End Sub

    ''' <summary>
    ''' Sets outline colour and width on the whole active selection. R 0 uses the Knife CMYK values
    ''' and KnifeWidth, R 1 the Kline values and KlineWidth, and any other R the CMYK 100, 100, 100,
    ''' 100 colour with KlineWidth. Each width is divided by 10 before use, so a width of 3 gives
    ''' 0.3.
    ''' </summary>
    Public Sub SetOutLineColor(ByRef R As Short)
        Dim SelRange As CorelDRAW.ShapeRange
        If R = 0 Then
            SelRange = Draw.ActiveSelectionRange
            SelRange.SetOutlineProperties(Color:=Draw.CreateCMYKColor(KnifeC, KnifeM, KnifeY, KnifeK))
            SelRange.SetOutlineProperties(Width:=KnifeWidth / 10)
        ElseIf R = 1 Then
            SelRange = Draw.ActiveSelectionRange
            SelRange.SetOutlineProperties(Color:=Draw.CreateCMYKColor(KlineC, KlineM, KlineY, KlineK))
            SelRange.SetOutlineProperties(Width:=KlineWidth / 10)
        Else  '車針
            SelRange = Draw.ActiveSelectionRange
            SelRange.SetOutlineProperties(Color:=Draw.CreateCMYKColor(100, 100, 100, 100))
            SelRange.SetOutlineProperties(Width:=KlineWidth / 10)
        End If
    End Sub

    ''' <summary>
    ''' Makes a closed, filled polygon through points StarX to EndRX with no outline, fills it with
    ''' the CMYK values C, M, y, K, and returns it. Closed = True adds the edge from the last point
    ''' back to the first, so the points need not repeat the start.
    ''' </summary>
    Public Function LineGOB(ByRef Lox() As Single, ByRef Loy() As Single, ByRef StarX As Short, ByRef EndRX As Short, ByRef C As Short, ByRef M As Short, ByRef y As Short, ByRef K As Short) As CorelDRAW.Shape
        Dim i As Short
        Dim crv As CorelDRAW.Curve
        Dim s0 As CorelDRAW.Shape
        s0 = Draw.ActiveLayer.CreateLineSegment(Lox(StarX), Loy(StarX), Lox(StarX), Loy(StarX))
        s0.Fill.ApplyNoFill()
        crv = Draw.ActiveDocument.CreateCurve()
        With crv.CreateSubPath(Lox(StarX), Loy(StarX))
            For i = StarX + 1 To EndRX
                .AppendLineSegment(Lox(i), Loy(i), False)
            Next i
            .Closed = True
        End With

        s0.Curve.CopyAssign(crv)
        ' The outline and fill are set on s0 itself, so unlike LineGO the selection plays no part.
        s0.Outline.SetNoOutline()
        s0.Fill.UniformColor.CMYKAssign(C, M, y, K)
        Return s0
    End Function
    ''' <summary>
    ''' Adds a blue guideline on the master page's guides layer: xy 1 gives a vertical guide at x =
    ''' LOCATEX, and xy 0 a horizontal one at y = LOCATEX; any other xy adds nothing. The fixed 25
    ''' and 32 only give the guide a point to pass through, since the angle sets its direction.
    ''' </summary>
    Sub GuideLine(ByRef LOCATEX As Single, ByRef xy As Short)
        Dim S0 As Shape
        Select Case xy
            Case 1
                S0 = Draw.ActiveDocument.MasterPage.GuidesLayer.CreateGuideAngle(LOCATEX, 25.0, 90.0)
                S0.Outline.SetProperties(Color:=Draw.CreateRGBColor(0, 0, 255))
            Case 0
                S0 = Draw.ActiveDocument.MasterPage.GuidesLayer.CreateGuideAngle(32.0, LOCATEX, 0.0)
                S0.Outline.SetProperties(Color:=Draw.CreateRGBColor(0, 0, 255))
        End Select
    End Sub

    ''' <summary>
    ''' Appends to crv a tick 0.5 long that starts 0.5 away from (x, y) in the direction S names (0
    ''' down, 1 left, 2 right, 3 up). Example S 0 at (5, 5): from (5, 4.5) to (5, 4). Any other S
    ''' leaves both points at the origin.
    ''' </summary>
    Sub DrawLineArta1(ByRef x As Single, ByRef y As Single, ByRef S As Single)
        Dim Gcv1(10), Gcv2(10) As Single
        Dim Zitem As Object
        Zitem = 0.5
        If S = 0 Then  '向下
            Gcv1(1) = x
            Gcv2(1) = y - Zitem
            Gcv1(2) = Gcv1(1)
            Gcv2(2) = Gcv2(1) - 0.5
        ElseIf S = 1 Then  '向左
            Gcv1(1) = x - Zitem
            Gcv2(1) = y
            Gcv1(2) = Gcv1(1) - 0.5
            Gcv2(2) = Gcv2(1)
        ElseIf S = 2 Then  '向右
            Gcv1(1) = x + Zitem
            Gcv2(1) = y
            Gcv1(2) = Gcv1(1) + 0.5
            Gcv2(2) = Gcv2(1)
        ElseIf S = 3 Then  '向上
            Gcv1(1) = x
            Gcv2(1) = y + Zitem
            Gcv1(2) = Gcv1(1)
            Gcv2(2) = Gcv2(1) + 0.5
        End If
        LineGO1(Gcv1, Gcv2, 1, 2, 0)
    End Sub
    ''' <summary>
    ''' Adds a guideline through two points via Corelshell: xy 0 gives a horizontal one at y =
    ''' LOCATEX, and xy 1 a vertical one at x = LOCATEX; any other xy adds nothing.
    ''' </summary>
    Sub GuideLine1(ByRef LOCATEX As Single, ByRef xy As Short)
        Select Case xy
            Case 0  '太陽車 下向車
                Corelshell.CreateGuidelineUsingTwoPoints(10, LOCATEX, 0, LOCATEX, False)
            Case 1 '車針  向上車
                Corelshell.CreateGuidelineUsingTwoPoints(LOCATEX, 0, LOCATEX, 20, False)
        End Select
    End Sub

    ''' <summary>
    ''' Draws the same kind of insert as InsertdowA, but as separate open curves through Corelshell,
    ''' each BeginDrawCurve to EndDrawCurve block being one polyline, with coordinates passed
    ''' through CorelCentimeters; the rounded corners come from LeftRadian as shapes of their own.
    ''' Zitem is the gap between pieces, and Zitem + InsLineW is the clearance at the slot edges.
    ''' </summary>
    Public Sub sInsertdow(ByVal x As Single, ByVal y As Single, ByVal lr As Single, ByVal InsSL As Single, ByVal InsSW As Single, ByVal InsSH As Single, ByVal fm As Form)
        'InsSH 插銷長
        Dim InsKX1 As Single
        Dim InsKY1 As Single
        Dim InsKY2 As Single
        Dim InsSX1 As Single
        Dim InsSY1 As Single
        Dim InsSX2 As Single
        Dim InsSY2 As Single
        Dim InsSX3 As Single
        Dim InsSX4 As Single
        Dim InsSX5 As Single
        Dim InsSY3 As Single
        Dim InsSX6 As Single
        Dim InsSX7 As Single
        Dim InsSY4 As Single
        Dim InsR As Single
        Dim InsHalfH As Single
        Dim InsM As Single
        Dim InsLineW As Single
        Dim INSH1 As Single
        Dim INSH2 As Single
        Dim Zitem As Single

        '--定義跨義顛
        '----畫插銷底
        Zitem = 0.1
        InsLineW = 0.1
        ' INSH1 is two thirds of InsSW, and INSH2 a quarter of InsSH capped at half of InsSW, both
        ' truncated to 0.01: InsSW 3 with InsSH 8 gives 2 and 1.5.
        INSH1 = Int(InsSW / 3 * 100) / 100 * 2    '承接板長
        INSH2 = Int(InsSH / 4 * 100) / 100   '--燕尾槽寬
        If INSH2 > (InsSW / 2) Then INSH2 = InsSW / 2 '防止錯誤
        ' InsSL is recomputed from InsSW here, so the value passed in has no effect; being ByVal,
        ' the caller's copy is unchanged.
        InsSL = Int(InsSW / 2 * 100) / 100 '--尾尖開始
        ' Corner radius, INSH1 / 8 truncated to 0.1: INSH1 2 gives Int(2.5) / 10 = 0.2.
        InsR = Int(INSH1 / 8 * 10) / 10 '倒圓角
        ' InsKX1 and InsKY2 are the first piece's left and right x, with Zitem taken off each
        ' side; lr other than 0 shifts the piece right by InsSW. Example x 0, InsSH 8, lr 0: 0.1
        ' and 7.9.
        If lr = 0 Then
            InsKX1 = x + Zitem
            InsKY1 = y
            InsKY2 = InsKX1 + InsSH - (Zitem * 2)
        Else
            InsKX1 = x + Zitem + InsSW
            InsKY1 = y
            InsKY2 = InsKX1 + InsSH - (Zitem * 2)
        End If

        ' The first curve runs down the plate's left edge by INSH1, then across to InsSX1, where
        ' the rounded corner begins.
        Corelshell.BeginDrawCurve(CorelCentimeters(InsKX1), CorelCentimeters(InsKY1))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsKX1), CorelCentimeters(InsKY1 - INSH1))
        InsSX1 = InsKX1 + (INSH2 - InsR - (Zitem + InsLineW))
        InsSY1 = InsKY1 - INSH1
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX1), CorelCentimeters(InsSY1))  '終點

        '------ 開始劃燕尾槽
        Call LeftRadian(InsSX1 + InsR, InsSY1 + InsR, InsR, 0, 2, 0)  '角度

        Corelshell.BeginDrawCurve(CorelCentimeters(InsSX1 + InsR), CorelCentimeters(InsKY1 - INSH1 + InsR))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX1 + InsR), CorelCentimeters(InsKY1 - InsSL))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsKY2 - INSH2 + (Zitem + InsLineW)), CorelCentimeters(InsKY1 - InsSL))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsKY2 - INSH2 + (Zitem + InsLineW)), CorelCentimeters(InsKY1 - INSH1 + InsR))
        Corelshell.EndDrawCurve()


        '----- 剪尖開始-------
        Call LeftRadian(InsKY2 - INSH2 + (Zitem + InsLineW) + InsR, InsKY1 - INSH1, InsR, 0, 3, 0)  '角度

        Corelshell.BeginDrawCurve(CorelCentimeters(InsKY2 - INSH2 + (InsR * 2)), CorelCentimeters(InsKY1 - INSH1))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsKY2), CorelCentimeters(InsKY1 - INSH1))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsKY2), CorelCentimeters(InsKY1))
        Corelshell.EndDrawCurve()

        '---計算
        InsHalfH = Int(InsSH / 2 * 100) / 100
        ' InsM is 1.5 times INSH2 but never more than half of InsSH: INSH2 1.5 with InsSH 8 gives
        ' 2.25.
        InsM = INSH2 + (INSH2 / 2)
        If InsM > InsHalfH Then InsM = InsHalfH '控制不可大於H/2
        InsSX2 = InsKX1 + InsSH - Zitem
        InsSX3 = InsSX2 + InsSW - Zitem
        InsSY2 = y
        Corelshell.BeginDrawCurve(CorelCentimeters(InsSX2), CorelCentimeters(InsSY2))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX2 + InsSL), CorelCentimeters(InsSY2 - INSH2))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX2 + InsSL), CorelCentimeters(InsSY2 - InsM + InsR))
        Corelshell.EndDrawCurve()

        Call LeftRadian(InsSX2 + InsSL + InsR, InsSY2 - InsM, InsR, 0, 3, 0)

        Corelshell.BeginDrawCurve(CorelCentimeters(InsSX2 + InsSL + InsR), CorelCentimeters(InsSY2 - InsM))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX3), CorelCentimeters(InsSY2 - InsM))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX3), CorelCentimeters(InsSY2))
        Corelshell.EndDrawCurve()
        '---計算
        InsSX4 = InsSX3 + Zitem
        InsSX5 = InsSX3 + InsSH + Zitem
        InsSY3 = y

        Corelshell.BeginDrawCurve(CorelCentimeters(InsSX4), CorelCentimeters(InsSY3))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX4 + INSH2), CorelCentimeters(InsSY3 - InsSL))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX4 + INSH2), CorelCentimeters(InsSY3 - INSH1 + InsR))
        Corelshell.EndDrawCurve()

        '-----畫中間 
        Call LeftRadian(InsSX4 + INSH2 + InsR, InsSY3 - INSH1, InsR, 0, 3, 0)

        Corelshell.BeginDrawCurve(CorelCentimeters(InsSX4 + INSH2 + InsR), CorelCentimeters(InsSY3 - INSH1))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX5 - INSH2 - InsR), CorelCentimeters(InsSY3 - INSH1))
        Corelshell.EndDrawCurve()

        Call LeftRadian(InsSX5 - INSH2, InsSY3 - INSH1 + InsR, InsR, 0, 2, 0)

        Corelshell.BeginDrawCurve(CorelCentimeters(InsSX5 - INSH2), CorelCentimeters(InsSY3 - INSH1 + InsR))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX5 - INSH2), CorelCentimeters(InsSY3 - InsSL))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX5), CorelCentimeters(InsSY3))
        Corelshell.EndDrawCurve()


        ' For lr 0 the last piece follows the middle ones; otherwise it goes at x, into the InsSW
        ' left free before the first piece.
        If lr = 0 Then
            '插銷向左
            InsSX6 = InsSX5 + Zitem
            InsSY4 = y
            InsSX7 = InsSX6 + InsSW - Zitem
        Else
            '插銷向右
            InsSX6 = x + InsLineW
            InsSY4 = y
            InsSX7 = InsSX6 + InsSW - Zitem
        End If

        Corelshell.BeginDrawCurve(CorelCentimeters(InsSX7), CorelCentimeters(InsSY4))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX7 - InsSL), CorelCentimeters(InsSY4 - INSH2))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX7 - InsSL), CorelCentimeters(InsSY4 - InsM + InsR))
        Corelshell.EndDrawCurve()
        Call LeftRadian(InsSX7 - InsSL, InsSY4 - InsM + InsR, InsR, 0, 2, 0)
        Corelshell.BeginDrawCurve(CorelCentimeters(InsSX7 - InsSL - InsR), CorelCentimeters(InsSY4 - InsM))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX6), CorelCentimeters(InsSY4 - InsM))
        Corelshell.DrawCurveLineTo(CorelCentimeters(InsSX6), CorelCentimeters(InsSY4))
        Corelshell.EndDrawCurve()
    End Sub
    ''' <summary>
    ''' Divides a length by 2.545 before it goes to Corelshell, so 5.09 gives 2; the result is
    ''' Double although the input is Single.
    ''' </summary>
    Function CorelCentimeters(ByVal f As Single) As Double
        Dim c As Double
        c = f / 2.545
        Return c
    End Function

    ''' <summary>
    ''' Appends points StarX to EndRX as one open subpath of the shared crv, which must already hold
    ''' a curve; no shape is created and no outline is set.
    ''' </summary>
    Public Sub LineGO1(ByRef Lox() As Single, ByRef Loy() As Single, ByRef StarX As Short, ByRef EndRX As Short, ByRef COL As Short)
        Dim i As Integer

        With crv.CreateSubPath(Lox(StarX), Loy(StarX))
            For i = StarX + 1 To EndRX
                .AppendLineSegment(Lox(i), Loy(i), False)
            Next i
        End With

    End Sub

    ''' <summary>
    ''' Standalone open polyline shape like LineGO, but left with its default name and with the fill
    ''' cleared after the geometry is copied in.
    ''' </summary>
    Public Sub LineGO2(ByRef Lox() As Single, ByRef Loy() As Single, ByRef StarX As Short, ByRef EndRX As Short, ByRef COL As Short)
        Dim i As Integer
        Dim crv As CorelDRAW.Curve

        Dim S0 As CorelDRAW.Shape
        S0 = Draw.ActiveLayer.CreateLineSegment(Lox(StarX), Loy(StarX), Lox(StarX), Loy(StarX))

        crv = Draw.ActiveDocument.CreateCurve()
        With crv.CreateSubPath(Lox(StarX), Loy(StarX))
            For i = StarX + 1 To EndRX
                .AppendLineSegment(Lox(i), Loy(i), False)
            Next i
        End With

        S0.Curve.CopyAssign(crv)
        S0.Fill.ApplyNoFill()
        SetOutLineColor(COL)
    End Sub

    ''' <summary>
    ''' Same corner geometry as LeftRadian, with the same RL and Direction cases, but appended to
    ''' the shared crv as a new subpath from (Rad_X1, Rad_Y1) instead of made into a separate shape.
    ''' </summary>
    Public Sub LeftRadianNew(ByRef Rad_X1 As Single, ByRef Rad_Y1 As Single, ByRef RadiusLong As Single, ByRef ContralSiez As Single, ByRef RL As Short, ByRef Direction As Short)
        '---RadiusLong 長度 '\contralsiez  顛
        '--RadiusLong作為畫圖
        Dim OffRadX, OffRadY, EndRadX, EndRadY, CentRadX, CentRadY, PRadX, PRadY As Single

        If Direction = 0 Then  '斜邊
            PRadX = RadiusLong
            PRadY = 0
        Else
            OffRadX = 0
            OffRadY = ContralSiez
            '-----
            PRadX = 0
            PRadY = RadiusLong
        End If

        Select Case RL
            Case 0  '右下
                EndRadX = Rad_X1
                EndRadY = Rad_Y1 + RadiusLong - OffRadY
                CentRadX = Rad_X1 + RadiusLong
                CentRadY = Rad_Y1 + RadiusLong
            Case 1  '右上
                EndRadX = Rad_X1 + RadiusLong
                EndRadY = Rad_Y1 - OffRadY
                CentRadX = Rad_X1 + RadiusLong
                CentRadY = Rad_Y1 - RadiusLong
            Case 2
                CentRadX = Rad_X1 - RadiusLong
                CentRadY = Rad_Y1 - RadiusLong
                EndRadX = Rad_X1 + (PRadX - OffRadX)
                EndRadY = Rad_Y1 - (PRadY - OffRadY)
            Case 3 ' 左下
                EndRadX = Rad_X1 - RadiusLong - OffRadX
                EndRadY = Rad_Y1 + OffRadY
                CentRadX = Rad_X1 - RadiusLong
                CentRadY = Rad_Y1 + RadiusLong
            Case 4
                CentRadX = Rad_X1 + RadiusLong
                CentRadY = Rad_Y1 - RadiusLong
                EndRadX = CentRadX - ContralSiez
                EndRadY = CentRadY
            Case 5
                CentRadX = Rad_X1 - RadiusLong
                CentRadY = Rad_Y1 - RadiusLong
                EndRadX = CentRadX + (RadiusLong - ContralSiez)
                EndRadY = CentRadY
        End Select
        ' AppendCurveSegment2 takes the end point, then the two controls: the arc ends at
        ' (CentRadX, CentRadY), its first control is (EndRadX, EndRadY), and its second sits on
        ' the end point. Example RL 3, Direction 0, start (5, 5), radius 0.2: it ends at (4.8,
        ' 5.2) with its first control at the corner (4.8, 5).
        With crv.CreateSubPath(Rad_X1, Rad_Y1)
            .AppendCurveSegment2(CentRadX, CentRadY, EndRadX, EndRadY, CentRadX, CentRadY)
        End With

    End Sub


    ''' <summary>
    ''' Same ear layouts as BoxEarNew, appended to crv, with extra Dh cases for LR 0 and 1.
    ''' Afterwards Kline_X/Kline_Y (1) and (2) hold points 2 and 6, the base of the ear, for the
    ''' caller to read before another routine overwrites them.
    ''' </summary>
    Public Sub BoxEarNew1(ByVal x As Single, ByVal y As Single, ByVal EarSize1 As Single, ByVal BoxWidthSize As Single, ByVal A_Size As Single, ByRef B_Size As Single, ByVal LR As Short, ByVal Dh As Short)
        Dim EarS(10), EarSY(10), EarR As Single, EarSize As Single
        EarSize = EarSize1
        EarR = A_Size / 2 '槽寬
        ' Point 2 here always sits EarR below y whatever Dh is, and Dh 2 keeps the last point at
        ' that level too.
        If LR = 0 Then  '大燕尾
            EarS(1) = x
            If Dh = 1 Then EarSY(1) = y - EarR Else EarSY(1) = y
            EarS(2) = x + B_Size
            EarSY(2) = y - EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) + (EarSize * 0.2)
            EarS(4) = EarS(1) + (EarSize * 0.2)
            EarSY(4) = EarSY(2) + EarSize
            EarS(5) = EarS(1) + BoxWidthSize - A_Size
            EarSY(5) = EarSY(4)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) + BoxWidthSize
            If Dh = 2 Then EarSY(7) = EarSY(6) Else EarSY(7) = y

        ElseIf LR = 1 Then '小燕尾 (上)
            EarS(1) = x
            If Dh = 1 Then EarSY(1) = y - EarR Else EarSY(1) = y
            EarS(2) = x + A_Size
            ' With Dh 1 the first point already sits EarR below y, so point 2 stays level with it
            ' instead of dropping a further EarR.
            If Dh = 1 Then EarSY(2) = EarSY(1) Else EarSY(2) = EarSY(1) - EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) + EarSize
            EarS(4) = EarS(1) + BoxWidthSize - (EarSize * 0.2)
            EarSY(4) = EarSY(3)
            EarS(5) = EarS(1) + BoxWidthSize - B_Size
            EarSY(5) = EarSY(2) + (EarSize * 0.2)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) + BoxWidthSize
            If Dh = 2 Then EarSY(7) = y - EarR Else EarSY(7) = y

        ElseIf LR = 2 Then '上
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - A_Size
            EarSY(2) = EarSY(1) + EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - EarSize
            EarS(4) = EarS(1) - (BoxWidthSize - EarSize * 0.2)
            EarSY(4) = EarSY(3)
            EarS(5) = EarS(1) - (BoxWidthSize - B_Size)
            EarSY(5) = EarSY(1) - (EarSize * 0.2)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            If Dh = 1 Then EarSY(7) = y + EarR Else EarSY(7) = y

        ElseIf LR = 3 Then '小燕尾 (下)
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - B_Size
            EarSY(2) = EarSY(1) + EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - (EarSize * 0.2)
            EarS(4) = EarS(2) - (EarSize * 0.2)
            EarSY(4) = y - EarSize
            EarS(5) = EarS(1) - (BoxWidthSize - A_Size)
            EarSY(5) = EarSY(4)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            If Dh = 1 Then EarSY(7) = EarSY(2) Else EarSY(7) = EarSY(1)
        ElseIf LR = 4 Then  '大燕尾 下
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - B_Size
            EarSY(2) = EarSY(1) + EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - (EarSize * 0.2)
            EarS(4) = EarS(2) - (EarSize * 0.2)
            EarSY(4) = y - EarSize
            EarS(5) = EarS(1) - (BoxWidthSize - A_Size)
            EarSY(5) = EarSY(4)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            EarSY(7) = EarSY(1)
        ElseIf LR = 5 Then '中
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - A_Size
            EarSY(2) = EarSY(1) + EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - EarSize
            EarS(4) = EarS(1) - (BoxWidthSize - (EarSize * 0.2))
            EarSY(4) = EarSY(3)
            EarS(5) = EarS(1) - (BoxWidthSize - B_Size)
            EarSY(5) = EarSY(1) - (EarSize * 0.2)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            EarSY(7) = EarSY(2)
        ElseIf LR = 6 Then '小燕尾上
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x + B_Size
            EarSY(2) = EarSY(1) - EarR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) + (EarSize * 0.2)
            EarS(4) = EarS(1) + (EarSize * 0.2)
            EarSY(4) = EarSY(2) + EarSize
            EarS(5) = EarS(1) + BoxWidthSize - A_Size
            EarSY(5) = EarSY(4)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) + BoxWidthSize
            If Dh = 0 Then EarSY(7) = EarSY(1) Else If Dh = 2 Then EarSY(7) = EarSY(1) - EarR
        End If

        LineGO1(EarS, EarSY, 1, 7, 0)

        Kline_X(1) = EarS(2)
        Kline_Y(1) = EarSY(2)
        Kline_X(2) = EarS(6)
        Kline_Y(2) = EarSY(6)

    End Sub

    ''' <summary>
    ''' Ear with a rounded head: straight runs 1 to 5 and 6 to 10 go into crv, joined by one curve
    ''' from point 5 to point 6 whose first control is (Hr1x1, Hr1x2). Kline_X/Kline_Y (1) and (2)
    ''' get points 2 and 9. LR chooses the layout as in BoxEarNew.
    ''' </summary>
    Public Sub BoxEarNew2(ByVal x As Single, ByVal y As Single, ByVal EarSize1 As Single, ByVal BoxWidthSize As Single, ByVal A_Size As Single, ByVal B_Size As Single, ByVal LR As Short, ByVal Dh As Short)
        '---新改搜0.2為小邊長，(1) .先取小邊長之一半為寬的1/2*2，(2).判斷Ｄｈ就可以完成中間圖畫形式畫圖,
        Dim EarS(10), EarSY(10), EarR As Single '長邊寬
        Dim EarR2 As Single '寬邊寬
        Dim EarSize As Single '插銷長

        Dim EarR3 As Single '短邊寬
        Dim EarR4 As Single
        Dim SlotR As Single '槽寬
        '畫圓型變數
        Dim HR As Single 'NEW
        Dim Hr1x1, Hr1x2 As Single
        Dim LFx As Single

        EarSize = EarSize1
        ' EarR is a fifth of EarSize, EarR3 half of that, LFx 0.6 of EarR, and HR 2.5 times
        ' B_Size: EarSize 2 with B_Size 0.2 gives 0.4, 0.2, 0.24 and 0.5.
        EarR = EarSize1 * 0.2 '--資料長
        EarR3 = EarR / 2 '小邊長開始的一半

        LFx = EarR * 0.6
        HR = B_Size * 2.5

        ' EarR2 offsets the head curve's control point from point 5 or 6 and equals EarR3 /
        ' (EarSize - EarR3) * 2 * LFx, so EarSize 2 gives 0.2 / 1.8 * 0.48, about 0.053. EarSize 0
        ' makes this 0 / 0, which is NaN in Single and carries into the control point.
        EarR2 = ((EarR3 / (EarSize - EarR3)) * (LFx * 2))
        EarR4 = EarR2   '--先存起來

        SlotR = A_Size / 2 '槽寬
        ' Example, LR 0 with x 0, y 0, EarSize1 2, BoxWidthSize 10, A_Size 0.4, B_Size 0.2, Dh 0:
        ' the points run (0,0), (0.2,-0.2), (0.2,0.2), (0.44,0.6), (0.68,1.6), (0.88,1.8),
        ' (9.5,1.8), (9.5,0.3), (10,-0.2), (10,0), and the head control is about (0.733, 1.8).
        If LR = 0 Then  '大燕尾
            EarS(1) = x
            If Dh = 1 Then EarSY(1) = y - SlotR Else EarSY(1) = y
            EarS(2) = x + B_Size
            EarSY(2) = y - SlotR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) + EarR
            EarS(4) = EarS(3) + LFx
            EarSY(4) = EarSY(3) + EarR
            EarS(5) = EarS(4) + LFx
            EarSY(5) = EarSY(2) + EarSize - EarR3
            EarS(6) = EarS(5) + EarR3
            EarSY(6) = EarSY(2) + EarSize
            EarS(7) = EarS(1) + BoxWidthSize - HR
            EarSY(7) = EarSY(6)
            EarS(8) = EarS(7)
            EarSY(8) = EarSY(2) + HR
            EarS(9) = EarS(1) + BoxWidthSize
            EarSY(9) = EarSY(2)
            EarS(10) = EarS(1) + BoxWidthSize
            EarSY(10) = y
            '------取請地位參數
            Hr1x1 = EarS(5) + EarR4
            Hr1x2 = EarSY(6)

        ElseIf LR = 1 Then '小燕尾 (上)
            EarS(1) = x
            If Dh = 1 Then EarSY(1) = y - SlotR Else EarSY(1) = y
            EarS(2) = EarS(1)
            EarSY(2) = EarSY(1) - SlotR
            '----
            EarS(3) = EarS(2) + HR
            EarSY(3) = EarSY(2) + HR
            '----
            EarS(4) = EarS(3)
            EarSY(4) = EarSY(2) + EarSize
            '---5
            EarS(5) = EarS(1) + BoxWidthSize - (B_Size + EarR3 + (LFx * 2))
            EarSY(5) = EarSY(2) + EarSize

            '----6,7
            EarS(6) = EarS(5) + EarR3
            EarSY(6) = EarSY(5) - EarR3
            '-- 7
            EarS(7) = EarS(6) + LFx
            EarSY(7) = EarSY(2) + (EarR * 2)
            '---891
            EarS(8) = EarS(7) + LFx
            EarSY(8) = EarSY(2) + EarR
            EarS(9) = EarS(8)
            EarSY(9) = EarSY(2)
            EarS(10) = EarS(1) + BoxWidthSize
            If Dh = 2 Then EarSY(10) = EarSY(1) - SlotR Else EarSY(10) = EarSY(1)
            '--
            Hr1x1 = EarS(6) - EarR4
            Hr1x2 = EarSY(5)

        ElseIf LR = 2 Then '上
            EarS(1) = x
            If Dh = 1 Then EarSY(1) = y Else EarSY(1) = y
            EarS(2) = EarS(1)
            EarSY(2) = EarSY(1) + SlotR
            '-----3
            EarS(3) = EarS(2) - HR
            EarSY(3) = EarSY(2) - HR
            EarS(4) = EarS(3)
            EarSY(4) = EarSY(2) - EarSize

            '5
            EarS(5) = EarS(1) - (BoxWidthSize - (B_Size + EarR3 + (LFx * 2)))
            EarSY(5) = EarSY(2) - EarSize

            '-- 6
            EarS(6) = EarS(5) - EarR3
            EarSY(6) = EarSY(5) + EarR3

            EarS(7) = EarS(6) - LFx
            EarSY(7) = EarSY(2) - (EarR * 2)

            '-- 8,9
            EarS(8) = EarS(7) - LFx
            EarSY(8) = EarSY(2) - EarR

            EarS(9) = EarS(8)
            EarSY(9) = EarSY(2)
            EarS(10) = EarS(1) - BoxWidthSize
            If Dh = 1 Then EarSY(10) = EarSY(9) Else EarSY(10) = EarSY(1)
            Hr1x1 = EarS(6) + EarR4
            Hr1x2 = EarSY(5)

        ElseIf LR = 3 Then '小燕尾 (下)
            EarS(1) = x
            EarSY(1) = y

            EarS(2) = x - B_Size
            EarSY(2) = EarSY(1) + SlotR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - EarR
            EarS(4) = EarS(3) - LFx
            EarSY(4) = EarSY(3) - EarR
            EarS(5) = EarS(4) - LFx
            EarSY(5) = EarSY(2) - (EarSize - EarR3)
            EarS(6) = EarS(5) - EarR3
            EarSY(6) = EarSY(2) - EarSize
            EarS(7) = EarS(1) - (BoxWidthSize - HR)
            EarSY(7) = EarSY(6)
            EarS(8) = EarS(7)
            EarSY(8) = EarSY(2) - HR
            EarS(9) = EarS(1) - BoxWidthSize
            EarSY(9) = EarSY(2)
            EarS(10) = EarS(1) - BoxWidthSize
            If Dh = 1 Then EarSY(10) = EarSY(9) Else EarSY(10) = y
            Hr1x1 = EarS(5) - EarR4
            Hr1x2 = EarSY(6)

        ElseIf LR = 5 Then '中圖形
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x - A_Size
            EarSY(2) = EarSY(1) + SlotR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) - EarSize
            EarS(4) = EarS(1) - (BoxWidthSize - (EarSize * 0.2))
            EarSY(4) = EarSY(3)
            EarS(5) = EarS(1) - (BoxWidthSize - B_Size)
            EarSY(5) = EarSY(1) - (EarSize * 0.2)
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(2)
            EarS(7) = EarS(1) - BoxWidthSize
            EarSY(7) = EarSY(2)
        ElseIf LR = 6 Then '小燕尾上
            EarS(1) = x
            EarSY(1) = y
            EarS(2) = x + B_Size
            EarSY(2) = EarSY(1) - SlotR
            EarS(3) = EarS(2)
            EarSY(3) = EarSY(2) + (EarSize * 0.2)
            EarS(4) = EarS(1) + (EarSize * 0.2) + 0.5
            EarSY(4) = EarSY(3) + 0.5
            EarS(5) = EarS(1) + BoxWidthSize - A_Size
            EarSY(5) = EarSY(4) - 0.5
            EarS(6) = EarS(5)
            EarSY(6) = EarSY(4)
            EarS(7) = EarS(1) + BoxWidthSize
            If Dh = 0 Then EarSY(7) = EarSY(1) Else If Dh = 2 Then EarSY(7) = EarSY(1) - SlotR
        End If

        LineGO1(EarS, EarSY, 1, 5, 0)

        '----取大圓頭，------
        With crv.CreateSubPath(EarS(5), EarSY(5))
            .AppendCurveSegment2(EarS(6), EarSY(6), Hr1x1, Hr1x2, EarS(6), EarSY(6))
        End With
        '----NEW
        LineGO1(EarS, EarSY, 6, 10, 0)

        ' Crease end points are points 2 and 9, which lie level on the slot line for LR 0 to 3.
        Kline_X(1) = EarS(2)
        Kline_Y(1) = EarSY(2)
        Kline_X(2) = EarS(9)
        Kline_Y(2) = EarSY(9)
    End Sub
    ''' <summary>
    ''' Hinge line with a tongue like TonugLine, but everything, tongue included, goes into the
    ''' shared crv through TongueBuckle1 and nothing is returned; Kline_X/Kline_Y are left holding
    ''' the tongue's fold.
    ''' </summary>
    Sub TonugLine1(ByRef x As Single, ByRef y As Single, ByRef L As Single, ByRef TL As Single, ByRef tw As Single, ByRef TR As Single, ByRef UpDown As String) '輸入開始x.y,,L寬, TL  舌頭高.tw  舌頭寬.tr  舌頭/ 兩側邊距.UpDown 上不下"up" or "down"
        Dim S(20), SY(20), Direction As Single
        Select Case UpDown
            Case "up"
                Direction = TL
            Case "down"
                Direction = -TL
        End Select
        S(0) = x
        SY(0) = y
        S(1) = S(0) + ((L - tw) / 2)
        SY(1) = SY(0)
        S(2) = S(1) + tw
        SY(2) = SY(1)
        S(3) = S(0) + L
        SY(3) = SY(1)
        LineGO1(S, SY, 0, 1, 0)
        TongueBuckle1(S(1), SY(1) - Direction, TL, tw, TR, UpDown)
        LineGO1(S, SY, 2, 3, 0)


    End Sub

    ''' <summary>
    ''' Gives Shape's outline the colour and width that the one-argument form gives the selection,
    ''' by making Shape the selection first.
    ''' </summary>
    Public Sub SetOutLineColor(ByRef R As Short, ByVal Shape As CorelDRAW.Shape)
        ' The selection is not restored afterwards.
        Draw.ActiveDocument.CreateSelection(Shape)
        SetOutLineColor(R)
    End Sub

    ''' <summary>The side that UpDown names: 1 for "up" (+y), -1 for "down" (-y), else 0.</summary>
    Private Function 上下(ByVal UpDown As String) As Single
        Select Case UpDown
            Case "up"
                Return 1
            Case "down"
                Return -1
        End Select
        ' Any other string, including empty or Nothing, gives 0, which flattens the callers'
        ' tongue or slot in that direction.
        Return 0
    End Function

    ''' <summary>
    ''' Appends to the shared crv a tongue tw wide that stands TL beyond the edge on the UpDown side.
    ''' (x, y) is the point TL back from the edge, as TonugLine1 hands it, so the edge lies at
    ''' y + TL for "up" and y - TL for "down". The tip corners are rounded with radius TR, cut to
    ''' what the tongue allows. Kline_X/Kline_Y (1)-(2) and (3)-(4) are the left and right halves of
    ''' the fold across the tongue's base.
    ''' </summary>
    Sub TongueBuckle1(ByVal x As Single, ByVal y As Single, ByVal TL As Single, ByVal tw As Single, ByVal TR As Single, ByVal UpDown As String)
        ' d is 1, -1 or 0; Edge is where the tongue meets the hinge, and Tip is the far side, TL
        ' beyond it.
        Dim d As Single = 上下(UpDown)
        Dim Edge As Single = y + d * TL
        Dim Tip As Single = Edge + d * TL
        ' The corner radius never exceeds TL or half of tw, so the two rounded corners can meet
        ' but not cross: tw 0.6 with TR 0.5 gives 0.3 and a top of length 0.
        Dim R As Single = Math.Min(TR, Math.Min(TL, tw / 2))
        ' Example "up", x 0, y 0, TL 2, tw 4, TR 0.5: Edge 2, Tip 4, R 0.5. The path runs (0,2) to
        ' (0,3.5), curves to (0.5,4) with both controls at the corner (0,4), goes on to (3.5,4),
        ' curves to (4,3.5) via (4,4) and comes back down to (4,2).
        With crv.CreateSubPath(x, Edge)
            .AppendLineSegment(x, Tip - d * R, False)
            .AppendCurveSegment2(x + R, Tip, x, Tip, x, Tip)
            .AppendLineSegment(x + tw - R, Tip, False)
            .AppendCurveSegment2(x + tw, Tip - d * R, x + tw, Tip, x + tw, Tip)
            .AppendLineSegment(x + tw, Edge, False)
        End With
        ' Kline is overwritten on every call, and the two halves meet at the tongue's middle.
        Kline_X(1) = x : Kline_Y(1) = Edge
        Kline_X(2) = x + tw / 2 : Kline_Y(2) = Edge
        Kline_X(3) = x + tw / 2 : Kline_Y(3) = Edge
        Kline_X(4) = x + tw : Kline_Y(4) = Edge
    End Sub

    ''' <summary>
    ''' The same tongue as TongueBuckle1, made a shape of its own on the active layer; the shared
    ''' crv is left as it was.
    ''' </summary>
    Function TongueBuckle(ByVal x As Single, ByVal y As Single, ByVal TL As Single, ByVal tw As Single, ByVal TR As Single, ByVal UpDown As String) As Shape
        ' The shared curve is parked, TongueBuckle1 draws into a fresh one, and the old curve is
        ' put back last. Nothing catches exceptions, so one thrown in between leaves crv on the
        ' fresh curve. Kline_X/Kline_Y still change.
        Dim SharedCurve As CorelDRAW.Curve = crv
        crv = Draw.ActiveDocument.CreateCurve()
        TongueBuckle1(x, y, TL, tw, TR, UpDown)
        ' A zero-length segment gives a shape to hold the tongue; CopyAssign then replaces its
        ' geometry with the fresh curve.
        TongueBuckle = Draw.ActiveLayer.CreateLineSegment(x, y, x, y)
        TongueBuckle.Curve.CopyAssign(crv)
        TongueBuckle.Fill.ApplyNoFill()
        ' Styles the active selection, not the returned shape by name.
        SetOutLineColor(0)
        crv = SharedCurve
    End Function

    ''' <summary>
    ''' Appends to the shared crv the slot tw wide in the middle of the hinge from (x, y) to
    ''' (x + L, y), cut B_Size deep on the UpDown side. Kline_X/Kline_Y (1)-(2) and (3)-(4) are the
    ''' creases left and right of the slot.
    ''' </summary>
    Sub ToungLineHolu1(ByVal x As Single, ByVal y As Single, ByVal L As Single, ByVal tw As Single, ByVal UpDown As String)
        ' Slot is the left x of the gap, centred on the hinge: x 0, L 10, tw 4 give 3. Depth uses
        ' B_Size, which is not a parameter here and comes from outside this routine. Example "up",
        ' y 5, B_Size 0.3: the path runs (3,5), (3,5.3), (7,5.3), (7,5).
        Dim Slot As Single = x + (L - tw) / 2
        Dim Depth As Single = 上下(UpDown) * B_Size
        With crv.CreateSubPath(Slot, y)
            .AppendLineSegment(Slot, y + Depth, False)
            .AppendLineSegment(Slot + tw, y + Depth, False)
            .AppendLineSegment(Slot + tw, y, False)
        End With
        Kline_X(1) = x : Kline_Y(1) = y
        Kline_X(2) = Slot : Kline_Y(2) = y
        Kline_X(3) = Slot + tw : Kline_Y(3) = y
        Kline_X(4) = x + L : Kline_Y(4) = y
    End Sub

    ''' <summary>
    ''' Appends to the shared crv a lid W wide and H high hinged on the body edge at (x, y), with a
    ''' tuck flap Ins deep whose top is set in Ins/2 at each end. Dir 0 runs up and to the right,
    ''' dir 1 down and to the left. KX/KY (1)-(2) is the fold between lid and tuck flap; with
    ''' TonWD above 0 that fold holds the tongue's slot, TonWD wide and centred, and (1)-(2) and
    ''' (3)-(4) are the creases beside it.
    ''' </summary>
    Sub UP_lid1(ByVal x As Single, ByVal y As Single, ByVal W As Single, ByVal H As Single, ByVal Ins As Single, ByVal TonWD As Single, ByVal Dir As Short, ByRef KX() As Single, ByRef KY() As Single)
        ' s mirrors the whole lid. Example Dir 0, x 0, y 0, W 10, H 4, Ins 2: (0,0), (0,4), (1,6),
        ' (9,6), (10,4), (10,0); Dir 1 gives the same points with every offset negated.
        Dim s As Single = If(Dir = 0, 1, -1)
        With crv.CreateSubPath(x, y)
            .AppendLineSegment(x, y + s * H, False)
            .AppendLineSegment(x + s * Ins / 2, y + s * (H + Ins), False)
            .AppendLineSegment(x + s * (W - Ins / 2), y + s * (H + Ins), False)
            .AppendLineSegment(x + s * W, y + s * H, False)
            .AppendLineSegment(x + s * W, y, False)
        End With
        ' The slot must be added before the copy, since ToungLineHolu1 fills Kline_X/Kline_Y.
        ' Math.Min passes the lid's left end, so the slot is laid out left to right for either
        ' Dir. KX and KY need index 4 here and index 2 otherwise.
        If TonWD > 0 Then
            ToungLineHolu1(Math.Min(x, x + s * W), y + s * H, W, TonWD, If(Dir = 0, "up", "down"))
            For i As Integer = 1 To 4
                KX(i) = Kline_X(i) : KY(i) = Kline_Y(i)
            Next
        Else
            ' Without a slot only (1) and (2) are written; for Dir 1 the fold runs right to left,
            ' from x to x - W, whereas the slot branch always lists it left to right.
            KX(1) = x : KY(1) = y + s * H
            KX(2) = x + s * W : KY(2) = y + s * H
        End If
    End Sub

    ''' <summary>
    ''' Appends to the shared crv the glue flap along the edge from (x, y) down to (x, y - L), Ins
    ''' wide to the right ("R") or to the left ("L"), its ends slanted 0.5.
    ''' </summary>
    Sub PastSide(ByVal x As Single, ByVal y As Single, ByVal L As Single, ByVal Ins As Single, ByVal Side As String)
        ' Any Side but "L" puts the flap on the right. Example x 0, y 10, L 6, Ins 1, "R": (0,10),
        ' (1,9.5), (1,4.5), (0,4). With L under 1 the two slanted ends cross.
        Dim s As Single = If(Side = "L", -Ins, Ins)
        With crv.CreateSubPath(x, y)
            .AppendLineSegment(x + s, y - 0.5, False)
            .AppendLineSegment(x + s, y - (L - 0.5), False)
            .AppendLineSegment(x, y - L, False)
        End With
    End Sub

    ''' <summary>The glue flap of PastSide, under the name B001 calls it by.</summary>
    Sub PastSideNew(ByVal x As Single, ByVal y As Single, ByVal L As Single, ByVal Ins As Single, ByVal Side As String)
        PastSide(x, y, L, Ins, Side)
    End Sub

    ''' <summary>
    ''' Appends to the shared crv a square tongue on the edge from (x, y) up to (x, y + L), standing
    ''' H out: to the left for Side 2, else to the right.
    ''' </summary>
    Sub 左右方形舌扣(ByVal x As Single, ByVal y As Single, ByVal L As Single, ByVal H As Single, ByVal Side As Short)
        ' Any Side but 2 puts the tongue on the right. Example x 0, y 0, L 3, H 1, Side 1: (0,0),
        ' (1,0), (1,3), (0,3).
        Dim s As Single = If(Side = 2, -H, H)
        With crv.CreateSubPath(x, y)
            .AppendLineSegment(x + s, y, False)
            .AppendLineSegment(x + s, y + L, False)
            .AppendLineSegment(x, y + L, False)
        End With
    End Sub

    ''' <summary>
    ''' Appends to the shared crv a slot cut as one line of length L from (x, y): downward for Dir 0,
    ''' else to the right. w is the slot width the caller allowed for.
    ''' </summary>
    Sub 單線插孔(ByVal x As Single, ByVal y As Single, ByVal L As Single, ByVal w As Single, ByVal Dir As Short)
        ' Any Dir but 0 draws to the right; the single-line If appends exactly one segment either
        ' way.
        With crv.CreateSubPath(x, y)
            If Dir = 0 Then .AppendLineSegment(x, y - L, False) Else .AppendLineSegment(x + L, y, False)
        End With
    End Sub

    ''' <summary>
    ''' The window: a rectangle from (x, y) to (x + W, y + H) with roundness R on every corner, no
    ''' fill and the cut outline, as a new shape on the active layer.
    ''' </summary>
    Function 圓角方框(ByVal x As Single, ByVal y As Single, ByVal W As Single, ByVal H As Single, ByVal R As Single) As Shape
        ' Uses the two-argument SetOutLineColor, so the outline lands on s0 whatever was selected
        ' before.
        Dim s0 As Shape = Draw.ActiveLayer.CreateRectangle(x, y, x + W, y + H, R, R, R, R)
        s0.Fill.ApplyNoFill()
        SetOutLineColor(0, s0)
        Return s0
    End Function

    ''' <summary>A dimension line on the active layer from (x1, y1) to (x2, y2), its length in mm as text at (tx, ty).</summary>
    Private Sub 尺寸線(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal tx As Single, ByVal ty As Single)
        ' The line goes through LineGO with outline 1, the Kline colour and width; the text is
        ' made afterwards and gets no outline setting here. The length is multiplied by 10 and
        ' written with at most two decimals: (0,0) to (3,4) is 5, written "50", and a length of
        ' 1.25 gives "12.5".
        Dim Lx() As Single = {x1, x2}, Ly() As Single = {y1, y2}
        LineGO(Lx, Ly, 0, 1, 1)
        Draw.ActiveLayer.CreateArtisticText(tx, ty, Format(Math.Sqrt((x2 - x1) ^ 2 + (y2 - y1) ^ 2) * 10, "0.##"))
    End Sub

    ''' <summary>A horizontal dimension line at y + Offset from x1 to x2, its length at the middle.</summary>
    Sub SizelineW1(ByVal x1 As Single, ByVal y As Single, ByVal x2 As Single, ByVal Offset As Single, ByVal Mode As Short)
        尺寸線(x1, y + Offset, x2, y + Offset, (x1 + x2) / 2, y + Offset)
    End Sub

    ''' <summary>
    ''' A vertical dimension line at x + Offset from y1 to y2, its length at the middle, or at
    ''' y = TextAt where that is not 0.
    ''' </summary>
    Sub SizelineH1(ByVal y1 As Single, ByVal x As Single, ByVal y2 As Single, ByVal Offset As Single, ByVal TextAt As Single, ByVal Mode As Short)
        尺寸線(x + Offset, y1, x + Offset, y2, x + Offset, If(TextAt <> 0, TextAt, (y1 + y2) / 2))
    End Sub

End Module
