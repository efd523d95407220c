' Sizes the steel reinforcing for a curved concrete wall section and, when enabled, prints the
' design report. EQUAL first unpacks the BDATA array into named module-level values such as radii,
' wall thickness, strengths and factors. DESGN reads those values together with precomputed force
' arrays (DMU, DPU, DVU, DMS, DPS, PVM1, PVM2). It then checks flexure, minimum steel, concrete
' compression, radial tension and crack width at locations 1, 3 and 5, adds any pressure-head
' demand, and checks diagonal tension at locations 2, 4 and 6. Results go into the shared arrays
' AsReq, SRATIO, SGOV, RATIOI, AREADT, STEXT and STSPA, which the report tables then print.
Imports System.Math

Module Module4

    ''' <summary>
    ''' Runs the whole design. The flexural loop can run twice, then the pressure-head adjustment
    ''' and the diagonal-tension loop run once. Each location records a governing code in SGOV, and
    ''' that code picks a BAT label in the final table. A required area of 1.0E+26 marks a location
    ''' where no design was found. Report output goes to file III only when IP = 1. The tables
    ''' themselves are printed only when IDBUG &gt;= 1.
    ''' </summary>
    Sub DESGN()
        Dim LV As Integer
        Dim JD As Integer
        Dim ANG, DVLIN, DI2, DVL, SPAIN, RIND, VSTRIN, VSTARI, C11, VDI2, RCIR, BIR, FIR, DVIN, RATIOD, DVN1 As Double
        Dim IL As Integer
        Dim EASI(6) As Double
        Dim DPMNIN, DPRT, DPIN, DPN1, V1, AK, V9, DMN1, DMIN, DMRT, DMMNIN, CMPIN As Double
        Dim J, K As Short
        Dim ASF(6), CRKOI(6), RATIOI(6), CRKI(6) As Double
        Dim LB(9) As String, JLB(2) As String, DLB(2) As String
        Dim BAR As String, BAR2 As String
        Dim BAT(10) As String, [TYPE] As String
        Dim NSASI As Integer, NSASO As Integer, II As Integer, N As Integer
        Dim CRKU1 As Double, AECC As Double, AREAF As Double, ARADIT As Double
        Dim S0 As String
        Dim CMPN1 As Double
        Dim FIIR, AL1, AL2, AL4, AL5 As Double
        Dim FCRT, BL1, BL2, BL3, BL4, BL5 As Double

        ' Builds the short label pieces by splitting comma-separated text with GetToken and
        ' padding each piece to a fixed width, so that the pieces line up when printed side by
        ' side.
        For I As Short = 1 To 2
            JLB(I) = GetToken("RADI,AL  ", I, ",").ToString.PadRight(2)
            DLB(I) = GetToken("DIAG,ONAL", I, ",").ToString.PadRight(4)
        Next I
        ' The nine LB pieces are used in triplets: LB(1..3), LB(4..6) and LB(7..9) are each
        ' printed together to name one location. The warnings choose a triplet through LL (1, 4 or
        ' 7) or through 3*K-2.
        For I As Short = 1 To 9
            LB(I) = GetToken("INVE,RT  ,  ,SPRI,NGLI,NE,CROW,N   ,  ", I, ",").ToString.PadRight(4)
        Next I
        If unit = 1 Then
            ' BAT is indexed by the SGOV code 1–10, so the position of each label defines what that
            ' SGOV value prints as.
            For I As Short = 1 To 10
                BAT(I) = GetToken("         FLEXURE        ,   MINIMUM REINFORCING   ,     0.01 INCH CRACK    ,   RAD. TEN. + FLEXURE   " & _
                         ",RAD. TEN. + 0.01 IN. CR.,DIAG. TEN. - NO STIRRUPS ,DIAG. TEN. WITH STIRRUPS,MAX CONCRETE COMPRESSION ,      PRESSURE HEAD      ,RAD. TEN. + PRESSURE HEAD", I, ",").ToString.PadRight(25)
            Next
        Else
            ' Matches the unit = 1 table except for the third label. The order must stay the same
            ' because SGOV values index into BAT directly.
            For I As Short = 1 To 10
                BAT(I) = GetToken("         FLEXURE        ,   MINIMUM REINFORCING   ,      0.254 mm CRACK    ,   RAD. TEN. + FLEXURE   " & _
                         ",RAD. TEN. + 0.01 IN. CR.,DIAG. TEN. - NO STIRRUPS ,DIAG. TEN. WITH STIRRUPS,MAX CONCRETE COMPRESSION ,      PRESSURE HEAD      ,RAD. TEN. + PRESSURE HEAD", I, ",").ToString.PadRight(25)
            Next
        End If
        ' The stirrup-warning flags NSASI and NSASO are cleared here, before label 2, so a value
        ' set on the first pass carries into the second pass.
        NSASI = 0 : NSASO = 0 : II = 0

2:
        ' II counts passes over the flexural loop. After the loop, II > 1 jumps to label 20, so
        ' label 2 is entered at most twice.
        II = II + 1
        ' Clears the per-location results before each pass. Only indices 1 to 5 are cleared here.
        For N = 1 To 5
            AsReq(N) = 0
            ASF(N) = 0
            CRKOI(N) = 0
            RATIOI(N) = 0
            SRATIO(N) = 0
            AREADT(N) = 0
            STEXT(N) = 0
            SGOV(N) = 0
        Next N
        ' The angle w is compared later against station angles (A, VLOC) to choose between RADM1
        ' and RADM2, and between Radius1 and Radius2.
        w = Atan(U / V)

        '   STRESS BLOCK FACTOR B1
        B1 = 0.85 - 0.05 * (CompStrength - 4)
        ' The clamp keeps B1 within 0.65 to 0.85. For example, CompStrength 5 gives 0.80,
        ' CompStrength 3 gives 0.90 and is cut to 0.85, and CompStrength 9 gives 0.60 and is
        ' raised to 0.65.
        If B1 > 0.85 Then B1 = 0.85
        If B1 < 0.65 Then B1 = 0.65
        ' FCPPSI and FYPSI are CompStrength and Fy multiplied by 1000. The diagonal-tension loop
        ' later caps FCPPSI at 7000, and this line resets it whenever a new pass starts.
        FCPPSI = CompStrength * 1000.0
        FYPSI = Fy * 1000.0
        ' SPMN drives the minimum-steel rule and SPAN drives the FIIR factor. Both are twice the
        ' sum of a radius and U.
        SPMN = (RADM1 + U) * 2
        SPAN = (Radius1 + U) * 2
        ' Zero bar diameters are replaced by 0.08 times the wall thickness. The new value is
        ' written back into the shared globals, so the stirrup station search sees it as well.
        If DiamIn = 0 Then DiamIn = 0.08 * WallThickenss
        If DiamOut = 0 Then DiamOut = 0.08 * WallThickenss

        '   LOOP ON EACH FLEXURAL LOCATION
        For J = 1 To 5 Step 2
            ' One iteration per flexural location J = 1, 3, 5. CASMN, the extra-layer switch C01
            ' and FLAY are reset each time, because earlier locations may have changed them.
            CASMN = 1.0
            C01 = 0.0
            FLAY = 0.0
            EASI(J) = 0.0
            DMN1 = Abs(DMU(J))
            DPN1 = DPU(J)
            ' CMPN1 is the ultimate thrust less FP times LoadFactor_IPT. After scaling to CMPIN it
            ' reduces the moment term in the radial-tension index.
            CMPN1 = DPU(J) - FP * LoadFactor_IPT
            CMPNU = COMPNU(J)
            DMIN = DMN1 * 1000.0
            DPIN = DPN1 * 1000.0
            CMPIN = CMPN1 * 1000.0
            DMMNIN = 1000.0 * Abs(DMS(J))
            ' The service thrust includes FP at locations 1 and 5. Location 3 overrides this on
            ' the next line and leaves FP out.
            DPMNIN = 1000.0 * DPS(J) + FP * 1000
            If J = 3 Then DPMNIN = 1000.0 * DPS(J)
            Q = 10.2 * FCPPSI
            D = DDES(J)
            ' This is the discriminant of the quadratic for the flexural steel area. A negative
            ' value means there is no real solution, so EASI(J) is set and control jumps straight
            ' to the compression-failure warning at 37.
            If Q * (Q * D * D - DPIN * (2.0 * D - WallThickenss) - 2.0 * DMIN) < 0.0 Then EASI(J) = 1
            If EASI(J) = 1 Then GoTo 37
            ' Takes the smaller root of the quadratic, giving the required area per unit width.
            ' FYPSI converts the force into an area.
            AsReq(J) = (Q * D - DPIN - Sqrt(Q * (Q * D * D - DPIN * (2.0 * D - WallThickenss) - 2.0 * DMIN))) / FYPSI
            ASF(J) = AsReq(J)
            ' The steel ratio divides the area by 12 times the depth D, then multiplies by
            ' StrengthFactor_Flexure. SGOV = 1 records flexure as governing so far.
            SRATIO(J) = AsReq(J) / (12 * D) * StrengthFactor_Flexure
            SGOV(J) = 1
            ' CASMN defaults to 1.0 and is 0.65 at location 3, or 0.6 there when FFN = 1. IType 2,
            ' 3 or 5 then force it to 2.0, because those assignments come last.
            If J = 3 Then CASMN = 0.65
            If J = 3 And FFN = 1 Then CASMN = 0.6
            If IType = 2 Or IType = 3 Then CASMN = 2.0
            If IType = 5 Then CASMN = 2.0
            '   MINIMUM REINFORCING
            If FFN = 1 Then
                ' The minimum area is CASMN*SPMN^2 divided by FYPSI, or by 65000 when FFN is not
                ' 1. For example, CASMN 1, SPMN 36 and divisor 65000 give 1296/65000, about 0.020.
                ' The 0.07 floor below then raises that to 0.07.
                If AsReq(J) > CASMN * SPMN ^ 2 / FYPSI And AsReq(J) > 0.07 Then GoTo 35
                AsReq(J) = CASMN * SPMN ^ 2 / FYPSI
            Else
                If AsReq(J) > CASMN * SPMN ^ 2 / 65000 And AsReq(J) > 0.07 Then GoTo 35
                AsReq(J) = CASMN * SPMN ^ 2 / 65000
            End If
            ' This point is reached only when flexure did not exceed both limits. The area is
            ' raised to the minimum and never left below 0.07, and SGOV = 2 marks minimum
            ' reinforcing as governing.
            If AsReq(J) < 0.07 Then AsReq(J) = 0.07
            ASF(J) = AsReq(J)
            SRATIO(J) = AsReq(J) / (12 * D) * StrengthFactor_Flexure
            SGOV(J) = 2
35:
            ' AsMax is the upper limit set by concrete compression, reduced by the ultimate thrust
            ' CMPNU. An area below it continues to the radial-tension check at 40. Otherwise
            ' control falls into the warning at 37.
            AsMax = 660000 * B1 * FCPPSI * D / (FYPSI * (87000 + FYPSI)) - 0.75 * (CMPNU * 1000) / FYPSI
            If AsReq(J) < AsMax Then GoTo 40
37:
            ' LL selects which LB triplet names the location in the warning: 1 for J = 1, 4 for J
            ' = 3 and 7 for J = 5.
            LL = 1
            If J = 3 Then LL = 4
            If J = 5 Then LL = 7
            AsMax = 660000 * B1 * FCPPSI * D / (FYPSI * (87000 + FYPSI)) - 0.75 * (CMPNU * 1000) / FYPSI
            ' When EASI flags no real solution, the warning prints asterisks for the required
            ' area, since none was computed. Otherwise it prints the area that exceeded AsMax.
            If EASI(J) = 1 Then
                If IP = 1 Then
                    If unit = 1 Then
                        Print(III, RepString(2, vbNewLine))
                        PrintLine(III, Space(14) & RepString(50, "*"))
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                        Print(III, Space(14) & "*" & Space(5) & "DESIGN NOT POSSIBLE AT ")
                        For IL = LL To LL + 2
                            Print(III, PadText(LB(IL), "4", False))
                        Next
                        PrintLine(III, Space(8) & "*")
                        PrintLine(III, Space(14) & "*" & Space(5) & "DUE TO EXCESSIVE CONCRETE COMPRESSION " & Space(5) & "*")
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        Print(III, Space(14) & "*" & Space(2) & "Mu=" & PadText(DMU(J), "F8.2", False) & " IN.KIPS/FT")
                        PrintLine(III, Space(5) & "Nu=" & PadText(CMPNU, "F6.2", False) & " KIPS/FT" & Space(2) & "*")
                        PrintLine(III, Space(14) & "*" & Space(7) & "REQUIRED STEEL AREA= ***** SQ.IN/FT" & Space(6) & "*")
                        PrintLine(III, Space(14) & "*" & Space(7) & " MAXIMUM STEEL AREA=" & PadText(AsMax, "F6.3", False) & " SQ.IN/FT" & Space(6) & "*")
                        PrintLine(III, Space(14) & RepString(50, "*"))
                    Else
                        Print(III, RepString(2, vbNewLine))
                        PrintLine(III, Space(14) & RepString(50, "*"))
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                        Print(III, Space(14) & "*" & Space(5) & "DESIGN NOT POSSIBLE AT ")
                        For IL = LL To LL + 2
                            Print(III, PadText(LB(IL), "4", False))
                        Next
                        PrintLine(III, Space(8) & "*")
                        PrintLine(III, Space(14) & "*" & Space(5) & "DUE TO EXCESSIVE CONCRETE COMPRESSION " & Space(5) & "*")
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        Print(III, Space(14) & "*" & Space(2) & "Mu=" & PadText(DMU(J) * conv(unit, 19), "F8.2", False) & " kN-m/m    ")
                        PrintLine(III, Space(5) & "Nu=" & PadText(CMPNU * conv(unit, 20), "F6.2", False) & " kN/m    " & Space(2) & "*")
                        PrintLine(III, Space(14) & "*" & Space(7) & "REQUIRED STEEL AREA= ***** mm²/m   " & Space(6) & "*")
                        PrintLine(III, Space(14) & "*" & Space(7) & " MAXIMUM STEEL AREA=" & PadText(AsMax * conv(unit, 21), "F6.3", False) & " mm²/m   " & Space(6) & "*")
                        PrintLine(III, Space(14) & RepString(50, "*"))
                    End If
                End If
            Else
                If IP = 1 Then
                    If unit = 1 Then
                        Print(III, RepString(2, vbNewLine))
                        PrintLine(III, Space(14) & RepString(50, "*"))
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                        Print(III, Space(14) & "*" & Space(5) & "DESIGN NOT POSSIBLE AT ")
                        For IL = LL To LL + 2
                            Print(III, PadText(LB(IL), "4", False))
                        Next
                        PrintLine(III, Space(8) & "*")
                        PrintLine(III, Space(14) & "*" & Space(5) & "DUE TO EXCESSIVE CONCRETE COMPRESSION " & Space(5) & "*")
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        Print(III, Space(14) & "*" & Space(2) & "Mu=" & PadText(DMU(J), "F8.2", False) & " IN.KIPS/FT")
                        PrintLine(III, Space(5) & "Nu=" & PadText(CMPNU, "F6.2", False) & " KIPS/FT" & Space(2) & "*")
                        PrintLine(III, Space(14) & "*" & Space(7) & "REQUIRED STEEL AREA=" & PadText(AsReq(J), "F6.3", False) & " SQ.IN/FT" & Space(6) & "*")
                        PrintLine(III, Space(14) & "*" & Space(7) & " MAXIMUM STEEL AREA=" & PadText(AsMax, "F6.3", False) & " SQ.IN/FT" & Space(6) & "*")
                        PrintLine(III, Space(14) & RepString(50, "*"))
                    Else
                        Print(III, RepString(2, vbNewLine))
                        PrintLine(III, Space(14) & RepString(50, "*"))
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                        Print(III, Space(14) & "*" & Space(5) & "DESIGN NOT POSSIBLE AT ")
                        For IL = LL To LL + 2
                            Print(III, PadText(LB(IL), "4", False))
                        Next
                        PrintLine(III, Space(8) & "*")
                        PrintLine(III, Space(14) & "*" & Space(5) & "DUE TO EXCESSIVE CONCRETE COMPRESSION " & Space(5) & "*")
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        Print(III, Space(14) & "*" & Space(2) & "Mu=" & PadText(DMU(J) * conv(unit, 19), "F8.2", False) & " kN-m/m    ")
                        PrintLine(III, Space(5) & "Nu=" & PadText(CMPNU * conv(unit, 20), "F6.2", False) & " kN/m " & Space(2) & "*")
                        PrintLine(III, Space(14) & "*" & Space(7) & "REQUIRED STEEL AREA=" & PadText(AsReq(J) * conv(unit, 21), "F6.3", False) & " mm²/m  " & Space(6) & " * ")
                        PrintLine(III, Space(14) & "*" & Space(7) & " MAXIMUM STEEL AREA=" & PadText(AsMax * conv(unit, 21), "F6.3", False) & " mm²/m  " & Space(6) & " * ")
                        PrintLine(III, Space(14) & RepString(50, "*"))
                    End If
                End If
            End If
            ' Marks the location as failed. The 1.0E+26 sentinel is what the ASI/ASO > 100000 test
            ' after the loop detects. GoTo 12 skips the radial-tension and crack checks for this
            ' location.
            AsReq(J) = 1.0E+26
            ASF(J) = AsReq(J)
            RATIOI(J) = 1.0E+26
            SRATIO(J) = 1.0E+26
            SGOV(J) = 8
            GoTo 12
40:
            If J <> 3 Then
                CIM = TBI
                If IType = 3 Then CIM = TBEI
                D = DDES(J) * StrengthFactor_RadTension / StrengthFactor_Flexure
                FIIR = 0.8
                ' FIIR is 0.8 for SPAN of 144 or more and rises as SPAN shrinks. SPAN 96 gives
                ' 48^2/26000 + 0.8, about 0.889. SPAN 60 gives 1 + 0.00833*12, about 1.10. SPAN 12
                ' or less gives 1.5.
                If SPAN < 144 Then FIIR = (144 - SPAN) ^ 2 / 26000.0 + 0.8
                If SPAN <= 72 Then FIIR = 1.0 + 0.00833 * (72 - SPAN)
                If SPAN <= 12 Then FIIR = 1.5
                '   COMPUTE THE RADIAL TENSION INDEX
                RADTEN = (DMIN - 0.45 * CMPIN * DDES(J) / StrengthFactor_Flexure) / 12.0 / D / (Radius2 + CIM) / 1.2 / Sqrt(FCPPSI) / ProcessFactor_RadialTension / FIIR
                ' RATIOI keeps the radial-tension index for the report. An index of 1.0 or below
                ' skips the stirrup work, and otherwise SGOV = 4 marks radial tension as
                ' governing.
                RATIOI(J) = RADTEN
                If RADTEN <= 1.0 Then GoTo 6
                SGOV(J) = 4
                ' K maps the location to an LB triplet. J = 1 gives CShort(1.25) = 1, which uses
                ' LB(1..3). J = 5 gives CShort(3.25) = 3, which uses LB(7..9).
                K = CShort(J / 2 + 0.75)
                ' NSASI is set at J = 1 and NSASO at J = 5. The banner is suppressed only after
                ' both have been set, possibly on an earlier pass.
                If Not (NSASI = 1 And NSASO = 1) Then
                    If J = 1 Then
                        NSASI = 1
                        If IP = 1 Then
                            PrintLine(III, RepString(2, vbNewLine) & Space(14) & RepString(50, "*"))
                            PrintLine(III, Space(14) & "*" & Space(48) & "*")
                            PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                            Print(III, Space(14) & "*" & Space(9) & "STIRRUPS REQUIRED AT ")
                            Print(III, PadText(LB(3 * K - 2), "4", False) & PadText(LB(3 * K - 1), "4", False))
                            PrintLine(III, PadText(LB(3 * K), "2", False) & Space(8) & "*")
                            Print(III, Space(14) & "*" & Space(9) & "TO RESIST ")
                            Print(III, PadText(JLB(1), "4", False) & PadText(JLB(2), "4", False))
                            PrintLine(III, " TENSION" & Space(13) & "*")
                            PrintLine(III, Space(14) & RepString(50, "*"))
                        End If
                    Else
                        NSASO = 1
                        If IP = 1 Then
                            PrintLine(III, RepString(2, vbNewLine) & Space(14) & RepString(50, "*"))
                            PrintLine(III, Space(14) & "*" & Space(48) & "*")
                            PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                            Print(III, Space(14) & "*" & Space(9) & "STIRRUPS REQUIRED AT ")
                            Print(III, PadText(LB(3 * K - 2), "4", False) & PadText(LB(3 * K - 1), "4", False))
                            PrintLine(III, PadText(LB(3 * K), "2", False) & Space(8) & "*")
                            Print(III, Space(14) & "*" & Space(9) & "TO RESIST ")
                            Print(III, PadText(JLB(1), "4", False) & PadText(JLB(2), "4", False))
                            PrintLine(III, " TENSION" & Space(13) & "*")
                            PrintLine(III, Space(14) & RepString(50, "*"))
                        End If
                    End If
                End If
                If IType = 1 Then
                    '   RADIAL TENSION STIRRUPS
                    AREADT(J) = 1.1 * (DMIN - 0.45 * CMPIN * D) / (D * (Radius2 + CIM))
                    AL1 = LoadFactor_DLMV * LoadModifier_DLMV
                    AL2 = LoadFactor_DLT * LoadModifier_DLT
                    AL4 = LoadFactor_LLMV * LoadModifier_LLMV
                    AL5 = LoadFactor_LLT * LoadModifier_LLT
                    ' Walks along the stations, upward from 2 for J = 1 and downward from 36 for J
                    ' = 5 (K + 1 - 2), recomputing the index from PVM1/PVM2 until it drops below
                    ' 1. The first index of PVM1/PVM2 selects the quantity: 3 gives the moment and
                    ' 1 gives the thrust averaged with the previous station.
                    K = 2
                    If J = 5 Then K = 36
                    Do
                        DMRT = (PVM1(3, 1, K) + PVM1(3, 2, K)) * AL1 * 1000.0
                        DPRT = 0.5 * (PVM1(1, 1, K) + PVM1(1, 2, K) - PVM2(1, 1, K - 1) - PVM2(1, 2, K - 1)) * AL2 * 1000.0
                        ' Components 3 and 4 are added only when their moment entry is not
                        ' negative. Component 4 uses the factors AL4 and AL5 instead of AL1 and
                        ' AL2.
                        If Not (PVM1(3, 3, K) < 0.0) Then
                            DMRT = DMRT + PVM1(3, 3, K) * AL1 * 1000.0
                            DPRT = DPRT + 0.5 * (PVM1(1, 3, K) - PVM2(1, 3, K - 1)) * AL2 * 1000.0
                        End If
                        If Not (PVM1(3, 4, K) < 0.0) Then
                            DMRT = DMRT + PVM1(3, 4, K) * AL4 * 1000.0
                            DPRT = DPRT + 0.5 * (PVM1(1, 4, K) - PVM2(1, 4, K - 1)) * AL5 * 1000.0
                        End If
                        RADST = Radius2 + TBI
                        ' The radius term switches to Radius1 once the station angle A(K) passes
                        ' w.
                        If A(K) > w Then RADST = Radius1 + TBI
                        RADTEN = (DMRT - 0.45 * DPRT * D) / (12.0 * D * RADST * 1.2 * Sqrt(FCPPSI)) / ProcessFactor_RadialTension / FIIR
                        If RADTEN < 1.0 Then Exit Do
                        K = K + 1
                        If J = 5 Then K = K - 2
                    Loop
                    ' Mirrors the downward index for J = 5 so the extent is measured from the same
                    ' side. For example, stopping at K = 30 gives 38 - 30 = 8.
                    If J = 5 Then K = 38 - K
                    STSPA(J) = 0.75 * D
                    ' The extent is twice half the wall thickness plus an arc along RADM2. Past w,
                    ' the arc splits into a RADM2 part up to w and a RADM1 part beyond it. STSPA
                    ' is 0.75 times the scaled depth.
                    If A(K) < w Then
                        STEXT(J) = 2.0 * (WallThickenss / 2.0 + RADM2 * (A(K) + 0.1745))
                    Else
                        STEXT(J) = (RADM2 * w + RADM1 * (A(K) + 0.1745 - w) + WallThickenss / 2.0) * 2.0
                    End If
                End If
            End If
6:
            If J <> 3 Then D = D * StrengthFactor_Flexure / StrengthFactor_RadTension
            AREA01 = 0.0
            ARE012 = 0.0
            ' Selects SIM and CIM for the cage type. An IType outside 1 to 6 matches no case and
            ' falls through into label 1101.
            Select Case IType
                Case 1 : GoTo 1101
                Case 2 : GoTo 1102
                Case 3 : GoTo 1103
                Case 4 : GoTo 1104
                Case 5 : GoTo 1105
                Case 6 : GoTo 1106
            End Select
1101:
            ' Cases 1101 and 1104 set identical values: inner values for J = 1 and 5, and WIREO
            ' with TBO for J = 3.
            SIM = WIREI
            CIM = TBI
            If J = 3 Then CIM = TBO
            If J <> 3 Then GoTo 1107
            SIM = WIREO
            GoTo 1107
1102:
            SIM = WIREI
            CIM = TBI
            If J <> 3 Then GoTo 1107
            CIM = TBI
            GoTo 1107
1103:
            SIM = WIREE
            CIM = TBEI
            If J <> 3 Then GoTo 1107
            CIM = TBEO
            GoTo 1107
1104:
            SIM = WIREI
            CIM = TBI
            If J = 3 Then CIM = TBO
            If J <> 3 Then GoTo 1107
            SIM = WIREO
            GoTo 1107
1105:
            SIM = WIREI
            CIM = TBI
            If J <> 3 Then GoTo 1107
            CIM = TBEO
            GoTo 1107
1106:
            SIM = WIREI
            CIM = TBI
            If J = 3 Then CIM = TBO
1107:
            ' ReinfType is truncated with Int. Any value other than 1, 2 or 3 falls through into
            ' label 201.
            ITMP = Int(ReinfType)
            Select Case ITMP
                Case 1 : GoTo 201
                Case 2 : GoTo 202
                Case 3 : GoTo 203
            End Select
201:
            C0 = 1
            ' B2 is a cube root of half of CIM^2*SIM/NumLayers. When FFN = 1, CIM enters
            ' unsquared. C0 is 1, 1.5 or 1.9 depending on the case.
            B2 = (0.5 * CIM ^ 2 * SIM / NumLayers) ^ (1 / 3)
            If FFN <> 1 Then GoTo 207
            B2 = (0.5 * CIM * SIM / NumLayers) ^ (1 / 3)
            GoTo 207
202:
            C0 = 1.5
            B2 = (0.5 * CIM ^ 2 * SIM / NumLayers) ^ (1 / 3)
            If FFN = 1 Then B2 = (0.5 * CIM * SIM / NumLayers) ^ (1 / 3)
            FLAY = CIM ^ 2 * SIM / NumLayers
            If FFN <> 1 Then GoTo 207
            FLAY = CIM * SIM / NumLayers
            GoTo 207
203:
            C0 = 1.9
            B2 = (0.5 * CIM ^ 2 * SIM / NumLayers) ^ (1 / 3)
            If FFN = 1 Then B2 = (0.5 * CIM * SIM / NumLayers) ^ (1 / 3)
207:
            ' Switches to the service moment and thrust. From here on, D is DDES divided by
            ' StrengthFactor_Flexure.
            V9 = DMMNIN
            V1 = DPMNIN
            D = D / StrengthFactor_Flexure
            ' CRKU1 is an eccentricity: moment over thrust plus the distance from the steel to
            ' mid-wall. Below 1.15 times D with non-negative thrust, the crack check is skipped,
            ' which leaves CRKI and CRKOI at 0.
            CRKU1 = V9 / V1 + D - WallThickenss / 2.0
            If CRKU1 / D < 1.15 And V1 >= 0.0 Then GoTo 12
            ' AK grows with eccentricity and is capped at 0.9. For example, CRKU1/D = 2 gives
            ' 0.94, capped to 0.9, and AECC = 1/(1 - 0.9/2), about 1.82.
            AK = 0.74 + 0.1 * CRKU1 / D
            If AK > 0.9 Then AK = 0.9
            AECC = 1.0 / (1.0 - AK * D / CRKU1)
208:
            ' *** CRACK WIDTH PREDICTOR DUE TO FLEXURE
            AREAF = (V9 + V1 * (D - WallThickenss / 2.0)) * B2 / (30000.0 * AK * AECC * StrengthFactor_Flexure * D * StrengthFactor_CrackWidth)
            ' Non-positive thrust uses a separate formula that drops AK and AECC.
            If V1 <= 0.0 Then AREAF = (1.1 * V9 - 0.6 * V1 * D) * B2 / (30000.0 * D * StrengthFactor_Flexure * StrengthFactor_CrackWidth)
            ' ARADIT is subtracted from the flexural crack area, so AREA01 can come out negative.
            ' The report later zeroes negative values.
            ARADIT = C0 * B2 * 12.0 * WallThickenss ^ 2 * Sqrt(FCPPSI) / (30000.0 * StrengthFactor_CrackWidth * D * StrengthFactor_Flexure)
            AREA01 = AREAF - ARADIT
            ' On the second time through label 208, control skips to keeping the larger of the two
            ' results.
            If C01 = 1 Then GoTo 1131
            ' When FLAY is 3 or more, the crack area is recomputed with C0 = 1.9 and B2 taken from
            ' FLAY. The first result is held in ARE012 for comparison.
            If FLAY < 3.0 Then GoTo 301
            ' *** EXTRA LAYERS OF STEEL
            C01 = 1.0
            C0 = 1.9
            B2 = (0.5 * FLAY) ^ (1 / 3)
            ARE012 = AREA01
            GoTo 208
1131:
            If ARE012 > AREA01 Then AREA01 = ARE012
301:
            ' The crack index is the crack-control area divided by the current required area.
            ' Above 1, that area becomes the requirement, with code 3, or code 5 when radial
            ' tension had already governed (SGOV 4).
            CRACK = AREA01 / AsReq(J)
            CRKI(J) = CRACK
            CRKOI(J) = AREA01
            If CRACK <= 1 Then GoTo 12
            If SGOV(J) <> 4 Then
                SGOV(J) = 3
            Else
                SGOV(J) = 5
            End If
            AsReq(J) = AREA01
            SRATIO(J) = AsReq(J) / (12 * D)
12:     Next J
        ' Only the first pass reaches the test below. If neither the inside value (the larger of
        ' locations 1 and 5) nor the outside value hit the failure sentinel, ASI and ASO are
        ' stored and the flexural loop runs once more. A failure goes straight on.
        If II > 1 Then GoTo 20
        ASI = GetGreater(AsReq(1), AsReq(5))
        ASO = AsReq(3)
        If Not (ASI > 100000 Or ASO > 100000) Then GoTo 2
20:
        ' With a nonzero HP, AMPR is a steel demand that grows with HP and Radius2. The steel
        ' already required is raised until it meets that demand.
        If HP <> 0.0 Then
            AMPR = HP * 62.4 / 12.0 * Radius2 / 22500.0
            If Not (IType = 2 Or IType = 3) Then
                ' For most cage types the demand is checked against the sum of location 3 with
                ' each of locations 1 and 5. Any shortfall is split 60/40. For example, AMPR 0.5
                ' against a sum of 0.4 gives 0.06 more at location 1, and A13 = AsReq(3) + 0.04.
                AGINV = AsReq(1) + AsReq(3)
                AGCRN = AsReq(5) + AsReq(3)
                A13 = 0.0
                A53 = 0.0
                If Not (AMPR <= AGINV) Then
                    ADIF = AMPR - AGINV
                    AsReq(1) = 0.6 * ADIF + AsReq(1)
                    A13 = 0.4 * ADIF + AsReq(3)
                    SGV = 9
                    ' Code 10 replaces 9 when radial tension had governed (4 or 5), so the report
                    ' keeps the radial-tension label.
                    If SGOV(1) = 4 Or SGOV(1) = 5 Then SGV = 10
                    SGOV(1) = SGV
                    SGOV(3) = 9
                End If
                If Not (AMPR <= AGCRN) Then
                    ADIF = AMPR - AGCRN
                    AsReq(5) = 0.6 * ADIF + AsReq(5)
                    A53 = 0.4 * ADIF + AsReq(3)
                    SGV = 9
                    If SGOV(5) = 4 Or SGOV(5) = 5 Then SGV = 10
                    SGOV(5) = SGV
                    SGOV(3) = 9
                End If
                ' A13 and A53 stay 0 when their side had no shortfall, so taking the greater keeps
                ' whichever side actually raised location 3.
                If SGOV(3) = 9 Then AsReq(3) = GetGreater(A13, A53)
            Else
                ' For IType 2 or 3, each flexural location is raised to AMPR independently.
                For N = 1 To 5 Step 2
                    If Not (AMPR <= AsReq(N)) Then
                        AsReq(N) = AMPR
                        SGV = 9
                        If SGOV(N) = 4 Or SGOV(N) = 5 Then SGV = 10
                        SGOV(N) = SGV
                    End If
                Next N
            End If
        End If

        '  *************************************************************
        '  **   DIAGONAL TENSION CALCULATIONS                         **
        '  *************************************************************
        For K = 2 To 6 Step 2
            ' One iteration per diagonal-tension location K = 2, 4, 6. STIND and the stirrup areas
            ' are reset each time.
            STIND = 0.0
            AREVRT = 0.0
            AREVDT = 0.0
            DMN1 = Abs(DMU(K))
            DPN1 = DPU(K)
            DVN1 = Abs(DVU(K))
            ' Each diagonal location takes its steel ratio from a paired flexural location: 2 from
            ' 1, 4 from 5, 6 from 3. Any code of 8 or higher at the pair, which includes the
            ' pressure codes 9 and 10, marks this location 8 and skips it.
            If K = 4 Then
                RATIOD = SRATIO(5)
                If SGOV(5) >= 8 Then
                    SGOV(K) = 8
                    AsReq(K) = 1.0E+26
                    SRATIO(K) = 1.0E+26
                    GoTo 1082
                End If
            ElseIf K = 6 Then
                RATIOD = SRATIO(3)
                If SGOV(3) >= 8 Then
                    SGOV(K) = 8
                    AsReq(K) = 1.0E+26
                    SRATIO(K) = 1.0E+26
                    GoTo 1082
                End If
            Else
                RATIOD = SRATIO(1)
                If SGOV(1) >= 8 Then
                    SGOV(K) = 8
                    AsReq(K) = 1.0E+26
                    SRATIO(K) = 1.0E+26
                    GoTo 1082
                End If
            End If
            ' For IType 2, 3, 5 and 6 the ratio is rebuilt from the areas instead of the paired
            ' SRATIO. It is then capped at 0.02.
            If IType = 2 Or IType = 3 Then RATIOD = GetGreater(GetGreater(AsReq(1), AsReq(3)), AsReq(5)) / (12 * DDES(K)) * StrengthFactor_DiagTension
            If IType = 5 Then RATIOD = AsReq(3) / (12 * DDES(K)) * StrengthFactor_DiagTension
            If IType = 6 Then RATIOD = GetGreater(AsReq(1), AsReq(5)) * RATIO / (1.0 + RATIO) / (12 * DDES(K)) * StrengthFactor_DiagTension
            If RATIOD > 0.02 Then RATIOD = 0.02
            DMIN = DMN1 * 1000
            DPIN = DPN1 * 1000
            DVIN = DVN1 * 1000
            D = DDES(K) / StrengthFactor_DiagTension
            ' FIR = 0.8 + 1.6/D. For example, D = 4 gives 1.2, and D = 2 gives 1.6, which is
            ' capped to 1.25 when FFN = 0. With FFN nonzero, the caps of 1.3 or 1.4 depend on
            ' IType and on whether 2*Radius1 is 36 or less.
            FIR = 0.8 + 1.6 / D
            If FIR > 1.25 And FFN = 0 Then FIR = 1.25
            If FFN <> 0 Then
                If IType <> 2 And FIR > 1.3 Then FIR = 1.3
                If 2 * Radius1 <= 36 Then
                    If 2 * Radius1 <= 36 And FIR > 1.4 And IType = 2 Then FIR = 1.4
                Else
                    If IType <> 5 And FIR > 1.3 Then FIR = 1.3
                End If
            End If
            ' With x = thrust/(6*shear), BIR = 0.5 - x + sqrt(0.25 + x^2), floored at 0.75 and
            ' then inverted. For example, zero thrust gives 1.0, and the largest result after
            ' inversion is 1/0.75, about 1.33. When FFN = 1, the next two lines replace this with
            ' a linear thrust term.
            BIR = 0.5 - DPN1 / 6 / DVN1 + Sqrt(0.25 + (DPN1 / 6 / DVN1) ^ 2)
            If BIR < 0.75 Then BIR = 0.75
            BIR = 1.0 / BIR
            If FFN = 1 Then BIR = 1.0 + DPIN / (24000.0 * WallThickenss)
            If DPIN < 0.0 And FFN = 1 Then BIR = 1.0 + DPIN / (6000.0 * WallThickenss)
            ' RCIR is RADM2 near either end of the angle range, meaning within w of 0 or of PI,
            ' and RADM1 elsewhere.
            RCIR = RADM1
            If VLOC(K) < w Then RCIR = RADM2
            If VLOC(K) > PI - w Then RCIR = RADM2
            RADST = RCIR + Cover_Int - WallThickenss / 2.0
            ' The cap changes the shared FCPPSI itself, so it also applies to later K iterations
            ' and to the stirrup station search.
            If FCPPSI > 7000.0 Then FCPPSI = 7000.0
            ' The curvature factor is 1 + D/(2*RCIR), or 1 - D/(2*RCIR) for negative moment. For
            ' example, D = 6 and RCIR = 30 give 1.1 or 0.9.
            VDI2 = 1.0 + D / 2.0 / RCIR
            If DMU(K) < 0.0 Then VDI2 = 1.0 - D / 2.0 / RCIR
            If FFN = 1 Then
                ' C11 is clamped to the range 0 to 3, so the factor 4/(C11 + 1) runs from 4 down
                ' to 1. The branch for FFN other than 1 uses VSTRIN, capped at 3, in the same way.
                C11 = (DMIN - DPIN * (4.0 * WallThickenss - D) / 8.0) / (DVIN * D)
                If C11 <= 0.0 Then C11 = 0.0
                If C11 > 3.0 Then C11 = 3.0
                VSTARI = (1.1 + 63.0 * RATIOD) * Sqrt(FCPPSI) * StrengthFactor_DiagTension * D * 12.0 * FIR * ProcessFactor_DiagonalTension * BIR / VDI2 * 4.0 / (C11 + 1.0)
            Else
                VSTRIN = DMIN / (DVIN * StrengthFactor_DiagTension * D)
                If VSTRIN > 3.0 Then VSTRIN = 3.0
                VSTARI = (1.1 + 63.0 * RATIOD) * Sqrt(FCPPSI) * StrengthFactor_DiagTension * D * 12.0 * FIR * ProcessFactor_DiagonalTension * BIR / VDI2 * 4.0 / (VSTRIN + 1.0)
            End If
            '  MAXIMUM ALLOWABLE
            If VSTARI > 4.5 * Sqrt(FCPPSI) * StrengthFactor_DiagTension * D * 12.0 * BIR / VDI2 Then VSTARI = 4.5 * Sqrt(FCPPSI) * StrengthFactor_DiagTension * D * 12.0 * BIR / VDI2
            ' RIND is the area used when the index exceeds 1. Negative values are floored at 0.
            RIND = (0.01587 * VDI2 * DVIN / (BIR * FIR * ProcessFactor_DiagonalTension * Sqrt(FCPPSI)) - 0.20952 * StrengthFactor_DiagTension * D) / StrengthFactor_DiagTension
            If RIND < 0.0 Then RIND = 0.0
            ' The diagonal-tension index is the ultimate shear over the capacity VSTARI. All three
            ' K branches store it the same way.
            SPAIN = DVIN / VSTARI
            If K = 2 Then
                RATIOI(K) = SPAIN
            Else
                RATIOI(K) = SPAIN
            End If
            If K = 6 Then RATIOI(K) = SPAIN
            ' An index above 1 takes the RIND area with code 6. If that area's ratio reaches 0.02,
            ' code 7 and the failure sentinel replace it.
            If Not (RATIOI(K) <= 1.0) Then
                AsReq(K) = RIND
                SGOV(K) = 6
                SRATIO(K) = AsReq(K) / (12 * D)
                If Not (SRATIO(K) < 0.02) Then
                    SGOV(K) = 7
                    AsReq(K) = 1.0E+26
                    SRATIO(K) = 1.0E+26
                End If
                If K = 4 Then
                    If IP = 1 Then
                        PrintLine(III, RepString(2, vbNewLine) & Space(14) & RepString(50, "*"))
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                        Print(III, Space(14) & "*" & Space(9) & "STIRRUPS REQUIRED AT ")
                        Print(III, PadText(LB(7), "4", False) & PadText(LB(8), "4", False))
                        PrintLine(III, PadText(LB(9), "2", False) & Space(8) & "*")
                        Print(III, Space(14) & "*" & Space(9) & "TO RESIST ")
                        Print(III, PadText(DLB(1), "4", False) & PadText(DLB(2), "4", False))
                        PrintLine(III, " TENSION" & Space(13) & "*")
                        PrintLine(III, Space(14) & RepString(50, "*"))
                    End If
                ElseIf K = 6 Then
                    If IP = 1 Then
                        PrintLine(III, RepString(2, vbNewLine) & Space(14) & RepString(50, "*"))
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                        PrintLine(III, Space(14) & "*" & Space(5) & "STIRRUPS REQUIRED IN NEGATIVE MOMENT" & Space(7) & "*")
                        PrintLine(III, Space(14) & "*" & Space(5) & "REGION TO RESIST DIAGONAL TENSION" & Space(10) & "*")
                        PrintLine(III, Space(14) & RepString(50, "*"))
                    End If
                Else
                    If IP = 1 Then
                        PrintLine(III, RepString(2, vbNewLine) & Space(14) & RepString(50, "*"))
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(18) & "WARNING" & Space(23) & "*")
                        Print(III, Space(14) & "*" & Space(9) & "STIRRUPS REQUIRED AT ")
                        Print(III, PadText(LB(1), "4", False) & PadText(LB(2), "4", False))
                        PrintLine(III, PadText(LB(3), "2", False) & Space(8) & "*")
                        Print(III, Space(14) & "*" & Space(9) & "TO RESIST ")
                        Print(III, PadText(DLB(1), "4", False) & PadText(DLB(2), "4", False))
                        PrintLine(III, " TENSION" & Space(13) & "*")
                        PrintLine(III, Space(14) & RepString(50, "*"))
                    End If
                End If
                ' STIND triggers the stirrup sizing below. It is set only when the index exceeded
                ' 1.
                STIND = 2.0
            End If
            If STIND <> 0.0 Then
                ' Stirrup sizing continues for other cage types, but a warning is printed for
                ' them.
                If IType <> 1 Then
                    If IP = 1 Then
                        PrintLine(III, RepString(2, vbNewLine) & Space(14) & RepString(50, "*"))
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(10) & RepString(3, "WARNING  ") & Space(11) & "*")
                        PrintLine(III, Space(14) & "*" & Space(48) & "*")
                        PrintLine(III, Space(14) & "*" & Space(1) & "DESIGN FOR SPECIFIED CAGE TYPE IS NOT POSSIBLE" & Space(1) & "*")
                        PrintLine(III, Space(14) & "*" & Space(9) & "STIRRUP DESIGN IS ONLY POSSIBLE" & Space(8) & "*")
                        PrintLine(III, Space(14) & "*" & Space(11) & "WITH DOUBLE CIRCULAR CAGES" & Space(11) & "*")
                        PrintLine(III, Space(14) & RepString(50, "*"))
                    End If
                End If
                FCRT = StrengthFactor_RadTension
                ' FCRT drops to 1.0 when the thrust net of FP is negative, removing the strength
                ' factor from the thrust term of AREVRT.
                If DPIN - FP * LoadFactor_IPT * 1000.0 < 0.0 Then FCRT = 1.0
                AREVRT = 1.1 * (DMIN - 0.45 * (DPIN - FP * LoadFactor_IPT * 1000.0) * D * FCRT) / (StrengthFactor_RadTension * D * RADST)
                ' Before the diagonal stirrup area is added to the radial one, the capacity is
                ' capped at 2*sqrt(FCPPSI)*12*StrengthFactor_DiagTension*D.
                If VSTARI > 2 * Sqrt(FCPPSI) * 12 * StrengthFactor_DiagTension * D Then VSTARI = 2 * Sqrt(FCPPSI) * 12 * StrengthFactor_DiagTension * D
                AREVDT = 1.1 / (StrengthFactor_DiagTension * D) * (DVIN * VDI2 - VSTARI) + AREVRT
                AREADT(K) = AREVDT
                '   ESTABLISH REFERENCE STATION
                If K = 2 Or K = 6 Then LV = CInt(VLOC(K) / 0.087266 + 1.5)
                If K = 4 Then LV = CInt(VLOC(K) / 0.087266 + 0.5)
                ' LV must be at least 2 because each step also reads PVM2 at LV - 1.
                If LV <= 1 Then LV = 2
                ' Recomputes factored shear, moment and thrust at station LV, then the capacity
                ' there. It stops at the first station whose capacity covers the shear, or at
                ' station 36 for K = 6.
                Do
                    BL1 = LoadFactor_DLMV * LoadModifier_DLMV
                    BL2 = LoadFactor_DLT * LoadModifier_DLT
                    BL3 = LoadFactor_IPT * LoadModifier_IPT
                    BL4 = LoadFactor_LLMV * LoadModifier_LLMV
                    BL5 = LoadFactor_LLT * LoadModifier_LLT
                    DVL = 0.5 * (PVM1(2, 1, LV) + PVM1(2, 2, LV) - PVM2(2, 1, LV - 1) - PVM2(2, 2, LV - 1)) * BL1
                    DMN1 = (PVM1(3, 1, LV) + PVM1(3, 2, LV)) * BL1
                    DPN1 = 0.5 * (PVM1(1, 1, LV) + PVM1(1, 2, LV) - PVM2(1, 1, LV - 1) - PVM2(1, 2, LV - 1)) * BL2
                    DPN1 = DPN1 + FP * BL3
                    ' Components 3 and 4 are added only when they do not reduce the magnitude of
                    ' the shear.
                    If Not (Abs(DVL + 0.5 * (PVM1(2, 3, LV) - PVM2(2, 3, LV - 1)) * BL1) < Abs(DVL)) Then
                        DVL = DVL + 0.5 * (PVM1(2, 3, LV) - PVM2(2, 3, LV - 1)) * BL1
                        DMN1 = DMN1 + PVM1(3, 3, LV) * BL1
                        DPN1 = DPN1 + 0.5 * (PVM1(1, 3, LV) - PVM2(1, 3, LV - 1)) * BL2
                    End If
                    If Not (Abs(DVL + 0.5 * (PVM1(2, 4, LV) - PVM2(2, 4, LV - 1)) * BL4) < Abs(DVL)) Then
                        DVL = DVL + 0.5 * (PVM1(2, 4, LV) - PVM2(2, 4, LV - 1)) * BL4
                        DMN1 = DMN1 + PVM1(3, 4, LV) * BL4
                        DPN1 = DPN1 + 0.5 * (PVM1(1, 4, LV) - PVM2(1, 4, LV - 1)) * BL5
                    End If
                    ' Negative moment uses the outside cover and bar diameter. Otherwise the
                    ' inside values apply, and a zero diameter again defaults to 0.08 times the
                    ' wall thickness.
                    DI2 = DiamOut
                    CIM = Cover_Ext
                    If Not (DMN1 < 0.0) Then
                        CIM = Cover_Int
                        DI2 = DiamIn
                    End If
                    DVL = Abs(DVL)
                    DMIN = Abs(DMN1 * 1000.0)
                    DPIN = DPN1 * 1000.0
                    DVLIN = DVL * 1000.0
                    If DI2 = 0.0 Then DI2 = 0.08 * WallThickenss
                    D = WallThickenss - CIM - DI2 / 2.0
                    FIR = 0.8 + 1.6 / D
                    If FIR > 1.25 And FFN = 0 Then FIR = 1.25
                    If FFN <> 0 Then
                        If IType <> 2 And FIR > 1.3 Then FIR = 1.3
                        If 2 * Radius1 <= 36 Then
                            If 2 * Radius1 <= 36 And FIR > 1.4 And IType = 2 Then FIR = 1.4
                        Else
                            If IType <> 5 And FIR > 1.3 Then FIR = 1.3
                        End If
                    End If
                    BIR = 0.5 - DPN1 / DVL / 6 + Sqrt(0.25 + (DPN1 / DVL / 6) ^ 2)
                    If BIR < 0.75 Then BIR = 0.75
                    BIR = 1.0 / BIR
                    If FFN = 1 Then BIR = 1.0 + DPIN / (24000.0 * WallThickenss)
                    If DPIN < 0.0 And FFN = 1 Then BIR = 1.0 + DPIN / (6000.0 * WallThickenss)
                    RCIR = RADM1
                    If A(LV) < w Then RCIR = RADM2
                    If A(LV) > PI - w Then RCIR = RADM2
                    VDI2 = 1.0 + D / 2.0 / RCIR
                    ' The steel ratio comes from location 1, or 5 when K = 4, and switches to
                    ' location 3 when the station moment is not positive. Here it is multiplied by
                    ' StrengthFactor_Flexure.
                    RATIOD = SRATIO(1) * StrengthFactor_Flexure
                    If K = 4 Then RATIOD = SRATIO(5) * StrengthFactor_Flexure
                    If Not (DMN1 > 0.0) Then
                        VDI2 = 1.0 - D / (2.0 * RCIR)
                        RATIOD = SRATIO(3) * StrengthFactor_Flexure
                    End If
                    If FFN = 1 Then
                        C11 = (DMIN - DPIN * (4.0 * WallThickenss - D) / 8.0) / (DVLIN * D)
                        If C11 <= 0.0 Then C11 = 0.0
                        If C11 > 3.0 Then C11 = 3.0
                        VSTARI = (1.1 + 63.0 * RATIOD) * Sqrt(FCPPSI) * StrengthFactor_DiagTension * D * 12.0 * FIR * ProcessFactor_DiagonalTension * BIR / VDI2 * 4.0 / (C11 + 1.0)
                    Else
                        VSTRIN = DMIN / (DVLIN * StrengthFactor_DiagTension * D)
                        If VSTRIN > 3.0 Then VSTRIN = 3.0
                        VSTARI = (1.1 + 63.0 * RATIOD) * Sqrt(FCPPSI) * StrengthFactor_DiagTension * D * 12.0 * FIR * ProcessFactor_DiagonalTension * BIR / VDI2 * 4.0 / (VSTRIN + 1.0)
                    End If
                    If VSTARI > 4.5 * Sqrt(FCPPSI) * StrengthFactor_DiagTension * D * 12.0 * BIR / VDI2 Then VSTARI = 4.5 * Sqrt(FCPPSI) * StrengthFactor_DiagTension * D * 12.0 * BIR / VDI2
                    If VSTARI >= DVLIN Then Exit Do
                    If LV = 36 And K = 6 Then Exit Do
                    LV = LV + 1
                    ' K = 4 walks downward, because LV + 1 - 2 gives a net step of -1.
                    If K = 4 Then LV = LV - 2
                Loop
                '   STIRRUP EXTENT AND SPACING
                If K <> 6 Then
                    If K <> 4 Then
                        STEXT(K) = (RADM2 * (A(LV) + 0.1745) + WallThickenss / 2.0) * 2.0
                        If A(LV) > w Then STEXT(K) = (RADM2 * w + (A(LV) + 0.1745 - w) * RADM1 + WallThickenss / 2.0) * 2.0
                        STSPA(K) = 0.75 * DDES(K)
                    Else
                        STEXT(K) = ((PI - A(LV) + 0.1745) * RADM2 + WallThickenss / 2.0) * 2.0
                        If A(LV) < PI - w Then STEXT(K) = (w * RADM2 + (PI - A(LV) - w + 0.1745) * RADM1 + WallThickenss / 2.0) * 2.0
                        STSPA(K) = 0.75 * DDES(K)
                    End If
                Else
                    ' For K = 6 the extents at locations 2 and 4 are both overwritten with
                    ' RADM2*PI.
                    STEXT(2) = RADM2 * PI
                    STEXT(4) = RADM2 * PI
                    STSPA(K) = 0.75 * DDES(K)
                End If
            Else
                AREADT(K) = 0.0
            End If
1082:   Next K

        ' Every table below is printed only when IDBUG >= 1, and IP = 1 is still required for
        ' output.
        If IDBUG >= 1 Then
            If IP = 1 Then
                PrintLine(III, RepString(1, vbNewLine) & Space(26) & "TABLE OF ULTIMATE FORCES")
                PrintLine(III, Space(11) & RepString(57, "-"))
            End If
            If IP = 1 Then
                If unit = 1 Then
                    PrintLine(III, Space(11) & "LOCATION" & Space(10) & "MOMENT" & Space(9) & "THRUST" & Space(9) & "SHEAR")
                    PrintLine(III, Space(11) & " DESIGN")
                    PrintLine(III, Space(11) & RepString(57, "-"))
                    PrintLine(III, Space(11) & "DEG FROM" & Space(7) & " IN.KIPS/FT " & Space(5) & " KIPS/FT " & Space(5) & " KIPS/FT ")
                    PrintLine(III, Space(12) & "INVERT")
                Else
                    PrintLine(III, Space(11) & "LOCATION" & Space(10) & "MOMENT" & Space(9) & "THRUST" & Space(9) & "SHEAR")
                    PrintLine(III, Space(11) & " DESIGN")
                    PrintLine(III, Space(11) & RepString(57, "-"))
                    PrintLine(III, Space(11) & "DEG FROM" & Space(7) & "   kN-m/m   " & Space(5) & "  kN/m   " & Space(5) & "  kN/m   ")
                    PrintLine(III, Space(12) & "INVERT")
                End If
            End If
            ' Converts each location angle from radians to degrees. Forces are scaled by
            ' conv(unit, ...) in every row, so the same loop serves both header variants.
            For J = 1 To 5
                ANG = VLOC(J) * 180.0 / PI
                If IP = 1 Then
                    PrintLine(III)
                    Print(III, Space(12) & PadText(ANG, "F6.2", False) & Space(6))
                    Print(III, PadText(DMU(J) * conv(unit, 19), "F12.3", False) & Space(4))
                    Print(III, PadText(DPU(J) * conv(unit, 20), "F10.3", False) & Space(4))
                    PrintLine(III, PadText(DVU(J) * conv(unit, 20), "F10.3", False))
                End If
            Next J
            If IP = 1 Then PrintLine(III, Space(11) & RepString(57, "-"))
            If IP = 1 Then
                Print(III, " " & RepString(2, vbNewLine))
                Print(III, Space(2) & RepString(21, "*") & "REINFORCING DESIGN TABLE" & RepString(30, "*") & RepString(2, vbNewLine))
                S0 = Space(100)
                Mid(S0, 4) = "DESIGN"
                Mid(S0, 12) = "REINF."
                Mid(S0, 22) = "DEPTH"
                Mid(S0, 33) = "FLEXURAL"
                Mid(S0, 43) = "|"
                Mid(S0, 53) = "DESIGN INDICES"
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                Mid(S0, 3) = "LOCATION"
                Mid(S0, 12) = "DESIG."
                Mid(S0, 20) = "TO REINF."
                Mid(S0, 31) = "REINFORCING |" & Space(8) & "NOT REINF. AREAS"
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                Mid(S0, 3) = "--------"
                Mid(S0, 12) = "------"
                Mid(S0, 20) = "---------"
                Mid(S0, 31) = "-----------"
                Mid(S0, 43) = "|"
                Mid(S0, 44) = RepString(34, "-")
                PrintLine(III, RTrim(S0))
                If unit = 1 Then
                    S0 = Space(100)
                    Mid(S0, 3) = "DEG FROM"
                    Mid(S0, 23) = "IN."
                    Mid(S0, 32) = "SQ.IN./FT  |"
                    Mid(S0, 44) = "0.01 INCH"
                    Mid(S0, 56) = "RAD. TENS."
                    Mid(S0, 67) = "DIAG.TENS."
                Else
                    S0 = Space(100)
                    Mid(S0, 3) = "DEG FROM"
                    Mid(S0, 23) = "mm "
                    Mid(S0, 32) = "  mm²/m    |"
                    Mid(S0, 44) = "0.254 mm "
                    Mid(S0, 56) = "RAD. TENS."
                    Mid(S0, 67) = "DIAG.TENS."
                End If
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                Mid(S0, 5) = "INVERT"
                Mid(S0, 43) = "|"
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                Mid(S0, 3) = RepString(40, "-") & "|" & RepString(34, "-")
                PrintLine(III, RTrim(S0))
            End If
            ' Flexural rows (1, 3, 5) show the area, crack index and radial-tension index.
            ' Diagonal rows (2, 4) show only the diagonal-tension index, with depth based on
            ' StrengthFactor_DiagTension.
            For J = 1 To 5
                ANG = VLOC(J) * 180.0 / PI
                D = DDES(J) / StrengthFactor_Flexure
                BAR = "ASI".PadRight(3)
                If J >= 4 Then BAR = "ASC"
                If J = 3 Then BAR = "ASO"
                If Not (J = 2 Or J = 4) Then
                    If Not (CRKOI(J) >= 0.0) Then
                        CRKOI(J) = 0.0
                        CRKI(J) = 0.0
                    End If
                    If IP = 1 Then
                        S0 = Space(100)
                        Mid(S0, 3) = PadText(ANG, "F6.2", False)
                        Mid(S0, 13) = PadText(BAR, "3", False)
                        Mid(S0, 20) = PadText(D * conv(unit, 2), "F6.2", False)
                        Mid(S0, 34) = PadText(ASF(J) * conv(unit, 21), "F6.3", False)
                        Mid(S0, 43) = "|"
                        Mid(S0, 45) = PadText(CRKI(J), "F6.3", False)
                        Mid(S0, 57) = PadText(RATIOI(J), "F6.3", False)
                        PrintLine(III, RTrim(S0))
                        S0 = Space(100)
                        Mid(S0, 43) = "|"
                        PrintLine(III, RTrim(S0))
                    End If
                Else
                    D = DDES(J) / StrengthFactor_DiagTension
                    [TYPE] = " ".PadRight(1)
                    ' The star marks an index above 1 whose required ratio also exceeds 0.02,
                    ' matching note 2.
                    If RATIOI(J) > 1 And SRATIO(J) > 0.02 Then [TYPE] = "*".PadRight(1)
                    ' When the paired flexural location failed with code 8, the diagonal index is
                    ' shown as 1.0E+26 without a star.
                    If SGOV(1) = 8 And J = 2 Then
                        RATIOI(2) = 1.0E+26
                        [TYPE] = " ".PadRight(1)
                    End If
                    If SGOV(5) = 8 And J = 4 Then
                        RATIOI(4) = 1.0E+26
                        [TYPE] = " ".PadRight(1)
                    End If
                    If IP = 1 Then
                        S0 = Space(100)
                        Mid(S0, 3) = PadText(ANG, "F6.2", False)
                        Mid(S0, 13) = PadText(BAR, "3", False)
                        Mid(S0, 20) = PadText(D * conv(unit, 2), "F6.2", False)
                        Mid(S0, 43) = "|"
                        Mid(S0, 68) = PadText(RATIOI(J), "F6.3", False) & PadText([TYPE], "1", True)
                        PrintLine(III, RTrim(S0))
                        S0 = Space(100)
                        Mid(S0, 43) = "|"
                        PrintLine(III, RTrim(S0))
                    End If
                End If
            Next J
            If IP = 1 Then
                Print(III, Space(2) & RepString(75, "-") & RepString(2, vbNewLine))
                PrintLine(III, Space(5) & "NOTES:")
                If unit = 1 Then
                    PrintLine(III, Space(14) & "1. REINFORCING REQUIRED FOR 0.01 INCH CRACK IS DETERMINED BY")
                Else
                    PrintLine(III, Space(14) & "1. REINFORCING REQUIRED FOR 0.254 mm CRACK IS DETERMINED BY")
                End If
                PrintLine(III, Space(17) & "MULTIPLYING THE DESIGN INDEX BY THE FLEXURAL REINFORCEMENT.")
                PrintLine(III, Space(14) & "2. IF THE DIAGONAL TENSION INDEX IS GREATER THAN 1.0, THE")
                PrintLine(III, Space(17) & "REINFORCEMENT REQUIRED FOR DIAGONAL TENSION IS GREATER")
                PrintLine(III, Space(17) & "THAN THE FLEXURAL AND CRACKING REINFORCEMENT.  IF THE ")
                PrintLine(III, Space(17) & "DIAGONAL TENSION INDEX IS GREATER THAN 1.0 AND THE REQUIRED")
                PrintLine(III, Space(17) & "REINFORCING RATIO IS GREATER THAN 0.02 THEN STIRRUPS MUST")
                PrintLine(III, Space(17) & "BE USED.  THIS IS INDICATED BY A ""*"" AFTER THE DIAGONAL")
                PrintLine(III, Space(17) & "TENSION INDEX.")
                PrintLine(III, Space(14) & "3. IF THE RADIAL TENSION INDEX IS GREATER THAN 1, STIRRUPS MUST BE")
                PrintLine(III, Space(17) & "USED.")
            End If
            If IP = 1 Then
                Print(III, RepString(3, vbNewLine))
                S0 = Space(100)
                Mid(S0, 5) = "REINF."
                Mid(S0, 15) = "DEPTH"
                Mid(S0, 43) = "GOVERNING DESIGN"
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                Mid(S0, 5) = "------  ---------"
                Mid(S0, 24) = RepString(54, "-")
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                Mid(S0, 25) = "REQUIRED"
                Mid(S0, 35) = "REINF."
                Mid(S0, 43) = "STIRRUPS"
                Mid(S0, 62) = "GOVERNING"
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                Mid(S0, 27) = "AREA"
                Mid(S0, 35) = "RATIO"
                Mid(S0, 43) = "REQUIRED?"
                Mid(S0, 64) = "MODE"
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                If unit = 1 Then
                    Mid(S0, 16) = "IN."
                    Mid(S0, 24) = conver(1, 23)
                Else
                    Mid(S0, 16) = "mm "
                    Mid(S0, 24) = " " & conver(2, 23)
                End If
                PrintLine(III, RTrim(S0))
                S0 = Space(100)
                Mid(S0, 5) = RepString(73, "-")
                PrintLine(III, RTrim(S0))
            End If
            ' The governing-mode table pairs each flexural location with its diagonal one through
            ' JD: 1 with 2, 5 with 4, 3 with 6.
            For J = 1 To 5 Step 2
                JD = 2
                If J = 5 Then JD = 4
                D = DDES(J) / StrengthFactor_Flexure
                BAR = "ASI".PadRight(3)
                If J >= 4 Then BAR = "ASC".PadRight(3)
                If J = 3 Then BAR = "ASO".PadRight(3)
                BAR2 = " NO".PadRight(3)
                If J = 3 Then JD = 6
                ' Stirrups are reported as required when the flexural code is 4 to 7, or the
                ' paired diagonal code is 6 or 7.
                If SGOV(J) > 3 And SGOV(J) < 8 Then BAR2 = "YES".PadRight(3)
                If SGOV(JD) = 6 Or SGOV(JD) = 7 Then BAR2 = "YES".PadRight(3)
                If IP = 1 Then
                    S0 = Space(100)
                    Mid(S0, 6) = PadText(BAR, "3", True)
                    Mid(S0, 14) = PadText(conv(unit, 2) * D, "F5.2", False)
                    Mid(S0, 24) = PadText(conv(unit, 23) * AsReq(J), "F6.3", False)
                    Mid(S0, 34) = PadText(SRATIO(J), "F6.4", False)
                    Mid(S0, 44) = PadText(BAR2, "3", True)
                    ' Every path through the flexural loop sets SGOV(J) to at least 1 for odd J,
                    ' so BAT is always indexed within 1 to 10.
                    Mid(S0, 53) = PadText(BAT(CInt(SGOV(J))), "25", True)
                    PrintLine(III, RTrim(S0))
                End If
            Next J
            If IP = 1 Then PrintLine(III, Space(4) & RepString(73, "-"))
            ' Alternative rows without stirrups are listed only when radial tension governed
            ' nowhere and at least one diagonal location has code 6.
            If Not (SGOV(1) = 4 Or SGOV(1) = 5 Or SGOV(3) = 4 Or SGOV(3) = 5 Or SGOV(5) = 4 Or SGOV(5) = 5) Then
                If Not (SGOV(2) <> 6 And SGOV(4) <> 6 And SGOV(6) <> 6) Then
                    For J = 2 To 6 Step 2
                        JD = 1
                        If J = 4 Then JD = 5
                        If J = 6 Then JD = 3
                        If Not (SGOV(J) <> 6 Or SGOV(JD) = 4 Or SGOV(JD) = 5) Then
                            ' Ends the routine without the remaining rows or the footnote when
                            ' location 6 has code 6 and location 2 or 4 has code 7.
                            If SGOV(6) = 6 And (SGOV(2) = 7 Or SGOV(4) = 7) Then Exit Sub
                            BAR = "ASI"
                            If J = 4 Then BAR = "ASC"
                            If J = 6 Then BAR = "ASO"
                            D = DDES(J) / StrengthFactor_DiagTension
                            If IP = 1 Then
                                S0 = Space(100)
                                Mid(S0, 6) = PadText(BAR, "3", True) & "*"
                                Mid(S0, 14) = PadText(conv(unit, 2) * D, "F5.2", False)
                                Mid(S0, 24) = PadText(conv(unit, 23) * AsReq(J), "F6.3", False)
                                Mid(S0, 34) = PadText(SRATIO(J), "F6.4", False)
                                Mid(S0, 44) = " NO"
                                Mid(S0, 53) = PadText(BAT(CInt(SGOV(J))), "25", True)
                                PrintLine(III, RTrim(S0))
                            End If
                        End If
                    Next J
                    ' And binds tighter than Or, so the not-7 checks apply only to the SGOV(6) = 6
                    ' term.
                    If SGOV(2) = 6 Or SGOV(4) = 6 Or SGOV(6) = 6 And (SGOV(2) <> 7 And SGOV(4) <> 7 And SGOV(6) <> 7) Then
                        PrintLine(III, Space(4) & RepString(73, "-"))
                        PrintLine(III, Space(5) & "AS_* DENOTES ALTERNATIVE REINFORCEMENT WITHOUT STIRRUPS")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies BDATA(1) to BDATA(35) into the named module values in fixed index order. DESGN reads
    ''' many of these, including Radius1, U, V, WallThickenss and the strength and process factors.
    ''' </summary>
    Sub EQUAL()
        Radius1 = BDATA(1)
        Radius2 = BDATA(2)
        Fill = BDATA(3)
        U = BDATA(4)
        V = BDATA(5)
        WallThickenss = BDATA(6)
        Beta = BDATA(7)
        HH = BDATA(8)
        GammaS = BDATA(9)
        GammaC = BDATA(10)
        GammaF = BDATA(11)
        FluidDepth = BDATA(12)
        Fy = BDATA(13)
        CompStrength = BDATA(14)
        Cover_Ext = BDATA(15)
        Cover_Int = BDATA(16)
        LoadFactor_DLMV = BDATA(17)
        LoadFactor_DLT = BDATA(18)
        ' DESGN replaces a zero DiamIn or DiamOut with 0.08 times the wall thickness. Calling
        ' EQUAL again restores the values stored in BDATA.
        DiamIn = BDATA(19)
        DiamOut = BDATA(20)
        ReinfType = BDATA(21)
        NumLayers = BDATA(22)
        SPIN = BDATA(23)
        SPOUT = BDATA(24)
        StrengthFactor_Flexure = BDATA(25)
        StrengthFactor_CrackWidth = BDATA(26)
        EST = BDATA(27)
        ECON = BDATA(28)
        RADM1 = BDATA(29)
        RADM2 = BDATA(30)
        EQUID = BDATA(31)
        BetaS = BDATA(32)
        StrengthFactor_DiagTension = BDATA(33)
        ProcessFactor_RadialTension = BDATA(34)
        ProcessFactor_DiagonalTension = BDATA(35)
    End Sub

End Module
