' Holds module-wide drawing state and computes the corner points of small outline pieces, handing
' them to line and curve helpers. Each routine starts from a point (x, y), derives further points
' from the shared sizes SH and SW plus its own arguments such as ply, fills index-addressed x/y
' arrays, then calls LineGO1, LineGO, LeftRadianNew or LeftRadian with a start and end index, or
' appends curve segments to crv. SH and SW are only read here, so they must hold the current sizes
' before any routine runs. FourSmallEar also writes SH2 as a side effect. A Select on a direction
' code picks the mirrored variant of each outline.
Imports CorelDRAW.CdrLineStyle
Imports CorelDRAW.cdrArrowHead
Module DrawStar1

    Public Const DsLeft = 0
    Public Const dsRight = 1
    Public Const dsLeftUp = 0
    Public Const dsRightUp = 2
    Public Const dsRightDown = 2
    Public Const dsLeftDown = 3

    ''' <summary>
    ''' The dst_ codes number the four corners 0 to 3 in the order left-up, right-up, right-down,
    ''' left-down.
    ''' </summary>
    Public Const dst_LeftUp = 0
    Public Const dst_RightUp = 1
    Public Const dst_RightDown = 2
    Public Const dst_LeftDown = 3
    Public Const DrawStarUp = 0
    Public Const DrawStarDown = 1
    Public doc1 As CorelDRAW.Document
    Public s1 As CorelDRAW.Shape
    Public Pg As CorelDRAW.Page
    ''' <summary>
    ''' One As clause types every name in the list, so all four are Single.
    ''' </summary>
    Public EarX1, EarY1, EarX2, EarY2 As Single
    Public AgreeFlag As Boolean
    Public SoftFunction As Short
    Public LanguageID As String
    Public BlanceTime As Integer
    Public Layer As CorelDRAW.Layer
    Public collPages As CorelDRAW.Pages
    Public col As CorelDRAW.Color
    ''' <summary>
    ''' A bound of 20 gives each array 21 elements, indices 0 to 20.
    ''' </summary>
    Public Kline_X(20), Kline_Y(20) As Single
    Public Corelvision As String
    Public Corelshell As Object
    Public A_Size, B_Size As Single
    Public SL, SW As Single
    Public SH, SH2 As Single
    Public SR As Single
    Public CorelColor As System.Drawing.Color
    Public KnifeC As Integer
    Public KnifeM As Integer
    Public KnifeY As Integer
    Public KnifeK As Integer
    Public KnifeWidth As Single

    Public KlineC As Integer
    Public KlineM As Integer
    Public KlineY As Integer
    Public KlineK As Integer
    Public KlineWidth As Single
    Public forCorelVer As Integer
    Public SoftTitle As String
    Sub 全螢幕預覽()
        ' The page is fitted to the view before full screen is switched on, so the whole page
        ' shows at once.
        With Draw.ActiveWindow
            .ActiveView.ToFitPage()
            .FullScreen = True
        End With
    End Sub
    Function UpEar(ByVal x As Single, ByVal y As Single, ByVal RL As Integer, ByVal Ply As Single, ByVal Smallpiz As Single) As CorelDRAW.Shape
        Dim Shp1(10) As CorelDRAW.Shape
        Dim x1(30), y1(30) As Single
        Dim ox1, oy1, ox2, oy2, ox3, oy3 As Single
        '======================================================
        'RL=0表示左邊的外耳沖子;RL=1表示右邊的外耳沖子
        '======================================================

        Dim H2 As Single


        ' H2 is the flap size, three ply thicknesses less than SH; with SH=20 and ply=0.5 it is
        ' 18.5.
        H2 = SH - Ply * 3
        x1(3) = x : y1(3) = y
        Dim scrv As CorelDRAW.SubPath

        Select Case RL


            Case 0
                ' With x=0, y=0, H2=18.5 and Smallpiz=2 this curve runs from (0,0) to
                ' (-18.5,16.5). Its first control point sits on the corner (-18.5,0), so the curve
                ' bows toward that corner.
                ox1 = x1(3) : oy1 = y1(3)
                ox2 = x1(3) - H2 : oy2 = y1(3)
                ox3 = x1(3) - H2 : oy3 = y1(3) + H2 - Smallpiz
                scrv = crv.CreateSubPath(ox1, oy1)
                scrv.AppendCurveSegment2(ox3, oy3, ox2, oy2, ox3, oy3)
                scrv = Nothing
                SetOutLineColor(0)
                x1(1) = x1(3)
                y1(1) = y1(3) + H2
                x1(2) = x1(3) - (H2 - Smallpiz)
                y1(2) = y1(3) + H2
                LineGO1(x1, y1, 1, 2, 0)
                ' This second curve runs from (-16.5,18.5) to (-18.5,16.5) with its control point
                ' on the corner (-18.5,18.5), rounding that corner over a span of Smallpiz. The
                ' straight line just drawn ends where this curve begins.
                ox1 = x1(3) - (H2 - Smallpiz)
                oy1 = y1(3) + H2
                ox2 = x1(3) - H2
                oy2 = y1(3) + H2
                ox3 = x1(3) - H2
                oy3 = y1(3) + H2 - Smallpiz
                scrv = crv.CreateSubPath(ox1, oy1)
                scrv.AppendCurveSegment2(ox3, oy3, ox2, oy2, ox3, oy3)
                scrv = Nothing
                x1(4) = x1(3)
                y1(4) = y1(3) + H2

            Case 1
                ' Mirror of case 0: every horizontal offset is added to x instead of subtracted.
                ox1 = x1(3) : oy1 = y1(3)
                ox2 = x1(3) + H2 : oy2 = y1(3)
                ox3 = x1(3) + H2 : oy3 = y1(3) + H2 - Smallpiz
                scrv = crv.CreateSubPath(ox1, oy1)
                scrv.AppendCurveSegment2(ox3, oy3, ox2, oy2, ox3, oy3)
                scrv = Nothing
                x1(1) = x1(3)
                y1(1) = y1(3) + H2
                x1(2) = x1(3) + (H2 - Smallpiz)
                y1(2) = y1(3) + H2

                LineGO1(x1, y1, 1, 2, 0)
                SetOutLineColor(0)
                ox1 = x1(3) + (H2 - Smallpiz)
                oy1 = y1(3) + H2
                ox2 = x1(3) + H2
                oy2 = y1(3) + H2
                ox3 = x1(3) + H2
                oy3 = y1(3) + H2 - Smallpiz
                scrv = crv.CreateSubPath(ox1, oy1)
                scrv.AppendCurveSegment2(ox3, oy3, ox2, oy2, ox3, oy3)
                scrv = Nothing
                x1(4) = x1(3)
                y1(4) = y1(3) + H2
        End Select

        UpEar = Shp1(5)

    End Function

    Function RightEar(ByVal x As Single, ByVal y As Single, ByVal RL As Integer, ByVal Dezx As Single, ByVal UpCover As Single, ByVal ply As Single) As CorelDRAW.Shape  '向左邊開
        Dim DeW As Single
        Dim Shp1(10) As CorelDRAW.Shape
        Dim x1(30), y1(30) As Single
        Dim x2(50), y2(50) As Single
        Dim ox1, oy1 As Single
        Dim ABC As Single
        Dim H2 As Single = SH
        '===================
        'RL0表示前向左開
        'RL1表示前向右開
        'RL2表示後向左開
        'RL3表示後向右開
        '===================


        x2(0) = x : y2(0) = y
        ox1 = x : oy1 = y
        Dim B1 As Single = ox1
        ' The first edge drops by one ply from (x,y) to (x,y-ply), and B3 is that lower point. All
        ' later y values are measured from it.
        Dim B3 As Single = y - ply
        x2(1) = x2(0) : y2(1) = y2(0) - ply

        DeW = Dezx
        ' ABC equals Dezx squared over (H2 - ply - Dezx); with SH=20, ply=1 and Dezx=3 it is 9/16
        ' = 0.5625. When H2 - ply equals Dezx, the Single division gives infinity or NaN rather
        ' than raising an error.
        ABC = DeW * Dezx / (H2 - ply - Dezx)
        Select Case RL
            Case 0


                ' Case 0 opens toward +x. With x=0, y=0, SH=20, ply=1 and Dezx=3 this gives C1=16
                ' and D1=-4, then A1=19 and P1=-7 one Dezx further across and down.
                Dim C1 As Single = B1 + (H2 - ply) - DeW : Dim D1 As Single = B3 - Dezx
                Dim E1, F1 As Single
                E1 = C1 : F1 = D1
                Dim A1, P1 As Single
                A1 = B1 + (H2 - ply) : P1 = B3 - Dezx - DeW
                Dim A2 As Single = A1 : Dim B2 As Single
                ' Continuing the example with SW=30 and UpCover=5: B2 = -1 - 29 + 2 = -28. Below,
                ' B4 = -34 and D3 = -31 close the far edge.
                B2 = B3 - (SW + UpCover - Dezx * 2) + ply * 2
                Dim A3 As Single = B1 : Dim B4 As Single = B3 - SW - UpCover + ply * 2
                Dim C3 As Single = B1 + (H2 - ply) - DeW
                Dim D3 As Single = B3 - SW - UpCover + Dezx + ply * 2
                x1(1) = ox1 : y1(1) = oy1
                x1(2) = B1 : y1(2) = B3
                x1(3) = C1 : y1(3) = D1
                LineGO1(x1, y1, 1, 3, 0)
                LeftRadianNew(E1, F1, Dezx, ABC, 1, 1)
                x1(4) = A1 : y1(4) = P1
                x1(5) = A2 : y1(5) = B2
                LineGO1(x1, y1, 4, 5, 0)
                LeftRadianNew(A2, B2, Dezx, ABC, 2, 1)
                x1(6) = A3 : y1(6) = B4
                x1(7) = C3 : y1(7) = D3
                LineGO1(x1, y1, 6, 7, 0)
            Case 1
                Dim C1 As Single = B1 - (H2 - ply - DeW) : Dim D1 As Single = B3 - Dezx
                ' Because x2(1) equals x, this point lies H2 - ply - DeW to the left and Dezx
                ' below the dropped start. Drawing indices 0 to 2 then gives a two-segment edge.
                x2(2) = x2(1) - (H2 - ply - DeW) : y2(2) = y2(1) - Dezx
                LineGO1(x2, y2, 0, 2, 0)
                LeftRadianNew(B1 - (H2 - ply), B3 - Dezx - DeW, Dezx, ABC, 0, 1)
                SetOutLineColor(0)

                Dim P1 As Single = B1 - (H2 - ply) : Dim Q1 As Single = B3 - Dezx - DeW
                Dim A1 As Single = P1 : Dim B2 As Single
                B2 = B3 - (SW + UpCover - Dezx * 2) + ply * 2
                x1(1) = P1 : y1(1) = Q1
                x1(2) = A1 : y1(2) = B2
                LineGO1(x1, y1, 1, 2, 0)
                LeftRadianNew(A1 + Dezx, B2 - Dezx, Dezx, ABC, 3, 1)
                SetOutLineColor(0)
                Dim A3 As Single = B1 : Dim B4 As Single = B3 - SW - UpCover + ply * 2
                Dim C3 As Single = B1 - (H2 - ply - DeW)
                Dim D3 As Single = B3 - SW - UpCover + Dezx + ply * 2
                x1(3) = A3 : y1(3) = B4
                x1(4) = C3 : y1(4) = D3
                LineGO1(x1, y1, 3, 4, 0)
            ' Case 2 uses the same coordinates as case 1 but sends them to LineGO and LeftRadian
            ' rather than the variants ending in 1.
            Case 2
                Dim C1 As Single = B1 - (H2 - ply - DeW) : Dim D1 As Single = B3 - Dezx
                x1(1) = ox1 : y1(1) = oy1
                x1(2) = B1 : y1(2) = B3
                x1(3) = C1 : y1(3) = D1
                LineGO(x1, y1, 1, 3, 0)
                LeftRadian(B1 - (H2 - ply), B3 - Dezx - DeW, Dezx, ABC, 0, 1)
                SetOutLineColor(0)
                Dim P1 As Single = B1 - (H2 - ply) : Dim Q1 As Single = B3 - Dezx - DeW
                Dim A1 As Single, B2 As Single
                A1 = P1 : B2 = B3 - (SW + UpCover - Dezx * 2) + ply * 2
                x1(4) = P1 : y1(4) = Q1
                x1(5) = A1 : y1(5) = B2
                LineGO(x1, y1, 4, 5, 0)
                LeftRadian(A1 + Dezx, B2 - Dezx, Dezx, ABC, 3, 1)
                SetOutLineColor(0)
                Dim A3 As Single : Dim B4 As Single : Dim C3 As Single : Dim D3 As Single
                A3 = B1 : B4 = B3 - SW - UpCover + ply * 2
                C3 = B1 - (H2 - ply - DeW)
                D3 = B3 - SW - UpCover + Dezx + ply * 2
                x1(6) = A3 : y1(6) = B4
                x1(7) = C3 : y1(7) = D3
                LineGO(x1, y1, 6, 7, 0)

        End Select

        RightEar = Shp1(6)
    End Function

    Sub FourSmallEar(ByVal x As Single, ByVal y As Single, ByVal Bearing As Integer, ByVal ply As Single, ByVal BoxHeight As Single, ByVal Typ As Boolean, ByVal SmallEarLeng As Single)
        Dim x1(30) As Single
        Dim y1(30) As Single
        Dim Dep As Single = 1
        ' SH2 is shared module state, so this call changes it for any later reader.
        SH2 = BoxHeight - ply * 2
        ' The piece may not exceed half of SW; with SW=10 and SmallEarLeng=6 it is cut to 4.5.
        If SW < SmallEarLeng * 2 Then SmallEarLeng = SW / 2 - 0.5
        Dim Span As Integer
        ' Span is the horizontal inset of the slanted end: 1 for pieces up to 4 long, 2 for longer
        ' ones.
        If SmallEarLeng <= 4 Then Span = 1 Else Span = 2

        ' Dep is the drop of that slant: 1 normally, or a quarter of BoxHeight when BoxHeight is
        ' at most 3, so 0.5 for BoxHeight 2.
        If BoxHeight <= 3 Then Dep = BoxHeight / 4
        Dim TP As Single
        If Typ Then TP = BoxHeight + ply Else TP = BoxHeight
        ' Bearing 0 extends right and down, 1 extends left and down, 2 extends right and up, and
        ' any other value extends left and up.
        Select Case Bearing
            Case 0
                ' With x=0, y=0, length 4.5 (Span 2), BoxHeight 20, ply 1 (SH2 18) and Dep 1, the
                ' points are (0,0), (4.5,0), (4.5,-17), (2.5,-18) and (0,-18).
                x1(1) = x : y1(1) = y
                x1(2) = x1(1) + SmallEarLeng : y1(2) = y1(1)
                x1(3) = x1(2) : y1(3) = y1(2) - (SH2 - Dep)
                x1(4) = x1(3) - Span : y1(4) = y1(3) - (Dep)
                x1(5) = x1(1) : y1(5) = y1(4)

                LineGO1(x1, y1, 1, 5, 0)
            Case 1
                x1(1) = 0 + x : y1(1) = 0 + y
                x1(2) = x1(1) - SmallEarLeng : y1(2) = y1(1)
                x1(3) = x1(2) : y1(3) = y1(2) - (SH2 - Dep)
                x1(4) = x1(3) + Span : y1(4) = y1(3) - (Dep)
                x1(5) = x1(1) : y1(5) = y1(4)
                LineGO1(x1, y1, 1, 5, 0)
            Case 2

                x1(1) = 0 + x : y1(1) = 0 + y
                x1(2) = x1(1) + SmallEarLeng : y1(2) = y1(1)
                x1(3) = x1(2) : y1(3) = y1(2) + (SH2 - Dep)
                x1(4) = x1(3) - Span : y1(4) = y1(3) + Dep
                x1(5) = x1(1) : y1(5) = y1(4)
                LineGO1(x1, y1, 1, 5, 0)
            Case Else
                x1(1) = x : y1(1) = y
                x1(2) = x1(1) - SmallEarLeng : y1(2) = y1(1)
                x1(3) = x1(2) : y1(3) = y1(2) + (SH2 - Dep)
                x1(4) = x1(3) + Span : y1(4) = y1(3) + Dep
                x1(5) = x1(1) : y1(5) = y1(4)
                LineGO1(x1, y1, 1, 5, 0)
        End Select
    End Sub

End Module
