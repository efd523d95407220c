''' <summary>
''' Works out, for 37 stations around a pipe wall, the depths to inside and outside steel (DDIN,
''' DDOUT), the steel area each face needs, and the moments, shears and thrusts used along the way.
''' DCALC fills DDIN and DDOUT from wall thickness, cover and wire sizes, or calls DELLIP for
''' elliptical layouts. MATDES reads those depths with the moment and thrust arrays, picks the
''' governing area per face and can print it as a table. MOMENT reads DDIN and DDOUT too, so DCALC
''' has to run before MATDES and MOMENT. All routines share module-level arrays and Module8 settings
''' rather than passing data.
''' </summary>
Module Module5

    ''' <summary>
    ''' Each depth is WallThickenss minus cover minus half the wire diameter, and a zero diameter
    ''' takes a further 0.04·WallThickenss. Example: WallThickenss=6, TBO=1, DWO=0.5 gives
    ''' DDOUT=4.75; with DWO=0 it gives 6−1−0.24=4.76.
    ''' </summary>
    Sub DCALC()
        Dim YY2 As Integer
        Dim DPHIC, DPHIK, DPHII, DPHIG As Double, i As Integer
        Dim B1 As Double

        B1 = Math.PI / 180.0#
        For i = 1 To 37
            DDIN(i) = 0.0#
            DDOUT(i) = 0.0#
        Next i

        ' A negative IType raises run-time error 5. Case 1, 0 and any value above 6 have no body
        ' here, so they fall out of the Select to the general loop below. Types 3, 5 and 6 jump to
        ' the DELLIP path.
        Select Case Module8.IType
            Case Is < 0
                Error(5)
            Case 1 'not PC or PCP
            Case 2 'PCSP
                DWO = 0.0
                If (DWI = 0.0) Then TBI = WallThickenss - TBO - DWO
                If (DWO = 0.0) Then TBO = WallThickenss - TBI - DWI
                If (DWI = 0.0) Then DWI = DWO
                If (DWO = 0.0) Then DWO = DWI
                If (DWI = 0.0) Then TBO = WallThickenss - 0.08 * WallThickenss
                If (DWO = 0.0) Then TBI = WallThickenss - 0.08 * WallThickenss
                ' When one wire value is zero it takes the other, so a single given value serves
                ' both faces.
                If (WIREI = 0.0) Then WIREI = WIREO
                If (WIREO = 0.0) Then WIREO = WIREI
                For i = 1 To 37
                    DDOUT(i) = WallThickenss - TBO - DWO / 2.0
                    If (DWO = 0.0) Then DDOUT(i) = DDOUT(i) - 0.04 * WallThickenss
                    DDIN(i) = WallThickenss - TBI - DWI / 2.0
                    If (DWI = 0.0) Then DDIN(i) = DDIN(i) - 0.04 * WallThickenss
                Next i
                ' Leaving here skips the general loop, so the depths just written are kept.
                Exit Sub
            Case 3 'PC elliptical
                GoTo 100
            Case 4 'PCSP elliptical
                For i = 1 To 37
                    DDOUT(i) = WallThickenss - TBO - DWO / 2.0
                    If (DWO = 0.0) Then DDOUT(i) = DDOUT(i) - 0.04 * WallThickenss
                    DDIN(i) = WallThickenss - TBI - DWI / 2.0
                    If (DWI = 0.0) Then DDIN(i) = DDIN(i) - 0.04 * WallThickenss
                Next i
                ' The band limits start in degrees and are turned into radians with B1=π/180 so
                ' they can be compared with A(i). Example: PHIS=20 gives DPHIK and DPHII at 80°
                ' and 100°.
                DPHIC = (PHII / 2.0) * B1
                DPHIK = (90.0 - 0.5 * PHIS) * B1
                DPHII = (90 + PHIS / 2.0) * B1
                DPHIG = (180.0 - (PHIC) / 2.0) * B1
                For i = 1 To 37
                    ' These are deductions on top of the base depths. Stations up to DPHIC lose
                    ' half of DWI and half of DWII from DDIN, and stations from DPHIG onward lose
                    ' half of DWI and half of DWIC. The added 0.01745 widens the upper bound of
                    ' each band slightly.
                    If (A(i) <= DPHIC + 0.01745) Then DDIN(i) = DDIN(i) - DWI / 2.0 - DWII / 2.0
                    If (A(i) >= DPHIK And A(i) <= DPHII + 0.01745) = True Then YY2 = 0 Else YY2 = 1
                    If (YY2 = 0) Then DDOUT(i) = DDOUT(i) - DWO / 2.0 - DWOS / 2.0
                    If (A(i) >= DPHIG) Then DDIN(i) = DDIN(i) - DWI / 2.0 - DWIC / 2.0
                Next i
                Exit Sub
            Case 5 'CONC
                GoTo 100
            Case 6 'CONT.con
                GoTo 100
        End Select

        'All other types
        For i = 1 To 37
            DDOUT(i) = WallThickenss - TBO - DWO / 2.0
            If (DWO = 0.0) Then DDOUT(i) = DDOUT(i) - 0.04 * WallThickenss
            DDIN(i) = WallThickenss - TBI - DWI / 2.0
            If (DWI = 0.0) Then DDIN(i) = DDIN(i) - 0.04 * WallThickenss
        Next i
        Exit Sub

100:    DELLIP(YY2)
        ' DDOUT takes DELLIP's offset directly and DDIN takes the rest of the wall, so
        ' DDIN(i)+DDOUT(i)=WallThickenss at every station on this path.
        For i = 1 To 37
            DDOUT(i) = DELO(i)
            DDIN(i) = WallThickenss - DELO(i)
        Next i
    End Sub

    ''' <summary>
    ''' For each station it measures a distance from semi-axes A1 and B1 and subtracts
    ''' RADM1−WallThickenss/2 to turn it into an offset. It then shifts the 37 offsets by ELROT,
    ''' using linear interpolation between neighbouring stations. This routine sets the shared A1
    ''' and B1 directly.
    ''' </summary>
    Sub DELLIP(ByRef xxxDELO As Integer)
        Dim DELO1(37) As Double
        Dim DELOI As Double, JDELO As Integer, ANG As Double
        Dim i As Integer

        For i = 1 To 37
            DELO(i) = 0.0#
        Next i

        Select Case Module8.IType
            Case Is < 5
                ' For types below 5, A1 and B1 sit at opposite faces. Example: RADM1=30,
                ' WallThickenss=4, TBEI=TBEO=1, DWE=0.5 gives A1=30−2+1+0.25=29.25 and
                ' B1=30+2−1−0.25=30.75.
                A1 = RADM1 - WallThickenss / 2.0 + TBEI + DWE / 2.0
                If (DWE = 0.0) Then A1 = A1 + 0.04 * WallThickenss
                B1 = RADM1 + WallThickenss / 2.0 - TBEO - DWE / 2.0
                If (DWE = 0.0) Then B1 = B1 - 0.04 * WallThickenss
            Case Is = 5
                ' Type 5 also moves A1 out by the TBI cover and the full DWI. A zero DWI adds
                ' 0.08·WallThickenss in its place.
                A1 = RADM1 - WallThickenss / 2.0 + TBI + DWI + DWE / 2.0
                If (DWI = 0.0) Then A1 = A1 + 0.08 * WallThickenss
                'is the tolerance adjsustment added when there is no external liner? - its already there, below!
                If (DWE = 0.0) Then A1 = A1 + 0.04 * WallThickenss
                B1 = RADM1 + WallThickenss / 2.0 - TBEO - DWE / 2.0
                If (DWE = 0.0) Then B1 = B1 - 0.04 * WallThickenss
            Case Is > 5
                ' Above type 5, B1 is also moved in by TBO and the full DWO, with
                ' 0.08·WallThickenss used when DWO is zero.
                A1 = RADM1 - WallThickenss / 2.0 + TBI + DWI + DWE / 2.0
                If (DWI = 0.0) Then A1 = A1 + 0.08 * WallThickenss
                'is the tolerance adjsustment added when there is no external liner? - its already there, below
                If (DWE = 0.0) Then A1 = A1 + 0.04 * WallThickenss
                B1 = RADM1 + WallThickenss / 2.0 - TBO - DWO - DWE / 2.0
                If (DWO = 0.0) Then B1 = B1 - 0.08 * WallThickenss
                If (DWE = 0.0) Then B1 = B1 - 0.04 * WallThickenss
        End Select

        For i = 1 To 37
            ' Using the example axes 29.25 and 30.75, A(i)=0 gives 29.25 and an offset of
            ' 29.25−30+2=1.25, while A(i)=π/2 gives an offset of 2.75. When A1 equals B1, every
            ' station gets the same offset.
            DELOI = Math.Sqrt((A1 * Math.Cos(A(i))) ^ 2 + (B1 * Math.Sin(A(i))) ^ 2)
            DELO(i) = DELOI - RADM1 + WallThickenss / 2.0
            ' ANG is ELROT converted to degrees and divided by 5. It does not depend on i, so
            ' every pass of this loop gives the same ANG and JDELO.
            ANG = (ELROT) * 180.0 / (Math.PI * 5.0)
            ' Int takes the whole part toward minus infinity, so JDELO is the whole-station shift
            ' and ANG - JDELO lies between 0 and 1. Example: ELROT = 0.1745 rad gives ANG just
            ' under 2.0, a shift of 1 station plus a fraction near 1.
            JDELO = Int(ANG)
        Next i

        ' Each result is DELO(k)+(DELO(k±1)−DELO(k))·(ANG−JDELO). Example: fraction 0.4,
        ' DELO(k)=1.0 and DELO(k+1)=1.5 give 1.2. For stations up to 19 a non-negative DMMAT reads
        ' toward higher indices; beyond 19 the sign test is reversed.
        For i = 1 To 37
            If (i <= 19) Then
                If (DMMAT(i) >= 0.0) Then
                    DELO1(i) = (DELO(i + JDELO + 1) - DELO(i + JDELO)) * (ANG - JDELO) + DELO(i + JDELO)
                Else
                    DELO1(i) = (DELO(i - JDELO - 1) - DELO(i - JDELO)) * (ANG - JDELO) + DELO(i - JDELO)
                End If
            Else
                If (DMMAT(i) < 0.0) Then
                    DELO1(i) = (DELO(i + JDELO + 1) - DELO(i + JDELO)) * (ANG - JDELO) + DELO(i + JDELO)
                Else
                    DELO1(i) = (DELO(i - JDELO - 1) - DELO(i - JDELO)) * (ANG - JDELO) + DELO(i - JDELO)
                End If
            End If
        Next i
        ' Results wait in DELO1 until every station is done, because each interpolation reads
        ' unshifted DELO neighbours. Writing into DELO during the loop would mix shifted and
        ' unshifted values.
        For i = 1 To 37
            DELO(i) = DELO1(i)
        Next i
    End Sub

    ''' <summary>
    ''' For each station, face 1 uses DDIN and face 2 uses DDOUT. The area starts from the flexure
    ''' formula and is raised to the minimum. It is replaced by 1E26 when it reaches the upper
    ''' limit, replaced by the crack-control area when that is larger, and on the inside face raised
    ''' to AsReq near the ends. TOKEN records which step set the final area.
    ''' </summary>
    Sub MATDES()
        Dim AREQ(2) As Double, ASMIN(2) As Double
        Dim DTXT(37) As String
        Dim MODE(6) As String, TOKEN(2) As String
        Dim BRANCH As Double, J As Integer, K As Short, JR As Integer, PHIBR As Integer
        Dim C3 As Double, MMT As Double, MMS As Double, MRS As Double
        Dim MRT As Double, MT As Double, PT As Double, MS As Double, PS As Double
        Dim VAL2 As Double, VAL3 As Double, VAL4 As Double, VAL5 As Double
        Dim TS As Double, LAMDA As Double, NF As Double, CRACK1 As Double, CRACK2 As Double, ASMXFAC As Double
        Dim INL As Double, S As Double
        Dim ST As Double

        ' Only stations 1, 18, 19 and 37 get names. Every label is padded to 8 characters to keep
        ' the printed columns aligned.
        DTXT(1) = "INVERT".PadRight(8)
        For K = 2 To 19
            DTXT(K) = "".PadRight(8)
        Next K
        DTXT(18) = "SPRING".PadRight(8)
        DTXT(19) = "LINE".PadRight(8)
        For K = 20 To 36
            DTXT(K) = "".PadRight(8)
        Next K
        DTXT(37) = "CROWN".PadRight(8)

        For K = 1 To 6
            ' MODE(1) through MODE(5) become TOKEN values below, in the order flexure, minimum,
            ' compression, shear and crack.
            MODE(K) = GetToken("FLEXURE ,MINIMUM ,COMPRESS,SHEAR   , CRACK   ,TENSION ", K, ",").ToString.PadRight(8)
        Next K

        ' Example: CompStrength=5 gives 0.80. A value of 4 or less is held at 0.85, and 8 or more
        ' is held at 0.65.
        B1 = 0.85 - 0.05 * (CompStrength - 4.0) : 'concrete compressive stress factor(conc. eq. stress / fc); Equation 8-2
        If B1 > 0.85 Then B1 = 0.85 : 'from LRFD p. 5-10, under paragraph titled 'value of B1'
        If B1 < 0.65 Then B1 = 0.65

        ' The formulas below use these thousand-fold values, for example Q=10.2·FCPPSI and the
        ' FYPSI divisors.
        FCPPSI = CompStrength * 1000.0#
        FYPSI = Fy * 1000.0#

        For J = 1 To 37
            ' PHI holds A in degrees. It is printed in the table and sets the arc distance in the
            ' end check.
            PHI(J) = (A(J)) * 180.0 / Math.PI
        Next J

        ' SPMN enters the minimum-area formulas squared.
        SPMN = (RADM1 + U) * 2.0#

        If (Module8.IP = 1) Then
            PrintLine(III, TAB(30), "MINIMUM REQUIRED REINFORCING")
            PrintLine(III, TAB(32), "AROUND PIPE CIRCUMFERENCE")
            PrintLine(III, TAB(30), RepString(28, "="))
        End If
        If (Module8.IP = 1) Then
            If unit = 1 Then 'US
                PrintLine(III)
                PrintLine(III, Space(6) & " DESIGN " & Space(2) & "REINF." & Space(3) & "INSIDE  " & Space(14) & "REINF." & Space(2) & " OUTSIDE  ")
                PrintLine(III, Space(6) & "LOCATION" & Space(2) & "DPTH   REINF. AREA" & Space(4) & "GOVER." & Space(3) & "DPTH  REINF. AREA" & Space(4) & "GOVER.")
                PrintLine(III, Space(22) & "(IN.SQ./FT.)" & Space(18) & "(IN.SQ./FT.)")
                PrintLine(III, Space(5) & "(DEGREES) (IN.)  FLEX  REQ'D" & Space(4) & " MODE" & Space(5) & "(IN.)  FLEX  REQ'D   MODE")
                PrintLine(III, Space(5) & RepString(71, "-"))
            Else 'metric
                PrintLine(III)
                PrintLine(III, Space(6) & " DESIGN " & Space(2) & "REINF." & Space(3) & "INSIDE  " & Space(14) & "REINF." & Space(2) & " OUTSIDE  ")
                PrintLine(III, Space(6) & "LOCATION" & Space(2) & "DPTH   REINF. AREA" & Space(4) & "GOVER." & Space(3) & "DPTH  REINF. AREA" & Space(4) & "GOVER.")
                PrintLine(III, Space(22) & "  (mm²/m)   " & Space(18) & "  (mm²/m)   ")
                PrintLine(III, Space(5) & "(DEGREES) (mm)   FLEX  REQ'D" & Space(4) & " MODE" & Space(5) & "(mm)   FLEX  REQ'D   MODE")
                PrintLine(III, Space(5) & RepString(71, "-"))
            End If
        End If
        ' Every per-face value is reset so face 2 does not inherit face 1's results. CASMN is 1.0
        ' inside and 0.65 outside, or 0.6 when FFN=1.
        For J = 1 To 37
            For JR = 1 To 2
                AREQ(JR) = 0.0#
                ASMIN(JR) = 0.0#
                BRANCH = 0.0#
                CASMN = 1.0#
                C01 = 0.0#
                FLAY = 0.0#
                ' D is scaled by StrengthFactor_Flexure here and divided back before the crack
                ' check.
                D = (DDIN(J)) * StrengthFactor_Flexure
                If (JR <> 1) Then
                    CASMN = 0.65
                    If (FFN = 1.0#) Then CASMN = 0.6
                    D = (DDOUT(J)) * StrengthFactor_Flexure
                End If
                ' The signed DMMAT is used only for the face test below, so the moment terms work
                ' with magnitudes.
                MMT = Math.Abs(DMMAT(J))
                MRT = DPMAT(J)
                MMS = Math.Abs(DMMTS(J))
                MRS = DPMTS(J)
                MT = MMT * 1000.0#
                PT = MRT * 1000.0#
                MS = MMS * 1000.0#
                PS = MRS * 1000.0#
                Q = 10.2 * FCPPSI
                ' BRANCH becomes 1 when the moment sign loads the other face: a negative DMMAT for
                ' the inside face, a positive one for the outside. Flexure, the upper-limit check
                ' and the crack check are then skipped, so AREQ stays 0 and the minimum applies.
                If (DMMAT(J) < 0.0# And JR = 1) = True Then PHIBR = 1 Else PHIBR = 0
                If (PHIBR = 1) Then BRANCH = 1.0#
                If (DMMAT(J) > 0.0# And JR = 2) = True Then PHIBR = 1 Else PHIBR = 0
                If (PHIBR = 1) Then BRANCH = 1.0#
                If (BRANCH <> 1.0#) Then
                    ' A negative radicand means no real root. Control jumps to 333, which sets the
                    ' area to 1E26 with the COMPRESS token.
                    If (Q * (Q * D * D - PT * (2.0 * D - WallThickenss) - 2.0 * MT) < 0.0#) Then GoTo 333
                    ' This is the smaller root of the quadratic. Example: FCPPSI=5000 gives
                    ' Q=51000; with D=4, PT=0, MT=100000 and FYPSI=65000, the radicand is
                    ' 51000·616000, its root is about 177246, and AREQ is (204000−177246)/65000 ≈
                    ' 0.412.
                    AREQ(JR) = (Q * D - PT - Math.Sqrt(Q * (Q * D * D - PT * (2 * D - WallThickenss) - 2 * MT))) / FYPSI : 'Equation 8-143; ' in^2
                    ASMIN(JR) = AREQ(JR)
                    If (AREQ(JR) <= 0.0#) Then ASMIN(JR) = 0.0#
                    TOKEN(JR) = MODE(1)
                End If
                ' The flexure area stands only if it beats both the minimum formula and 0.07.
                ' Example: SPMN=64 and CASMN=1 give 4096/65000≈0.063, which the 0.07 floor then
                ' replaces.
                If (AREQ(JR) > ((CASMN * ((SPMN) ^ 2)) / 65000.0#) And AREQ(JR) > 0.07) = True Then PHIBR = 1 Else PHIBR = 0
                If (PHIBR = 0) Then
                    AREQ(JR) = (CASMN * ((SPMN) ^ 2)) / 65000.0# : 'Equation 8-181; ' in^2 ' spacing in inches
                    If (FFN = 1.0#) Then AREQ(JR) = (CASMN * ((SPMN) ^ 2)) / FYPSI : 'Equation 8-180; ' in^2 'spacing in ft. not inches
                    If (AREQ(JR) < 0.07) Then AREQ(JR) = 0.07
                    TOKEN(JR) = MODE(2)
                End If
                If (BRANCH <> 1.0#) Then
                    ' An area below ASMXFAC goes on to the crack check. Otherwise control falls
                    ' into 333 and the area is set to 1E26.
                    ASMXFAC = 660000.0# * B1 * FCPPSI * D / (FYPSI * (87000.0# + FYPSI)) - 0.75 * PT / FYPSI 'Equation 8-172b
                    If (AREQ(JR) < ASMXFAC) Then GoTo 1234
333:                AREQ(JR) = 1.0E+26
                    TOKEN(JR) = MODE(3)
                    GoTo 567
1234:
                    CRACK1 = 0.0#
                    CRACK2 = 0.0#
                    SIM = WIREI
                    CIM = TBI
                    If (JR = 2) Then CIM = (TBO)
                    If (JR = 2) Then SIM = (WIREO)
                    ' A negative ReinfType raises an error. A value of 2 jumps to the double-layer
                    ' setup and 3 to the column setup. Any other value, including 1, uses the
                    ' single-layer setup below.
                    ITMP = Int(ReinfType)
                    Select Case ITMP
                        Case Is < 0
                            Error(5)
                        Case 1
                        Case 2 : GoTo 2001
                        Case 3 : GoTo 2002
                    End Select
                    'single layer
                    C3 = 1.0#
                    ' B2 is a cube root. Example: CIM=1, SIM=2, NumLayers=1 gives
                    ' (0.5·1·2)^(1/3)=1.
                    B2 = ((0.5 * (CIM ^ 2) * SIM / NumLayers) ^ (1.0# / 3.0#))
                    If (FFN = 1.0#) Then B2 = ((0.5 * CIM * SIM / NumLayers) ^ (1.0# / 3.0#))
                    GoTo 2000
2001:               'double layer
                    C3 = 1.5
                    B2 = ((0.5 * (CIM ^ 2) * SIM / NumLayers) ^ (1.0# / 3.0#))
                    If (FFN = 1.0#) Then B2 = ((0.5 * CIM * SIM / NumLayers) ^ (1.0# / 3.0#))
                    FLAY = ((CIM ^ 2) * SIM / NumLayers)
                    If (FFN = 1.0#) Then FLAY = (CIM * SIM / NumLayers)
                    GoTo 2000
2002:               'column
                    C3 = 1.9
                    B2 = ((0.5 * (CIM ^ 2) * SIM / NumLayers) ^ (1.0# / 3.0#))
                    If (FFN = 1.0#) Then B2 = ((0.5 * CIM * SIM / NumLayers) ^ (1.0# / 3.0#))
2000:               'AFTER SETTING PARAMETERS BASED
                    'ON LAYERS, PERFORM CRACK CALS
                    VAL2 = MS
                    VAL5 = PS
                    D = D / StrengthFactor_Flexure
                    ' If TS/D is below 1.15 and thrust is non-negative, the whole crack check is
                    ' skipped and the area stays as it is.
                    TS = VAL2 / VAL5 + D - WallThickenss / 2.0#
                    If (TS / D < 1.15 And VAL5 >= 0.0#) = True Then PHIBR = 1 Else PHIBR = 0
                    If (PHIBR = 0) Then
                        ' Example: TS/D=2 gives 0.94, which is capped at 0.9, so
                        ' NF=1/(1−0.9/2)≈1.818.
                        LAMDA = 0.74 + 0.1 * TS / D
                        If (LAMDA > 0.9) Then LAMDA = 0.9
                        NF = 1.0# / (1.0# - LAMDA * D / TS)
                        ' Usually one pass is made. FLAY below 3, which covers single and column
                        ' layouts where FLAY is 0, leaves by jumping to 2003. With FLAY of 3 or
                        ' more, a second pass runs with C3=1.9 and a new B2, and the larger of the
                        ' two results is kept.
                        Do
                            VAL3 = (VAL2 + VAL5 * (D - WallThickenss / 2.0#)) * B2 / _
                            (30000.0# * LAMDA * NF * StrengthFactor_Flexure * D * StrengthFactor_CrackWidth)
                            ' When thrust is zero or negative, this formula replaces the one
                            ' above.
                            If (VAL5 <= 0.0#) Then VAL3 = (1.1 * VAL2 - 0.6 * VAL5 * D) * B2 / _
                            (30000.0# * D * StrengthFactor_Flexure * StrengthFactor_CrackWidth)
                            VAL4 = C3 * B2 * 12.0# * (WallThickenss ^ 2) * Math.Sqrt(FCPPSI) / _
                            (30000.0# * StrengthFactor_CrackWidth * D * StrengthFactor_Flexure)
                            ' CRACK1 is the area crack control needs. The ratio at 2003 swaps it
                            ' in only when it exceeds the current area.
                            CRACK1 = VAL3 - VAL4
                            If (C01 = 1.0#) Then Exit Do
                            If (FLAY >= 3.0#) Then
                                C01 = 1.0#
                                C3 = 1.9
                                B2 = (0.5 * FLAY) ^ (1.0# / 3.0#)
                                CRACK2 = CRACK1
                            Else
                                GoTo 2003
                            End If
                        Loop
                        If (CRACK2 > CRACK1) Then CRACK1 = CRACK2
2003:                   CRACK = CRACK1 / AREQ(JR)
                        If (CRACK > 1.0#) Then
                            AREQ(JR) = CRACK1
                            TOKEN(JR) = MODE(5)
                        End If
                    End If
                End If
566:            If (JR = 2) Then GoTo 567
                ' This step applies only to face 1. S is the arc length φ·INL measured from PHI 0
                ' below 90° and from 180° above it. Example: PHI=30 and INL=70 give
                ' S=π·70/6≈36.65. If S falls short of STEXT, AREQ is raised to the matching AsReq.
                INL = 2.0# * RADIUS1 + WallThickenss
                If (PHI(J) < 90.0#) Then
                    ST = ((2.0#) * PHI(J)) / 360.0#
                    S = ST * Math.PI * INL
                    If (S < STEXT(2)) Then
                        If (AREQ(JR) < AsReq(2)) Then
                            AREQ(JR) = AsReq(2)
                        End If
                        ' The SHEAR token is also set when AREQ already equalled AsReq exactly,
                        ' not only when it was raised.
                        If (AREQ(JR) = AsReq(2)) Then TOKEN(JR) = MODE(4)
                    End If
                Else
                    ST = (180.0# - PHI(J)) / 360.0#
                    S = ST * Math.PI * INL
                    If (S < STEXT(4)) Then
                        If (AREQ(JR) < AsReq(4)) Then
                            AREQ(JR) = AsReq(4)
                        End If
                        If (AREQ(JR) = AsReq(4)) Then TOKEN(JR) = MODE(4)
                    End If
                End If
567:        Next JR
            ' Depths are scaled by conv(unit,2) and areas by conv(unit,21), matching the US or
            ' metric headings printed earlier.
            If (Module8.IP = 1) Then

                Print(III, PadText(DTXT(J), "8", True))
                Print(III, PadText(PHI(J), "F6.2", False) & Space(1))
                Print(III, PadText(DDIN(J) * conv(unit, 2), "F5.2", False) & Space(1))
                Print(III, PadText(ASMIN(1) * conv(unit, 21), "F5.3", False) & Space(1))
                Print(III, PadText(AREQ(1) * conv(unit, 21), "F5.3", False) & Space(5))
                Print(III, PadText(TOKEN(1), "8", True) & Space(1))
                Print(III, PadText(DDOUT(J) * conv(unit, 2), "F5.2", False) & Space(1))
                Print(III, PadText(ASMIN(2) * conv(unit, 21), "F5.3", False) & Space(1))
                Print(III, PadText(AREQ(2) * conv(unit, 21), "F5.3", False) & Space(4))
                PrintLine(III, PadText(TOKEN(2), "8", True))
            End If

        Next J
    End Sub

    ''' <summary>
    ''' Every argument is ByRef, so the caller's i changes when the ILOC=2 path runs. The other
    ''' paths return midpoint values through HJMOM, HJMOMS and HJD.
    ''' </summary>
    Sub MOMENT(ByRef HJSH As Double, ByRef ILOC As Integer, ByRef i As Integer, ByRef ICOMB As Integer, ByRef HJMOM As Double, ByRef HJD As Double, ByRef IType As Integer, ByRef HJSHS As Double, ByRef HJMOMS As Double)
        Dim DISTHF As Double, SHV(73) As Double, MOV(73) As Double, SPROD(72) As Double
        Dim SVSH1, SVSH, VSH1 As Double, TH1, TH As Double
        Dim SH, MMT, MRT, MEV, MODEV, SMMT, DIAH, DX, TOTDIV As Double, IP, JLINC, JR, J1, [STEP], PHIBR As Integer

        Select Case ILOC
            Case Is < 0
                Error(5)
            Case 2
                GoTo 1155
        End Select

        ' ICOMB 2, 3 and 4 jump to their blocks. Any other non-negative value uses combination 1
        ' just below.
        Select Case ICOMB
            Case Is < 0
                Error(5)
            Case 2
                GoTo 1010
            Case 3
                GoTo 1020
            Case 4
                GoTo 1030
        End Select

        MMT = Module8.LoadFactor_DLMV * Module8.LoadModifier_DLMV
        MRT = Module8.LoadFactor_LLMV * Module8.LoadModifier_LLMV
        MEV = Module8.LoadFactor_EVMV
        MODEV = Module8.LoadModifier_EVMV

        IP = 0
        If (Module8.PipeSpec = Module8.Specification.CHBDC) Or (Module8.PipeSpec = Module8.Specification.Standard) Or (Module8.PipeSpec = Module8.Specification.LRFD4thEd) Then IP = 1

        ' The moment at mid-segment allows for a shear that varies linearly over the half length.
        ' Example: ALEN=2, MOCOMB=10, SHV=3, HJSH=5 gives DISTHF=2 and HJMOM=10−3−1=6.
        SHV(i) = (Module8.PVM1(2, 1, i) + Module8.PVM1(2, 2, i)) * MMT
        DISTHF = (HJSH - SHV(i)) / (0.5 * Module8.ALEN(i))
        HJMOM = Module8.MOCOMB(1, i) - SHV(i) * 0.5 * Module8.ALEN(i) - (0.5 * DISTHF * ((0.5 * Module8.ALEN(i)) ^ 2))

        ' This is the same calculation with unfactored PVM1 sums and MSCOMB, giving the service
        ' moment HJMOMS.
        MOV(i) = Module8.PVM1(2, 1, i) + Module8.PVM1(2, 2, i)
        SMMT = (HJSHS - MOV(i)) / (0.5 * Module8.ALEN(i))
        HJMOMS = Module8.MSCOMB(1, i) - MOV(i) * 0.5 * Module8.ALEN(i) - (0.5 * SMMT * ((0.5 * Module8.ALEN(i)) ^ 2))
        GoTo 1040

1010:   'dead + vehicle
        SHV(i) = (Module8.PVM1(2, 1, i) + Module8.PVM1(2, 2, i) + Module8.PVM1(2, 3, i)) * MMT
        DISTHF = (HJSH - SHV(i)) / (0.5 * Module8.ALEN(i))
        HJMOM = Module8.MOCOMB(2, i) - SHV(i) * 0.5 * Module8.ALEN(i) - (0.5 * DISTHF * ((0.5 * Module8.ALEN(i)) ^ 2))

        MOV(i) = Module8.PVM1(2, 1, i) + Module8.PVM1(2, 2, i) + Module8.PVM1(2, 3, i)
        SMMT = (HJSHS - MOV(i)) / (0.5 * Module8.ALEN(i))
        HJMOMS = Module8.MSCOMB(2, i) - MOV(i) * 0.5 * Module8.ALEN(i) - (0.5 * SMMT * ((0.5 * Module8.ALEN(i)) ^ 2))
        GoTo 1040

1020:   'dead + earth / soil
        ' Combination 3 adds PVM1 entry 4 scaled by MRT. Combination 4 below does the same on top
        ' of entry 3.
        SHV(i) = (Module8.PVM1(2, 1, i) + Module8.PVM1(2, 2, i)) * MMT + Module8.PVM1(2, 4, i) * MRT
        DISTHF = (HJSH - SHV(i)) / (0.5 * Module8.ALEN(i))
        HJMOM = Module8.MOCOMB(3, i) - SHV(i) * 0.5 * Module8.ALEN(i) - (0.5 * DISTHF * ((0.5 * Module8.ALEN(i)) ^ 2))

        MOV(i) = Module8.PVM1(2, 1, i) + Module8.PVM1(2, 2, i) + Module8.PVM1(2, 4, i)
        SMMT = (HJSHS - MOV(i)) / (0.5 * Module8.ALEN(i))
        HJMOMS = Module8.MSCOMB(3, i) - MOV(i) * 0.5 * Module8.ALEN(i) - (0.5 * SMMT * ((0.5 * Module8.ALEN(i)) ^ 2))
        GoTo 1040

1030:   'dead + vehicle + earth / soil
        SHV(i) = (Module8.PVM1(2, 1, i) + Module8.PVM1(2, 2, i) + Module8.PVM1(2, 3, i)) * MMT + Module8.PVM1(2, 4, i) * MRT
        DISTHF = (HJSH - SHV(i)) / (0.5 * Module8.ALEN(i))
        HJMOM = Module8.MOCOMB(4, i) - SHV(i) * 0.5 * Module8.ALEN(i) - (0.5 * DISTHF * ((0.5 * Module8.ALEN(i)) ^ 2))

        MOV(i) = Module8.PVM1(2, 1, i) + Module8.PVM1(2, 2, i) + Module8.PVM1(2, 3, i) + Module8.PVM1(2, 4, i)
        SMMT = (HJSHS - MOV(i)) / (0.5 * Module8.ALEN(i))
        HJMOMS = Module8.MSCOMB(4, i) - MOV(i) * 0.5 * Module8.ALEN(i) - (0.5 * SMMT * ((0.5 * Module8.ALEN(i)) ^ 2))

1040:   DIAH = (DDIN(i + 1) - DDIN(i)) / Module8.ALEN(i) : 'TAPER
        ' The depth taper follows the face the moment sign loads: DDOUT for a negative moment.
        If (HJMOM < 0.0#) Then DIAH = (DDOUT(i + 1) - DDOUT(i)) / Module8.ALEN(i)
        HJD = DDIN(i) + DIAH * Module8.ALEN(i) * 0.5

        'CALCULATE DEPTH AT END OF WEDGE!!!!!!!!!
        If (HJMOM >= 0.0#) Then GoTo 1002
        ' For a negative moment HJD is rebuilt from DDOUT. For a non-negative moment the DDIN
        ' value set just above is kept by jumping to the end.
        HJD = DDOUT(i) + DIAH * Module8.ALEN(i) * 0.5
        Exit Sub

        'loading used for INCREMENTAL shear, moment, and thrust values
        'SHEAR CAN BE CALCULATED BY VALUES OF SHEAR OBTAINED BY CONSIDERING
        'VERTICAL LOADING ONLY.  MOMENTS ARE PRODUCED BY EARTH PRESSURE LOADING ONLY

        'INCREMENTAL valueS ARE IN INCREMENTS OF DX FEET, A VALUE FOR SHEAR OR MOMENT
        'IS CALCULATED EVERY DX t0 DX/10 SEE if FNAME TO FNAME/10 AS THE VALUE "SPACE"
        'BECOMES LARGE CALCULATIONS BECOME MORE FREQUENT
1155:
        ' Each of the 72 segments has length π·RADM1/72, split into TOTDIV=10 steps. Example:
        ' RADM1=36 gives about 1.571 per segment and 0.157 per step.
        DX = 2.0
        For i = 1 To 72
            SPROD(i) = (Math.PI * RADM1) / 72.0#
            TOTDIV = 10.0#
        Next i
        'OBTAIN STARTING VALUES F0R SHEAR AND DEFL SLOPE AT INVERT OR SPRING LINE
        If (IVLOCIN = 1) Then
            ' When IVLOCIN is 1 there is no earlier segment, so only 10 steps forward are made
            ' with DX=1. Otherwise 20 steps are made: 10 across segment IVLOCIN−1, then 10 from
            ' IVLOCIN.
            JR = 1
            i = IVLOCIN
            J1 = 10
            DX = 1.0#
        Else
            JR = 1
            J1 = 20
            i = IVLOCIN
        End If
        DIAH = (DE(i + JR) - DE(i)) / DX * SPROD(i)
        ' For IType 1 or 2, DIAH is zeroed so the incremental depth stays at DE(i).
        If (IType = 1 Or IType = 2) = True Then PHIBR = 0 Else PHIBR = 1
        If (PHIBR = 0) Then DIAH = 0.0#
        If (IVLOCIN <> 1) Then SVSH1 = (VPSI(i) - VPSI(i - 1)) / SPROD(i)
        If (IVLOCIN <> 1) Then SVSH = (SVPSI(i) - SVPSI(i - 1)) / SPROD(i)
        VSH1 = (VPSI(i + JR) - VPSI(i)) / SPROD(i)
        If (IVLOCIN <> 1) Then TH1 = (TPSI(i) - TPSI(i - 1)) / SPROD(i)
        TH = (TPSI(i + JR) - TPSI(i)) / SPROD(i)
        ' In the first half, steps use the earlier segment's slopes SVSH1 and TH1. The second half
        ' uses VSH1 and TH, with STEP restarting at 1 from station IVLOCIN.
        For JLINC = 1 To J1
            If (JLINC > 10 Or J1 = 10) = True Then PHIBR = 0 Else PHIBR = 1
            If (PHIBR = 0) Then
                SH = VSH1
                MMT = TH
                [STEP] = JLINC - 10
                If (IVLOCIN = 1) Then [STEP] = JLINC
                i = IVLOCIN
            End If
            If (JLINC <= 10 And J1 = 20) = True Then PHIBR = 0 Else PHIBR = 1
            If (PHIBR = 0) Then
                SH = SVSH1
                MMT = TH1
                [STEP] = JLINC
                i = IVLOCIN - 1
            End If
            ' The moment at distance s=STEP·SPROD/10 past station i is M−V·s−½·SH·s². Example:
            ' STEP=5 and SPROD=1.571 give s≈0.785.
            IINCRMO(JLINC) = MPSI(i) - VPSI(i) * [STEP] * SPROD(i) / TOTDIV - 0.5 * SH * ((SPROD(i) / TOTDIV * [STEP]) ^ 2)
            IINCRSH(JLINC) = VPSI(i) + SH * [STEP] * SPROD(i) / TOTDIV
            IINCRTH(JLINC) = TPSI(i) + MMT * [STEP] * SPROD(i) / TOTDIV
            If (JLINC = 1) Then GoTo 7856
            If (IINCRMO(JLINC - 1) < 0.0#) Then
                If (IINCRMO(JLINC) > 0.0#) Then DE(i) = DE(i + 1)
                DE(i) = DE(i)
            Else
                If (IINCRMO(JLINC) < 0.0#) Then DE(i) = DE(i + 1)
                DE(i) = DE(i)
            End If
7856:       IINCRD(JLINC) = DE(i) + DIAH * JLINC * SPROD(i) / TOTDIV
            ' The last slot is overwritten with the next station's moment, so the increments end
            ' exactly on MPSI.
            If (IVLOCIN = 1) Then IINCRMO(10) = MPSI(IVLOCIN + 1)
            IINCRMO(20) = MPSI(IVLOCIN + 1)
        Next JLINC

        DX = 2.0#
        TOTDIV = 10.0#
        ' At station 73 the last segment is 72, so only 10 steps from station 72 are made.
        If (Module8.IVLOCCR = 73) = True Then PHIBR = 1 Else PHIBR = 0
        If (PHIBR = 1) Then
            i = IVLOCCR - 1
            JR = 1
            J1 = 10
            DX = 1.0#
        Else
            JR = 1
            J1 = 20
            i = IVLOCCR
        End If
        DIAH = (DE(i + JR) - DE(i)) / DX * SPROD(i)
        If (IType = 1 Or IType = 2) = True Then PHIBR = 0 Else PHIBR = 1
        If (PHIBR <> 1) Then DIAH = 0.0#
        SVSH1 = (VPSI(i) - VPSI(i - 1)) / SPROD(i)
        If (IVLOCCR <> 73) Then VSH1 = (VPSI(i + JR) - VPSI(i)) / SPROD(i)
        TH1 = (TPSI(i) - TPSI(i - 1)) / SPROD(i)
        If (IVLOCCR <> 73) Then TH = (TPSI(i + JR) - TPSI(i)) / SPROD(i)
        If (IVLOCCR <> 73) Then SMMT = (STPSI(i + JR) - STPSI(i)) / SPROD(i)
        For JLINC = 1 To J1
            If (JLINC <= 10) = False Then
                SH = VSH1
                MMT = TH
                [STEP] = JLINC - 10
                If (IVLOCCR = 73) Then [STEP] = JLINC
                i = IVLOCCR
            End If
            If (JLINC <= 10) = True Then
                SH = SVSH1
                MMT = TH1
                [STEP] = JLINC
                i = IVLOCCR - 1
            End If
            CINCRMO(JLINC) = MPSI(i) - VPSI(i) * [STEP] * SPROD(i) / TOTDIV - 0.5 * SH * ((SPROD(i) / TOTDIV * [STEP]) ^ 2)
            CINCRSH(JLINC) = VPSI(i) + SH * [STEP] * SPROD(i) / TOTDIV
            CINCRTH(JLINC) = TPSI(i) + MMT * [STEP] * SPROD(i) / TOTDIV
            If (JLINC = 1) Then GoTo 246
            If (CINCRMO(JLINC - 1) < 0.0#) Then
                If (CINCRMO(JLINC) > 0.0#) Then DE(i) = DE(i + 1)
                DE(i) = DE(i)
            Else
                If (CINCRMO(JLINC) < 0.0#) Then DE(i) = DE(i + 1)
                DE(i) = DE(i)
            End If
246:        CINCRD(JLINC) = DE(i) + DIAH * JLINC * SPROD(i) / TOTDIV
            ' As at the invert, the final slot is pinned to a station moment: MPSI(73) at the end
            ' station, otherwise the next station's value.
            If (IVLOCCR = 73) Then CINCRMO(10) = MPSI(IVLOCCR)
            If (IVLOCCR < 73) Then CINCRMO(20) = MPSI(IVLOCCR + 1)
        Next JLINC

        'C3 ANGULAR INCREMENT FOR SPRING LINE OR CROWN IF LOADED
        JR = 1
        J1 = 20
        ' The IVLOCNM location always uses 20 steps. DX is not reset here, so it keeps the 1 or 2
        ' left by the crown block.
        i = IVLOCNM
        DIAH = (DE(i + JR) - DE(i)) / DX * SPROD(i)
        'C3 ONLY IF THRUST CONSTANT
        If (IType = 1 Or IType = 2) = True Then PHIBR = 0 Else PHIBR = 1
        If (PHIBR <> 1) Then DIAH = 0.0#
        SVSH1 = (VPSI(i) - VPSI(i - 1)) / SPROD(i)
        VSH1 = (VPSI(i + JR) - VPSI(i)) / SPROD(i)
        TH1 = (TPSI(i) - TPSI(i - 1)) / SPROD(i)
        TH = (TPSI(i + JR) - TPSI(i)) / SPROD(i)
        For JLINC = 1 To J1
            If (JLINC <= 10) = False Then
                SH = VSH1
                MMT = TH
                [STEP] = JLINC - 10
                i = IVLOCNM
            End If
            If (JLINC <= 10) = True Then
                SH = SVSH1
                MMT = TH1
                [STEP] = JLINC
                i = IVLOCNM - 1
            End If
            SINCRMO(JLINC) = MPSI(i) - VPSI(i) * [STEP] * SPROD(i) / TOTDIV - 0.5 * SH * ((SPROD(i) / TOTDIV * [STEP]) ^ 2)
            SINCRSH(JLINC) = VPSI(i) + SH * [STEP] * SPROD(i) / TOTDIV
            SINCRTH(JLINC) = TPSI(i) + MMT * [STEP] * SPROD(i) / TOTDIV
            If (JLINC = 1) Then GoTo 888
            If (SINCRMO(JLINC - 1) < 0.0#) Then
                If (SINCRMO(JLINC) > 0.0#) Then DE(i) = DE(i + 1)
                DE(i) = DE(i)
            Else
                If (SINCRMO(JLINC) < 0.0#) Then DE(i) = DE(i + 1)
                DE(i) = DE(i)
            End If
888:        SINCRD(JLINC) = DE(i) + DIAH * JLINC * SPROD(i) / TOTDIV
            ' Slot 20 is pinned to the next station's moment on every pass, so its final value is
            ' MPSI(IVLOCNM+1).
            SINCRMO(20) = MPSI(IVLOCNM + 1)
        Next JLINC
1002:
    End Sub

End Module
