' Builds a 37-joint frame model of one half of a pipe cross-section, plus the load and stiffness
' data for that model. GEOMET runs first. It fills the shared joint coordinates X and Y, the joint
' angles A, the member lengths ALEN, the direction sines and cosines SI and CO, and the support
' angles B and BS. LOADS1 then fills the dead, soil and fluid joint pressures. It also sets dist,
' the width joints PBOTFAC and PTOPFAC, and the transition tables JTRANS and TRANSP, which LOADS2
' and LDMATR read afterwards. STIFF builds 3×3 stiffness blocks for each member. LDMATR turns one
' load system's joint pressures into member end loads.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module Module2
    ''' <summary>
    ''' Half-width of the loaded top band, set by LOADS1 to the X of the joint where that band ends.
    ''' </summary>
    Public NTOPX As Double
    ''' <summary>
    ''' Places joint N at A = (N−1)·5° from the invert, with N = 1 at the bottom (Y &lt; 0) and N =
    ''' 37 at the crown. Near the invert the joints lie on a RADM2 arc centred V above the origin,
    ''' through the middle on a RADM1 arc centred U to the side, and near the crown on a RADM2 arc
    ''' centred V below. The method then finds the support angles B and BS and, if asked, prints the
    ''' tables.
    ''' </summary>
    Public Sub GEOMET()
        Dim DUMMY(37) As Double, HA As Double, N As Integer, ICBS As Integer
        ' Printed coordinates and lengths are multiplied by 2·SPRADI, so 0.5 leaves them as
        ' computed.
        SPRADI = 0.5
        ' For SYST 4 and 5 the section is scaled to unit diameter: the real radius is kept in
        ' SPRADI and the thickness in THP, the thickness becomes a fraction of the diameter, and
        ' both radii become 0.5. For example, RADM1 = 30 and thickness 3 give thickness 0.05 and
        ' Radius1 = 0.475.
        If SYST >= 4 Then
            SPRADI = RADM1
            THP = WallThickenss
            WallThickenss = WallThickenss / (2 * RADM1)
            RADM1 = 0.5
            RADM2 = 0.5
            Radius1 = RADM1 - WallThickenss / 2.0#
            Radius2 = RADM2 - WallThickenss / 2.0#
        End If
        ' Clears the six joint arrays so that nothing from an earlier run survives.
        For N = 1 To 37
            X(N) = 0.0#
            Y(N) = 0.0#
            ALEN(N) = 0.0#
            A(N) = 0.0#
            SI(N) = 0.0#
            CO(N) = 0.0#
        Next N
        ' ICBS tracks the support search: 0 while B is still sought, 1 once B is known, and 2 once
        ' BS is known too, after which no further search happens.
        ICBS = 0

        BS = 0.0#
        ' A bottom angle of exactly 180 degrees skips the search: B and BS both take a fixed value
        ' and ICBS becomes 2.
        If Beta <> 180 Then GoTo 18
        B = 3.139847324337799
        BS = 3.139847324337799
        ICBS = 2
