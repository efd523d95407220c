' Computes the live load that traffic puts on a buried pipe and publishes it through GLL, TLL,
' ImpactFactor and shared values such as PL, AL1, AL2, XZR, H1 and H2 that live outside this
' module. HWLL, HWLL_LRFD_7thEd and HWLL_LRFD_8thEd each read pipe geometry and vehicle data from
' BDATA and a distribution factor, either user-set or computed. Each spreads axle and tandem loads
' through the fill, applies load factors for one to four lanes and keeps the largest resulting
' load, by a path chosen from Val(DOT). AOLL takes a user-given load, or interpolates a
' coefficient from a CSV table in the application folder. Each routine overwrites the shared
' outputs, so callers must read them after the routine they want and before another runs.
Imports Microsoft.VisualBasic.FileIO

Module basLiveLoad
    '--- Combined Truck and alternate loadings
    Public ImpactFactor As Double
    '--- Truck Lane loading
    Public TLL As Double           'Truck plus lane load

    ''' <summary>
    ''' In HWLL this excludes the lane load; in the two LRFD routines the lane load is added into
    ''' it. AOLL never assigns it, so after AOLL it still holds the value left by the last truck
    ''' routine.
    ''' </summary>
    Public GLL As Double           'Governing Live Load

    ''' <summary>
    ''' Classifies the spread of a wheel load through the fill into three bands (up to 4, over 4 to
    ''' 6, over 6) and builds one line load per band for a single axle and one for a tandem. Within
    ''' the band it keeps the larger, applies ImpactFactor and adds the optional lane load. The
    ''' DOT-zero path spreads across the tire width; the other path swaps the roles of tire length
    ''' and width. Besides GLL and TLL it sets PL, AL1, AL2, XZR, H1 and H2 from the winning case.
    ''' </summary>
    Sub HWLL()
        'Load factors for one, two, three and four loaded lanes
        Dim lf_Truck1 As Double
        Dim lf_Truck2 As Double
        Dim lf_Truck3 As Double
        Dim lf_Truck4 As Double

        Dim t_BU As Double               'top of backfill to top of pipe
        Dim t_PO As Double               'Pipe outside diameter
        Dim t_PI As Double               'pipe inside diameter
        Dim t_courseDelta1 As Double
        Dim t_courseDelta2 As Double

        Dim AxleLoad As Double
        Dim TandemLoad As Double
        Dim TireLength As Double
        Dim TireWidth As Double
        Dim w_Lane As Double             'Lane Load per length in kips/foot

        'Single axle temporary variables
        Dim SpreadAxle As Double
        Dim SpreadAxleAlt As Double
        Dim WidthAxle As Double
        Dim LengthAxle As Double
        Dim PressAxle1 As Double
        Dim EffLengthAxle As Double
        Dim LineLoadAxle1 As Double
        Dim AL1Axle As Double
        Dim AL2Axle As Double
        Dim PLAxle As Double
        Dim LoadAxle2 As Double
        Dim SpreadAxle2 As Double
        Dim WidthAxle2 As Double
        Dim PressAxle2 As Double
        Dim LineLoadAxle2 As Double
        Dim SpreadAxle2T As Double
        Dim SpreadAxle3T As Double
        Dim SpreadAxle4T As Double
        Dim WidthAxle2T As Double
        Dim WidthAxle3T As Double
        Dim WidthAxle4T As Double
        Dim PressAxle2T As Double
        Dim PressAxle3T As Double
        Dim PressAxle4T As Double
        Dim EffLengthAxle2T As Double
        Dim EffLengthAxle3T As Double
        Dim EffLengthAxle4T As Double
        Dim LineLoadAxle2T As Double
        Dim LineLoadAxle3T As Double
        Dim LineLoadAxle4T As Double
        Dim LineLoadAxleMulti As Double

        'Tandem axle temporary variables
        Dim LoadTandem1 As Double
        Dim WidthTandem1 As Double
        Dim LengthTandem As Double
        Dim SpreadTandemAlt As Double
        Dim PressTandem1 As Double
        Dim EffLengthTandem As Double
        Dim LineLoadTandem1 As Double
        Dim AL1Tandem As Double
        Dim AL2Tandem As Double
        Dim PLTandem As Double
        Dim XZRTandem As Double
        Dim LoadTandem2 As Double
        Dim SpreadTandem2 As Double
        Dim WidthTandem2 As Double
        Dim PressTandem2 As Double
        Dim LineLoadTandem2 As Double
        Dim SpreadTandem2T As Double
        Dim SpreadTandem3T As Double
        Dim SpreadTandem4T As Double
        Dim WidthTandem2T As Double
        Dim WidthTandem3T As Double
        Dim WidthTandem4T As Double
        Dim PressTandem2T As Double
        Dim PressTandem3T As Double
        Dim PressTandem4T As Double
        Dim EffLengthTandem2T As Double
        Dim EffLengthTandem3T As Double
        Dim EffLengthTandem4T As Double
        Dim LineLoadTandem2T As Double
        Dim LineLoadTandem3T As Double
        Dim LineLoadTandem4T As Double
        Dim LineLoadTandemMulti As Double

        ' A PipeSpec outside these five cases leaves all four factors at zero, which zeroes every
        ' pressure computed below. Factors fall as more lanes are loaded, so wider multi-lane
        ' spreads are not simply sums of single-lane loads.
        Select Case PipeSpec
            Case Specification.Standard
                lf_Truck1 = 1.0
                lf_Truck2 = 1.0
                lf_Truck3 = 0.9
                lf_Truck4 = 0.75
            Case Specification.LRFD4thEd
                lf_Truck1 = 1.2
                lf_Truck2 = 1.0
                lf_Truck3 = 0.85
                lf_Truck4 = 0.65
            Case Specification.LRFD7thEd
                lf_Truck1 = 1.2
                lf_Truck2 = 1.0
                lf_Truck3 = 0.85
                lf_Truck4 = 0.65
            Case Specification.LRFD8thEd
                lf_Truck1 = 1.2
                lf_Truck2 = 1.0
                lf_Truck3 = 0.85
                lf_Truck4 = 0.65
            Case Specification.CHBDC
                lf_Truck1 = 1.0
                lf_Truck2 = 0.9
                lf_Truck3 = 0.8
                lf_Truck4 = 0.7
        End Select
        'Determine top of sidefill above top of pipe
        t_BU = BDATA(3)
        '--- Determine pipe's outside and inside width
        If frmInput1a.optCircular.Checked = True Then
            t_PO = (2.0# * (BDATA(1) + BDATA(6))) / 12.0#
            t_PI = t_PO
        Else
            t_PO = (BDATA(41) + 2 * BDATA(6)) / 12.0#
            t_PI = (BDATA(42) + 2 * BDATA(6)) / 12.0#
        End If
        'Determine Truck load from BDATA.
        AxleLoad = BDATA(43)
        TandemLoad = BDATA(44)
        TireLength = BDATA(45) / 12.0#
        TireWidth = BDATA(46) / 12.0#
        DistributionFactor = CDbl(LLDF)
        ' The computed factor is linear in 2*BDATA(1) and clamped to the range 1.15 to 1.75. For
        ' example, 2*BDATA(1) = 60 gives 0.6*(36/72)+1.15 = 1.45; at 24 or below it is 1.15, and
        ' at 96 or above it is 1.75.
        If ComputeDistributionFactor = True Then
            'LLDF from formula in AASHTO for live load shared by one pipe
            DistributionFactor = (1.75 - 1.15) * ((BDATA(1) * 2 - 24) / 72) + 1.15
            If DistributionFactor < 1.15 Then DistributionFactor = 1.15
            If DistributionFactor > 1.75 Then DistributionFactor = 1.75
        End If
        'Lane Load
        w_Lane = BDATA(47) / 1000
        ImpactFactor = CDbl(IPTF)
        'Load Distribution Width
        t_courseDelta1 = 242 * (t_PI * 12) ^ -1.97 + 0.855
        t_courseDelta2 = t_PI * t_courseDelta1
        t_courseDelta2 = Math.Min(t_courseDelta2, 4.5)
        ' The spread across the pipe is built from the tire width here and the band is chosen by
        ' SpreadAxle. The Else path builds the same kind of spread from the tire length and
        ' chooses its band by WidthAxle instead.
        If Val(DOT) = 0 Then
            ' The three variants differ only in the last term: 0.06 times 2*BDATA(1)/12, the
            ' capped t_courseDelta2, or 1.3125*t_PI. Example for the default variant: TireWidth
            ' 20/12 = 1.667, factor 1.15, t_BU 2 and t_PI 3 give 1.667 + 2.3 + 3.94 = 7.9, which
            ' lands in the multi-lane band.
            If PipeSpec = Specification.LRFD7thEd Then
                SpreadAxle = TireWidth + DistributionFactor * t_BU + 0.06 * (BDATA(1) * 2) / 12
            ElseIf PipeSpec = Specification.LRFD8thEd Then
                SpreadAxle = TireWidth + DistributionFactor * t_BU + t_courseDelta2
            Else
                SpreadAxle = TireWidth + DistributionFactor * t_BU + 1.3125 * t_PI
            End If
            '--- Single axle
            If SpreadAxle <= 4 Then
                PL = AxleLoad / 2
                WidthAxle = TireWidth + DistributionFactor * t_BU
                LengthAxle = TireLength + DistributionFactor * t_BU
                PressAxle1 = PL * lf_Truck1 / (LengthAxle * WidthAxle)
                If LengthAxle > t_PO Then
                    EffLengthAxle = t_PO
                Else
                    EffLengthAxle = LengthAxle
                End If
                LineLoadAxle1 = PressAxle1 * EffLengthAxle * WidthAxle / SpreadAxle
                AL2Axle = SpreadAxle
                PLAxle = PL
            ElseIf SpreadAxle > 4 And SpreadAxle <= 6 Then
                LoadAxle2 = AxleLoad
                SpreadAxle2 = 4 + SpreadAxle
                LengthAxle = TireLength + DistributionFactor * t_BU
                WidthAxle2 = 4 + TireWidth + DistributionFactor * t_BU
                PressAxle2 = LoadAxle2 * lf_Truck2 / (LengthAxle * WidthAxle2)
                If LengthAxle > t_PO Then
                    EffLengthAxle = t_PO
                Else
                    EffLengthAxle = LengthAxle
                End If
                LineLoadAxle2 = PressAxle2 * EffLengthAxle * WidthAxle2 / SpreadAxle2
                AL2Axle = SpreadAxle2
                PLAxle = LoadAxle2
            Else
                ' Two, three and four lanes widen width and spread by 16, 26 and 36 and carry 2, 3
                ' and 4 times the axle load with their own factors. All three share one clipped
                ' length EffLengthAxle.
                SpreadAxle2T = 16 + SpreadAxle
                SpreadAxle3T = 26 + SpreadAxle
                SpreadAxle4T = 36 + SpreadAxle
                WidthAxle2T = 16 + TireWidth + DistributionFactor * t_BU
                WidthAxle3T = 26 + TireWidth + DistributionFactor * t_BU
                WidthAxle4T = 36 + TireWidth + DistributionFactor * t_BU
                LengthAxle = TireLength + DistributionFactor * t_BU
                PressAxle2T = 2 * AxleLoad * lf_Truck2 / (LengthAxle * WidthAxle2T)
                PressAxle3T = 3 * AxleLoad * lf_Truck3 / (LengthAxle * WidthAxle3T)
                PressAxle4T = 4 * AxleLoad * lf_Truck4 / (LengthAxle * WidthAxle4T)
                If LengthAxle > t_PO Then
                    EffLengthAxle = t_PO
                Else
                    EffLengthAxle = LengthAxle
                End If
                LineLoadAxle2T = PressAxle2T * EffLengthAxle * WidthAxle2T / SpreadAxle2T
                LineLoadAxle3T = PressAxle3T * EffLengthAxle * WidthAxle3T / SpreadAxle3T
                LineLoadAxle4T = PressAxle4T * EffLengthAxle * WidthAxle4T / SpreadAxle4T
                LineLoadAxleMulti = LineLoadAxle2T
                AL2Axle = SpreadAxle2T
                PLAxle = 2 * AxleLoad
                ' Strict comparisons mean a tie keeps the case with fewer lanes. The 4-lane test
                ' compares against the running maximum, so it must follow the 3-lane test.
                If LineLoadAxle2T < LineLoadAxle3T Then
                    LineLoadAxleMulti = LineLoadAxle3T
                    AL2Axle = SpreadAxle3T
                    PLAxle = 3 * AxleLoad
                End If
                If LineLoadAxleMulti < LineLoadAxle4T Then
                    LineLoadAxleMulti = LineLoadAxle4T
                    AL2Axle = SpreadAxle4T
                    PLAxle = 4 * AxleLoad
                End If
            End If
            ' The winning case's clipped length is kept for AL1, in the units used above; it is
            ' scaled by 12 only when copied to AL1.
            AL1Axle = EffLengthAxle
            XZR = 12 * TireLength / 2
            '--- Tandem axles
            If SpreadAxle <= 4 Then
                LoadTandem1 = TandemLoad
                WidthTandem1 = TireWidth + DistributionFactor * t_BU
                LengthTandem = 4 + TireLength + DistributionFactor * t_BU
                PressTandem1 = LoadTandem1 * lf_Truck1 / (LengthTandem * WidthTandem1)
                If LengthTandem > t_PO Then
                    EffLengthTandem = t_PO
                Else
                    EffLengthTandem = LengthTandem
                End If
                LineLoadTandem1 = PressTandem1 * EffLengthTandem * WidthTandem1 / SpreadAxle
                AL2Tandem = SpreadAxle
                PLTandem = LoadTandem1
            ElseIf SpreadAxle > 4 And SpreadAxle <= 6 Then
                LoadTandem2 = 2 * TandemLoad
                SpreadTandem2 = 4 + SpreadAxle
                LengthTandem = 4 + TireLength + DistributionFactor * t_BU
                WidthTandem2 = 4 + TireWidth + DistributionFactor * t_BU
                PressTandem2 = LoadTandem2 * lf_Truck2 / (LengthTandem * WidthTandem2)
                If LengthTandem > t_PO Then
                    EffLengthTandem = t_PO
                Else
                    EffLengthTandem = LengthTandem
                End If
                LineLoadTandem2 = PressTandem2 * EffLengthTandem * WidthTandem2 / SpreadTandem2
                AL2Tandem = SpreadTandem2
                PLTandem = LoadTandem2
            Else
                SpreadTandem2T = 16 + SpreadAxle
                SpreadTandem3T = 26 + SpreadAxle
                SpreadTandem4T = 36 + SpreadAxle
                WidthTandem2T = 16 + TireWidth + DistributionFactor * t_BU
                WidthTandem3T = 26 + TireWidth + DistributionFactor * t_BU
                WidthTandem4T = 36 + TireWidth + DistributionFactor * t_BU
                LengthTandem = 4 + TireLength + DistributionFactor * t_BU
                PressTandem2T = 4 * TandemLoad * lf_Truck2 / (LengthTandem * WidthTandem2T)
                PressTandem3T = 6 * TandemLoad * lf_Truck3 / (LengthTandem * WidthTandem3T)
                PressTandem4T = 8 * TandemLoad * lf_Truck4 / (LengthTandem * WidthTandem4T)
                If LengthTandem > t_PO Then
                    EffLengthTandem = t_PO
                Else
                    EffLengthTandem = LengthTandem
                End If
                LineLoadTandem2T = PressTandem2T * EffLengthTandem * WidthTandem2T / SpreadTandem2T
                LineLoadTandem3T = PressTandem3T * EffLengthTandem * WidthTandem3T / SpreadTandem3T
                LineLoadTandem4T = PressTandem4T * EffLengthTandem * WidthTandem4T / SpreadTandem4T
                LineLoadTandemMulti = LineLoadTandem2T
                AL2Tandem = SpreadTandem2T
                PLTandem = 4 * TandemLoad
                ' Same tie rule as for single axles: fewer lanes win unless a wider case is
                ' strictly larger.
                If LineLoadTandem2T < LineLoadTandem3T Then
                    LineLoadTandemMulti = LineLoadTandem3T
                    AL2Tandem = SpreadTandem3T
                    PLTandem = 6 * TandemLoad
                End If
                If LineLoadTandemMulti < LineLoadTandem4T Then
                    LineLoadTandemMulti = LineLoadTandem4T
                    AL2Tandem = SpreadTandem4T
                    PLTandem = 8 * TandemLoad
                End If
            End If
            AL1Tandem = EffLengthTandem
            ' Tandem offset adds 24 to the half tire length scaled by 12, whereas the single-axle
            ' XZR above is the half length alone.
            XZRTandem = 24 + TireLength * 12 / 2
            '--- Governing load
            If SpreadAxle <= 4 Then
                GLL = LineLoadAxle1
                AL1 = AL1Axle * 12
                AL2 = AL2Axle
                PL = PLAxle
                XZR = XZR
                If GLL < LineLoadTandem1 Then
                    GLL = LineLoadTandem1
                    AL1 = AL1Tandem * 12
                    AL2 = AL2Tandem
                    PL = PLTandem
                    XZR = XZRTandem
                End If
            ElseIf SpreadAxle > 4 And SpreadAxle <= 6 Then
                GLL = LineLoadAxle2
                AL1 = AL1Axle * 12
                AL2 = AL2Axle
                PL = PLAxle
                XZR = XZR
                If GLL < LineLoadTandem2 Then
                    GLL = LineLoadTandem2
                    AL1 = AL1Tandem * 12
                    AL2 = AL2Tandem
                    PL = PLTandem
                    XZR = XZRTandem
                End If
            Else
                GLL = LineLoadAxleMulti
                AL1 = AL1Axle * 12
                AL2 = AL2Axle
                PL = PLAxle
                XZR = XZR
                If GLL < LineLoadTandemMulti Then
                    GLL = LineLoadTandemMulti
                    AL1 = AL1Tandem * 12
                    AL2 = AL2Tandem
                    PL = PLTandem
                    XZR = XZRTandem
                End If
            End If
            ' ImpactFactor scales GLL only after selection. The lane term w_Lane*t_PO goes into
            ' TLL and leaves GLL without it, unlike the LRFD routines.
            GLL *= ImpactFactor
            If IncludeLaneLoad Then
                TLL = w_Lane * t_PO + GLL
            Else
                TLL = GLL
            End If
            ' Both derive from ROUT and the chosen XZR with fixed coefficients and are not
            ' clamped, so H2 turns negative whenever XZR exceeds ROUT. AOLL is the routine that
            ' clamps them.
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        Else
            ' Here width and length both start from the tire length. The spread SpreadAxleAlt uses
            ' the same three spec variants as SpreadAxle, again built on the tire length.
            WidthAxle = TireLength + DistributionFactor * t_BU
            LengthAxle = TireLength + DistributionFactor * t_BU
            If PipeSpec = Specification.LRFD7thEd Then
                SpreadAxleAlt = TireLength + DistributionFactor * t_BU + 0.06 * (BDATA(1) * 2) / 12
            ElseIf PipeSpec = Specification.LRFD8thEd Then
                SpreadAxleAlt = TireLength + DistributionFactor * t_BU + t_courseDelta2
            Else
                SpreadAxleAlt = TireLength + DistributionFactor * t_BU + 1.3125 * t_PI
            End If
            '--- Single axle
            If WidthAxle <= 4 Then
                PL = AxleLoad / 2
                WidthAxle = TireWidth + DistributionFactor * t_BU
                PressAxle1 = PL * lf_Truck1 / (LengthAxle * WidthAxle)
                If WidthAxle > t_PO Then
                    EffLengthAxle = t_PO
                Else
                    EffLengthAxle = WidthAxle
                End If
                LineLoadAxle1 = PressAxle1 * EffLengthAxle * LengthAxle / SpreadAxleAlt
                AL1Axle = EffLengthAxle
                PLAxle = PL
            ElseIf WidthAxle > 4 And WidthAxle <= 6 Then
                LoadAxle2 = AxleLoad
                SpreadAxle2 = 4 + WidthAxle
                PressAxle2 = LoadAxle2 * lf_Truck2 / (LengthAxle * SpreadAxle2)
                If SpreadAxle2 > t_PO Then
                    EffLengthAxle = t_PO
                Else
                    EffLengthAxle = SpreadAxle2
                End If
                LineLoadAxle2 = PressAxle2 * EffLengthAxle * LengthAxle / SpreadAxleAlt
                AL1Axle = EffLengthAxle
                PLAxle = LoadAxle2
            Else
                SpreadAxle2T = 16 + WidthAxle
                SpreadAxle3T = 26 + WidthAxle
                SpreadAxle4T = 36 + WidthAxle
                PressAxle2T = 2 * AxleLoad * lf_Truck2 / (LengthAxle * SpreadAxle2T)
                PressAxle3T = 3 * AxleLoad * lf_Truck3 / (LengthAxle * SpreadAxle3T)
                PressAxle4T = 4 * AxleLoad * lf_Truck4 / (LengthAxle * SpreadAxle4T)
                If SpreadAxle2T > t_PO Then
                    EffLengthAxle2T = t_PO
                Else
                    EffLengthAxle2T = SpreadAxle2T
                End If
                If SpreadAxle3T > t_PO Then
                    EffLengthAxle3T = t_PO
                Else
                    EffLengthAxle3T = SpreadAxle3T
                End If
                If SpreadAxle4T > t_PO Then
                    EffLengthAxle4T = t_PO
                Else
                    EffLengthAxle4T = SpreadAxle4T
                End If
                LineLoadAxle2T = PressAxle2T * EffLengthAxle2T * LengthAxle / SpreadAxleAlt
                LineLoadAxle3T = PressAxle3T * EffLengthAxle3T * LengthAxle / SpreadAxleAlt
                LineLoadAxle4T = PressAxle4T * EffLengthAxle4T * LengthAxle / SpreadAxleAlt
                LineLoadAxleMulti = LineLoadAxle2T
                AL1Axle = EffLengthAxle2T
                PLAxle = 2 * AxleLoad
                If LineLoadAxle2T < LineLoadAxle3T Then
                    LineLoadAxleMulti = LineLoadAxle3T
                    AL1Axle = EffLengthAxle3T
                    PLAxle = 3 * AxleLoad
                End If
                If LineLoadAxleMulti < LineLoadAxle4T Then
                    LineLoadAxleMulti = LineLoadAxle4T
                    AL1Axle = EffLengthAxle4T
                    PLAxle = 4 * AxleLoad
                End If
            End If
            ' AL2 comes from the alternate spread whatever band won; AL1 came from the band's
            ' clipped width. XZR uses the tire width here, where the first path used the tire
            ' length.
            AL2Axle = SpreadAxleAlt
            XZR = 12 * TireWidth / 2
            '--- Tandem axles
            LengthTandem = 4 + TireLength + DistributionFactor * t_BU
            If PipeSpec = Specification.LRFD7thEd Then
                SpreadTandemAlt = 4 + TireLength + DistributionFactor * t_BU + 0.06 * (BDATA(1) * 2) / 12
            ElseIf PipeSpec = Specification.LRFD8thEd Then
                SpreadTandemAlt = 4 + TireLength + DistributionFactor * t_BU + t_courseDelta2
            Else
                SpreadTandemAlt = 4 + TireLength + DistributionFactor * t_BU + 1.3125 * t_PI
            End If
            If WidthAxle <= 4 Then
                LoadTandem1 = TandemLoad
                WidthAxle = TireWidth + DistributionFactor * t_BU
                PressTandem1 = LoadTandem1 * lf_Truck1 / (LengthTandem * WidthAxle)
                If WidthAxle > t_PO Then
                    EffLengthTandem = t_PO
                Else
                    EffLengthTandem = WidthAxle
                End If
                LineLoadTandem1 = PressTandem1 * EffLengthTandem * LengthTandem / SpreadTandemAlt
                AL1Tandem = EffLengthTandem
                PLTandem = LoadTandem1
            ElseIf WidthAxle > 4 And WidthAxle <= 6 Then
                LoadTandem2 = 2 * TandemLoad
                SpreadTandem2 = 4 + WidthAxle
                PressTandem2 = LoadTandem2 * lf_Truck2 / (LengthTandem * SpreadTandem2)
                If SpreadTandem2 > t_PO Then
                    EffLengthTandem = t_PO
                Else
                    EffLengthTandem = SpreadTandem2
                End If
                LineLoadTandem2 = PressTandem2 * EffLengthTandem * LengthTandem / SpreadTandemAlt
                AL1Tandem = EffLengthTandem
                PLTandem = LoadTandem2
            Else
                ' Same lane widening by 16, 26 and 36 as the single axle, with 4, 6 and 8 times
                ' TandemLoad; each widened width is clipped to t_PO separately.
                SpreadTandem2T = 16 + WidthAxle
                SpreadTandem3T = 26 + WidthAxle
                SpreadTandem4T = 36 + WidthAxle
                PressTandem2T = 4 * TandemLoad * lf_Truck2 / (LengthTandem * SpreadTandem2T)
                PressTandem3T = 6 * TandemLoad * lf_Truck3 / (LengthTandem * SpreadTandem3T)
                PressTandem4T = 8 * TandemLoad * lf_Truck4 / (LengthTandem * SpreadTandem4T)
                If SpreadTandem2T > t_PO Then
                    EffLengthTandem2T = t_PO
                Else
                    EffLengthTandem2T = SpreadTandem2T
                End If
                If SpreadTandem3T > t_PO Then
                    EffLengthTandem3T = t_PO
                Else
                    EffLengthTandem3T = SpreadTandem3T
                End If
                If SpreadTandem4T > t_PO Then
                    EffLengthTandem4T = t_PO
                Else
                    EffLengthTandem4T = SpreadTandem4T
                End If
                LineLoadTandem2T = PressTandem2T * EffLengthTandem2T * LengthTandem / SpreadTandemAlt
                LineLoadTandem3T = PressTandem3T * EffLengthTandem3T * LengthTandem / SpreadTandemAlt
                LineLoadTandem4T = PressTandem4T * EffLengthTandem4T * LengthTandem / SpreadTandemAlt
                LineLoadTandemMulti = LineLoadTandem2T
                AL1Tandem = EffLengthTandem2T
                PLTandem = 4 * TandemLoad
                If LineLoadTandem2T < LineLoadTandem3T Then
                    LineLoadTandemMulti = LineLoadTandem3T
                    AL1Tandem = EffLengthTandem3T
                    PLTandem = 6 * TandemLoad
                End If
                If LineLoadTandemMulti < LineLoadTandem4T Then
                    LineLoadTandemMulti = LineLoadTandem4T
                    AL1Tandem = EffLengthTandem4T
                    PLTandem = 8 * TandemLoad
                End If
            End If
            AL2Tandem = SpreadTandemAlt
            XZRTandem = 24 + TireWidth * 12 / 2
            '--- Governing load
            If WidthAxle <= 4 Then
                GLL = LineLoadAxle1
                AL1 = AL1Axle * 12
                AL2 = AL2Axle
                PL = PLAxle
                XZR = XZR
                If GLL < LineLoadTandem1 Then
                    GLL = LineLoadTandem1
                    AL1 = AL1Tandem * 12
                    AL2 = AL2Tandem
                    PL = PLTandem
                    XZR = XZRTandem
                End If
            ElseIf WidthAxle > 4 And WidthAxle <= 6 Then
                GLL = LineLoadAxle2
                AL1 = AL1Axle * 12
                AL2 = AL2Axle
                PL = PLAxle
                XZR = XZR
                If GLL < LineLoadTandem2 Then
                    GLL = LineLoadTandem2
                    AL1 = AL1Tandem * 12
                    AL2 = AL2Tandem
                    PL = PLTandem
                    XZR = XZRTandem
                End If
            Else
                GLL = LineLoadAxleMulti
                AL1 = AL1Axle * 12
                AL2 = AL2Axle
                PL = PLAxle
                XZR = XZR
                If GLL < LineLoadTandemMulti Then
                    GLL = LineLoadTandemMulti
                    AL1 = AL1Tandem * 12
                    AL2 = AL2Tandem
                    PL = PLTandem
                    XZR = XZRTandem
                End If
            End If
            ' Impact and lane load are applied exactly as in the first path, with the lane load
            ' added to TLL only.
            GLL *= ImpactFactor
            If IncludeLaneLoad Then
                TLL = w_Lane * t_PO + GLL
            Else
                TLL = GLL
            End If
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        End If
    End Sub

    ''' <summary>
    ''' Variant for the LRFD 7th-edition rules. With Val(DOT) = 0 it compares one axle, two axles 14
    ''' apart and a tandem in one lane, with a halving factor in a mid-depth range. Otherwise it
    ''' compares six one-lane cases and nine multi-lane cases and keeps the largest. Both paths add
    ''' the lane load into GLL, zero the result under deep fill, and set TLL, PL, AL1, AL2, H1 and
    ''' H2. XZR comes from the tire length before the branch.
    ''' </summary>
    Sub HWLL_LRFD_7thEd()
        'LRFD load factors for one, two, three and four loaded lanes
        Dim lf_Truck = New Double() {1.2, 1.0, 0.85, 0.65}
        Dim TU As Double                 'top of backfill to top of pipe
        Dim PO As Double                 'Pipe outside diameter
        Dim PI As Double                 'pipe inside diameter
        Dim AxleLoad As Double
        Dim TandemLoad As Double
        Dim TireLength As Double
        Dim TireWidth As Double
        Dim w_Lane As Double             'Lane Load per length in kips/foot
        Dim LDFWidth1 As Double
        Dim LDFWidth2 As Double
        Dim LiveLoad As Double

        'Determine top of sidefill above top of pipe
        TU = BDATA(3)
        '--- Determine pipe's outside and inside width
        If frmInput1a.optCircular.Checked = True Then
            PO = (2.0# * (BDATA(1) + BDATA(6))) / 12.0#
            PI = PO
        Else
            PO = (BDATA(41) + 2 * BDATA(6)) / 12.0#
            PI = (BDATA(42) + 2 * BDATA(6)) / 12.0#
        End If
        'Determine Truck load from BDATA.
        AxleLoad = BDATA(43)
        TandemLoad = BDATA(44)
        TireLength = BDATA(45) / 12.0#
        TireWidth = BDATA(46) / 12.0#
        XZR = 12 * TireLength / 2
        DistributionFactor = CDbl(LLDF)
        If ComputeDistributionFactor = True Then
            'LLDF from formula in AASHTO for live load shared by one pipe
            DistributionFactor = (1.75 - 1.15) * ((BDATA(1) * 2 - 24) / 72) + 1.15
            If DistributionFactor < 1.15 Then DistributionFactor = 1.15
            If DistributionFactor > 1.75 Then DistributionFactor = 1.75
        End If
        'Lane Load
        w_Lane = BDATA(47) / 1000
        ImpactFactor = CDbl(IPTF)
        ' DiamOut and DiamIn are rebuilt from BDATA(12) and BDATA(6), separately from PO and PI
        ' above. Clipping and the deep-fill test use DiamOut, while the lane load below multiplies
        ' by PO, so for non-circular shapes these widths can differ.
        DiamOut = (BDATA(6) * 2 + BDATA(12)) / 12
        DiamIn = BDATA(12) / 12
        'Load Distribution Width
        LDFWidth1 = 242 * (PI * 12) ^ -1.97 + 0.855
        LDFWidth2 = PI * LDFWidth1
        LDFWidth2 = Math.Min(LDFWidth2, 4.5)
        If Val(DOT) = 0 Then
            Dim WidthWheel As Double
            Dim DepthInteraction As Double       'boundary of TU when wheel loads interact
            Dim MultiFactor As Double
            Dim WidthEff As Double
            Dim LengthWheel As Double
            Dim PressSingle As Double
            Dim LoadSingle As Double
            Dim AL1Single As Double
            Dim AL2Single As Double
            Dim PressDouble As Double
            Dim LoadDouble As Double
            Dim AL1Double As Double
            Dim AL2Double As Double
            Dim PLDouble As Double
            Dim DepthInteractionTandem As Double
            Dim PressTandemAxle As Double
            Dim TandemGap As Double
            Dim LoadTandemAxle As Double
            Dim AL1Tandem As Double
            Dim MaxLoadAxle As Double

            ' At cover TU below 2 the spread formula is replaced by (96 + 1.44*DiamIn)/12, which
            ' does not depend on the tire or the distribution factor.
            WidthWheel = TireWidth + DistributionFactor * TU + 0.06 * (BDATA(1) * 2) / 12
            If TU < 2 Then
                WidthWheel = (96 + 1.44 * DiamIn) / 12
            End If
            ' This is the cover at which the formula width would reach 6, solved for TU. Example:
            ' TireWidth 1.667, DiamIn 3 and factor 1.15 give (6 - 1.667 - 0.18)/1.15, about 3.61.
            ' Cover from 2 up to 3.61 then halves every pressure through MultiFactor.
            DepthInteraction = (6 - TireWidth - 0.06 * DiamIn) / DistributionFactor
            MultiFactor = 1
            If TU < DepthInteraction And TU >= 2 Then
                MultiFactor = 0.5
            End If
            PL = AxleLoad
            WidthEff = WidthWheel
            ' The 6 is added only for TU strictly above 2. At exactly 2 neither the shallow
            ' replacement nor the widening applies, so the effective width jumps as TU crosses 2.
            If TU > 2 Then
                WidthEff += 6
            End If
            '--- Single axle
            LengthWheel = TireLength + DistributionFactor * TU
            ' Pressure is the axle load times MultiFactor, the one-lane factor and impact, over
            ' length times effective width. The load per unit width uses the length clipped to
            ' DiamOut. AL1 and AL2 record the unclipped length and the width, both scaled by 12.
            PressSingle = MultiFactor * PL * lf_Truck(0) * ImpactFactor / (LengthWheel * WidthEff)
            LoadSingle = LengthWheel * PressSingle
            If LengthWheel > DiamOut Then
                LoadSingle = DiamOut * PressSingle
            End If
            AL1Single = LengthWheel * 12
            AL2Single = WidthWheel * 12
            '--- Two axles 14 ft apart
            LengthWheel += 14
            PressDouble = MultiFactor * 2 * PL * lf_Truck(0) * ImpactFactor / (LengthWheel * WidthEff)
            LoadDouble = LengthWheel * PressDouble
            If LengthWheel > DiamOut Then
                LoadDouble = DiamOut * PressDouble
            End If
            AL1Double = LengthWheel * 12
            AL2Double = WidthWheel * 12
            PLDouble = PL * 2
            '--- Tandem axles
            DepthInteractionTandem = (6 - TireLength) / DistributionFactor
            PL = TandemLoad
            WidthEff = WidthWheel + 6
            LengthWheel = TireLength + DistributionFactor * TU
            PressTandemAxle = MultiFactor * 2 * PL * lf_Truck(0) * ImpactFactor / (LengthWheel * WidthEff)
            TandemGap = 0
            If TU < DepthInteractionTandem Then
                PressTandemAxle = MultiFactor * PL * lf_Truck(0) * ImpactFactor / (LengthWheel * WidthEff)
                TandemGap = 6 - TireLength - DistributionFactor * TU
            End If
            LoadTandemAxle = LengthWheel * PressTandemAxle
            If LengthWheel > DiamOut Then
                LoadTandemAxle = DiamOut * PressTandemAxle
            End If
            AL1Tandem = PO
            '--- Governing load
            MaxLoadAxle = Math.Max(LoadSingle, LoadDouble)
            MaxLoadAxle = Math.Max(MaxLoadAxle, LoadTandemAxle)
            If MaxLoadAxle = LoadSingle Then
                PL = AxleLoad
                AL1 = AL1Single
                AL2 = AL2Single
            ElseIf MaxLoadAxle = LoadDouble Then
                PL = PLDouble
                AL1 = AL1Double
                AL2 = AL2Double
            Else
                PL = TandemLoad
                AL1 = AL1Tandem
                AL2 = AL2Single
            End If
            GLL = MaxLoadAxle
            ' Lane load is added into GLL here, so GLL and TLL are equal in this routine.
            If IncludeLaneLoad Then
                GLL += w_Lane * PO
            End If
            'Live load is neglected for deep fill
            If TU > 8 And TU > DiamOut Then
                GLL = 0
                MaxLoadAxle = 0
                PL = 0
            End If
            TLL = GLL
            LiveLoad = GLL
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        Else
            Dim LengthShallow As Double
            Dim WidthShallow As Double
            Dim EffWidthShallow As Double
            Dim PressShallow As Double
            Dim LoadShallow As Double
            Dim WidthWheel As Double
            Dim WidthWheel2 As Double
            Dim WidthLane2 As Double
            Dim WidthLane3 As Double
            Dim WidthLane4 As Double
            Dim LengthAxle As Double
            Dim LengthTwoAxle As Double
            Dim LengthTandem As Double
            Dim PressHalfAxle As Double
            Dim PressAxle As Double
            Dim PressAxleLane2 As Double
            Dim PressAxleLane3 As Double
            Dim PressAxleLane4 As Double
            Dim PressTwoAxle As Double
            Dim PressTwoAxleLane2 As Double
            Dim PressTwoAxleLane3 As Double
            Dim PressTwoAxleLane4 As Double
            Dim PressTandem As Double
            Dim PressTandemLane2 As Double
            Dim PressTandemLane3 As Double
            Dim PressTandemLane4 As Double
            Dim EffWheel As Double
            Dim EffWheel2 As Double
            Dim EffWheelSpaced As Double
            Dim PressWheelHalf As Double
            Dim PressWheelSpaced As Double
            Dim PressTandemSpaced As Double
            Dim EffLane2 As Double
            Dim EffLane3 As Double
            Dim EffLane4 As Double
            Dim LoadHalfAxle As Double
            Dim LoadWheelSpaced As Double
            Dim LoadTandemSpaced As Double
            Dim LoadAxle As Double
            Dim LoadTwoAxle As Double
            Dim LoadTandem As Double
            Dim MaxOneLane As Double
            Dim LoadAxleLane2 As Double
            Dim LoadAxleLane3 As Double
            Dim LoadAxleLane4 As Double
            Dim LoadTwoAxleLane2 As Double
            Dim LoadTwoAxleLane3 As Double
            Dim LoadTwoAxleLane4 As Double
            Dim LoadTandemLane2 As Double
            Dim LoadTandemLane3 As Double
            Dim LoadTandemLane4 As Double
            Dim MaxMultiLane As Double
            Dim MaxLoad As Double
            Dim CriticalLoad As Double

            '--- Shallow cover, single wheel
            LengthShallow = (48 - TireLength * 12 + 1.44 * (DiamIn / 2)) / 12
            WidthShallow = DistributionFactor * TU + TireWidth
            EffWidthShallow = WidthShallow
            If WidthShallow > DiamOut Then
                EffWidthShallow = DiamOut
            End If
            PressShallow = 0.5 * AxleLoad * ImpactFactor * lf_Truck(0) / (LengthShallow * WidthShallow)
            LoadShallow = PressShallow * EffWidthShallow
            '--- Distribution widths and lengths
            WidthWheel = TireWidth + DistributionFactor * TU
            WidthWheel2 = WidthWheel + 6
            WidthLane2 = 16 + WidthWheel
            WidthLane3 = 26 + WidthWheel
            WidthLane4 = 36 + WidthWheel
            LengthAxle = TireLength + DistributionFactor * TU + 0.06 * DiamIn
            LengthTwoAxle = LengthAxle + 14
            LengthTandem = LengthAxle + 4
            '--- Pressures
            PressHalfAxle = 0.5 * AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel * LengthAxle)
            PressAxle = AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthAxle)
            PressAxleLane2 = 2 * AxleLoad * ImpactFactor * lf_Truck(1) / (WidthLane2 * LengthAxle)
            PressAxleLane3 = 3 * AxleLoad * ImpactFactor * lf_Truck(2) / (WidthLane3 * LengthAxle)
            PressAxleLane4 = 4 * AxleLoad * ImpactFactor * lf_Truck(3) / (WidthLane4 * LengthAxle)
            PressTwoAxle = 2 * AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthTwoAxle)
            PressTwoAxleLane2 = 4 * AxleLoad * ImpactFactor * lf_Truck(1) / (WidthLane2 * LengthTwoAxle)
            PressTwoAxleLane3 = 6 * AxleLoad * ImpactFactor * lf_Truck(2) / (WidthLane3 * LengthTwoAxle)
            PressTwoAxleLane4 = 8 * AxleLoad * ImpactFactor * lf_Truck(3) / (WidthLane4 * LengthTwoAxle)
            PressTandem = 2 * TandemLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthTandem)
            PressTandemLane2 = 4 * TandemLoad * ImpactFactor * lf_Truck(1) / (WidthLane2 * LengthTandem)
            PressTandemLane3 = 6 * TandemLoad * ImpactFactor * lf_Truck(2) / (WidthLane3 * LengthTandem)
            PressTandemLane4 = 8 * TandemLoad * ImpactFactor * lf_Truck(3) / (WidthLane4 * LengthTandem)
            '--- Effective widths over the pipe
            EffWheel = WidthWheel
            If WidthWheel > DiamOut Then
                EffWheel = DiamOut
            End If
            EffWheel2 = WidthWheel2
            If WidthWheel2 > DiamOut Then
                EffWheel2 = DiamOut
            End If
            ' When WidthWheel is below 4 the spaced-wheel case falls back to the single wheel:
            ' both its effective width and its pressure are replaced, so it matches LoadHalfAxle.
            EffWheelSpaced = WidthWheel + 4
            If WidthWheel + 4 > DiamOut Then
                EffWheelSpaced = DiamOut
            End If
            If WidthWheel < 4 Then
                EffWheelSpaced = EffWheel
            End If
            PressWheelHalf = AxleLoad / 2 * ImpactFactor / (WidthWheel * LengthAxle)
            PressWheelSpaced = AxleLoad * ImpactFactor / ((WidthWheel + 4) * LengthAxle)
            If WidthWheel < 4 Then
                PressWheelSpaced = PressWheelHalf
            End If
            PressTandemSpaced = 2 * TandemLoad * ImpactFactor / ((WidthWheel + 4) * LengthTandem)
            ' Min is used here, matching the If blocks above.
            EffLane2 = Math.Min(DiamOut, WidthLane2)
            EffLane3 = Math.Min(DiamOut, WidthLane3)
            EffLane4 = Math.Min(DiamOut, WidthLane4)
            '--- One lane loads
            LoadHalfAxle = PressHalfAxle * EffWheel
            LoadWheelSpaced = PressWheelSpaced * EffWheelSpaced
            LoadTandemSpaced = PressTandemSpaced * EffWheelSpaced
            LoadAxle = PressAxle * EffWheel2
            LoadTwoAxle = PressTwoAxle * EffWheel2
            LoadTandem = PressTandem * EffWheel2
            ' The overall maximum covers 6 one-lane and 9 multi-lane loads. The multi-lane loads
            ' carry their smaller lane factors, so they govern only when their wider spread does
            ' not cut the pressure too much.
            MaxOneLane = Math.Max(LoadHalfAxle, LoadWheelSpaced)
            MaxOneLane = Math.Max(MaxOneLane, LoadTandemSpaced)
            MaxOneLane = Math.Max(MaxOneLane, LoadAxle)
            MaxOneLane = Math.Max(MaxOneLane, LoadTwoAxle)
            MaxOneLane = Math.Max(MaxOneLane, LoadTandem)
            '--- Multiple lane loads
            LoadAxleLane2 = PressAxleLane2 * EffLane2
            LoadAxleLane3 = PressAxleLane3 * EffLane3
            LoadAxleLane4 = PressAxleLane4 * EffLane4
            LoadTwoAxleLane2 = PressTwoAxleLane2 * EffLane2
            LoadTwoAxleLane3 = PressTwoAxleLane3 * EffLane3
            LoadTwoAxleLane4 = PressTwoAxleLane4 * EffLane4
            LoadTandemLane2 = PressTandemLane2 * EffLane2
            LoadTandemLane3 = PressTandemLane3 * EffLane3
            LoadTandemLane4 = PressTandemLane4 * EffLane4
            MaxMultiLane = Math.Max(LoadAxleLane2, LoadAxleLane3)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadAxleLane4)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTwoAxleLane2)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTwoAxleLane3)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTwoAxleLane4)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTandemLane2)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTandemLane3)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTandemLane4)
            MaxLoad = Math.Max(MaxOneLane, MaxMultiLane)
            If TU < 2 Then
                MaxLoad = LoadShallow
            End If
            CriticalLoad = MaxLoad
            '--- Governing load case
            If CriticalLoad = LoadHalfAxle Then
                PL = 0.5 * AxleLoad
                AL1 = WidthWheel
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadWheelSpaced Then
                PL = AxleLoad
                AL1 = WidthWheel + 4
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadTandemSpaced Then
                PL = 2 * TandemLoad
                AL1 = WidthWheel + 4
                AL2 = LengthTandem
            ElseIf CriticalLoad = LoadAxle Then
                PL = AxleLoad
                AL1 = WidthWheel2
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadTwoAxle Then
                PL = AxleLoad * 2
                AL1 = WidthWheel2
                AL2 = LengthTwoAxle
            ElseIf CriticalLoad = LoadTandem Then
                PL = TandemLoad * 2
                AL1 = WidthWheel2
                AL2 = LengthTandem
            ElseIf CriticalLoad = LoadAxleLane2 Then
                PL = AxleLoad * 2
                AL1 = WidthLane2
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadAxleLane3 Then
                PL = AxleLoad * 3
                AL1 = WidthLane3
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadAxleLane4 Then
                PL = AxleLoad * 4
                AL1 = WidthLane4
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadTwoAxleLane2 Then
                PL = 4 * AxleLoad
                AL1 = WidthLane2
                AL2 = LengthTwoAxle
            ElseIf CriticalLoad = LoadTwoAxleLane3 Then
                PL = 6 * AxleLoad
                AL1 = WidthLane3
                AL2 = LengthTwoAxle
            ElseIf CriticalLoad = LoadTwoAxleLane4 Then
                PL = 8 * AxleLoad
                AL1 = WidthLane4
                AL2 = LengthTwoAxle
            ElseIf CriticalLoad = LoadTandemLane2 Then
                PL = 4 * TandemLoad
                AL1 = WidthLane2
                AL2 = LengthTandem
            ElseIf CriticalLoad = LoadTandemLane3 Then
                PL = 6 * TandemLoad
                AL1 = WidthLane3
                AL2 = LengthTandem
            ElseIf CriticalLoad = LoadTandemLane4 Then
                PL = 8 * TandemLoad
                AL1 = WidthLane4
                AL2 = LengthTandem
            End If
            GLL = CriticalLoad
            ' Lane load joins GLL after the case is chosen, so it never affects which case
            ' governs.
            If IncludeLaneLoad Then
                GLL += w_Lane * PO
            End If
            'Live load is neglected for deep fill
            If TU > 8 And TU > DiamOut Then
                GLL = 0
                PL = 0
                CriticalLoad = 0
            End If
            TLL = GLL
            LiveLoad = GLL
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        End If
    End Sub

    ''' <summary>
    ''' Variant for the LRFD 8th-edition rules. Widths and lengths are shared by both paths. The
    ''' DOT-zero path scales each load by W/(W + AASHTO_LDF_F2) and reports one length in both AL1
    ''' and AL2. The other path repeats the 7th-edition shallow, one-lane and multi-lane comparison
    ''' with the axle length widened by AASHTO_LDF_F2 instead of 0.06*DiamIn. Deep fill zeroes GLL,
    ''' AL1 and AL2.
    ''' </summary>
    Sub HWLL_LRFD_8thEd()
        'LRFD load factors for one, two, three and four loaded lanes
        Dim lf_Truck() As Double = {1.2, 1.0, 0.85, 0.65}
        Dim TU As Double                 'top of backfill to top of pipe
        Dim PO As Double
        Dim PI As Double
        Dim AxleLoad As Double
        Dim TandemLoad As Double
        Dim TireLength As Double
        Dim TireWidth As Double
        Dim w_Lane As Double
        Dim AASHTO_LDF_F1 As Double
        Dim AASHTO_LDF_F2 As Double
        Dim WidthWheel As Double
        Dim WidthWheel2 As Double
        Dim LengthWheel As Double
        Dim LengthTwoAxle As Double
        Dim LengthTandem As Double
        Dim LiveLoad As Double

        TU = BDATA(3)
        If frmInput1a.optCircular.Checked = True Then
            PO = (2 * (BDATA(1) + BDATA(6))) / 12
            PI = PO
        Else
            PO = (BDATA(41) + 2 * BDATA(6)) / 12
            PI = (BDATA(42) + 2 * BDATA(6)) / 12
        End If
        AxleLoad = BDATA(43)
        TandemLoad = BDATA(44)
        TireLength = BDATA(45) / 12
        TireWidth = BDATA(46) / 12
        XZR = 12 * TireLength / 2
        'Live Load Distribution Factor
        DistributionFactor = CDbl(LLDF)
        If ComputeDistributionFactor = True Then
            DistributionFactor = (1.75 - 1.15) * ((BDATA(1) * 2 - 24) / 72) + 1.15
            If DistributionFactor < 1.15 Then DistributionFactor = 1.15
            If DistributionFactor > 1.75 Then DistributionFactor = 1.75
        End If
        w_Lane = BDATA(47) / 1000
        ImpactFactor = CDbl(IPTF)
        DiamOut = (BDATA(6) * 2 + BDATA(12)) / 12
        DiamIn = BDATA(12) / 12
        'Load Distribution Width
        AASHTO_LDF_F1 = 242 * (PI * 12) ^ -1.97 + 0.855
        AASHTO_LDF_F2 = PI * AASHTO_LDF_F1
        AASHTO_LDF_F2 = Math.Min(AASHTO_LDF_F2, 4.5)
        ' Computed once before the branch. The DOT-zero path later clips the three lengths to
        ' DiamOut in place, so anything that reads them after that point sees clipped values.
        WidthWheel = TireWidth + DistributionFactor * TU
        WidthWheel2 = WidthWheel + 6
        LengthWheel = TireLength + DistributionFactor * TU
        LengthTwoAxle = LengthWheel + 14
        LengthTandem = LengthWheel + 4
        If Val(DOT) = 0 Then
            Dim PressHalfAxle As Double
            Dim PressAxle As Double
            Dim PressTwoAxle As Double
            Dim PressTandem As Double
            Dim PressTandem2 As Double
            Dim LoadHalfAxle As Double
            Dim LoadAxle As Double
            Dim LoadTwoAxle As Double
            Dim LoadTandem As Double
            Dim LoadTandem2 As Double
            Dim MaxLoad As Double
            Dim LoadLength As Double

            ' Pressures are computed from the full, unclipped lengths; only afterwards are the
            ' lengths cut to DiamOut. Swapping these steps would raise every pressure for wide
            ' spreads.
            PressHalfAxle = 0.5 * AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel * LengthWheel)
            PressAxle = AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthWheel)
            PressTwoAxle = 2 * AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthTwoAxle)
            PressTandem = TandemLoad * ImpactFactor * lf_Truck(0) / (WidthWheel * LengthTandem)
            PressTandem2 = 2 * TandemLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthTandem)
            LengthWheel = Math.Min(DiamOut, LengthWheel)
            LengthTwoAxle = Math.Min(DiamOut, LengthTwoAxle)
            LengthTandem = Math.Min(DiamOut, LengthTandem)
            ' Each load is pressure times clipped length times width over width plus the
            ' distribution term. Example: WidthWheel 4, AASHTO_LDF_F2 3.19 gives a ratio 4/7.19 of
            ' about 0.56, so a wider wheel spread keeps a larger share.
            LoadHalfAxle = PressHalfAxle * LengthWheel * WidthWheel / (WidthWheel + AASHTO_LDF_F2)
            LoadAxle = PressAxle * LengthWheel * WidthWheel2 / (WidthWheel2 + AASHTO_LDF_F2)
            LoadTwoAxle = PressTwoAxle * LengthTwoAxle * WidthWheel2 / (WidthWheel2 + AASHTO_LDF_F2)
            LoadTandem = PressTandem * LengthTandem * WidthWheel / (WidthWheel + AASHTO_LDF_F2)
            LoadTandem2 = PressTandem2 * LengthTandem * WidthWheel2 / (WidthWheel2 + AASHTO_LDF_F2)
            MaxLoad = Math.Max(LoadHalfAxle, LoadAxle)
            MaxLoad = Math.Max(MaxLoad, LoadTwoAxle)
            MaxLoad = Math.Max(MaxLoad, LoadTandem)
            MaxLoad = Math.Max(MaxLoad, LoadTandem2)
            ' LoadLength starts at 1 and the tests are separate Ifs, not an ElseIf chain, so on a
            ' tie the last matching case sets it. This is the reverse of the first-wins order in
            ' the 7th-edition routine.
            LoadLength = 1
            If MaxLoad = LoadHalfAxle Then
                LoadLength = LengthWheel
            End If
            If MaxLoad = LoadAxle Then
                LoadLength = LengthWheel
            End If
            If MaxLoad = LoadTwoAxle Then
                LoadLength = LengthTwoAxle
            End If
            If MaxLoad = LoadTandem Then
                LoadLength = LengthTandem
            End If
            If MaxLoad = LoadTandem2 Then
                LoadLength = LengthTandem
            End If
            AL1 = LoadLength
            AL2 = LoadLength
            GLL = MaxLoad
            ' Lane load goes into GLL after the length is chosen, as in the 7th-edition routine.
            If IncludeLaneLoad Then
                GLL += w_Lane * PO
            End If
            'Live load is neglected for deep fill
            If TU > 8 And TU > DiamOut Then
                GLL = 0
                AL1 = 0
                AL2 = 0
            End If
            TLL = GLL
            LiveLoad = GLL
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        Else
            Dim LengthShallow As Double
            Dim WidthShallow As Double
            Dim EffWidthShallow As Double
            Dim PressShallow As Double
            Dim LoadShallow As Double
            Dim WidthLane2 As Double
            Dim WidthLane3 As Double
            Dim WidthLane4 As Double
            Dim LengthAxle As Double
            Dim LengthTwoAxleLane As Double
            Dim LengthTandemLane As Double
            Dim PressHalfAxle As Double
            Dim PressAxle As Double
            Dim PressAxleLane2 As Double
            Dim PressAxleLane3 As Double
            Dim PressAxleLane4 As Double
            Dim PressTwoAxle As Double
            Dim PressTwoAxleLane2 As Double
            Dim PressTwoAxleLane3 As Double
            Dim PressTwoAxleLane4 As Double
            Dim PressTandem As Double
            Dim PressTandemLane2 As Double
            Dim PressTandemLane3 As Double
            Dim PressTandemLane4 As Double
            Dim EffWheel As Double
            Dim EffWheel2 As Double
            Dim EffWheelSpaced As Double
            Dim PressWheelHalf As Double
            Dim PressWheelSpaced As Double
            Dim PressTandemSpaced As Double
            Dim EffLane2 As Double
            Dim EffLane3 As Double
            Dim EffLane4 As Double
            Dim LoadHalfAxle As Double
            Dim LoadWheelSpaced As Double
            Dim LoadTandemSpaced As Double
            Dim LoadAxle As Double
            Dim LoadTwoAxle As Double
            Dim LoadTandem As Double
            Dim MaxOneLane As Double
            Dim LoadAxleLane2 As Double
            Dim LoadAxleLane3 As Double
            Dim LoadAxleLane4 As Double
            Dim LoadTwoAxleLane2 As Double
            Dim LoadTwoAxleLane3 As Double
            Dim LoadTwoAxleLane4 As Double
            Dim LoadTandemLane2 As Double
            Dim LoadTandemLane3 As Double
            Dim LoadTandemLane4 As Double
            Dim MaxMultiLane As Double
            Dim MaxLoad As Double
            Dim CriticalLoad As Double

            '--- Shallow cover, single wheel
            LengthShallow = (48 - TireLength * 12 + 1.44 * (DiamIn / 2)) / 12
            WidthShallow = DistributionFactor * TU + TireWidth
            EffWidthShallow = WidthShallow
            If WidthShallow > DiamOut Then
                EffWidthShallow = DiamOut
            End If
            PressShallow = 0.5 * AxleLoad * ImpactFactor * lf_Truck(0) / (LengthShallow * WidthShallow)
            LoadShallow = PressShallow * EffWidthShallow
            '--- Distribution widths and lengths
            WidthLane2 = 16 + WidthWheel
            WidthLane3 = 26 + WidthWheel
            WidthLane4 = 36 + WidthWheel
            ' The axle length adds the capped AASHTO_LDF_F2 instead of 0.06*DiamIn. The two-axle
            ' and tandem lengths add 14 and 4 to it, and all pressures below use these widened
            ' lengths.
            LengthAxle = TireLength + DistributionFactor * TU + AASHTO_LDF_F2
            LengthTwoAxleLane = LengthAxle + 14
            LengthTandemLane = LengthAxle + 4
            '--- Pressures
            PressHalfAxle = 0.5 * AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel * LengthAxle)
            PressAxle = AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthAxle)
            PressAxleLane2 = 2 * AxleLoad * ImpactFactor * lf_Truck(1) / (WidthLane2 * LengthAxle)
            PressAxleLane3 = 3 * AxleLoad * ImpactFactor * lf_Truck(2) / (WidthLane3 * LengthAxle)
            PressAxleLane4 = 4 * AxleLoad * ImpactFactor * lf_Truck(3) / (WidthLane4 * LengthAxle)
            PressTwoAxle = 2 * AxleLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthTwoAxleLane)
            PressTwoAxleLane2 = 4 * AxleLoad * ImpactFactor * lf_Truck(1) / (WidthLane2 * LengthTwoAxleLane)
            PressTwoAxleLane3 = 6 * AxleLoad * ImpactFactor * lf_Truck(2) / (WidthLane3 * LengthTwoAxleLane)
            PressTwoAxleLane4 = 8 * AxleLoad * ImpactFactor * lf_Truck(3) / (WidthLane4 * LengthTwoAxleLane)
            PressTandem = 2 * TandemLoad * ImpactFactor * lf_Truck(0) / (WidthWheel2 * LengthTandemLane)
            PressTandemLane2 = 4 * TandemLoad * ImpactFactor * lf_Truck(1) / (WidthLane2 * LengthTandemLane)
            PressTandemLane3 = 6 * TandemLoad * ImpactFactor * lf_Truck(2) / (WidthLane3 * LengthTandemLane)
            PressTandemLane4 = 8 * TandemLoad * ImpactFactor * lf_Truck(3) / (WidthLane4 * LengthTandemLane)
            '--- Effective widths over the pipe
            EffWheel = WidthWheel
            If WidthWheel > DiamOut Then
                EffWheel = DiamOut
            End If
            EffWheel2 = WidthWheel2
            If WidthWheel2 > DiamOut Then
                EffWheel2 = DiamOut
            End If
            EffWheelSpaced = WidthWheel + 4
            If WidthWheel + 4 > DiamOut Then
                EffWheelSpaced = DiamOut
            End If
            If WidthWheel < 4 Then
                EffWheelSpaced = EffWheel
            End If
            PressWheelHalf = AxleLoad / 2 * ImpactFactor / (WidthWheel * LengthAxle)
            PressWheelSpaced = AxleLoad * ImpactFactor / ((WidthWheel + 4) * LengthAxle)
            If WidthWheel < 4 Then
                PressWheelSpaced = PressWheelHalf
            End If
            PressTandemSpaced = 2 * TandemLoad * ImpactFactor / ((WidthWheel + 4) * LengthTandemLane)
            EffLane2 = Math.Min(DiamOut, WidthLane2)
            EffLane3 = Math.Min(DiamOut, WidthLane3)
            EffLane4 = Math.Min(DiamOut, WidthLane4)
            '--- One lane loads
            LoadHalfAxle = PressHalfAxle * EffWheel
            LoadWheelSpaced = PressWheelSpaced * EffWheelSpaced
            LoadTandemSpaced = PressTandemSpaced * EffWheelSpaced
            LoadAxle = PressAxle * EffWheel2
            LoadTwoAxle = PressTwoAxle * EffWheel2
            LoadTandem = PressTandem * EffWheel2
            MaxOneLane = Math.Max(LoadHalfAxle, LoadWheelSpaced)
            MaxOneLane = Math.Max(MaxOneLane, LoadTandemSpaced)
            MaxOneLane = Math.Max(MaxOneLane, LoadAxle)
            MaxOneLane = Math.Max(MaxOneLane, LoadTwoAxle)
            MaxOneLane = Math.Max(MaxOneLane, LoadTandem)
            '--- Multiple lane loads
            LoadAxleLane2 = PressAxleLane2 * EffLane2
            LoadAxleLane3 = PressAxleLane3 * EffLane3
            LoadAxleLane4 = PressAxleLane4 * EffLane4
            LoadTwoAxleLane2 = PressTwoAxleLane2 * EffLane2
            LoadTwoAxleLane3 = PressTwoAxleLane3 * EffLane3
            LoadTwoAxleLane4 = PressTwoAxleLane4 * EffLane4
            LoadTandemLane2 = PressTandemLane2 * EffLane2
            LoadTandemLane3 = PressTandemLane3 * EffLane3
            LoadTandemLane4 = PressTandemLane4 * EffLane4
            MaxMultiLane = Math.Max(LoadAxleLane2, LoadAxleLane3)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadAxleLane4)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTwoAxleLane2)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTwoAxleLane3)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTwoAxleLane4)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTandemLane2)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTandemLane3)
            MaxMultiLane = Math.Max(MaxMultiLane, LoadTandemLane4)
            ' Same combination as the 7th edition: the larger of one-lane and multi-lane maxima,
            ' replaced by LoadShallow when TU is below 2.
            MaxLoad = Math.Max(MaxOneLane, MaxMultiLane)
            If TU < 2 Then
                MaxLoad = LoadShallow
            End If
            CriticalLoad = MaxLoad
            '--- Governing load case
            If CriticalLoad = LoadHalfAxle Then
                PL = 0.5 * AxleLoad
                AL1 = WidthWheel
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadWheelSpaced Then
                PL = AxleLoad
                AL1 = WidthWheel + 4
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadTandemSpaced Then
                PL = 2 * TandemLoad
                AL1 = WidthWheel + 4
                AL2 = LengthTandemLane
            ElseIf CriticalLoad = LoadAxle Then
                PL = AxleLoad
                AL1 = WidthWheel2
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadTwoAxle Then
                PL = AxleLoad * 2
                AL1 = WidthWheel2
                AL2 = LengthTwoAxleLane
            ElseIf CriticalLoad = LoadTandem Then
                PL = TandemLoad * 2
                AL1 = WidthWheel2
                AL2 = LengthTandemLane
            ElseIf CriticalLoad = LoadAxleLane2 Then
                PL = AxleLoad * 2
                AL1 = WidthLane2
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadAxleLane3 Then
                PL = AxleLoad * 3
                AL1 = WidthLane3
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadAxleLane4 Then
                PL = AxleLoad * 4
                AL1 = WidthLane4
                AL2 = LengthAxle
            ElseIf CriticalLoad = LoadTwoAxleLane2 Then
                PL = 4 * AxleLoad
                AL1 = WidthLane2
                AL2 = LengthTwoAxleLane
            ElseIf CriticalLoad = LoadTwoAxleLane3 Then
                PL = 6 * AxleLoad
                AL1 = WidthLane3
                AL2 = LengthTwoAxleLane
            ElseIf CriticalLoad = LoadTwoAxleLane4 Then
                PL = 8 * AxleLoad
                AL1 = WidthLane4
                AL2 = LengthTwoAxleLane
            ElseIf CriticalLoad = LoadTandemLane2 Then
                PL = 4 * TandemLoad
                AL1 = WidthLane2
                AL2 = LengthTandemLane
            ElseIf CriticalLoad = LoadTandemLane3 Then
                PL = 6 * TandemLoad
                AL1 = WidthLane3
                AL2 = LengthTandemLane
            ElseIf CriticalLoad = LoadTandemLane4 Then
                PL = 8 * TandemLoad
                AL1 = WidthLane4
                AL2 = LengthTandemLane
            End If
            GLL = CriticalLoad
            If IncludeLaneLoad Then
                GLL += w_Lane * PO
            End If
            'Live load is neglected for deep fill
            If TU > 8 And TU > DiamOut Then
                GLL = 0
                AL1 = 0
                AL2 = 0
            End If
            TLL = GLL
            LiveLoad = GLL
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        End If
    End Sub

    'Alternate live loads
    Sub AOLL()
        ' ROUT*2 divided by 12, used in the rigid-pavement branch both in the pressure and as the
        ' cap on AL1.
        Dim PipeWidth As Double = ROUT * 2 / 12
        ' Case 2 takes the load and footprint straight from BDATA(54) to BDATA(57); any other
        ' value takes the rigid-pavement route through the CSV tables.
        Dim CaseOn As Integer = CInt(Val(BDATA(53)))
        Dim AL16AOLL As Double
        Dim AASHTOR12 As Double
        Dim FillThicknessAOLL As Double
        Dim Coefficient As Double
        Dim Pressure As Double
        Dim WidthPipe As Double
        Dim WidthSpread As Double
        If CaseOn = 2 Then
            PL = BDATA(54)
            AL16AOLL = BDATA(55)
            AASHTOR12 = BDATA(56)
            FillThicknessAOLL = BDATA(57)
            ' Each footprint dimension grows by FillThicknessAOLL times Fill. TLL is then the load
            ' over AL2 alone, computed before AL1 is scaled by 12, so the scaling does not affect
            ' TLL.
            AL2 = AL16AOLL / 12 + FillThicknessAOLL * Fill
            AL1 = AASHTOR12 / 12 + FillThicknessAOLL * Fill
            TLL = PL / AL2
            AL1 *= 12
            ' XZR is half of the value read as AASHTOR12, and H1 and H2 are taken from ROUT alone
            ' without subtracting XZR, unlike the other routines.
            XZR = AASHTOR12 / 2
            H2 = ROUT / 0.875
            H1 = 0.5186 * ROUT
        Else
            ' Opt1 selects the one-column table in Coefficients1.csv; otherwise the offset table
            ' in Coefficients2.csv is used. IIf returns an Object, so the comparison below is
            ' late-bound.
            Dim LoadMethod As Object = IIf(frmLLP2.Opt1.Checked, 1, 2)
            Dim WheelLoad As Double = BDATA(48)
            Dim PavementThickness As Double = BDATA(50)
            Dim StiffnessRadius As Double = CDbl(frmLLP2.TRigid7.Text) / conv(unit, 2)
            ' The depth ratio is the cover times 12 minus pavement thickness, over the stiffness
            ' radius. Example: Fill 4, pavement 10 and radius 38 give (48 - 10)/38 = 1.0.
            Dim DepthRatio As Double = (Fill * 12 - PavementThickness) / StiffnessRadius
            Dim DepthTable() As Double = Nothing
            Dim DepthLow As Double
            Dim DepthHigh As Double
            If LoadMethod = 1 Then
                Dim CoeffTable() As Double = Nothing
                Dim CoeffLow As Double
                Dim CoeffHigh As Double
                Dim RowCount As Integer = 0
                Dim Fields() As String
                ' The file is read from the application folder. The first line is discarded as a
                ' header, and each later row grows the arrays by one.
                Using parser As New TextFieldParser(My.Application.Info.DirectoryPath & "\Coefficients1.csv")
                    parser.TextFieldType = FieldType.Delimited
                    parser.SetDelimiters(",")
                    'Skip the header line
                    Fields = parser.ReadFields()
                    While Not parser.EndOfData
                        Try
                            Fields = parser.ReadFields()
                            ' RowCount rises only after ReadFields succeeds, so a malformed line
                            ' shown by the message box leaves no gap. The arrays are filled from
                            ' index 1; slot 0 stays unused.
                            RowCount += 1
                            ReDim Preserve DepthTable(RowCount)
                            ReDim Preserve CoeffTable(RowCount)
                            ' In this file column 1 holds the depth and column 0 the coefficient,
                            ' the reverse of the first two columns in Coefficients2.csv.
                            DepthTable(RowCount) = Convert.ToDouble(Fields(1))
                            CoeffTable(RowCount) = Convert.ToDouble(Fields(0))
                        Catch ex As MalformedLineException
                            MsgBox("Line " & ex.Message & "is not valid and will be skipped.", MsgBoxStyle.OkOnly)
                        End Try
                    End While
                End Using
                ' Assumes DepthTable is sorted ascending by depth. A ratio between two rows,
                ' or equal to one, is bracketed here. Ratios outside the table are handled
                ' below.
                For idx As Integer = 1 To UBound(DepthTable) - 1
                    If DepthRatio >= DepthTable(idx) And DepthRatio <= DepthTable(idx + 1) Then
                        DepthLow = DepthTable(idx)
                        DepthHigh = DepthTable(idx + 1)
                        Exit For
                    End If
                Next
                If DepthRatio < DepthTable(1) Then
                    DepthLow = DepthTable(1)
                    DepthHigh = DepthTable(1)
                ElseIf DepthRatio > DepthTable(UBound(DepthTable)) Then
                    DepthLow = DepthTable(UBound(DepthTable))
                    DepthHigh = DepthTable(UBound(DepthTable))
                End If
                ' The coefficient is found again by matching the depth value. If two rows share a
                ' depth, the first such row is used.
                For idx As Integer = 1 To UBound(DepthTable)
                    If DepthTable(idx) = DepthLow Then
                        CoeffLow = CoeffTable(idx)
                        Exit For
                    End If
                Next
                For idx As Integer = 1 To UBound(DepthTable)
                    If DepthTable(idx) = DepthHigh Then
                        CoeffHigh = CoeffTable(idx)
                        Exit For
                    End If
                Next
                ' Linear interpolation between the bracketing rows. Example: depths 1 and 2 with
                ' coefficients 0.5 and 0.3 and a ratio of 1.25 give 0.5 - 0.25*0.2 = 0.45. Clamped
                ' ratios have equal bounds and take the endpoint coefficient.
                If DepthLow = DepthHigh Then
                    Coefficient = CoeffLow
                Else
                    Coefficient = CoeffLow - (DepthRatio - DepthLow) / (DepthHigh - DepthLow) * (CoeffLow - CoeffHigh)
                End If
            Else
                Dim OffsetRatio As Double
                Dim OffsetLow As Double
                Dim OffsetHigh As Double
                Dim Coeff08() As Double = Nothing
                Dim Coeff16() As Double = Nothing
                Dim Coeff24() As Double = Nothing
                Dim Coeff32() As Double = Nothing
                Dim CoeffLowA As Double
                Dim CoeffLowB As Double
                Dim CoeffHighA As Double
                Dim CoeffHighB As Double
                Dim CoeffOffsetLow As Double
                Dim CoeffOffsetHigh As Double
                Dim RowCount2 As Integer
                Dim Fields2() As String
                ' The user offset selects a pair of neighbouring columns: 0.8 to under 1.6, 1.6 to
                ' under 2.4, or 2.4 to 3.2 inclusive. A value outside 0.8 to 3.2 matches no pair
                ' and leaves both bounds at zero.
                OffsetRatio = CDbl(frmLLP2.TRigid8.Text)
                If OffsetRatio >= 0.8 And OffsetRatio < 1.6 Then
                    OffsetLow = 0.8
                    OffsetHigh = 1.6
                ElseIf OffsetRatio >= 1.6 And OffsetRatio < 2.4 Then
                    OffsetLow = 1.6
                    OffsetHigh = 2.4
                ElseIf OffsetRatio >= 2.4 And OffsetRatio <= 3.2 Then
                    OffsetLow = 2.4
                    OffsetHigh = 3.2
                End If
                RowCount2 = 0
                ' Column 0 is the depth, and columns 1 to 4 hold coefficients for offsets 0.8,
                ' 1.6, 2.4 and 3.2. DepthTable is shared with the other branch, but only one
                ' branch runs per call.
                Using parser2 As New TextFieldParser(My.Application.Info.DirectoryPath & "\Coefficients2.csv")
                    parser2.TextFieldType = FieldType.Delimited
                    parser2.SetDelimiters(",")
                    'Skip the header line
                    Fields2 = parser2.ReadFields()
                    While Not parser2.EndOfData
                        Try
                            Fields2 = parser2.ReadFields()
                            RowCount2 += 1
                            ReDim Preserve DepthTable(RowCount2)
                            ReDim Preserve Coeff08(RowCount2)
                            ReDim Preserve Coeff16(RowCount2)
                            ReDim Preserve Coeff24(RowCount2)
                            ReDim Preserve Coeff32(RowCount2)
                            DepthTable(RowCount2) = Convert.ToDouble(Fields2(0))
                            Coeff08(RowCount2) = Convert.ToDouble(Fields2(1))
                            Coeff16(RowCount2) = Convert.ToDouble(Fields2(2))
                            Coeff24(RowCount2) = Convert.ToDouble(Fields2(3))
                            Coeff32(RowCount2) = Convert.ToDouble(Fields2(4))
                        Catch ex As MalformedLineException
                            MsgBox(String.Format("Line {0}is not valid and will be skipped.", ex.Message), MsgBoxStyle.OkOnly)
                        End Try
                    End While
                End Using
                ' Depth is bracketed and clamped exactly as in the one-column branch.
                For idx As Integer = 1 To UBound(DepthTable) - 1
                    If DepthRatio >= DepthTable(idx) And DepthRatio <= DepthTable(idx + 1) Then
                        DepthLow = DepthTable(idx)
                        DepthHigh = DepthTable(idx + 1)
                        Exit For
                    End If
                Next
                If DepthRatio < DepthTable(1) Then
                    DepthLow = DepthTable(1)
                    DepthHigh = DepthTable(1)
                ElseIf DepthRatio > DepthTable(UBound(DepthTable)) Then
                    DepthLow = DepthTable(UBound(DepthTable))
                    DepthHigh = DepthTable(UBound(DepthTable))
                End If
                ' At the low and high depth rows, the two columns for the chosen offset pair are
                ' read, which gives the four corner values for the interpolation below.
                For idx As Integer = 1 To UBound(DepthTable)
                    If DepthTable(idx) = DepthLow Then
                        If OffsetLow = 0.8 And OffsetHigh = 1.6 Then
                            CoeffLowA = Coeff08(idx)
                            CoeffLowB = Coeff16(idx)
                        ElseIf OffsetLow = 1.6 And OffsetHigh = 2.4 Then
                            CoeffLowA = Coeff16(idx)
                            CoeffLowB = Coeff24(idx)
                        ElseIf OffsetLow = 2.4 And OffsetHigh = 3.2 Then
                            CoeffLowA = Coeff24(idx)
                            CoeffLowB = Coeff32(idx)
                        End If
                        Exit For
                    End If
                Next
                For idx As Integer = 1 To UBound(DepthTable)
                    If DepthTable(idx) = DepthHigh Then
                        If OffsetLow = 0.8 And OffsetHigh = 1.6 Then
                            CoeffHighA = Coeff08(idx)
                            CoeffHighB = Coeff16(idx)
                        ElseIf OffsetLow = 1.6 And OffsetHigh = 2.4 Then
                            CoeffHighA = Coeff16(idx)
                            CoeffHighB = Coeff24(idx)
                        ElseIf OffsetLow = 2.4 And OffsetHigh = 3.2 Then
                            CoeffHighA = Coeff24(idx)
                            CoeffHighB = Coeff32(idx)
                        End If
                        Exit For
                    End If
                Next
                ' Interpolates along depth for both offset columns, then between those two results
                ' along the offset, which makes a bilinear interpolation. Example: corner values
                ' 0.5 at offset 0.8 and 0.4 at 1.6 after the depth step, with an offset of 1.2,
                ' give 0.5 - 0.5*0.1 = 0.45.
                If DepthLow = DepthHigh Then
                    CoeffOffsetLow = CoeffLowA
                    CoeffOffsetHigh = CoeffLowB
                Else
                    CoeffOffsetLow = CoeffLowA - (DepthRatio - DepthLow) / (DepthHigh - DepthLow) * (CoeffLowA - CoeffHighA)
                    CoeffOffsetHigh = CoeffLowB - (DepthRatio - DepthLow) / (DepthHigh - DepthLow) * (CoeffLowB - CoeffHighB)
                End If
                If OffsetHigh = OffsetLow Then
                    Coefficient = CoeffOffsetLow
                Else
                    Coefficient = CoeffOffsetLow - (OffsetRatio - OffsetLow) / (OffsetHigh - OffsetLow) * (CoeffOffsetLow - CoeffOffsetHigh)
                End If
            End If
            ' Coefficient times the wheel load over the squared stiffness radius, then times
            ' PipeWidth and 144. The result is stored as TLL, and dividing the wheel load by it
            ' gives AL2.
            Pressure = Coefficient * WheelLoad / StiffnessRadius ^ 2 * PipeWidth * 144
            PL = WheelLoad
            AL2 = PL / Pressure
            WidthPipe = PipeWidth
            ' 2*Sin(PI/4) is the square root of 2, about 1.414. Example: radius 38 and Fill 4 with
            ' pavement 10 give 1.414*3.17 + 1.75*(4 - 0.83), about 4.48 + 5.54 = 10.0.
            WidthSpread = 2 * Math.Sin(Math.PI / 4) * (StiffnessRadius / 12) + 1.75 * (Fill - PavementThickness / 12)
            ' AL1 is the smaller of the pipe width and the spread width, and is then scaled by 12.
            ' On a tie the spread width is returned, which is the same value.
            AL1 = CDbl(IIf(WidthPipe > WidthSpread, WidthSpread, WidthPipe))
            TLL = Pressure
            AL1 *= 12
            ' Half the stiffness radius becomes XZR. This is the only routine that clamps H1 and
            ' H2 at zero, because a large radius can make ROUT - XZR negative.
            XZR = StiffnessRadius / 2
            H2 = (ROUT - XZR) / 0.875
            If H2 < 0 Then
                H2 = 0
            End If
            H1 = 0.5186 * ROUT - XZR / 0.875
            If H1 < 0 Then
                H1 = 0
            End If
        End If
    End Sub
End Module