18:     If BetaS = 180 Then
            BS = 3.139847324337799
        End If

        ' From here on, Beta and BetaS are in radians.
        Beta = Beta * (Math.PI / 180.0#)
        BetaS = BetaS * (Math.PI / 180.0#)
        ' Inputs of exactly 100 percent or 180 degrees are moved just below the limit before
        ' LOADS1 uses them.
        If BotLoadWidth = 100 Then BotLoadWidth = 99.99
        If BotLoadWidth_Wt = 100 Then BotLoadWidth_Wt = 99.99
        If BedAngle_DL = 180 Then BedAngle_DL = 179.9
        ' HA is the joint angle where the bottom RADM2 arc meets the side RADM1 arc; π − HA is
        ' where the side arc meets the top arc.
        HA = Math.Atan(U / V)
        ' Index 37 has no member, and the loop below fills SI and CO only up to 36, so this fixed
        ' value is what index 37 keeps.
        SI(37) = Math.Sin(3.1852258848896517)
        CO(37) = Math.Cos(3.1852258848896517)

        For N = 1 To 37
            ' DUMMY keeps the angle in degrees, for the printed table only.
            DUMMY(N) = (N - 1) * 5.0#
            ' Joints are 5 degrees apart: A(1) = 0 at the invert, A(19) = π/2 and A(37) = π at the
            ' crown.
            A(N) = (N - 1) * Math.PI / 36
            ' Above π − HA the point is on the top arc; at or below HA it is on the bottom arc; in
            ' between it is on the side arc. The limits come from HA, so the three pieces meet at
            ' the transition joints.
            If A(N) <= Math.PI - HA Then GoTo 15
            X(N) = RADM2 * Math.Sin(A(N))
            Y(N) = -RADM2 * Math.Cos(A(N)) - V
            GoTo 17
15:         If A(N) > HA Then GoTo 14
            X(N) = RADM2 * Math.Sin(A(N))
            Y(N) = -RADM2 * Math.Cos(A(N)) + V
            GoTo 16
14:         X(N) = RADM1 * Math.Sin(A(N)) + U
            Y(N) = -RADM1 * Math.Cos(A(N))
16:         If ICBS >= 1 Then GoTo 119
            ' −atan(X/Y) is the joint's angle from the downward vertical through the origin. At
            ' the first joint past half of Beta (plus a small tolerance), B becomes twice the
            ' previous joint's angle, so the support edge lands on a joint. For example, with Beta
            ' = 90 degrees, if joint 11 is the first past 45 degrees, then B = 2·A(10) = π/2.
            If -Math.Atan(X(N) / Y(N)) <= (Beta + 0.0017) / 2.0# Then GoTo 17
            B = 2 * A(N - 1)
            ICBS = 1
            ' Once B is found, a BetaS up to about π needs no BS search. If Beta + BetaS reaches
            ' about 2π, BS is set equal to B.
            If BetaS <= 3.14247 Then ICBS = 2
            If Beta + BetaS < 6.28144 Then GoTo 119
            BS = B
            ICBS = 2
            GoTo 17

119:        If ICBS = 2 Then GoTo 17
            ' BS becomes twice the angle of the first joint whose measured angle passes half of 2π
            ' − BetaS.
            If -Math.Atan(X(N) / Y(N)) <= (6.2815 - BetaS) / 2.0# Then GoTo 17
            BS = 2 * A(N)
            ICBS = 2
17:         If N = 1 Then GoTo 11
            ' Member N−1 joins joints N−1 and N. Its length and its direction sine and cosine come
            ' from the coordinate differences, so SI and CO form a unit vector along the member.
            ALEN(N - 1) = ((X(N) - X(N - 1)) ^ 2 + (Y(N) - Y(N - 1)) ^ 2) ^ 0.5
            SI(N - 1) = (Y(N) - Y(N - 1)) / (ALEN(N - 1))
            CO(N - 1) = (X(N) - X(N - 1)) / (ALEN(N - 1))
11:     Next N
        ' If the loop left BS at 0, it becomes twice the angle of the first upper-half joint at or
        ' past π − BetaS/2.
        If BS <> 0.0# Then GoTo 112
        For N = 19 To 37
            If A(N) >= Math.PI - BetaS / 2.0# Then BS = 2 * A(N) : Exit For
        Next N
112:    If IDBUG < 3 Then Exit Sub
        ' Tables print only when IDBUG is at least 3 and IP = 1. Coordinates and lengths are
        ' multiplied by 2·SPRADI and by conv(unit, 2), which undoes the SYST 4/5 scaling; for
        ' lower SYST only the unit factor applies.
        PrintLine(III, " ")
        If IP <> 1 Then GoTo 113
        PrintLine(III, RepString(2, vbCrLf) & New String(" "c, 35) & "GEOMETRY")
        PrintLine(III, Space(30) & "JOINT COORDINATES")
        PrintLine(III)
        PrintLine(III, Space(6) & "I" & Space(12) & "ANGLE FROM VERTICAL" & Space(14) & conver(unit, 18) & " FROM CENTER")
113:    If IP <> 1 Then GoTo 114
        PrintLine(III, Space(4) & "JOINT" & Space(6) & "DEGREES" & Space(11) & "RADIANS" & Space(13) & "X(I)" & Space(8) & "Y(I)")
114:    If IP <> 1 Then GoTo 116
        For N = 1 To 37
            PrintLine(III, Space(5) & PadText(N, 2) & Space(11) & PadText(DUMMY(N), "F4.0") & _
                Space(12) & PadText(A(N), "F5.3") & Space(10) & _
                PadText(VB6.Format(X(N) * 2 * SPRADI * conv(unit, 2), "0.000"), "F9.3") & Space(3) & _
                PadText(VB6.Format(Y(N) * 2 * SPRADI * conv(unit, 2), "0.000"), "F9.3"))
        Next N
116:    If IP <> 1 Then GoTo 117
        PrintLine(III, vbCrLf & " ")
117:    If IP <> 1 Then GoTo 118
        PrintLine(III, RepString(2, vbCrLf) & Space(35) & "GEOMETRY" & vbCrLf & _
        Space(21) & "MEMBER LENGTHS, UNIT SINES & COSINES" & RepString(2, vbCrLf) & _
        Space(12) & "I" & Space(14) & "LENGTH " & Space(14) & "SI(I)" & Space(8) & "CO(I)")
118:    If IP <> 1 Then GoTo 19
        PrintLine(III, Space(10) & "MEMBER" & Space(11) & "  " & UCase(conver(unit, 2)))
19:     If IP <> 1 Then Exit Sub
        ' Only the 36 members are listed; index 37 has no member.
        For N = 1 To 36
            PrintLine(III, Space(11) & PadText(N, 2) & _
            Space(13) & PadText(ALEN(N) * 2 * SPRADI * conv(unit, 2), "F7.3") & _
            Space(15) & PadText(VB6.Format(SI(N), "0.000"), "F5.3") & _
            Space(8) & PadText(VB6.Format(CO(N), "0.000"), "F5.3"))
        Next N

    End Sub

    ''' <summary>
    ''' Fills per-joint radial and tangential pressures for dead (DLPR/DLPT), soil (SLPR/SLPT) and
    ''' fluid (FLPR/FLPT) loads. Second index 2 is the value a joint gives the member starting
    ''' there, and index 1 the value for the member ending there, matching how LDMATR reads p(n, 2)
    ''' and p(n + 1, 1). Where a bottom reaction applies, it is scaled so its summed vertical
    ''' component balances the load.
    ''' </summary>
    Public Sub LOADS1()
        'This subroutine calculates the joint pressures from the dead, soil and fluid loads

        Dim SPAN As Double, RY As Double, YLPOUT1 As Double, YLPOUT2 As Double
        Dim DRAD As Double, PHI As Double, DLA As Double, DIST1 As Double, DIST2 As Double, DLTI As Double
        Dim HLL As Double, HLLD As Double, HLDM As Double, XLM As Double
        Dim SIDEH As Double, DSUM As Double, DLT As Double, XY As Double
        Dim PHILAT(37) As Double
        Dim RATIO As Double, IF1 As Double, IF2 As Double
        Dim SUMTR(37) As Double, VM(37) As Double
        Dim ST As Double
        Dim HM(37) As Double
        Dim S1 As Double, S2 As Double, DLI As Double, RX As Double, YFLUID As Double, YTRY As Double
        Dim FILL1 As Double
        Dim N As Integer, J As Integer, K As Integer, I As Integer
        Dim FACTOR As Double, PSLP As Double, OUTSPAN As Double, PDIFLP As Double, RXY As Double, WBOT As Double
        Dim SUMTT(37) As Double
        Dim PSB As Double, PRESML As Double, PRESMF As Double, YBO As Double, YTP As Double, SURPRM As Double
        Dim FDRNM(37) As Double, WTOP As Double, SPITM(37) As Double, VSP(37) As Double
        Dim RM As Double, RM2 As Double, FDRNV(37) As Double, HP(37) As Double, ANG As Double

        'SYST = 1 AASHTO
        'SYST = 2 BARGER
        'SYST = 3 Private
        'SYST = 4 for the thickness of pipe is infinite, we assume load bearing on middle
        'SYST = 5 same with 4 and add the spring effect inserted in to the structure

        For N = 1 To 37
            ' The live arrays WLPR/WLPT are cleared here as well; LOADS2 fills them later.
            For K = 1 To 2
                DLPR(N, K) = 0.0#
                DLPT(N, K) = 0.0#
                SLPR(N, K) = 0.0#
                SLPT(N, K) = 0.0#
                WLPR(N, K) = 0.0#
                WLPT(N, K) = 0.0#
                FLPR(N, K) = 0.0#
                FLPT(N, K) = 0.0#
            Next K
            VM(N) = 0.0#
        Next N

        ' The input pressures are saved so they can be reset at the end, after being rescaled
        ' below.
        PRESML = PressureLatTop
        PRESMF = PressureLatBot
        SURPRM = PressureTop

        'FIND THE FLUID SURFACE
        YFLUID = Y(37) - WallThickenss / 2.0#
        ' Walking down from the crown, YFLUID ends as the lowest inner-surface joint height still
        ' at or above FluidDepth over the inner invert, so the fluid surface sits on a joint. With
        ' FluidDepth 0 it ends at the inner invert and no fluid pressure arises.
        For K = 1 To 37
            YTRY = Y(38 - K) + WallThickenss / 2.0# * Math.Cos(A(38 - K))
            If YTRY < FluidDepth + Y(1) + WallThickenss / 2.0# Then Exit For
            YFLUID = YTRY
        Next K

        DSUM = 0.0#
        DLT = 0.0#
        ST = 0.0#
        IF2 = 0.0#
        IF1 = 0.0#
        RATIO = 0.0#
        B2 = 0.0#
        DLA = 0.0#
        B7 = 0.0#
        DLTI = 0.0#
        PW = 0.0#
        DIST1 = 1.0#
        DIST2 = 1.0#
        HLL = 0.0#
        HLLD = 0.0#
        HLDM = 0.0#
        XLM = 0.0#
        DLI = 1.0#
        OUTSPAN = 2 * (Radius1 + U + WallThickenss)
        FILL1 = Fill
        ' dist keeps the pressure type for LDMATR, which ignores transition values when it is 1.
        dist = pType
        LTRANS = 0
        ' JTRANS(k, i) holds a joint number for load system k. TRANSP(i, k, 1) and TRANSP(i, k, 2)
        ' hold the radial and tangential pressures that LDMATR uses there in place of the regular
        ' joint value on one side.
        For N = 1 To 4
            For J = 1 To 4
                JTRANS(N, J) = 0
                For K = 1 To 2
                    TRANSP(N, J, K) = 0.0#
                Next K
            Next J
        Next N

        ' Total soil load w from GammaS, HH, the outer half-width Radius1 + U + thickness, and the
        ' fill. SYST 3 replaces it with the given top pressure over TopLoadWidth percent of the
        ' outer width.
        w = GammaS * HH * (WallThickenss + Radius1 + U) * _
            (Fill + (Radius2 - V + WallThickenss) / 56.0#) / 6000.0#

        If SYST <> 3 Then GoTo 106
        w = PressureTop / 1000.0# * TopLoadWidth / 100.0# * 2.0# _
            * (Radius1 + WallThickenss + U) / 12.0#

106:    R3 = RADM1

        ' R3 is the radius used to turn the cosine and sine distributions into resultants; a
        ' nonzero EQUID overrides RADM1.
        If EQUID = 0.0# Then GoTo 196

        R3 = (EQUID + WallThickenss) / 2

196:    RM = Radius1 + WallThickenss
        RM2 = Radius2 + WallThickenss

        ' Uniform loading: soil pressure acts over given fractions of the outer half-width at top
        ' and bottom, and over a side band, with each edge moved to a joint. pType 2 then skips
        ' the sinusoidal soil section; other values continue into it, which overwrites SLPR and
        ' SLPT.
        If pType <> 1.0# Then

            ' TopLoadWidth and BotLoadWidth are percentages of U + RM.
            WTOP = TopLoadWidth / 100.0# * (U + RM)
            WBOT = BotLoadWidth / 100.0# * (U + RM)
            ' PBOTFAC becomes the last lower joint whose X does not pass WBOT, and NBOTX its X.
            ' For example, with X(6) < WBOT < X(7) it is joint 6.
            For N = 2 To 19
                If X(N) > WBOT And X(N - 1) <= WBOT Then
                    NBOTX = X(N - 1)
                    PBOTFAC = N - 1
                Else
                    If X(N) = WBOT Then
                        NBOTX = WBOT
                        PBOTFAC = N
                    End If
                End If
            Next N
            'REQUIRE X AND Y ARRAYS TO BE IN ORDER, I.E. X AND Y
            'MUST INCREASE WITH INCREASING J INDEX

            If WBOT < X(2) Then
                ' A width inside joint 2 or beyond joint 19 (at A = π/2) is clamped to that joint.
                NBOTX = X(2)
                PBOTFAC = 2
            End If
            If WBOT > X(19) Then

                NBOTX = X(19)
                PBOTFAC = 19
            End If

            ' Going up from joint 19, X falls, so PTOPFAC is the first joint whose X is at or
            ' inside WTOP.
            For N = 19 To 36
                If X(N) > WTOP And X(N + 1) <= WTOP Then
                    NTOPX = X(N + 1)
                    PTOPFAC = N + 1
                Else
                    If X(N) = WTOP Then
                        NTOPX = WTOP
                        PTOPFAC = N
                    End If
                End If
            Next N

            If WTOP > X(19) Then
                NTOPX = X(19)
                PTOPFAC = 19
            End If

            ' The side band starts Aprime above the outer bottom −(RM2 − V) and is HeightsideLoad
            ' tall, since YTP − YBO equals HeightsideLoad. SYST 2 uses the full outer height
            ' 2·(RM2 − V).
            If SYST = 2 Then HeightsideLoad = 2 * (RM2 - V)
            SIDEH = 2 * (RM2 - V) - Aprime - HeightsideLoad

            YTP = (RM2 - V) - SIDEH
            YBO = -(RM2 - V - Aprime)

            ' LATN becomes the last joint at or below YBO and LATP the first joint at or above
            ' YTP, with joints 1 and 37 as limits, so the side band also starts and ends on
            ' joints.
            If Y(1) < YBO Then GoTo 50
            YLPOUT1 = Y(1)
            LATN = 1
50:         For N = 2 To 37
                If Y(N) > YBO And Y(N - 1) <= YBO Then
                    YLPOUT1 = Y(N - 1)
                    LATN = N - 1
                Else
                    If Y(N) = YBO Then
                        LATN = N
                        YLPOUT1 = YBO
                    End If
                End If
            Next N
            If YBO < Y(37) Then GoTo 3
            YLPOUT1 = Y(37)
            LATN = 37
3:          If Y(1) < YTP Then GoTo 4
            YLPOUT2 = Y(1)
            LATP = 1
4:          If YTP < Y(37) Then GoTo 5
            YLPOUT2 = Y(37)
            LATP = 37
5:          For N = 2 To 37
                If Y(N) >= YTP And Y(N - 1) < YTP Then
                    YLPOUT2 = Y(N)
                    LATP = N
                Else
                    If Y(N - 1) = YTP Then
                        YLPOUT2 = YTP
                        LATP = N - 1
                    End If
                End If
            Next N
            ' Equal bounds would make the slope and correction below divide by zero, so the lower
            ' bound is nudged down.
            If YLPOUT2 <> YLPOUT1 Then GoTo 707
            YLPOUT1 = YLPOUT1 - 0.00001
707:        If SYST <> 3 Then GoTo 780
            PressureTop = 1.0# / 12000.0# * PressureTop * WTOP / NTOPX
            GoTo 757

780:        PressureTop = w / (2 * NTOPX)

757:        PSB = -PressureTop * NTOPX / NBOTX
            ' PDIFLP raises both side pressures so the trapezoid over the joint-to-joint height
            ' carries the force meant for the true height. For example, an average of 1, a true
            ' height of 10 and a joint height of 8 give PDIFLP = 0.25, and 1.25·8 = 10. SYST 2
            ' derives the pressures from fill and LatPressCoeff.
            If SYST <> 2 Then GoTo 232
            PressureLatTop = GammaS * Fill * LatPressCoeff / 12000.0#
            PressureLatBot = PressureLatTop + LatPressCoeff * (YTP - YBO) * GammaS / 144000.0#
            PDIFLP = 0.5 * (PressureLatTop + PressureLatBot) * ((YTP - YBO) / (YLPOUT2 - YLPOUT1) - 1.0#)
            PressureLatTop = PressureLatTop + PDIFLP
            PressureLatBot = PressureLatBot + PDIFLP
            GoTo 233
232:        PDIFLP = 0.5 * (PressureLatTop + PressureLatBot) * ((YTP - YBO) / (YLPOUT2 - YLPOUT1) - 1.0#)

            PressureLatTop = (PressureLatTop + PDIFLP) / 12000.0#
            PressureLatBot = (PressureLatBot + PDIFLP) / 12000.0#
233:        PSLP = (PressureLatBot - PressureLatTop) / (YLPOUT2 - YLPOUT1)


            ' PSLP makes the side pressure vary linearly from PressureLatBot at LATN to
            ' PressureLatTop at the top of the band. SPITM is vertical pressure: PSB up to
            ' PBOTFAC, PressureTop from PTOPFAC upward, and both at joint 19 when the top band
            ' reaches it.
            For N = 1 To 19
                If N <= PBOTFAC Then SPITM(N) = PSB Else SPITM(N) = 0.0#
                If N >= LATN And N <= LATP Then SUMTT(N) = PressureLatBot - PSLP * (Y(N) - Y(LATN)) Else SUMTT(N) = 0.0#
            Next N

            If PTOPFAC <> 19 Then GoTo 221
            SPITM(19) = PressureTop + SPITM(19)
221:        For N = 20 To 37
                If N >= PTOPFAC Then SPITM(N) = PressureTop Else SPITM(N) = 0.0#
                If N <= LATP And N >= LATN Then SUMTT(N) = PressureLatBot - PSLP * (Y(N) - Y(LATN)) Else SUMTT(N) = 0.0#
            Next N


            ' Horizontal and vertical pressures are resolved into tangential and radial parts at
            ' the joint angle and scaled by the member's SI or |CO|, which converts pressure on
            ' the projected length to pressure per member length. Index 2 uses the member starting
            ' at the joint and index 1 the member ending there.
            For N = 1 To 37
                SLPT(N, 2) = SUMTT(N) * Math.Cos(A(N)) * SI(N) + SPITM(N) * Math.Sin(A(N)) * Math.Abs(CO(N))
                SLPR(N, 2) = SUMTT(N) * Math.Sin(A(N)) * SI(N) - SPITM(N) * Math.Cos(A(N)) * Math.Abs(CO(N))
                If N = 1 Then GoTo 756
                SLPT(N, 1) = SUMTT(N) * Math.Cos(A(N)) * SI(N - 1) + SPITM(N) * Math.Sin(A(N)) * Math.Abs(CO(N - 1))
                SLPR(N, 1) = SUMTT(N) * Math.Sin(A(N)) * SI(N - 1) - SPITM(N) * Math.Cos(A(N)) * Math.Abs(CO(N - 1))

756:        Next N
            ' For the soil system, JTRANS(2, 1..4) name the bottom-width, side-start, side-end and
            ' top-width joints, and TRANSP holds the values LDMATR uses on the outer side of each.
            If PTOPFAC <> 19 Or PBOTFAC <> 19 Then GoTo 234
            TRANSP(1, 2, 2) = PressureTop * Math.Sin(A(19)) * Math.Abs(CO(19))
            TRANSP(4, 2, 2) = PSB * Math.Sin(A(19)) * Math.Abs(CO(19))
            GoTo 235
234:        TRANSP(1, 2, 2) = SUMTT(PBOTFAC) * Math.Cos(A(PBOTFAC)) * SI(PBOTFAC)
            TRANSP(4, 2, 2) = SUMTT(PTOPFAC) * Math.Cos(A(PTOPFAC)) * SI(PTOPFAC - 1)
235:        TRANSP(1, 2, 1) = SUMTT(PBOTFAC) * Math.Sin(A(PBOTFAC)) * SI(PBOTFAC)
            If LATN = 1 Then GoTo 236
            TRANSP(2, 2, 2) = SPITM(LATN) * Math.Sin(A(LATN)) * Math.Abs(CO(LATN - 1))
            TRANSP(2, 2, 1) = -SPITM(LATN) * Math.Cos(A(LATN)) * Math.Abs(CO(LATN - 1))
236:        TRANSP(3, 2, 2) = SPITM(LATP) * Math.Sin(A(LATP)) * Math.Abs(CO(LATP))
            TRANSP(3, 2, 1) = -SPITM(LATP) * Math.Cos(A(LATP)) * Math.Abs(CO(LATP))
            TRANSP(4, 2, 1) = SUMTT(PTOPFAC) * Math.Sin(A(PTOPFAC)) * SI(PTOPFAC - 1)
            JTRANS(2, 1) = PBOTFAC
            JTRANS(2, 2) = LATN
            JTRANS(2, 3) = LATP
            JTRANS(2, 4) = PTOPFAC

            If pType = 2.0# Then GoTo 90

        End If

        ' RY + D is the integral of cos(πa/B)·cos(a) from 0 to B/2. So PSB is the peak of a cosine
        ' bottom reaction over B whose vertical resultant on the half section is w/2. Both terms
        ' divide by π/B ± 1, so B must not equal π.
        RY = Math.Sin((Math.PI / B - 1.0#) * B / 2.0#) / 2.0# / _
             (Math.PI / B - 1.0#)
        D = Math.Sin((Math.PI / B + 1.0#) * B / 2.0#) / 2.0# / _
            (Math.PI / B + 1.0#)
        PSB = w / 2.0# / R3 / (RY + D)
        ' SPAN runs from BS/2 to the crown. S1 + S2 is the matching integral for a load rising as
        ' a sine from zero at BS/2 to its peak at the crown, again giving w/2.
        SPAN = Math.PI - BS / 2.0#
        S1 = Math.Sin((Math.PI / 2.0# / SPAN - 1.0#) * SPAN) / 2.0# / (Math.PI / 2.0# / SPAN - 1.0#)
        S2 = Math.Sin((Math.PI / 2.0# / SPAN + 1.0#) * SPAN) / 2.0# / (Math.PI / 2.0# / SPAN + 1.0#)
        PressureTop = w / 2.0# / R3 / (S1 + S2)

90:     For N = 1 To 37
            ' Dead load: joint 1 takes the wall weight −thickness·GammaC/144000 as radial
            ' pressure. Other joints resolve the same vertical weight by cos A and sin A. Joint 37
            ' reuses the values set on the first pass.
            PHILAT(N) = (N - 1) * 5.0#
            If N = 1 Then GoTo 75
            If N = 37 Then GoTo 77
            GoTo 76

75:         DLPR(1, 1) = -WallThickenss * GammaC / 144000
            DLPR(1, 2) = DLPR(1, 1)
            DLPR(37, 1) = -DLPR(1, 1)
            DLPR(37, 2) = DLPR(37, 1)
            DLPT(1, 1) = 0.0#
            DLPT(37, 1) = 0.0#

            VM(N) = 0.0#
            DLPT(1, 2) = DLPT(1, 1)
            DLPT(37, 2) = DLPT(37, 1)

            GoTo 77
76:         DLPR(N, 1) = DLPR(1, 1) * Math.Cos(A(N))
            DLPT(N, 1) = DLPR(37, 1) * Math.Sin(A(N))
            DLPR(N, 2) = DLPR(N, 1)
            DLPT(N, 2) = DLPT(N, 1)
77:         SUMTR(N) = DLPR(N, 1) * Math.Cos(A(N)) - DLPT(N, 1) * Math.Sin(A(N))
            ' SUMTR, the vertical component, equals the joint 1 weight at every joint. The
            ' trapezoid rule along the members sums it into DSUM, the dead load on the half
            ' section.
            If N < 2 Then DSUM = 0.0# Else _
                DSUM = (SUMTR(N) + SUMTR(N - 1)) / 2 * ALEN(N - 1) + DSUM

            ' PW adds twice each member's weight, giving the whole ring; ALEN(37) is 0, so the
            ' last pass adds nothing.
            PW = WallThickenss * GammaC * ALEN(N) * 2 / 144000 + PW

            ' With a bottom support width, LTRANS and IF2 put that width on a joint, as for
            ' PBOTFAC. The transition value saved for the dead system is the weight alone, before
            ' the support pressure is added after the loop.
            If pType = 1.0# Or BotLoadWidth_Wt = 0.0# Then GoTo 70
            IF1 = BotLoadWidth_Wt / 100.0# * (U + RM)
            For I = 2 To 19
                If X(I) > IF1 And X(I - 1) < IF1 Then
                    IF2 = X(I - 1)
                    LTRANS = I - 1
                Else
                    If X(I) = IF1 Then
                        IF2 = IF1
                        LTRANS = I
                    End If
                End If
            Next I
            If IF1 <= X(19) Then GoTo 126
            IF2 = X(19)
            LTRANS = 19
126:

            TRANSP(1, 1, 1) = DLPR(LTRANS, 2)
            TRANSP(1, 1, 2) = DLPT(LTRANS, 2)
            JTRANS(1, 1) = LTRANS
70:         If pType = 2.0# Then GoTo 51

            ' Sinusoidal soil: a cosine reaction up to B/2, nothing between B/2 and BS/2, and a
            ' sine load from BS/2 to the crown. B2 and DLA sum the vertical components of the
            ' bottom and top parts for the correction after the loop.
            SLPT(N, 1) = 0.0#
            SLPT(N, 2) = 0.0#
            If A(N) > B / 2.0# Then GoTo 40
            SLPR(N, 1) = PSB * Math.Cos(Math.PI / B * A(N))
            SLPR(N, 2) = SLPR(N, 1)
            GoTo 74

40:         If A(N) > BS / 2.0# Then GoTo 41
            SLPR(N, 1) = 0.0#
            SLPR(N, 2) = 0.0#
            GoTo 74
41:         SLPR(N, 1) = PressureTop * Math.Sin(0.5 * (A(N) - BS / 2.0#) * (Math.PI / SPAN))
            SLPR(N, 2) = SLPR(N, 1)
74:         VSP(N) = SLPR(N, 1) * Math.Cos(A(N))
            If N = 1 Then GoTo 51
            If A(N) > B / 2.0# Then GoTo 57
            B2 = (VSP(N) + VSP(N - 1)) / 2.0# * ALEN(N - 1) + B2
            GoTo 51
57:         DLA = (VSP(N) + VSP(N - 1)) / 2.0# * ALEN(N - 1) + DLA
51:         FLPR(N, 1) = (YFLUID - (Y(N) + WallThickenss / 2 * _
                                 Math.Cos(A(N)))) * GammaF / 144000 * -1.0#
            ' Fluid pressure is GammaF/144000 times the depth of the joint's inner-surface point
            ' below YFLUID, stored negative. Joints above the surface would come out positive and
            ' are set to 0.
            If FLPR(N, 1) > 0.0# Then FLPR(N, 1) = 0.0#
            FLPT(N, 1) = 0.0#
            FLPT(N, 2) = 0.0#
            FDRNM(N) = 0.0#
            HP(N) = FLPR(N, 1) * Math.Cos(A(N))
            ' FACTOR carries the inner-surface pressure to the centreline, using the radius ratio
            ' of the joint's arc with the same HA limits as GEOMET. B7 sums the scaled vertical
            ' components over the half section.
            FACTOR = Radius2 / RADM2
            If A(N) > Math.PI - Math.Atan(U / V) Then GoTo 118
            If A(N) <= Math.Atan(U / V) Then GoTo 118
            FACTOR = Radius1 / RADM1
118:        FLPR(N, 1) = FLPR(N, 1) * FACTOR
            FLPR(N, 2) = FLPR(N, 1)

            If N < 2 Then B7 = 0.0# Else B7 = (HP(N) + HP(N - 1)) / 2 * ALEN(N - 1) * FACTOR + B7
        Next N

        ' pType 1 takes its dead-load reaction from the bedding angle; other types spread PW over
        ' the support width.
        If pType = 1.0# Then GoTo 80
        If BotLoadWidth_Wt = 0.0# Then GoTo 96
        ' ST = PW/(2·IF2) is a uniform pressure over the width 2·IF2 that carries the whole pipe
        ' weight. It is projected by |CO| onto the joints up to LTRANS; for example, PW = 0.6 and
        ' IF2 = 10 give ST = 0.03.
        For N = 1 To 19
            If N > LTRANS Then GoTo 43

            ST = PW / (2.0# * IF2)
            If N = 1 Then GoTo 45


            DLPR(N, 1) = DLPR(N, 1) + ST * Math.Cos(A(N)) * Math.Abs(CO(N - 1))
            DLPT(N, 1) = DLPT(N, 1) - ST * Math.Sin(A(N)) * Math.Abs(CO(N - 1))

45:         DLPR(N, 2) = DLPR(N, 2) + ST * Math.Cos(A(N)) * Math.Abs(CO(N))
            DLPT(N, 2) = DLPT(N, 2) - ST * Math.Sin(A(N)) * Math.Abs(CO(N))
43:     Next N

        GoTo 96
80:     If BedAngle_DL = 0.0# Then GoTo 96
        ' PHI is twice the joint's angle from the downward vertical through the origin, in
        ' degrees, plus 2. The search stops at the first joint whose PHI exceeds BedAngle_DL, and
        ' BANGLE takes twice the previous joint's angle. Stopping at joint 2 gives 0, so no
        ' bedding reaction is added.
        For N = 2 To 19
            ANG = A(N)
            If BedAngle_DL = 2.0# * A(N) * 179.9 / Math.PI Then
                BANGLE = 2.0# * A(N) - 0.01
                GoTo 21
            End If
            DRAD = RADM2 * Math.Cos(ANG) - V
            If A(N) > Math.Atan(U / V) Then DRAD = RADM1 * Math.Cos(ANG)
            PHI = 2.0# * Math.Atan(X(N) / DRAD) * 180.0# / Math.PI + 2.0#
            If BedAngle_DL < PHI Then Exit For
        Next N

        ' When no joint stopped the loop, N is 20, and BANGLE = π − 0.01 keeps RY finite.
        If N = 20 Then GoTo 22
        BANGLE = 2.0# * A(N - 1)
        GoTo 21
22:     BANGLE = 2.0# * A(N - 1) - 0.01
21:     If BANGLE = 0.0# Then GoTo 96
        RY = Math.Sin((Math.PI / BANGLE - 1.0#) * BANGLE / 2.0#) / 2.0# / _
             (Math.PI / BANGLE - 1.0#)
        D = Math.Sin((Math.PI / BANGLE + 1.0#) * BANGLE / 2.0#) / 2.0# / _
            (Math.PI / BANGLE + 1.0#)
        ' XY is the peak of a cosine reaction over BANGLE on radius R3, and DLT sums its vertical
        ' components.
        XY = -DSUM / R3 / (RY + D) / 2.0#
        For J = 1 To 37
            If A(J) > BANGLE / 2.0# Then GoTo 56

            VM(J) = XY * Math.Cos(A(J) * Math.PI / BANGLE)
            HM(J) = VM(J) * Math.Cos(A(J))

            If J = 1 Then GoTo 56
            DLT = (HM(J) + HM(J - 1)) / 2.0# * ALEN(J - 1) + DLT
56:     Next J

        ' RATIO rescales the reaction so its discrete resultant cancels DSUM. For example, DSUM =
        ' −0.3 and DLT = 0.15 give RATIO = 0.5, which doubles VM.
        RATIO = -DLT / DSUM
        For K = 1 To 37
            DLPR(K, 1) = DLPR(K, 1) + VM(K) / RATIO
            DLPR(K, 2) = DLPR(K, 1)
        Next K
96:

        ' pType 2 fluid: the transition saves the pressure at the bottom-width joint. Then a
        ' uniform reaction RX = −B7/NBOTX is added inside NBOTX, so its total matches the fluid
        ' load.
        If pType <> 2.0# Then GoTo 262
        TRANSP(1, 3, 1) = FLPR(PBOTFAC, 2)
        TRANSP(1, 3, 2) = FLPT(PBOTFAC, 2)
        JTRANS(3, 1) = PBOTFAC
        For N = 1 To 19
            If X(N) > NBOTX Then GoTo 1080
            RX = -B7 / NBOTX
            If N = 1 Then GoTo 60
            FLPT(N, 1) = FLPT(N, 1) - RX * Math.Sin(A(N)) * Math.Abs(CO(N - 1))
            FLPR(N, 1) = FLPR(N, 1) + RX * Math.Cos(A(N)) * Math.Abs(CO(N - 1))
60:         FLPT(N, 2) = FLPT(N, 2) - RX * Math.Sin(A(N)) * Math.Abs(CO(N))
            FLPR(N, 2) = FLPR(N, 2) + RX * Math.Cos(A(N)) * Math.Abs(CO(N))
1080:   Next N

262:    If pType = 2.0# Then GoTo 92
        ' DIST1 and DIST2 are the discrete soil resultants divided by w/2; dividing SLPR by them
        ' makes each part carry exactly w/2. For example, B2 = 0.49·w gives DIST1 = 0.98. With w =
        ' 0 both stay 1.
        If w = 0.0# Then GoTo 78
        DIST1 = B2 / w * 2
        DIST2 = -DLA * 2 / w
78:     RXY = -B7 / R3 / (RY + D)
        ' Fluid for other types gets a cosine reaction over B, normalised through DLI = −DLTI/B7
        ' so its discrete resultant cancels B7. With no fluid, DLI stays 1.
        For J = 1 To 37
            If A(J) > B / 2.0# Then GoTo 72
            SLPR(J, 1) = SLPR(J, 1) / DIST1
            FDRNM(J) = RXY * Math.Cos(A(J) * Math.PI / B)
            FDRNV(J) = FDRNM(J) * Math.Cos(A(J))
            GoTo 65
72:
            SLPR(J, 1) = SLPR(J, 1) / DIST2
65:         SLPR(J, 2) = SLPR(J, 1)
            If J = 1 Then GoTo 71
            If A(J) > B / 2.0# Then GoTo 71
            DLTI = (FDRNV(J) + FDRNV(J - 1)) / 2.0# * ALEN(J - 1) + DLTI
71:
        Next J
        If B7 = 0.0# Then GoTo 73
        DLI = -DLTI / B7
73:
        For K = 1 To 37
            FLPR(K, 1) = FLPR(K, 1) + FDRNM(K) / DLI
            FLPR(K, 2) = FLPR(K, 1)
        Next K
92:
        ' The pressure globals are set from the entry values divided by 12000, replacing the
        ' values adjusted above.
        PressureLatTop = PRESML / 12000.0#
        PressureLatBot = PRESMF / 12000.0#
        PressureTop = SURPRM / 12000.0#

    End Sub
    ''' <summary>
    ''' Fills the live-load joint pressures WLPR/WLPT for LLType and pType, moving the loaded width
    ''' onto joints and balancing it with a bottom reaction. When IP = 1 it prints the joint
    ''' pressure tables and load totals. It reads B from GEOMET and R3, PBOTFAC and NBOTX from
    ''' LOADS1.
    ''' </summary>
    Public Sub LOADS2()

        Dim XY As Double, XL2 As Double, XYM As Double, C1 As Double
        Dim A2 As Double, Smm6 As Double, FI As Double, DM As Double, E4 As Double, F7 As Double, FLWT As Double
        Dim HW As Double, HLL As Double, HLLD As Double, HLDM As Double, XLM As Double, RY As Double
        Dim LWH As Double
        Dim SUMM(37) As Double
        Dim S1 As Double, S2 As Double, PM6 As Double
        Dim N As Integer, K As Integer
        Dim ST70 As Double, PLL As Double
        Dim KEY2 As Integer, KEY1 As Integer
        Dim SUMH(37) As Double, HLTRP(37) As Double, FDRNM(37) As Double
        Dim VLTRP(37) As Double
        Dim RM As Double, RM2 As Double
        Dim FDRMO(37) As Double
        Dim SPANL As Double
        Dim FLPRP(37) As Double

        ' keep the load factors of the design run and restore them for the printed run
        If IP <> 1 Then
            XXX1 = LoadFactor_LLMV ' moment and vertical direction
            XXX2 = LoadFactor_DLMV ' moment and vertical direction
            XXX3 = LoadFactor_LLT 'tangential
            XXX4 = LoadFactor_DLT
            ' rLen is saved as well, since the fallback below can overwrite it for LLType 2.
            XXX5 = rLen
        End If

        If IP = 1 Then
            LoadFactor_LLMV = XXX1
            LoadFactor_DLMV = XXX2
            LoadFactor_LLT = XXX3
            LoadFactor_DLT = XXX4
            rLen = XXX5
        End If
        ' In this subroutine we calculate the vertical and tangential live load
        ' pressures at each joint of the pipe


        B2 = 0.0#
        DM = 0.0#
        HW = 0.0#
        E4 = 1.0#
        F7 = 1.0#
        HLL = 0.0#
        HLLD = 0.0#
        HLDM = 0.0#
        XLM = 0.0#
        AL1 = 0.0#
        AL2 = 0.0#
        LWH = 0.0#
        Dim UNITS As String
        Dim HT As Double
        Dim XX70 As Double = 0.0#
        XZR = 0.0#
        ST70 = 0.0#
        PLL = 0.0#

        'Live Load Calculations


        PL = 0.0#
        H1 = 0.0#
        H2 = 0.0#

        For N = 1 To 37
            WLPR(N, 1) = 0.0#
            WLPT(N, 1) = 0.0#
            WLPR(N, 2) = 0.0#
            WLPT(N, 2) = 0.0#

        Next N
        ' SPANO and SPANL are the outer and inner spans divided by 12; ROUT is the outer
        ' half-width.
        SPANO = 2 * (Radius1 + U + WallThickenss) / 12
        SPANL = 2 * (Radius1 + U - WallThickenss) / 12
        ROUT = Radius1 + U + WallThickenss
        Dim SZK As Double

        ' LLType 1 has no live load and goes straight to printing. LLType 2 uses LiveLoad.AOLL, 3,
        ' 4 and 6 use the highway routine for the current PipeSpec, and 5 uses the fill formulas.
        ' Any other value matches no case and falls through to the highway routine.
        Select Case LLType
            Case 1 : GoTo 300
            Case 2 : GoTo 200
            Case 3, 4, 6 : GoTo 100
            Case 5 : GoTo 150
        End Select

100:    If PipeSpec = Specification.LRFD7thEd Then

            ' highway live load according to the LRFD 7th edition

            Call LiveLoad.HWLL_LRFD_7thEd()

        ElseIf PipeSpec = Specification.LRFD8thEd Then

            ' highway live load according to the LRFD 8th edition

            Call LiveLoad.HWLL_LRFD_8thEd()

        Else

            Call LiveLoad.HWLL()

        End If
        GoTo 210

150:    PL = VMAG
        ' PL is scaled by Smm6 and spread over AL1 by AL2, both depending on fill. For example,
        ' Fill = 5 gives Smm6 = 1.2 and AL1 = (4.44 + 6.7)·12 = 133.68; from Fill 10 upward the
        ' second formulas apply.
        AL2 = 5.0#
        Smm6 = 1.4 - 0.04 * Fill
        AL1 = (4.44 + 1.34 * Fill) * 12.0#

        If Fill < 10.0# Then GoTo CW23

        Smm6 = 1.0#
        AL1 = (-3.64 + 2.14 * Fill) * 12.0#

CW23:   PL = Smm6 * PL / (AL1 * AL2)


        WL = PL

        BLL = Math.PI
        GoTo 104

200:    Call LiveLoad.AOLL()

210:    PL = LiveLoad.TLL / AL1

        ' PL and WL are derived from LiveLoad.TLL, AL1 and AL2; both shape branches below then set
        ' WL = PL.
        WL = PL * LiveLoad.ImpactFactor / (AL1 * AL2)

        ' PM6 is the fill times 12, compared with the depths H1 and H2 to set the loaded crown
        ' angle BLL.
        PM6 = Fill * 12.0#

        'If the pipe shape is circle
        If RADM2 = RADM1 Then

            ' Zero depths are replaced by tiny values with H2 above H1, so the divisions below
            ' stay finite.
            If H1 = 0.0# Then H1 = 0.000009
            If H2 = 0.0# Then H2 = 0.00001

            WL = PL

            ' BLL is π once PM6 reaches H2. Between H1 and H2 it rises linearly from 97.628 to 180
            ' degrees. Below H1 it falls linearly from 2·0.85196 rad (the same 97.628 degrees) to
            ' 2·FI at zero fill, so the pieces meet at H1.
            BLL = Math.PI
            If PM6 < H2 Then BLL = (97.628 + 82.372 * (PM6 - H1) / (H2 - H1)) * Math.PI / 180

            If PM6 < H1 Then
                FI = ASin(XZR / ROUT)
                BLL = 2 * ((0.85196 - FI) * PM6 / H1 + FI)
            End If

        Else
            'If the pipe shape is arc

            RM = Radius1 + WallThickenss
            RM2 = Radius2 + WallThickenss

            ' For the arched shape, H1 depends on whether the transition angle HA is at least
            ' 48.814 degrees; H2 is not changed here.
            If (Math.Atan(U / V) * 180.0# / Math.PI) >= 48.814 Then
                H1 = 0.5186 * RM2 - XZR / 0.875
            Else
                HT = (0.7526 * RM + U) / 0.875
                H1 = HT + 0.6585 * RM - (RM2 - V) - XZR / 0.875
            End If

            WL = PL

            BLL = Math.PI
            If PM6 < H2 Then BLL = (97.628 + 82.372 * (PM6 - H1) / (H2 - H1)) * Math.PI / 180

            If PM6 < H1 Then
                FI = ASin(XZR / RM2)
                BLL = 2 * ((0.85196 - FI) * PM6 / H1 + FI)
            End If
        End If

104:    If pType = 1.0# Then
            ' A BLL under π is moved to the first joint from 20 upward whose angle 2·atan(|X/Y|)
            ' fits inside it. WL is rescaled from width AL1 to 2·X(N), so the total XL2 stays
            ' WL·AL1. KEY1 stops later joints from matching again.
            If BLL < Math.PI Then
                KEY1 = 0

                For N = 20 To 37
                    If KEY1 <= 0 AndAlso BLL >= 2.0# * Math.Atan(Math.Abs(X(N) / Y(N))) Then

                        KEY1 = 1
                        ' Reaching joint 37 means BLL was narrower than joint 36's angle. A
                        ' warning is printed, and a fixed small BLL is used with the load over
                        ' joint 36's width.
                        If N <> 37 Then
                            BLL = 2 * Math.Atan(Math.Abs(X(N) / Y(N)))
                            WL = WL * AL1 / (2 * X(N))
                            XL2 = WL * 2 * X(N)
                        Else

                            If IP = 1 Then
                                Print(III, RepString(2, vbCrLf))
                                PrintLine(III, Space(14) & New String("*"c, 50))
                                PrintLine(III, String.Format("{0}*{1}*{2}WARNING{3}*", Space(14), Space(48), Space(18), Space(23)))
                                PrintLine(III, String.Format("{0}*{1}*", Space(14), Space(48)))
                                PrintLine(III, String.Format("{0}*{1}CALCULATED LIVE LOAD APPLICATION ANGLE{2}*", Space(14), Space(5), Space(5)))
                                PrintLine(III, String.Format("{0}*{1}IS LESS THAN 10 DEG. DESIGN IS PERFORMED{2}*", Space(14), Space(4), Space(4)))
                                PrintLine(III, String.Format("{0}*{1}FOR LIVE LOAD APPLICATION EQUAL TO 10 DEG{2}*", Space(14), Space(4), Space(3)))
                                PrintLine(III, Space(14) & New String("*"c, 50))
                            End If

                            BLL = 0.08727
                            If LLType = 2 Then rLen = 10000000000

                            WL = WL * AL1 / (2 * X(36))
                            XL2 = WL * 2.0# * X(36)
                        End If
                    End If

                Next N
            Else

                ' For a full-width load, WL is scaled from the outer to the centreline half-width,
                ' and XL2 is its total over 2·(U + RADM1).
                WL = WL * (U + Radius1 + WallThickenss) / (U + RADM1)
                XL2 = WL * 2.0# * (U + RADM1)
            End If

            ' S1 and S2 divide by π/BLL − 1, so an exact π is replaced by a value just below it.
            If BLL = Math.PI Then BLL = 3.141575200297273

            ' XY is the peak of the cosine bottom reaction over B, and XYM the peak of the sine
            ' crown load over BLL. Each has vertical resultant XL2/2 on the half section, by the
            ' same integrals as in LOADS1.
            RY = Math.Sin((Math.PI / B - 1.0#) * B / 2.0#) / 2.0# / _
                 (Math.PI / B - 1.0#)

            D = Math.Sin((Math.PI / B + 1.0#) * B / 2.0#) / 2.0# / _
                (Math.PI / B + 1.0#)


            XY = XL2 / 2.0# / R3 / (RY + D)

            S1 = Math.Sin((Math.PI / BLL - 1.0#) * BLL / 2.0#) / 2.0# / _
                 (Math.PI / BLL - 1.0#)
            S2 = Math.Sin((Math.PI / BLL + 1.0#) * BLL / 2.0#) / 2.0# / _
                 (Math.PI / BLL + 1.0#)


            XYM = XL2 / 2.0# / R3 / (S1 + S2)

            For N = 1 To 37
                If A(N) > B / 2.0# Then GoTo 52

                WLPR(N, 1) = XY * Math.Cos(Math.PI / B * A(N))
                WLPR(N, 2) = WLPR(N, 1)
                GoTo 53
52:             If A(N) >= Math.PI - BLL / 2.0# Then GoTo 27
                WLPR(N, 1) = 0.0#
                WLPR(N, 2) = 0.0#

                GoTo 53
27:             A2 = Math.PI - BLL / 2.0#
                ' The crown load is zero at A2 = π − BLL/2 and reaches XYM at the crown.
                WLPR(N, 1) = XYM * Math.Sin(0.5 * (A(N) - A2) * (2 * Math.PI / BLL))
                WLPR(N, 2) = WLPR(N, 1)

53:             VLTRP(N) = WLPR(N, 1) * Math.Cos(A(N))
                If N = 1 Then GoTo 54
                If A(N) > B / 2.0# Then GoTo 55
                B2 = (VLTRP(N) + VLTRP(N - 1)) / 2.0# * ALEN(N - 1) + B2
                GoTo 54
55:             DM = (VLTRP(N) + VLTRP(N - 1)) / 2.0# * ALEN(N - 1) + DM
54:         Next N
        End If

        ' Uniform loading: XYM spreads WL·C1 over the top half-width SZK, and XY spreads the same
        ' amount over NBOTX. For example, WL = 0.01, C1 = 30 and NBOTX = 20 give XY = 0.015.
        ' LLTOPI is the first loaded joint at the top.
        If pType = 2.0# Then
            If BLL = Math.PI Then

                C1 = ROUT
                SZK = X(19)
                XYM = WL * C1 / SZK
                XL2 = WL * C1 * 2.0#
                LLTOPI = 19

            Else
                KEY2 = 0
                For N = 20 To 37
                    If KEY2 <= 0 AndAlso BLL >= 2.0# * Math.Atan(Math.Abs(X(N) / Y(N))) Then

                        KEY2 = 1
                        If N <> 37 Then

                            C1 = AL1 / 2.0#
                            SZK = X(N)
                            XYM = WL * C1 / SZK
                            XL2 = WL * C1 * 2

                            LLTOPI = N
                            BLL = 2 * Math.Atan(Math.Abs(X(N) / Y(N)))
                        Else

                            If IP = 1 Then
                                Print(III, RepString(2, vbCrLf))
                                PrintLine(III, Space(14) & New String("*"c, 50))
                                PrintLine(III, Space(14) & "*" & Space(48) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                                PrintLine(III, Space(14) & "*" & Space(48) & "*")
                                PrintLine(III, Space(14) & "*" & Space(5) & "CALCULATED LIVE LOAD APPLICATION ANGLE" & Space(5) & "*")
                                PrintLine(III, Space(14) & "*" & Space(4) & "IS LESS THAN 10 DEG. DESIGN IS PERFORMED" & Space(4) & "*")
                                PrintLine(III, Space(14) & "*" & Space(4) & "FOR LIVE LOAD APPLICATION EQUAL TO 10 DEG" & Space(3) & "*")
                                PrintLine(III, Space(14) & New String("*"c, 50))
                            End If

                            BLL = 0.08727
                            If LLType = 2 Then rLen = 10000000000
                            C1 = AL1 / 2.0#
                            SZK = X(36)
                            XYM = WL * C1 / SZK
                            XL2 = WL * C1 * 2
                            LLTOPI = 36
                        End If
                    End If
                Next N
            End If

            XY = WL * C1 / NBOTX

            ' Pressures are projected with the member cosines as in LOADS1; joint 1 has no member
            ' ending there, so only index 2 is set for it.
            For N = 1 To 19
                If N <= PBOTFAC Then
                    If N <> 1 Then
                        WLPT(N, 1) = -XY * Math.Sin(A(N)) * CO(N - 1)
                        WLPR(N, 1) = XY * Math.Cos(A(N)) * Math.Abs(CO(N - 1))
                    End If
                    WLPT(N, 2) = -XY * Math.Sin(A(N)) * CO(N)
                    WLPR(N, 2) = XY * Math.Cos(A(N)) * Math.Abs(CO(N))
                Else
                    WLPT(N, 1) = 0.0#
                    WLPR(N, 1) = 0.0#
                    WLPT(N, 2) = 0.0#
                    WLPR(N, 2) = 0.0#
                End If
            Next N
            ' When the crown load reaches joint 19, it is added to the tangential values already
            ' there.
            If LLTOPI = 19 Then
                WLPT(19, 1) = WLPT(19, 1) + XYM * Math.Abs(CO(18))
                WLPT(19, 2) = WLPT(19, 2) + XYM * Math.Abs(CO(19))
            End If
            For N = 20 To 37
                If N >= LLTOPI Then
                    WLPT(N, 1) = XYM * Math.Sin(A(N)) * Math.Abs(CO(N - 1))
                    WLPR(N, 1) = XYM * Math.Abs(Math.Cos(A(N))) * Math.Abs(CO(N - 1))
                    WLPT(N, 2) = XYM * Math.Sin(A(N)) * Math.Abs(CO(N))
                    WLPR(N, 2) = XYM * Math.Abs(Math.Cos(A(N))) * Math.Abs(CO(N))
                Else
                    WLPT(N, 1) = 0.0#
                    WLPR(N, 1) = 0.0#
                    WLPT(N, 2) = 0.0#
                    WLPR(N, 2) = 0.0#
                End If
            Next N
        End If

        ' Transition joints for the live system are set from joint 19 only when both widths end
        ' there; otherwise they are zero. LDMATR reads them only when dist is not 1.
        JTRANS(4, 1) = PBOTFAC
        JTRANS(4, 4) = LLTOPI
        If PBOTFAC = 19 And LLTOPI = 19 Then
            TRANSP(1, 4, 2) = XYM * Math.Sin(A(19)) * Math.Abs(CO(19))
            TRANSP(4, 4, 2) = -XY * Math.Sin(A(19)) * Math.Abs(CO(19))
        Else
            TRANSP(1, 4, 1) = 0.0#
            TRANSP(1, 4, 2) = 0.0#
            TRANSP(4, 4, 1) = 0.0#
            TRANSP(4, 4, 2) = 0.0#
        End If

        ' E4 and F7 are the discrete bottom and crown resultants divided by XL2/2; dividing WLPR
        ' by them makes each part carry exactly XL2/2.
        If pType <> 2.0# Then
            If XL2 = 0.0# Then GoTo 300
            E4 = B2 / XL2 * 2
            F7 = DM * -2 / XL2
            For K = 1 To 37
                If A(K) > B / 2.0# Then GoTo 61
                WLPR(K, 1) = WLPR(K, 1) / E4
                WLPR(K, 2) = WLPR(K, 1)
                GoTo 62
61:             WLPR(K, 1) = WLPR(K, 1) / F7
                WLPR(K, 2) = WLPR(K, 1)
62:         Next K
        End If

300:    If IDBUG >= 2 AndAlso IP = 1 Then
            ' Joints 1 to 18 show the value for the member starting there, joints 20 to 37 the
            ' value for the member ending there, and joint 19 the mean of both.
            PrintLine(III, vbCrLf & " ")
            If unit = 1 Then
                PrintLine(III, String.Format("{0}{1}PRESSURES AT EACH JOINT, KIPS/IN./FT{2}", RepString(3, vbCrLf), Space(22), vbCrLf))
            Else
                PrintLine(III, String.Format("{0}{1}PRESSURES AT EACH JOINT, kN/mm./m{2}", RepString(3, vbCrLf), Space(22), vbCrLf))
            End If
            PrintLine(III, String.Format("{0}DEAD{1}SOIL", Space(25), Space(22)))
            PrintLine(III, String.Format("{0}I{1}DEG FROM{2}{3}", Space(2), Space(3), Space(4), RepString(2, New String("-"c, 19) & Space(8))))
            PrintLine(III, String.Format(" JT.  VERTICAL{0}RADIAL{1}TANG{2}RADIAL{3}TANG", Space(7), Space(4), Space(13), Space(4)))
            For N = 1 To 18
                PrintLine(III, PadText(N, 3) & Space(5) & PadText(A(N) * 180.0# / Math.PI, "F4.0") & Space(6) & _
                    PadText(DLPR(N, 2) * conv(unit, 22), "F9.4") & Space(1) & _
                    PadText(DLPT(N, 2) * conv(unit, 22), "F9.4") & Space(8) & _
                    PadText(SLPR(N, 2) * conv(unit, 22), "F9.4") & Space(1) & _
                    PadText(SLPT(N, 2) * conv(unit, 22), "F9.4"))
            Next N
            N = 19
            PrintLine(III, PadText(N, 3) & Space(5) & PadText(A(N) * 180.0# / Math.PI, "F4.0") & Space(6) & _
                PadText((DLPR(N, 2) + DLPR(N, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(1) & _
                PadText((DLPT(N, 2) + DLPT(N, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(8) & _
                PadText((SLPR(N, 2) + SLPR(N, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(1) & _
                PadText((SLPT(N, 2) + SLPT(N, 1)) * conv(unit, 22) / 2.0#, "F9.4"))
            For N = 20 To 37
                PrintLine(III, PadText(N, 3) & Space(5) & PadText(A(N) * 180.0# / Math.PI, "F4.0") & Space(6) & _
                    PadText(DLPR(N, 1) * conv(unit, 22), "F9.4") & Space(1) & _
                    PadText(DLPT(N, 1) * conv(unit, 22), "F9.4") & Space(8) & _
                    PadText(SLPR(N, 1) * conv(unit, 22), "F9.4") & Space(1) & _
                    PadText(SLPT(N, 1) * conv(unit, 22), "F9.4"))
            Next N
            PrintLine(III, vbCrLf & " ")
            If unit = 1 Then
                PrintLine(III, String.Format("{0}{1}PRESSURES AT EACH JOINT, KIPS/IN./FT{2}", RepString(3, vbCrLf), Space(22), vbCrLf))
            Else
                PrintLine(III, String.Format("{0}{1}PRESSURES AT EACH JOINT, kN/mm./m{2}", RepString(3, vbCrLf), Space(22), vbCrLf))
            End If
            PrintLine(III, String.Format("{0}FLUID{1}LIVE", Space(25), Space(22)))
            PrintLine(III, String.Format("{0}I{1}DEG FROM{2}{3}", Space(2), Space(3), Space(4), RepString(2, New String("-"c, 19) & Space(8))))
            PrintLine(III, String.Format(" JT.{0}VERTICAL{1}RADIAL{2}TANG{3}RADIAL{4}TANG", Space(2), Space(7), Space(4), Space(13), Space(4)))
            For N = 1 To 18
                PrintLine(III, PadText(N, 3) & Space(5) & PadText(A(N) * 180.0# / Math.PI, "F4.0") & Space(6) & _
                    PadText(FLPR(N, 2) * conv(unit, 22), "F9.4") & Space(1) & _
                    PadText(FLPT(N, 2) * conv(unit, 22), "F9.4") & Space(8) & _
                    PadText(WLPR(N, 2) * conv(unit, 22), "F9.4") & Space(1) & _
                    PadText(WLPT(N, 2) * conv(unit, 22), "F9.4"))
            Next N
            N = 19
            PrintLine(III, PadText(N, 3) & Space(5) & PadText(A(N) * 180.0# / Math.PI, "F4.0") & Space(6) & _
                PadText((FLPR(N, 2) + FLPR(N, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(1) & _
                PadText((FLPT(N, 2) + FLPT(N, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(8) & _
                PadText((WLPR(N, 2) + WLPR(N, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(1) & _
                PadText((WLPT(N, 2) + WLPT(N, 1)) * conv(unit, 22) / 2.0#, "F9.4"))
            For N = 20 To 37
                PrintLine(III, PadText(N, 3) & Space(5) & PadText(A(N) * 180.0# / Math.PI, "F4.0") & Space(6) & _
                    PadText(FLPR(N, 1) * conv(unit, 22), "F9.4") & Space(1) & _
                    PadText(FLPT(N, 1) * conv(unit, 22), "F9.4") & Space(8) & _
                    PadText(WLPR(N, 1) * conv(unit, 22), "F9.4") & Space(1) & _
                    PadText(WLPT(N, 1) * conv(unit, 22), "F9.4"))
            Next N
        End If

        If IDBUG >= 1 AndAlso IP = 1 Then
            If unit = 1 Then
                UNITS = " KIPS/FT"
            Else
                UNITS = " kN/m"
            End If
            PrintLine(III, String.Format("{0}{1}*******TOTAL APPLIED SERVICE LOADS ON PIPE*******", RepString(2, vbCrLf), Space(15)), _
                RepString(2, vbCrLf) & Space(22) & "PIPE WEIGHT  =" & PadText(PW * conv(unit, 20), "F9.3") & UNITS)
            PrintLine(III, String.Format("{0}{1}SOIL WEIGHT  ={2}{3}", vbCrLf, Space(22), PadText(w * conv(unit, 20), "F9.3"), UNITS))
            ' −2·B7 turns the half-section fluid resultant into the whole ring. XL2 is printed as
            ' 0 for LLType 1, which skips its calculation.
            FLWT = -2.0# * B7
            PrintLine(III, String.Format("{0}{1}FLUID WEIGHT ={2}{3}", vbCrLf, Space(22), PadText(FLWT * conv(unit, 20), "F9.3"), UNITS))
            PrintLine(III, String.Format("{0}{1}LIVE  LOAD   ={2}{3}", vbCrLf, Space(22), PadText(XL2 * conv(unit, 20), "F9.3"), UNITS))
        End If

    End Sub
    ''' <summary>
    ''' Builds the 3×3 stiffness blocks of each of the 36 frame members in X, Y and rotation. K1
    ''' relates the start joint to itself, K2 the end joint to itself, and K12 the start to the end.
    ''' </summary>
    Public Sub STIFF()

        Dim C2 As Double, C3 As Double, C4 As Double, C5 As Double, C6 As Double
        ' Properties of a wall strip 12 units wide: area 12·t and second moment 12·t³/12 = t³.
        Dim IClr As Double = 12.0# * WallThickenss
        Dim AREAL As Double, IS1 As Double
        Dim N As Integer, J As Integer, k As Integer
        Dim IComp As Double = WallThickenss ^ 3
        For N = 1 To 36
            For J = 1 To 3
                For k = 1 To 3

                    K12(k, J, N) = 0.0#
                    K2(k, J, N) = 0.0#
                    K1(k, J, N) = 0.0#

                Next k
            Next J
        Next N
        ' With AREAL = E/L and IS1 = I/L²: A1 = E·(A·c² + 12·I·s²/L²)/L; C2 swaps s and c; C3 is
        ' the cross term; C4 = 6·E·I·s/L² and C5 = 6·E·I·c/L²; C6 = 4·E·I/L. K12 takes half of C6,
        ' 2·E·I/L.
        For N = 1 To 36
            AREAL = ECON / ALEN(N)
            IS1 = IComp / ALEN(N) ^ 2.0#
            A1 = AREAL * (CO(N) ^ 2 * IClr + 12.0# * SI(N) ^ 2 _
                                                        * IS1)
            C2 = AREAL * (SI(N) ^ 2 * IClr + 12.0# * CO(N) ^ 2 _
                          * IS1)
            C3 = AREAL * SI(N) * CO(N) * (IClr - 12.0# * IS1)
            C4 = 6.0# * SI(N) * ECON * IS1
            C5 = C4 / SI(N) * CO(N)
            C6 = 4.0# * IComp * AREAL
            K1(1, 1, N) = A1
            K2(1, 1, N) = A1
            K12(1, 1, N) = -A1
            K1(1, 2, N) = C3
            K1(2, 1, N) = C3
            K2(1, 2, N) = C3
            K2(2, 1, N) = C3
            K12(1, 2, N) = -C3
            K12(2, 1, N) = -C3
            K1(1, 3, N) = -C4
            K1(3, 1, N) = -C4
            K12(1, 3, N) = -C4
            K1(2, 2, N) = C2
            K2(2, 2, N) = C2
            K12(2, 2, N) = -C2
            K1(2, 3, N) = C5
            K1(3, 2, N) = C5
            K12(2, 3, N) = C5
            K2(2, 3, N) = -C5
            K2(3, 2, N) = -C5
            K12(3, 2, N) = -C5
            K1(3, 3, N) = C6
            K2(3, 3, N) = C6
            K12(3, 3, N) = 0.5 * C6
            K2(1, 3, N) = C4
            K2(3, 1, N) = C4
            K12(3, 1, N) = C4
        Next N
    End Sub
    ''' <summary>
    ''' Turns the radial pressures p and tangential pressures PT into end forces and moments for
    ''' load system k, stored in F1 for the start joint and F2 for the end joint. Member n reads row
    ''' n, column 2 at its start and row n + 1, column 1 at its end, so both arrays need rows 1 to
    ''' 37.
    ''' </summary>
    Public Sub LDMATR(ByRef p(,) As Double, ByRef PT(,) As Double, ByRef k As Integer)

        Dim C7 As Double, AN As Double, AO As Double, S7 As Double
        'K IS THE LOAD SYSTEM NUMBER: 1 DEAD LOAD, 2 SOIL LOAD,
        '3 FLUID LOAD, 4 LIVE LOAD
        Dim X6 As Double, X7 As Double, X8 As Double, X9 As Double, X10 As Double
        Dim X11 As Double, X12 As Double, X13 As Double
        Dim n As Integer, ik As Integer
        Dim IJD(4) As Integer
        ' C7 and S7 rotate the joint pressures through a fixed angle, in opposite senses at the
        ' two ends. X10 and X12 then act across the member and X11 and X13 along it.
        C7 = Math.Cos(0.04363323129985824)
        S7 = Math.Sin(0.04363323129985824)
        For n = 1 To 36
            AN = SI(n) * ALEN(n)
            AO = CO(n) * ALEN(n)
            X6 = p(n, 2)
            X7 = PT(n, 2)
            X8 = p(n + 1, 1)
            X9 = PT(n + 1, 1)
            ' With dist = 1 no transition value is used. Otherwise systems 1 and 3 replace the
            ' start of member JTRANS(k, 1). System 2 replaces the starts at JTRANS(2, 1) and (2,
            ' 3) and the ends at joints (2, 2) and (2, 4). System 4 replaces the start at (4, 1)
            ' and the end at (4, 4).
            If dist = 1.0# Then GoTo 2000

            If (k = 1 Or k = 3) AndAlso n = JTRANS(k, 1) Then
                X6 = TRANSP(1, k, 1)
                X7 = TRANSP(1, k, 2)
            End If
            If k <> 2 Then GoTo 36
            For ik = 1 To 3 Step 2
                If n <> JTRANS(k, ik) Then GoTo 15
                X6 = TRANSP(ik, k, 1)
                X7 = TRANSP(ik, k, 2)
15:         Next ik
            For ik = 2 To 4 Step 2
                If n + 1 <> JTRANS(k, ik) Then GoTo 25
                X8 = TRANSP(ik, k, 1)
                X9 = TRANSP(ik, k, 2)
25:         Next ik
36:         If k <> 4 Then GoTo 2000
            If n <> JTRANS(k, 1) Then GoTo 37
            X6 = TRANSP(1, k, 1)
            X7 = TRANSP(1, k, 2)
37:         If n + 1 <> JTRANS(k, 4) Then GoTo 2000
            X8 = TRANSP(4, k, 1)
            X9 = TRANSP(4, k, 2)
2000:       X10 = X6 * C7 + X7 * S7
            X11 = -X6 * S7 + X7 * C7
            X12 = X8 * C7 - X9 * S7
            X13 = X8 * S7 + X9 * C7
            ' For a transverse load varying linearly from w1 to w2, the end forces are (7·w1 +
            ' 3·w2)·L/20 and (3·w1 + 7·w2)·L/20, and the moments are (3·w1 + 2·w2)·L²/60 and
            ' −(2·w1 + 3·w2)·L²/60. The along-member load is split (3·t1 + t2)·L/8 and (t1 +
            ' 3·t2)·L/8. AN and AO resolve these with SI and CO. For example, w1 = w2 = 1 and L =
            ' 2 give 1 per end and moments of ±1/3.
            F1(1, k, n) = AN / (-20.0#) * (7.0# * X10 + 3.0# * X12) _
                          - AO / 8.0# * (3.0# * X11 + X13)
            F1(2, k, n) = AO / 20.0# * (7.0# * X10 + 3.0# * X12) _
                          - AN / 8.0# * (3.0# * X11 + X13)
            F1(3, k, n) = ALEN(n) ^ 2.0# / 60.0# * (3.0# * X10 + 2.0# * X12)
            F2(1, k, n) = AN / (-20.0#) * (3.0# * X10 + 7.0# * X12) _
                          - AO / 8.0# * (X11 + 3.0# * X13)
            F2(2, k, n) = AO / 20.0# * (3.0# * X10 + 7.0# * X12) _
                          - AN / 8.0# * (X11 + 3.0# * X13)
            F2(3, k, n) = ALEN(n) ^ 2.0# / 60.0# * (2.0# * X10 + 3.0# * X12) * (-1.0#)
        Next n
    End Sub
End Module
