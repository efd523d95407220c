''' <summary>
''' Computes the live-load pressure that wheel and axle loads put on a buried pipe, and related
''' values, for several design specifications. Each HWLL routine reads geometry and loads from BDATA
''' and spreads each tire footprint with depth by DistributionFactor. It then prices several axle
''' arrangements, keeps the largest, and writes the result and its geometry to shared values: GLL,
''' TLL, ImpactFactor, PL, AL1, AL2, XZR, H1 and H2. AOLL sets the same outputs from form entries
''' and CSV coefficient tables instead. CalculateForces_LRFD_7thEd reads TLL, so it must run after
''' one of those routines has set it. LoadMultiplicationFactor stands alone and returns its result
''' through a ByRef argument.
''' </summary>
Module LiveLoad
    ''' <summary>
    ''' Governing wheel-load pressure picked by the HWLL routines. HWLL stores it after the impact
    ''' factor and without lane load. The 7th and 8th edition routines add the lane load into it and
    ''' then copy it to TLL.
    ''' </summary>
    Public GLL As Double
    ''' <summary>
    ''' Copied from basCreateInputFile.IPTF by each HWLL routine. HWLL multiplies the chosen
    ''' pressure by it once after selection; the 7th and 8th edition routines build it into every
    ''' candidate pressure.
    ''' </summary>
    Public ImpactFactor As Double
    ''' <summary>
    ''' Total live load read by CalculateForces_LRFD_7thEd. It is set by each HWLL routine and by
    ''' AOLL.
    ''' </summary>
    Public TLL As Double

    ''' <summary>
    ''' Runs one front-axle pass and one rear-axle pass. Each pass picks one of three cases from a
    ''' spread width: up to 4, over 4 up to 6, or over 6. In the last case it prices two, three and
    ''' four axle loads over widths 16, 26 and 36 larger. The larger of the front and rear results
    ''' becomes GLL, and its load, areas and offset go to PL, AL1, AL2 and XZR. The branch on
    ''' basCreateInputFile.DOT decides whether the case is chosen from SpanF or from the LW1-based
    ''' width.
    ''' </summary>
    Public Sub HWLL()
        Dim FillDepth, DiamOut, DiamIn, LL1, LL2, LW1, LW2, LTM As Double
        Dim WheelCoeff, WheelSpread As Double
        'Front axle group
        Dim SpanF, WidthF, LengthF, PressF, DiamEffF, LoadF1, LoadF2, LoadF3, AxleF, LenF4, WidF4 As Double
        Dim LenF16, LenF26, LenF36, WidF16, WidF26, WidF36 As Double
        Dim PressF16, PressF26, PressF36, EffF16, EffF26, EffF36, LoadF16, LoadF26, LoadF36 As Double
        Dim AL1F, AL2F, PLF As Double
        'Rear axle group
        Dim SpanR, WidthR, LengthR, PressR, DiamEffR, LoadR1, LoadR2, LoadR3, AxleR, LenR4, WidR4 As Double
        Dim LenR16, LenR26, LenR36, WidR16, WidR26, WidR36 As Double
        Dim PressR16, PressR26, PressR36, EffR16, EffR26, EffR36, LoadR16, LoadR26, LoadR36 As Double
        Dim AL1R, AL2R, PLR, XZRR As Double

        'Sets the constants used in the calculations from the specification that is being 
        'used for the calculations

        Dim K1 As Double
        Dim K2 As Double
        Dim K3 As Double
        Dim K4 As Double

        ' K1 scales the lightest case, K2 the one-axle case and the doubled load, K3 the tripled
        ' load and K4 the quadrupled load. Three of the LRFD editions share the same four values.
        ' A PipeSpec outside these five cases leaves all four at zero, and every pressure below
        ' becomes zero with them.
        Select Case PipeSpec
            Case PipeCar_Redux.Module8.Specification.Standard
                K1 = 1.0#
                K2 = 1.0#
                K3 = 0.9
                K4 = 0.75
            Case PipeCar_Redux.Module8.Specification.LRFD4thEd
                K1 = 1.2
                K2 = 1.0#
                K3 = 0.85
                K4 = 0.65
            Case PipeCar_Redux.Module8.Specification.LRFD7thEd
                K1 = 1.2
                K2 = 1.0#
                K3 = 0.85
                K4 = 0.65
            Case PipeCar_Redux.Module8.Specification.LRFD8thEd
                K1 = 1.2
                K2 = 1.0#
                K3 = 0.85
                K4 = 0.65
            Case PipeCar_Redux.Module8.Specification.CHBDC
                K1 = 1.0#
                K2 = 0.9
                K3 = 0.8
                K4 = 0.7
        End Select

        'Depth of fill over the pipe
        FillDepth = BDATA(3)

        If frmInput1a.optCircular.Checked = True Then
            ' Doubles BDATA(1) plus BDATA(6) and divides by 12 to get feet. Inner and outer sizes
            ' are the same for circular shapes. The elliptical branch takes separate outer and
            ' inner sizes from BDATA(41) and BDATA(42), each with two BDATA(6) added.
            DiamOut = 2.0# * (BDATA(1) + BDATA(6)) / 12.0#
            DiamIn = DiamOut
        Else
            'Accommodates elliptical shapes
            DiamOut = (BDATA(41) + 2.0# * BDATA(6)) / 12.0#
            DiamIn = (BDATA(42) + 2.0# * BDATA(6)) / 12.0#
        End If

        'User specified axle loads
        LL1 = BDATA(43)
        LL2 = BDATA(44)

        'Sets width of tire contact area for live load
        LW1 = BDATA(45) / 12.0#
        LW2 = BDATA(46) / 12.0#

        'Sets Distribution Factor (DF)
        DistributionFactor = basCreateInputFile.LLDF
        If (ComputeDistributionFactor = True) Then
            ' Linear between 1.15 at BDATA(1)*2 = 24 and 1.75 at 96, then clamped. For example,
            ' BDATA(1) = 30 gives 0.6 * (36 / 72) + 1.15 = 1.45, and any BDATA(1) of 12 or less
            ' gives 1.15. Without ComputeDistributionFactor, LLDF is used unchanged and is not
            ' clamped.
            DistributionFactor = (1.75 - 1.15) * ((BDATA(1) * 2.0# - 24) / 72) + 1.15
            If DistributionFactor < 1.15 Then DistributionFactor = 1.15
            If DistributionFactor > 1.75 Then DistributionFactor = 1.75
        End If

        'Evaluates the user defined value of the lane load
        LTM = BDATA(47) / 1000.0#

        'Set impact factor for live loads based on the pipe specs
        ImpactFactor = basCreateInputFile.IPTF

        ' DiamIn is turned back to inches for this curve. With DiamIn = 5 ft, 60^-1.97 is about
        ' 0.000314, so WheelCoeff is about 0.931 and WheelSpread is about 4.66. The Min then caps
        ' it at 4.5. Only the LRFD8thEd span formulas use it.
        WheelCoeff = 242 * (DiamIn * 12) ^ (-1.97) + 0.855
        WheelSpread = DiamIn * WheelCoeff
        WheelSpread = Math.Min(WheelSpread, 4.5)

        ' Val returns 0 for a non-numeric or empty DOT string, so those values also take this
        ' first branch.
        If Val(basCreateInputFile.DOT) = 0 Then
            If PipeSpec = Specification.LRFD7thEd Then
                ' The span adds a size-based term to the spread tire width, and the specification
                ' decides the term: 0.06 of twice BDATA(1) in feet, the capped WheelSpread, or
                ' 1.3125 times DiamIn.
                SpanF = LW2 + DistributionFactor * FillDepth + 0.06 * (BDATA(1) * 2.0#) / 12.0#
            ElseIf PipeSpec = Specification.LRFD8thEd Then
                SpanF = LW2 + DistributionFactor * FillDepth + WheelSpread
            Else
                SpanF = LW2 + DistributionFactor * FillDepth + 1.3125 * DiamIn
            End If

            'Front axle group
            If SpanF <= 4 Then
                PL = LL1 / 2
                WidthF = LW2 + DistributionFactor * FillDepth
                LengthF = LW1 + DistributionFactor * FillDepth
                ' Spreads half of the front axle load evenly over the patch. PL is the shared
                ' value, and it is overwritten again when the front and rear results are compared.
                PressF = PL * K1 / (LengthF * WidthF)
                ' Only the part of the patch length that lies over the pipe counts, so the length
                ' used is capped at DiamOut.
                If LengthF > DiamOut Then
                    DiamEffF = DiamOut
                Else
                    DiamEffF = LengthF
                End If
                ' Pressure times the loaded area over the pipe, divided by SpanF, gives the load
                ' per unit span.
                LoadF1 = PressF * DiamEffF * WidthF / SpanF
                AL2F = SpanF
                PLF = PL
            ElseIf SpanF > 4 And SpanF <= 6 Then
                AxleF = LL1
                LenF4 = 4 + SpanF
                LengthF = LW1 + DistributionFactor * FillDepth
                ' In the one-axle case, both tires of the axle load a patch widened by 4, and the
                ' span denominator grows by the same 4.
                WidF4 = 4 + LW2 + DistributionFactor * FillDepth
                PressF = AxleF * K2 / (LengthF * WidF4)
                If LengthF > DiamOut Then
                    DiamEffF = DiamOut
                Else
                    DiamEffF = LengthF
                End If
                LoadF2 = PressF * DiamEffF * WidF4 / LenF4
                AL2F = LenF4
                PLF = AxleF
            Else
                ' Two, three and four axle loads are each spread over widths 16, 26 and 36 larger.
                ' Their pressures carry K2, K3 and K4, so a wider, heavier group can still govern.
                LenF16 = 16 + SpanF
                LenF26 = 26 + SpanF
                LenF36 = 36 + SpanF
                WidF16 = 16 + LW2 + DistributionFactor * FillDepth
                WidF26 = 26 + LW2 + DistributionFactor * FillDepth
                WidF36 = 36 + LW2 + DistributionFactor * FillDepth
                LengthF = LW1 + DistributionFactor * FillDepth
                PressF16 = 2 * LL1 * K2 / (LengthF * WidF16)
                PressF26 = 3 * LL1 * K3 / (LengthF * WidF26)
                PressF36 = 4 * LL1 * K4 / (LengthF * WidF36)
                If LengthF > DiamOut Then
                    DiamEffF = DiamOut
                Else
                    DiamEffF = LengthF
                End If
                LoadF16 = PressF16 * DiamEffF * WidF16 / LenF16
                LoadF26 = PressF26 * DiamEffF * WidF26 / LenF26
                LoadF36 = PressF36 * DiamEffF * WidF36 / LenF36
                ' Keeps a running maximum of the three loads and records its span and load in
                ' step. A later group wins only if it is strictly larger, so ties keep the lighter
                ' group.
                LoadF3 = LoadF16
                AL2F = LenF16
                PLF = 2 * LL1
                If LoadF16 < LoadF26 Then
                    LoadF3 = LoadF26
                    AL2F = LenF26
                    PLF = 3 * LL1
                End If
                If LoadF3 < LoadF36 Then
                    LoadF3 = LoadF36
                    AL2F = LenF36
                    PLF = 4 * LL1
                End If
            End If
            ' AL1F stays in feet here and is scaled to inches only when the winner is copied to
            ' AL1.
            AL1F = DiamEffF
            ' Half the tire length in inches, written straight to the shared XZR. The rear pass
            ' keeps its own offset in XZRR, so the two can be compared.
            XZR = 12 * LW1 / 2

            'Rear axle group
            If SpanF <= 4 Then
                AxleR = LL2
                WidthR = LW2 + DistributionFactor * FillDepth
                LengthR = 4 + LW1 + DistributionFactor * FillDepth
                PressR = AxleR * K1 / (LengthR * WidthR)
                If LengthR > DiamOut Then
                    DiamEffR = DiamOut
                Else
                    DiamEffR = LengthR
                End If
                LoadR1 = PressR * DiamEffR * WidthR / SpanF
                AL2R = SpanF
                PLR = AxleR
            ElseIf SpanF > 4 And SpanF <= 6 Then
                AxleR = 2 * LL2
                LenR4 = 4 + SpanF
                LengthR = 4 + LW1 + DistributionFactor * FillDepth
                WidR4 = 4 + LW2 + DistributionFactor * FillDepth
                PressR = AxleR * K2 / (LengthR * WidR4)
                If LengthR > DiamOut Then
                    DiamEffR = DiamOut
                Else
                    DiamEffR = LengthR
                End If
                LoadR2 = PressR * DiamEffR * WidR4 / LenR4
                AL2R = LenR4
                PLR = AxleR
            Else
                LenR16 = 16 + SpanF
                LenR26 = 26 + SpanF
                LenR36 = 36 + SpanF
                WidR16 = 16 + LW2 + DistributionFactor * FillDepth
                WidR26 = 26 + LW2 + DistributionFactor * FillDepth
                WidR36 = 36 + LW2 + DistributionFactor * FillDepth
                LengthR = 4 + LW1 + DistributionFactor * FillDepth
                PressR16 = 4 * LL2 * K2 / (LengthR * WidR16)
                PressR26 = 6 * LL2 * K3 / (LengthR * WidR26)
                PressR36 = 8 * LL2 * K4 / (LengthR * WidR36)
                If LengthR > DiamOut Then
                    DiamEffR = DiamOut
                Else
                    DiamEffR = LengthR
                End If
                LoadR16 = PressR16 * DiamEffR * WidR16 / LenR16
                LoadR26 = PressR26 * DiamEffR * WidR26 / LenR26
                LoadR36 = PressR36 * DiamEffR * WidR36 / LenR36
                LoadR3 = LoadR16
                AL2R = LenR16
                PLR = 4 * LL2
                If LoadR16 < LoadR26 Then
                    LoadR3 = LoadR26
                    AL2R = LenR26
                    PLR = 6 * LL2
                End If
                If LoadR3 < LoadR36 Then
                    LoadR3 = LoadR36
                    AL2R = LenR36
                    PLR = 8 * LL2
                End If
            End If
            AL1R = DiamEffR
            ' Offset for the rear group, in inches: 24 plus half the tire length.
            XZRR = 24 + LW1 * 12 / 2

            ' Front and rear are compared within the SpanF case already chosen. The rear replaces
            ' the front only if it is strictly larger, and then every related output switches to
            ' the rear values. AL1 becomes inches, while AL2 stays in the feet units of the span.
            If SpanF <= 4 Then
                GLL = LoadF1
                AL1 = AL1F * 12
                AL2 = AL2F
                PL = PLF
                XZR = XZR
                If GLL < LoadR1 Then
                    GLL = LoadR1
                    AL1 = AL1R * 12
                    AL2 = AL2R
                    PL = PLR
                    XZR = XZRR
                End If
            ElseIf SpanF > 4 And SpanF <= 6 Then
                GLL = LoadF2
                AL1 = AL1F * 12
                AL2 = AL2F
                PL = PLF
                XZR = XZR
                If GLL < LoadR2 Then
                    GLL = LoadR2
                    AL1 = AL1R * 12
                    AL2 = AL2R
                    PL = PLR
                    XZR = XZRR
                End If
            Else
                GLL = LoadF3
                AL1 = AL1F * 12
                AL2 = AL2F
                PL = PLF
                XZR = XZR
                If GLL < LoadR3 Then
                    GLL = LoadR3
                    AL1 = AL1R * 12
                    AL2 = AL2R
                    PL = PLR
                    XZR = XZRR
                End If
            End If
            ' The impact factor is applied after selection. It scales the front and rear
            ' candidates equally, so it cannot change which one was picked.
            GLL = GLL * ImpactFactor

            ' Lane load is BDATA(47)/1000 times DiamOut. It goes into TLL only, so GLL stays the
            ' wheel-only value here.
            If (IncludeLaneLoad = True) Then TLL = LTM * DiamOut + GLL Else TLL = GLL
            ' Both offsets come from ROUT and the XZR of the winning group, which is why XZR must
            ' be final before these lines run.
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        Else    'Metric Calculations and old LRFD
            ' In this branch the case is chosen from the LW1-based spread width, not from SpanF.
            ' SpanF becomes the common divisor, and each patch is capped by DiamOut across its
            ' width.
            WidthF = LW1 + DistributionFactor * FillDepth
            LengthF = LW1 + DistributionFactor * FillDepth
            If PipeSpec = Specification.LRFD7thEd Then
                SpanF = LW1 + DistributionFactor * FillDepth + 0.06 * (BDATA(1) * 2.0#) / 12.0#
            ElseIf PipeSpec = Specification.LRFD8thEd Then
                SpanF = LW1 + DistributionFactor * FillDepth + WheelSpread
            Else
                SpanF = LW1 + DistributionFactor * FillDepth + 1.3125 * DiamIn
            End If

            'Front axle group
            If WidthF <= 4 Then
                PL = LL1 / 2
                WidthF = LW2 + DistributionFactor * FillDepth
                PressF = PL * K1 / (LengthF * WidthF)
                If WidthF > DiamOut Then
                    DiamEffF = DiamOut
                Else
                    DiamEffF = WidthF
                End If
                ' Here LengthF is the full patch length and the DiamOut-capped width carries the
                ' pipe limit. The result is divided by SpanF, and AL2F is set to SpanF after the
                ' Select.
                LoadF1 = PressF * DiamEffF * LengthF / SpanF
                AL1F = DiamEffF
                PLF = PL
            ElseIf WidthF > 4 And WidthF <= 6 Then
                AxleF = LL1
                LenF4 = 4 + WidthF
                PressF = AxleF * K2 / (LengthF * LenF4)
                If LenF4 > DiamOut Then
                    DiamEffF = DiamOut
                Else
                    DiamEffF = LenF4
                End If
                LoadF2 = PressF * DiamEffF * LengthF / SpanF
                AL1F = DiamEffF
                PLF = AxleF
            Else
                LenF16 = 16 + WidthF
                LenF26 = 26 + WidthF
                LenF36 = 36 + WidthF
                PressF16 = 2 * LL1 * K2 / (LengthF * LenF16)
                PressF26 = 3 * LL1 * K3 / (LengthF * LenF26)
                PressF36 = 4 * LL1 * K4 / (LengthF * LenF36)
                ' Each group width is capped at DiamOut on its own, unlike the DOT branch, where
                ' one effective length serves all three groups.
                If LenF16 > DiamOut Then
                    EffF16 = DiamOut
                Else
                    EffF16 = LenF16
                End If
                If LenF26 > DiamOut Then
                    EffF26 = DiamOut
                Else
                    EffF26 = LenF26
                End If
                If LenF36 > DiamOut Then
                    EffF36 = DiamOut
                Else
                    EffF36 = LenF36
                End If
                ' The three groups share one divisor, SpanF. They differ only in load, K factor
                ' and capped width, and the running maximum below follows the same strict-greater
                ' rule as the DOT branch.
                LoadF16 = PressF16 * EffF16 * LengthF / SpanF
                LoadF26 = PressF26 * EffF26 * LengthF / SpanF
                LoadF36 = PressF36 * EffF36 * LengthF / SpanF
                LoadF3 = LoadF16
                AL1F = EffF16
                PLF = 2 * LL1
                If LoadF16 < LoadF26 Then
                    LoadF3 = LoadF26
                    AL1F = EffF26
                    PLF = 3 * LL1
                End If
                If LoadF3 < LoadF36 Then
                    LoadF3 = LoadF36
                    AL1F = EffF36
                    PLF = 4 * LL1
                End If
            End If
            AL2F = SpanF
            ' This branch uses LW2 for the half-width offset, where the DOT branch uses LW1.
            XZR = 12 * LW2 / 2

            'Rear axle group
            LengthR = 4 + LW1 + DistributionFactor * FillDepth
            If PipeSpec = Specification.LRFD7thEd Then
                SpanR = 4 + LW1 + DistributionFactor * FillDepth + 0.06 * (BDATA(1) * 2.0#) / 12.0#
            ElseIf PipeSpec = Specification.LRFD8thEd Then
                SpanR = 4 + LW1 + DistributionFactor * FillDepth + WheelSpread
            Else
                SpanR = 4 + LW1 + DistributionFactor * FillDepth + 1.3125 * DiamIn
            End If
            ' LengthF still holds the LW1-based width the front group tested, so this test and the
            ' selection further down pick the same case as the front.
            If LengthF <= 4 Then
                AxleR = LL2
                WidthF = LW2 + DistributionFactor * FillDepth
                PressR = AxleR * K1 / (LengthR * WidthF)
                If WidthF > DiamOut Then
                    DiamEffR = DiamOut
                Else
                    DiamEffR = WidthF
                End If
                LoadR1 = PressR * DiamEffR * LengthR / SpanR
                AL1R = DiamEffR
                PLR = AxleR
            ElseIf LengthF > 4 And LengthF <= 6 Then
                AxleR = 2 * LL2
                LenR4 = 4 + WidthF
                PressR = AxleR * K2 / (LengthR * LenR4)
                If LenR4 > DiamOut Then
                    DiamEffR = DiamOut
                Else
                    DiamEffR = LenR4
                End If
                LoadR2 = PressR * DiamEffR * LengthR / SpanR
                AL1R = DiamEffR
                PLR = AxleR
            Else
                LenR16 = 16 + WidthF
                LenR26 = 26 + WidthF
                LenR36 = 36 + WidthF
                PressR16 = 4 * LL2 * K2 / (LengthR * LenR16)
                PressR26 = 6 * LL2 * K3 / (LengthR * LenR26)
                PressR36 = 8 * LL2 * K4 / (LengthR * LenR36)
                If LenR16 > DiamOut Then
                    EffR16 = DiamOut
                Else
                    EffR16 = LenR16
                End If
                If LenR26 > DiamOut Then
                    EffR26 = DiamOut
                Else
                    EffR26 = LenR26
                End If
                If LenR36 > DiamOut Then
                    EffR36 = DiamOut
                Else
                    EffR36 = LenR36
                End If
                LoadR16 = PressR16 * EffR16 * LengthR / SpanR
                LoadR26 = PressR26 * EffR26 * LengthR / SpanR
                LoadR36 = PressR36 * EffR36 * LengthR / SpanR
                LoadR3 = LoadR16
                AL1R = EffR16
                PLR = 4 * LL2
                If LoadR16 < LoadR26 Then
                    LoadR3 = LoadR26
                    AL1R = EffR26
                    PLR = 6 * LL2
                End If
                If LoadR3 < LoadR36 Then
                    LoadR3 = LoadR36
                    AL1R = EffR36
                    PLR = 8 * LL2
                End If
            End If
            AL2R = SpanR
            XZRR = 24 + LW2 * 12 / 2

            If LengthF <= 4 Then
                GLL = LoadF1
                AL1 = AL1F * 12
                AL2 = AL2F
                PL = PLF
                XZR = XZR
                If GLL < LoadR1 Then
                    GLL = LoadR1
                    AL1 = AL1R * 12
                    AL2 = AL2R
                    PL = PLR
                    XZR = XZRR
                End If
            ElseIf LengthF > 4 And LengthF <= 6 Then
                GLL = LoadF2
                AL1 = AL1F * 12
                AL2 = AL2F
                PL = PLF
                XZR = XZR
                If GLL < LoadR2 Then
                    GLL = LoadR2
                    AL1 = AL1R * 12
                    AL2 = AL2R
                    PL = PLR
                    XZR = XZRR
                End If
            Else
                GLL = LoadF3
                AL1 = AL1F * 12
                AL2 = AL2F
                PL = PLF
                XZR = XZR
                If GLL < LoadR3 Then
                    GLL = LoadR3
                    AL1 = AL1R * 12
                    AL2 = AL2R
                    PL = PLR
                    XZR = XZRR
                End If
            End If
            GLL = GLL * ImpactFactor

            If (IncludeLaneLoad = True) Then TLL = LTM * DiamOut + GLL Else TLL = GLL
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        End If

    End Sub

    ''' <summary>
    ''' Prices a set of candidate load arrangements, with the impact factor and a K factor built
    ''' into each pressure, and keeps the largest as GLL. PL, AL1 and AL2 are then set for the
    ''' arrangement that matched. Lane load is added to GLL and copied to TLL. Everything except the
    ''' H1 and H2 offsets is zeroed when the fill is deeper than 8 and also deeper than DiamOut.
    ''' DiamOut and DiamIn are not declared in this sub, so the assignments below set shared values
    ''' rather than locals.
    ''' </summary>
    Public Sub HWLL_LRFD_7thEd()
        Dim AL2a, AL2b, AL2c, AL2d As Double
        Dim AL1a As Object
        Dim AL1b As Object
        Dim AL1c As Object
        Dim AL1d As Object
        Dim LW6, WL2, LW11, ALF As Double
        Dim a(3) As Double
        Dim FillDepth, SpanOut, SpanIn, LL1, LL2, LW1, LW2, LTM As Double
        Dim LL3, DF, PR1, WL3, TireSpace, DepthLimit, Overlap, LW12, BB, WL1, LenT, ALD, BT As Double
        Dim DES, DFW, BD, LW10, LW13, LW14, LW15, LW16, LW17 As Double
        Dim P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, P13 As Double
        Dim E10, E11, E12, E13, E14, E15, PF1, PF2, PF3 As Double
        Dim G1, G2, G3, G4, G5, G6, G7, G8, G9, G10, G11, G12, G13, G14, G15 As Double
        Dim GMaxA, GMaxB, GMax, GDes As Double

        'From Table 3.24.4.1-2 K-factors are: 
        a(0) = 1.2
        a(1) = 1.0
        a(2) = 0.85
        a(3) = 0.65

        FillDepth = BDATA(3)
        If frmInput1a.optCircular.Checked = True Then
            SpanOut = 2 * (BDATA(1) + BDATA(6)) / 12.0#
            SpanIn = SpanOut
        Else
            SpanOut = (BDATA(41) + 2.0# * BDATA(6)) / 12.0#
            SpanIn = (BDATA(42) + 2.0# * BDATA(6)) / 12.0#
        End If
        LL1 = BDATA(43)
        LL2 = BDATA(44)
        LW1 = BDATA(45) / 12.0#
        LW2 = BDATA(46) / 12.0#
        ' XZR is fixed at half the tire length in inches whichever candidate governs, so H1 and H2
        ' do not depend on the selection here.
        XZR = 12 * LW1 / 2
        DistributionFactor = basCreateInputFile.LLDF
        If (ComputeDistributionFactor = True) Then
            DistributionFactor = (1.75 - 1.15) * ((BDATA(1) * 2.0# - 24) / 72) + 1.15
            If DistributionFactor < 1.15 Then DistributionFactor = 1.15
            If DistributionFactor > 1.75 Then DistributionFactor = 1.75
        End If

        LTM = BDATA(47) / 1000.0#

        ImpactFactor = basCreateInputFile.IPTF

        ' For circular shapes this equals SpanOut. For elliptical shapes SpanOut comes from
        ' BDATA(41) while DiamOut still comes from BDATA(1).
        DiamOut = (BDATA(6) * 2 + BDATA(1) * 2.0) / 12
        DiamIn = (BDATA(1) * 2.0) / 12

        If Val(basCreateInputFile.DOT) = 0 Then
            ' DOT Design Code
            WL2 = LW2 + DistributionFactor * FillDepth + 0.06 * (BDATA(1) * 2.0) / 12
            ' Under 2 ft of fill, the spread width is replaced by a fixed form in DiamIn. For
            ' example, DiamIn = 4 gives (96 + 5.76) / 12, about 8.48.
            If FillDepth < 2 Then WL2 = (96 + 1.44 * DiamIn) / 12

            ' LL3 is the fill at which LW2 + 0.06 DiamIn + DF times fill reaches 6. For example,
            ' with LW2 = 1.667, DiamIn = 4 and DF = 1.15, it is (6 - 1.667 - 0.24) / 1.15, about
            ' 3.56. The local DF is a separate value from DistributionFactor, and it halves the
            ' loads only for fills from 2 up to LL3.
            LL3 = (6.0 - LW2 - 0.06 * DiamIn) / DistributionFactor
            DF = 1.0#
            If FillDepth < LL3 And FillDepth >= 2 Then DF = 0.5
            PL = LL1
            LW6 = WL2
            ' The width is widened by 6 only when the fill is strictly greater than 2. At exactly
            ' 2, DF can already be 0.5 while LW6 is not yet widened.
            If FillDepth > 2 Then LW6 = LW6 + 6
            ''''' find left axial load, truck 1
            LW11 = LW1 + DistributionFactor * FillDepth
            ' Single LL1 axle: the pressure is spread over the spread length times LW6. WL3 is
            ' that pressure times the length over the pipe, capped at DiamOut.
            PR1 = DF * PL * a(0) * ImpactFactor / (LW11 * LW6)
            WL3 = LW11 * PR1
            If LW11 > DiamOut Then WL3 = DiamOut * PR1
            ' AL1 candidates are capped at SpanOut and converted to inches, while the pressure cap
            ' above uses DiamOut.
            If LW11 > SpanOut Then AL1a = SpanOut * 12 Else AL1a = LW11 * 12
            AL2a = WL2 * 12
            TireSpace = 4.0#
            ' Two tires 4 apart have spread patches that meet at fill (4 - LW1) / DF. Below that
            ' depth, Overlap is the positive gap, which is taken off the loaded length. Deeper
            ' fills set it to 0, so it never goes negative. For example, LW1 = 0.833, DF = 1.15
            ' and fill 2 give a limit of 2.754 and a gap of 0.867.
            DepthLimit = (TireSpace - LW1) / DistributionFactor
            Overlap = TireSpace - LW1 - DistributionFactor * FillDepth
            If FillDepth > DepthLimit Then Overlap = 0
            ''''' find left uniform load, truck 1
            LW12 = LW1 + DistributionFactor * FillDepth + TireSpace
            ALF = DF * LL2 * a(0) * ImpactFactor / (LW11 * LW6)
            If LW12 > DiamOut Then
                BB = ALF * (DiamOut - Overlap)
            Else
                BB = ALF * (LW12 - Overlap)
            End If
            If LW11 > SpanOut Then AL1c = SpanOut * 12 Else AL1c = LW11 * 12
            AL2c = WL2 * 12
            ''''' find left axial load, truck 2
            LW11 = LW11 + 14
            ALF = DF * 2 * PL * a(0) * ImpactFactor / (LW11 * LW6)
            WL1 = LW11 * ALF
            If LW11 > DiamOut Then WL1 = DiamOut * ALF
            If LW11 > SpanOut Then AL1b = SpanOut * 12 Else AL1b = LW11 * 12
            AL2b = WL2 * 12
            ''''' set up tandem loading
            PL = LL2 * 2
            LW6 = WL2 + 6
            LW11 = LW1 + DistributionFactor * FillDepth
            ''''' find left axial load, left tandem
            LenT = WL2
            If FillDepth > LL3 Then LenT = WL2 + 6
            ALD = DF * PL * a(0) * ImpactFactor / (LenT * LW12)
            Overlap = 0
            If LW12 > DiamOut Then
                BT = ALD * (DiamOut - Overlap)
            Else
                BT = ALD * (LW12 - Overlap)
            End If
            If LW11 > SpanOut Then AL1d = SpanOut * 12 Else AL1d = LW11 * 12
            AL2d = LenT * 12
            ' The shared WL takes the largest candidate. The tandem BT can govern only at fills of
            ' 2 or more.
            WL = Math.Max(WL3, WL1)
            WL = Math.Max(WL, BB)
            If FillDepth >= 2.0# Then WL = Math.Max(WL, BT)
            ' Equality tests run in order WL3, WL1, BB, so a tie goes to the earlier candidate.
            ' The Else covers the tandem, and PL is reset to the load of the winning arrangement.
            If WL = WL3 Then
                PL = LL1
                AL1 = AL1a
                AL2 = AL2a
            ElseIf WL = WL1 Then
                PL = LL1 * 2
                AL1 = AL1b
                AL2 = AL2b
            ElseIf WL = BB Then
                PL = LL2
                AL1 = AL1c
                AL2 = AL2c
            Else
                PL = LL2 * 2
                AL1 = AL1d
                AL2 = AL2d
            End If
            GLL = WL
            ' The lane load uses SpanOut here, while HWLL uses DiamOut.
            If (IncludeLaneLoad = True) Then GLL = GLL + LTM * SpanOut
            ' Both limits must be exceeded. GLL, WL and PL are zeroed, but AL1 and AL2 keep the
            ' selected geometry.
            If FillDepth > 8.0# And FillDepth > DiamOut Then
                GLL = 0.0#
                WL = 0.0#
                PL = 0.0#
            End If
            TLL = GLL
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        Else
            ' Metric Calculations and Old LRFD (LRFD4thEd)

            DES = (48.0# - LW1 * 12 + 1.44 * (DiamIn / 2)) / 12
            ' DFW is the spread width, BD is that width capped at DiamOut, and BB is a half-axle
            ' pressure over DES by DFW times BD. BB replaces every other candidate when the fill
            ' is under 2.
            DFW = DistributionFactor * FillDepth + LW2
            BD = DFW
            If DFW > DiamOut Then BD = DiamOut
            BB = 0.5 * LL1 * ImpactFactor * a(0) / (DES * DFW) * BD
            ' LW10 and LW11 are the single and 6-wider widths, LW12 to LW14 are the 16, 26 and 36
            ' wider widths, and LW15 to LW17 are the base, 14-longer and 4-longer lengths.
            LW10 = LW2 + DistributionFactor * FillDepth
            LW11 = LW10 + 6
            LW12 = 16 + LW10
            LW13 = 26 + LW10
            LW14 = 36 + LW10
            LW15 = LW1 + DistributionFactor * FillDepth + 0.06 * DiamIn
            LW16 = LW15 + 14
            LW17 = LW15 + 4
            ' P1 to P5 are one LL1 truck spread one to four axles wide. P6 to P9 are two trucks
            ' over LW16, and P10 to P13 are LL2 tandems over LW17. Each multiple of the load
            ' carries its K factor from a.
            P1 = 0.5 * LL1 * ImpactFactor * a(0) / (LW10 * LW15)
            P2 = LL1 * ImpactFactor * a(0) / (LW11 * LW15)
            P3 = 2 * LL1 * ImpactFactor * a(1) / (LW12 * LW15)
            P4 = 3 * LL1 * ImpactFactor * a(2) / (LW13 * LW15)
            P5 = 4 * LL1 * ImpactFactor * a(3) / (LW14 * LW15)
            P6 = 2 * LL1 * ImpactFactor * a(0) / (LW11 * LW16)
            P7 = 4 * LL1 * ImpactFactor * a(1) / (LW12 * LW16)
            P8 = 6 * LL1 * ImpactFactor * a(2) / (LW13 * LW16)
            P9 = 8 * LL1 * ImpactFactor * a(3) / (LW14 * LW16)
            P10 = 2 * LL2 * ImpactFactor * a(0) / (LW11 * LW17)
            P11 = 4 * LL2 * ImpactFactor * a(1) / (LW12 * LW17)
            P12 = 6 * LL2 * ImpactFactor * a(2) / (LW13 * LW17)
            P13 = 8 * LL2 * ImpactFactor * a(3) / (LW14 * LW17)
            ' Each E value is the width over the pipe, capped at DiamOut, and each G value below
            ' is a pressure times such a width.
            E10 = LW10
            If LW10 > DiamOut Then E10 = DiamOut 'width of front tire
            E11 = LW11
            If LW11 > DiamOut Then E11 = DiamOut 'width of back tire
            E12 = LW10 + 4
            If LW10 + 4 > DiamOut Then E12 = DiamOut 'width of front t + a
            ' When LW10 is under 4, the "tire plus a" width and pressure fall back to the single
            ' tire values, so G2 equals G1. G1 is tested first, so it wins.
            If LW10 < 4 Then E12 = E10
            ' PF1 to PF3 carry the impact factor but no K factor from a, unlike P1 to P13.
            PF1 = LL1 / 2 * ImpactFactor / (LW10 * LW15) 'HL 93 front tire
            PF2 = LL1 * ImpactFactor / ((LW10 + 4) * LW15) 'HL 93 front t+a live load
            If LW10 < 4 Then PF2 = PF1
            PF3 = 2 * LL2 * ImpactFactor / ((LW10 + 4) * LW17) 'back t + a
            E13 = Math.Min(DiamOut, LW12)
            E14 = Math.Min(DiamOut, LW13)
            E15 = Math.Min(DiamOut, LW14)
            G1 = P1 * E10
            G2 = PF2 * E12
            G3 = PF3 * E12
            G4 = P2 * E11
            G5 = P6 * E11
            G6 = P10 * E11

            GMaxA = Math.Max(Math.Max(Math.Max(Math.Max(Math.Max(G1, G2), G3), G4), G5), G6) 'abs max between previously calculated values
            G7 = P3 * E13
            G8 = P4 * E14
            G9 = P5 * E15
            G10 = P7 * E13
            G11 = P8 * E14
            G12 = P9 * E15
            G13 = P11 * E13
            G14 = P12 * E14
            G15 = P13 * E15
            GMaxB = Math.Max(G7, G8)
            GMaxB = Math.Max(GMaxB, G9)
            GMaxB = Math.Max(GMaxB, G10)
            GMaxB = Math.Max(GMaxB, G11)
            GMaxB = Math.Max(GMaxB, G12)
            GMaxB = Math.Max(GMaxB, G13)
            GMaxB = Math.Max(GMaxB, G14)
            GMaxB = Math.Max(GMaxB, G15)
            GMax = Math.Max(GMaxA, GMaxB)
            ' Under 2 ft of fill, BB overrides the maximum even if a G candidate is larger.
            If FillDepth < 2 Then GMax = BB
            ' GDes is a copy of one of the candidate values, so the chain below always finds a
            ' match. On ties the first test in order wins, and BB shares the half-axle branch with
            ' G1.
            GDes = GMax

            'Set values for PL, AL1, AL2
            If (GDes = G1 Or GDes = BB) Then
                PL = 0.5 * LL1
                AL1 = BD * 12
                AL2 = LW15 * 12
            ElseIf GDes = G2 Then
                PL = LL1
                AL1 = Math.Min(LW10 + 4, DiamOut) * 12
                AL2 = LW15 * 12
            ElseIf GDes = G3 Then
                PL = 2 * LL2
                AL1 = Math.Min(LW10 + 4, DiamOut) * 12
                AL2 = LW17 * 12
            ElseIf GDes = G4 Then
                PL = LL1
                AL1 = Math.Min(LW11, DiamOut) * 12
                AL2 = LW15 * 12
            ElseIf GDes = G5 Then
                PL = LL1 * 2
                AL1 = Math.Min(LW11, DiamOut) * 12
                AL2 = LW16 * 12
            ElseIf GDes = G6 Then
                PL = LL2 * 2
                AL1 = Math.Min(LW11, DiamOut) * 12
                AL2 = LW17 * 12
            ElseIf GDes = G7 Then
                PL = LL1 * 2
                AL1 = Math.Min(LW12, DiamOut) * 12
                AL2 = LW15 * 12
            ElseIf GDes = G8 Then
                PL = LL1 * 3
                AL1 = Math.Min(LW13, DiamOut) * 12
                AL2 = LW15 * 12
            ElseIf GDes = G9 Then
                PL = LL1 * 4
                AL1 = Math.Min(LW14, DiamOut) * 12
                AL2 = LW15 * 12
            ElseIf GDes = G10 Then
                PL = 4 * LL1
                AL1 = Math.Min(LW12, DiamOut) * 12
                AL2 = LW16 * 12
            ElseIf GDes = G11 Then
                PL = 6 * LL1
                AL1 = Math.Min(LW13, DiamOut) * 12
                AL2 = LW16 * 12
            ElseIf GDes = G12 Then
                PL = 8 * LL1
                AL1 = Math.Min(LW14, DiamOut) * 12
                AL2 = LW16 * 12
            ElseIf GDes = G13 Then
                PL = 4 * LL2
                AL1 = Math.Min(LW12, DiamOut) * 12
                AL2 = LW17 * 12
            ElseIf GDes = G14 Then
                PL = 6 * LL2
                AL1 = Math.Min(LW13, DiamOut) * 12
                AL2 = LW17 * 12
            ElseIf GDes = G15 Then
                PL = 8 * LL2
                AL1 = Math.Min(LW14, DiamOut) * 12
                AL2 = LW17 * 12
            End If

            GLL = GDes
            If (IncludeLaneLoad = True) Then GLL = GLL + LTM * SpanOut
            ' GLL, PL and GDes are zeroed, while AL1 and AL2 keep the selected geometry.
            If FillDepth > 8.0# And FillDepth > DiamOut Then
                GLL = 0.0#
                PL = 0.0#
                GDes = 0.0#
            End If
            TLL = GLL

            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        End If
    End Sub

    ''' <summary>
    ''' Fills PVM1(1..3, 4, I) at 37 angles from 0 to 180 degrees in 5 degree steps. Each value is a
    ''' fixed shape times TLL, so TLL must already be set. The shape depends on D &lt; 30 and,
    ''' within that, on Fill &lt; 2. Index 4 in the middle is the only one written.
    ''' </summary>
    Public Sub CalculateForces_LRFD_7thEd()
        Dim I As Integer
        Dim XS As Double 'Sine of the angle
        Dim XC As Double 'Cosine of the angle
        '
        'HL93
        If D < 30 Then
            If Fill < 2 Then
                ' I * 5 degrees is converted to radians by multiplying by pi / 180.
                For I = 0 To 36
                    XC = Math.Cos(I * 5.0# * 0.017453292519943295)
                    XS = Math.Sin(I * 5.0# * 0.017453292519943295)
                    ' Dividing by sin 60 degrees scales the row-3 values. At I = 0 this gives
                    ' 0.095625 / 0.866, about 0.110 times TLL, and at I = 18 (90 degrees) about
                    ' -0.110 times TLL.
                    PVM1(3, 4, I) = (-0.19125 * XS + 0.095625) / Math.Sin(1.0471975511965976) * TLL
                    PVM1(2, 4, I) = (-0.577367 * XS * XC * TLL)
                    ' Abs keeps the cosine term from being a negative number raised to 1.9, which
                    ' would give NaN. The sine needs no Abs because it is not negative from 0 to
                    ' 180 degrees. At 90 degrees the value is TLL / 2.
                    PVM1(1, 4, I) = ((XS ^ 1.9 + 0.235 * Math.Abs(XC) ^ 1.9) * TLL) / 2.0
                Next
            Else
                For I = 0 To 36
                    XC = Math.Cos(I * 5.0# * 0.017453292519943295)
                    XS = Math.Sin(I * 5.0# * 0.017453292519943295)
                    ' This case divides by sin 75 degrees and drops the cosine term from row 1.
                    PVM1(3, 4, I) = (-0.256 * XS + 0.128) / Math.Sin(1.3089969389957472) * TLL
                    PVM1(2, 4, I) = (-0.530021 * XS * XC * TLL)
                    PVM1(1, 4, I) = ((XS ^ 1.9) / 2.0) * TLL
                Next
            End If
        Else
            ' For D of 30 or more, Fill is not checked. Row 3 uses sin 60 degrees again, with its
            ' own coefficients.
            For I = 0 To 36
                XC = Math.Cos(I * 5.0# * 0.017453292519943295)
                XS = Math.Sin(I * 5.0# * 0.017453292519943295)
                PVM1(3, 4, I) = (-0.25 * XS + 0.125) / Math.Sin(1.0471975511965976) * TLL
                PVM1(2, 4, I) = (-0.441686 * XS * XC * TLL)
                PVM1(1, 4, I) = ((XS ^ 1.9) * (TLL / 2.0))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fits the 8th edition case. The DOT branch prices five wheel arrangements, each spread over
    ''' an extra WheelSpread, and sets AL1 and AL2 to one capped length in feet. The other branch
    ''' mirrors the 7th edition 15-candidate search, but uses LW18 lengths that include WheelSpread.
    ''' Lane load and the deep-fill zeroing follow the 7th edition rules.
    ''' </summary>
    Public Sub HWLL_LRFD_8thEd()
        ' computes live loads for LRFD 8th edition
        Dim a(3) As Double
        Dim FillDepth, SpanOut, SpanIn, LL1, LL2, LW1, LW2, LTM, WheelCoeff, WheelSpread As Double
        Dim LW10, LW11, LW12, LW13, LW14, LW15, LW16, LW17, LW18, LW19, LW20 As Double
        Dim P1, P2, P3, P4, P5, P6, P7, P8, P9, P10, P11, P12, P13, P14, P15, P16, P17, P18 As Double
        Dim GD1, GD2, GD3, GD4, GD5, WL3, I1 As Double
        Dim DES, DFW, BD, BB As Double
        Dim E10, E11, E12, E13, E14, E15, PF1, PF2, PF3 As Double
        Dim G1, G2, G3, G4, G5, G6, G7, G8, G9, G10, G11, G12, G13, G14, G15 As Double
        Dim GMaxA, GMaxB, GMax, GDes As Double

        'From Table 3.24.4.1-2 K-factors Are:
        a(0) = 1.2
        a(1) = 1.0
        a(2) = 0.85
        a(3) = 0.65

        FillDepth = BDATA(3)
        If frmInput1a.optCircular.Checked = True Then
            SpanOut = 2 * (BDATA(1) + BDATA(6)) / 12.0#
            SpanIn = SpanOut
        Else
            SpanOut = (BDATA(41) + 2.0# * BDATA(6)) / 12.0#
            SpanIn = (BDATA(42) + 2.0# * BDATA(6)) / 12.0#
        End If
        LL1 = BDATA(43)
        LL2 = BDATA(44)
        LW1 = BDATA(45) / 12.0#
        LW2 = BDATA(46) / 12.0#
        XZR = 12 * LW1 / 2
        DistributionFactor = basCreateInputFile.LLDF
        If (ComputeDistributionFactor = True) Then
            DistributionFactor = (1.75 - 1.15) * ((BDATA(1) * 2.0# - 24) / 72) + 1.15
            If DistributionFactor < 1.15 Then DistributionFactor = 1.15
            If DistributionFactor > 1.75 Then DistributionFactor = 1.75
        End If
        LTM = BDATA(47) / 1000.0#
        ImpactFactor = basCreateInputFile.IPTF

        ' Unlike the 7th edition routine, sizes here come from BDATA(12) directly rather than from
        ' twice BDATA(1).
        DiamOut = (BDATA(6) * 2 + BDATA(12)) / 12
        DiamIn = BDATA(12) / 12

        ' Same curve as in HWLL, but applied to SpanIn: the span is turned to inches for the fit,
        ' then the spread is capped at 4.5.
        WheelCoeff = 242 * (SpanIn * 12) ^ (-1.97) + 0.855
        WheelSpread = SpanIn * WheelCoeff
        WheelSpread = Math.Min(WheelSpread, 4.5)

        ' These widths and lengths are shared by both branches, so they are set before the DOT
        ' test.
        LW10 = LW2 + DistributionFactor * FillDepth
        LW11 = LW10 + 6
        LW15 = LW1 + DistributionFactor * FillDepth
        LW16 = LW15 + 14
        LW17 = LW15 + 4

        ' In this branch all five pressures use a(0). They are computed from the uncapped lengths
        ' before those lengths are capped at DiamOut. PL is not assigned in this branch, so it
        ' keeps whatever value it had.
        If Val(basCreateInputFile.DOT) = 0 Then
            ' DOT Design Code
            P1 = 0.5 * LL1 * ImpactFactor * a(0) / (LW10 * LW15)
            P2 = LL1 * ImpactFactor * a(0) / (LW11 * LW15)
            P3 = 2 * LL1 * ImpactFactor * a(0) / (LW11 * LW16)
            P4 = LL2 * ImpactFactor * a(0) / (LW10 * LW17)
            P5 = 2 * LL2 * ImpactFactor * a(0) / (LW11 * LW17)

            LW15 = Math.Min(DiamOut, LW15)
            LW16 = Math.Min(DiamOut, LW16)
            LW17 = Math.Min(DiamOut, LW17)

            ' Each load is pressure times capped length times width / (width + WheelSpread). A
            ' larger WheelSpread therefore lowers every candidate by the same ratio form.
            GD1 = P1 * LW15 * LW10 / (LW10 + WheelSpread)
            GD2 = P2 * LW15 * LW11 / (LW11 + WheelSpread)
            GD3 = P3 * LW16 * LW11 / (LW11 + WheelSpread)
            GD4 = P4 * LW17 * LW10 / (LW10 + WheelSpread)
            GD5 = P5 * LW17 * LW11 / (LW11 + WheelSpread)

            ' Largest of the five loads.
            WL3 = Math.Max(Math.Max(Math.Max(Math.Max(GD1, GD2), GD3), GD4), GD5)

            ' These are separate If tests, not an ElseIf chain, so on a tie the last matching
            ' candidate sets I1. I1 starts at 1 only as a fallback.
            I1 = 1
            If WL3 = GD1 Then I1 = LW15
            If WL3 = GD2 Then I1 = LW15
            If WL3 = GD3 Then I1 = LW16
            If WL3 = GD4 Then I1 = LW17
            If WL3 = GD5 Then I1 = LW17

            ' Both AL1 and AL2 take the same capped length and stay in feet, with no multiply by
            ' 12 here.
            AL1 = I1
            AL2 = I1
            GLL = WL3
            If (IncludeLaneLoad = True) Then GLL = GLL + LTM * SpanOut

            ' Deep fill zeroes GLL, AL1 and AL2 and leaves PL as it was.
            If (FillDepth > 8.0#) And (FillDepth > DiamOut) Then
                GLL = 0.0#
                AL1 = 0.0#
                AL2 = 0.0#
            End If

            TLL = GLL
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875

            Exit Sub
        Else
            ' METRIC AND OLD LRFD
            DES = (48 - LW1 * 12 + 1.44 * (DiamIn / 2)) / 12
            ' Same BB half-axle form as the 7th edition. It overrides the maximum when the fill is
            ' under 2.
            DFW = DistributionFactor * FillDepth + LW2
            BD = DFW
            If DFW > DiamOut Then BD = DiamOut
            BB = 0.5 * LL1 * ImpactFactor * a(0) / (DES * DFW) * BD
            LW12 = 16 + LW10
            LW13 = 26 + LW10
            LW14 = 36 + LW10
            ' The lengths add WheelSpread where the 7th edition adds 0.06 times DiamIn, and the 14
            ' and 4 extensions follow from them.
            LW18 = LW1 + DistributionFactor * FillDepth + WheelSpread
            LW19 = LW18 + 14
            LW20 = LW18 + 4
            P6 = 0.5 * LL1 * ImpactFactor * a(0) / (LW10 * LW18)
            P7 = LL1 * ImpactFactor * a(0) / (LW11 * LW18)
            P8 = 2 * LL1 * ImpactFactor * a(1) / (LW12 * LW18)
            P9 = 3 * LL1 * ImpactFactor * a(2) / (LW13 * LW18)
            P10 = 4 * LL1 * ImpactFactor * a(3) / (LW14 * LW18)
            P11 = 2 * LL1 * ImpactFactor * a(0) / (LW11 * LW19)
            P12 = 4 * LL1 * ImpactFactor * a(1) / (LW12 * LW19)
            P13 = 6 * LL1 * ImpactFactor * a(2) / (LW13 * LW19)
            P14 = 8 * LL1 * ImpactFactor * a(3) / (LW14 * LW19)
            P15 = 2 * LL2 * ImpactFactor * a(0) / (LW11 * LW20)
            P16 = 4 * LL2 * ImpactFactor * a(1) / (LW12 * LW20)
            P17 = 6 * LL2 * ImpactFactor * a(2) / (LW13 * LW20)
            P18 = 8 * LL2 * ImpactFactor * a(3) / (LW14 * LW20)
            E10 = LW10
            If LW10 > DiamOut Then E10 = DiamOut
            E11 = LW11
            If LW11 > DiamOut Then E11 = DiamOut
            E12 = LW10 + 4
            If LW10 + 4 > DiamOut Then E12 = DiamOut
            If LW10 < 4 Then E12 = E10
            PF1 = LL1 / 2 * ImpactFactor / (LW10 * LW18)
            PF2 = LL1 * ImpactFactor / ((LW10 + 4) * LW18)
            If LW10 < 4 Then PF2 = PF1
            PF3 = 2 * LL2 * ImpactFactor / ((LW10 + 4) * LW20)
            E13 = Math.Min(DiamOut, LW12)
            E14 = Math.Min(DiamOut, LW13)
            E15 = Math.Min(DiamOut, LW14)
            G1 = P6 * E10
            G2 = PF2 * E12
            G3 = PF3 * E12
            G4 = P7 * E11
            G5 = P11 * E11
            G6 = P15 * E11
            GMaxA = Math.Max(Math.Max(Math.Max(Math.Max(Math.Max(G1, G2), G3), G4), G5), G6)
            G7 = P8 * E13
            G8 = P9 * E14
            G9 = P10 * E15
            G10 = P12 * E13
            G11 = P13 * E14
            G12 = P14 * E15
            G13 = P16 * E13
            G14 = P17 * E14
            G15 = P18 * E15
            GMaxB = Math.Max(G7, G8)
            GMaxB = Math.Max(GMaxB, G9)
            GMaxB = Math.Max(GMaxB, G10)
            GMaxB = Math.Max(GMaxB, G11)
            GMaxB = Math.Max(GMaxB, G12)
            GMaxB = Math.Max(GMaxB, G13)
            GMaxB = Math.Max(GMaxB, G14)
            GMaxB = Math.Max(GMaxB, G15)
            GMax = Math.Max(GMaxA, GMaxB)
            If FillDepth < 2 Then GMax = BB
            GDes = GMax
            ' AL1 and AL2 are the uncapped widths and lengths in feet, not limited by DiamOut and
            ' not converted to inches. Only G1 to G15 are tested, and BB has no branch of its own.
            If GDes = G1 Then
                PL = 0.5 * LL1
                AL1 = LW10
                AL2 = LW18
            ElseIf GDes = G2 Then
                PL = LL1
                AL1 = LW10 + 4
                AL2 = LW18
            ElseIf GDes = G3 Then
                PL = 2 * LL2
                AL1 = LW10 + 4
                AL2 = LW20
            ElseIf GDes = G4 Then
                PL = LL1
                AL1 = LW11
                AL2 = LW18
            ElseIf GDes = G5 Then
                PL = LL1 * 2
                AL1 = LW11
                AL2 = LW19
            ElseIf GDes = G6 Then
                PL = LL2 * 2
                AL1 = LW11
                AL2 = LW20
            ElseIf GDes = G7 Then
                PL = LL1 * 2
                AL1 = LW12
                AL2 = LW18
            ElseIf GDes = G8 Then
                PL = LL1 * 3
                AL1 = LW13
                AL2 = LW18
            ElseIf GDes = G9 Then
                PL = LL1 * 4
                AL1 = LW14
                AL2 = LW18
            ElseIf GDes = G10 Then
                PL = 4 * LL1
                AL1 = LW12
                AL2 = LW19
            ElseIf GDes = G11 Then
                PL = 6 * LL1
                AL1 = LW13
                AL2 = LW19
            ElseIf GDes = G12 Then
                PL = 8 * LL1
                AL1 = LW14
                AL2 = LW19
            ElseIf GDes = G13 Then
                PL = 4 * LL2
                AL1 = LW12
                AL2 = LW20
            ElseIf GDes = G14 Then
                PL = 6 * LL2
                AL1 = LW13
                AL2 = LW20
            ElseIf GDes = G15 Then
                PL = 8 * LL2
                AL1 = LW14
                AL2 = LW20
            End If
            GLL = GDes
            If (IncludeLaneLoad = True) Then GLL = GLL + LTM * SpanOut
            ' Deep fill zeroes GLL, AL1 and AL2 and leaves PL as selected.
            If FillDepth > 8.0# And FillDepth > DiamOut Then
                GLL = 0.0#
                AL1 = 0.0#
                AL2 = 0.0#
            End If
            TLL = GLL
            H2 = (ROUT - XZR) / 0.875
            H1 = 0.5186 * ROUT - XZR / 0.875
        End If
    End Sub

    ''' <summary>
    ''' Takes one of two paths. When BDATA(53) is 2, it spreads a user load PL over a patch grown
    ''' with fill and exits. Otherwise it reads a depth ratio, looks up a coefficient from a CSV
    ''' table chosen by frmLLP2.Opt1, and interpolates linearly. For the second table it also
    ''' interpolates across a DCI band. That coefficient gives the pressure TLL, the load area AL2
    ''' and the width AL1. H1 and H2 are clamped at zero here, unlike in the HWLL routines.
    ''' </summary>
    Public Sub AOLL()
        '
        Dim E As Double
        Dim L1 As Double
        Dim CF1 As Double
        Dim LL1 As Double
        Dim LLP As Double
        Dim DiamOut2 As Double
        Dim L2 As Double
        Dim FV1 As Double
        Dim FV As Double
        Dim FV2 As Double
        Dim LW As Double
        Dim LBar As Double
        Dim FV2A As Double
        Dim FV1A As Double
        Dim LTP As Double
        Dim XI As Double
        Dim XJ As Double
        Dim DCI As Double
        Dim DCI1 As Double
        Dim DCIP As Double
        Dim LTR As Double
        Dim LRT As Double
        Dim XK As Double
        Dim XH1 As Double
        Dim W() As Double
        Dim XS() As Double
        Dim C1() As Double, C2() As Double, C3() As Double, C4() As Double
        Dim ParserCtr As Integer
        Dim currentRow As String()
        Dim I As Integer
        Dim PFSmooth As Object

        ' E is twice ROUT in feet, and it serves both as a width in the pressure and as the upper
        ' limit on AL1.
        E = ROUT * 2 / 12
        ' This path returns early, so none of the table logic or the final clamping of H1 and H2
        ' runs for it.
        If CInt(Val(BDATA(53))) = 2 Then 'C1C
            PL = BDATA(54)
            L1 = BDATA(55)
            LL1 = BDATA(56)
            CF1 = BDATA(57)
            ' Both patch sides are BDATA inches turned to feet plus CF1 times Fill. TLL divides PL
            ' by AL2 only.
            AL2 = L1 / 12 + CF1 * Fill
            AL1 = LL1 / 12 + CF1 * Fill
            TLL = PL / AL2
            AL1 = AL1 * 12
            XZR = LL1 / 2
            H2 = ROUT / 0.875
            H1 = 0.5186 * ROUT
            Exit Sub
        End If

        ' 1 selects the single-coefficient table, and 2 selects the four-column table interpolated
        ' on DCI.
        PFSmooth = IIf(frmLLP2.Opt1.Checked = True, 1, 2)

        LLP = BDATA(48)
        DiamOut2 = BDATA(50)
        ' The text box value is converted implicitly and divided by conv(unit, 2) for the current
        ' units.
        L2 = frmLLP2.TRigid7.Text / conv(unit, 2)
        ' FV1 is the clear depth above DiamOut2, in inches, over L2. For example, Fill = 4,
        ' DiamOut2 = 24 and L2 = 30 give (48 - 24) / 30 = 0.8.
        FV1 = (Fill * 12 - DiamOut2) / L2
        If PFSmooth = 1 Then
            ' Rows are stored from index 1 and index 0 is unused, which is why the searches below
            ' run from 1. The first ReadFields after the file opens drops the header row.
            ParserCtr = 0

            'Reads the coefficients from the csv file
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(My.Application.Info.DirectoryPath & "\Coefficients1.csv")
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                'Skips the header row
                currentRow = MyReader.ReadFields()
                While Not MyReader.EndOfData
                    Try
                        currentRow = MyReader.ReadFields()
                        ParserCtr = ParserCtr + 1

                        ReDim Preserve XS(ParserCtr)
                        ReDim Preserve W(ParserCtr)

                        ' Column 1 holds the depth ratio and column 0 holds the coefficient. The
                        ' bracket search that follows expects the ratios in ascending order.
                        XS(ParserCtr) = Convert.ToDouble(currentRow(1))
                        W(ParserCtr) = Convert.ToDouble(currentRow(0))
                    Catch ex As FileIO.MalformedLineException
                        MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    End Try
                End While
            End Using

            ' This finds the pair of table depths around FV1, or the pair it ends. The checks after
            ' it pin FV1 to the end value when it lies outside the table, with no extrapolation.
            For I = 1 To UBound(XS) - 1
                If FV1 >= XS(I) And FV1 <= XS(I + 1) Then
                    FV2A = XS(I)
                    FV1A = XS(I + 1)
                    Exit For
                End If
            Next
            If FV1 < XS(1) Then
                FV2A = XS(1)
                FV1A = XS(1)
            ElseIf FV1 > XS(UBound(XS)) Then
                FV2A = XS(UBound(XS))
                FV1A = XS(UBound(XS))
            End If
            ' The coefficients are looked up again by matching the bracket depth values, taking
            ' the first row that matches each one.
            For I = 1 To UBound(XS)
                If XS(I) = FV2A Then
                    LTP = W(I)
                    Exit For
                End If
            Next

            For I = 1 To UBound(XS)
                If XS(I) = FV1A Then
                    XI = W(I)
                    Exit For
                End If
            Next

            If (FV2A = FV1A) Then
                FV = LTP
            Else ' interpolate
                ' Linear interpolation between the bracket rows. For example, with rows 0.5 giving
                ' 0.3 and 1.0 giving 0.2, FV1 = 0.8 gives 0.3 - 0.6 * 0.1 = 0.24.
                FV = LTP - (FV1 - FV2A) / (FV1A - FV2A) * (LTP - XI)
            End If
        Else
            'Coefficients2
            DCI = CDbl(frmLLP2.TRigid8.Text)

            ' DCI picks a pair of adjacent columns. A DCI outside 0.8 to 3.2 leaves both bounds at
            ' 0, so no column is read and FV ends up 0.
            If DCI >= 0.8 And DCI < 1.6 Then
                DCI1 = 0.8
                DCIP = 1.6
            ElseIf DCI >= 1.6 And DCI < 2.4 Then
                DCI1 = 1.6
                DCIP = 2.4
            ElseIf DCI >= 2.4 And DCI <= 3.2 Then
                DCI1 = 2.4
                DCIP = 3.2
            End If

            ParserCtr = 0
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(My.Application.Info.DirectoryPath & "\Coefficients2.csv")
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(",")
                'Skips the header row
                currentRow = MyReader.ReadFields()
                While Not MyReader.EndOfData
                    Try
                        currentRow = MyReader.ReadFields()
                        ParserCtr = ParserCtr + 1
                        ReDim Preserve XS(ParserCtr)
                        ReDim Preserve C1(ParserCtr)
                        ReDim Preserve C2(ParserCtr)
                        ReDim Preserve C3(ParserCtr)
                        ReDim Preserve C4(ParserCtr)
                        ' In this table, column 0 is the depth ratio and columns 1 to 4 hold the
                        ' coefficients for the DCI levels 0.8, 1.6, 2.4 and 3.2.
                        XS(ParserCtr) = Convert.ToDouble(currentRow(0))
                        C1(ParserCtr) = Convert.ToDouble(currentRow(1))
                        C2(ParserCtr) = Convert.ToDouble(currentRow(2))
                        C3(ParserCtr) = Convert.ToDouble(currentRow(3))
                        C4(ParserCtr) = Convert.ToDouble(currentRow(4))
                    Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        MsgBox(String.Format("Line {0}is not valid and will be skipped.", ex.Message))
                    End Try
                End While
            End Using
            ' Same bracketing and end clamping as the first table.
            For I = 1 To UBound(XS) - 1 ' find lowest & highest Depth from file
                If FV1 >= XS(I) And FV1 <= XS(I + 1) Then
                    FV2A = XS(I)
                    FV1A = XS(I + 1)
                    Exit For
                End If
            Next
            If FV1 < XS(1) Then
                FV2A = XS(1)
                FV1A = XS(1)
            ElseIf FV1 > XS(UBound(XS)) Then
                FV2A = XS(UBound(XS))
                FV1A = XS(UBound(XS))
            End If
            ' At the lower bracket depth, LTR and LRT take the two columns on either side of DCI.
            ' The next loop does the same for the upper depth into XI and XJ.
            For I = 1 To UBound(XS)
                If XS(I) = FV2A Then
                    If DCI1 = 0.8 And DCIP = 1.6 Then
                        LTR = C1(I)
                        LRT = C2(I)
                        Exit For
                    End If
                    If DCI1 = 1.6 And DCIP = 2.4 Then
                        LTR = C2(I)
                        LRT = C3(I)
                        Exit For
                    End If
                    If DCI1 = 2.4 And DCIP = 3.2 Then
                        LTR = C3(I)
                        LRT = C4(I)
                    End If
                    Exit For
                End If
            Next I

            For I = 1 To UBound(XS)
                If XS(I) = FV1A Then
                    If DCI1 = 0.8 And DCIP = 1.6 Then
                        XI = C1(I)
                        XJ = C2(I)
                        Exit For
                    End If
                    If DCI1 = 1.6 And DCIP = 2.4 Then
                        XI = C2(I)
                        XJ = C3(I)
                        Exit For
                    End If
                    If DCI1 = 2.4 And DCIP = 3.2 Then
                        XI = C3(I)
                        XJ = C4(I)
                    End If
                    Exit For
                End If
            Next I
            ' First each DCI column is interpolated along depth, then the result is interpolated
            ' across DCI. For example, DCI = 2.0 sits halfway between 1.6 and 2.4, so FV is the
            ' mean of XK and XH1.
            If FV2A = FV1A Then
                XK = LTR
                XH1 = LRT
            Else ' interpolate
                XK = LTR - (FV1 - FV2A) / (FV1A - FV2A) * (LTR - XI)
                XH1 = LRT - (FV1 - FV2A) / (FV1A - FV2A) * (LRT - XJ)
            End If
            ' The bounds are equal only when DCI fell outside every band and both stayed 0.
            If DCIP = DCI1 Then
                FV = XK
            Else ' interpolate
                FV = XK - (DCI - DCI1) / (DCIP - DCI1) * (XK - XH1)
            End If
        End If
        ' L2 is squared and the product is scaled by E and by 144, which is 12 squared, turning FV
        ' into the pressure stored in TLL.
        FV2 = FV * LLP / L2 ^ 2 * E * 144
        PL = LLP
        ' AL2 is the area that carries LLP at pressure FV2.
        AL2 = PL / FV2
        LW = E
        ' 2 sin 45 degrees is about 1.414, so a 30 inch L2 gives 3.54. With Fill = 4 and DiamOut2
        ' = 24, the fill term adds 1.75 * 2 = 3.5, so LBar is about 7.04.
        LBar = 2 * Math.Sin(0.7853981633974483) * (L2 / 12) + 1.75 * (Fill - DiamOut2 / 12)
        ' AL1 is the smaller of E and LBar, later scaled to inches.
        AL1 = IIf(LW > LBar, LBar, LW)
        TLL = FV2
        AL1 = AL1 * 12 'NOTE: In this version the values of AL1 and AL2 ARE interchanged
        ' Here XZR is half of L2 in its own units, rather than half a tire length.
        XZR = L2 / 2 'changes from Vb6 due to new calculations.
        H2 = (ROUT - XZR) / 0.875
        ' Both offsets are floored at 0 on this path only.
        If H2 < 0 Then H2 = 0
        H1 = 0.5186 * ROUT - XZR / 0.875
        If H1 < 0 Then H1 = 0
        '
    End Sub

    ''' <summary>
    ''' Returns the factor through the ByRef argument. The diameter sets a base of 1.1 up to 12 and
    ''' at exactly 15, 1.06 for the rest up to 27, 1.16 up to 48, and 1.2 above that. Under 2 of
    ''' fill, it subtracts 0.2 below 27, 0.15 at exactly 27 and 0.05 from 54 up. Diameters above 27
    ''' and below 54 get no reduction. For example, diam 24 with fill 1 gives 0.86. The fill
    ''' parameter hides the shared Fill inside this sub.
    ''' </summary>
    Public Sub LoadMultiplicationFactor(ByVal diam As Double, ByRef factor As Double, ByVal fill As Double)
        '
        If diam <= 12 Then
            factor = 1.1
        ElseIf diam = 15 Then
            factor = 1.1
        ElseIf diam <= 27 Then
            factor = 1.06
        ElseIf diam <= 48 Then
            factor = 1.16
        ElseIf diam > 48 Then
            factor = 1.2
        Else
            ' The earlier tests cover every number, so this branch runs only for a NaN diameter.
            factor = 1.0
        End If
        '
        If fill < 2 And diam < 27 Then
            ' For example, diam 60 with fill 1.5 gives 1.2 - 0.05 = 1.15.
            factor = factor - 0.2
        ElseIf fill < 2 And diam = 27 Then
            factor = factor - 0.15
        ElseIf fill < 2 And diam >= 54 Then
            factor = factor - 0.05
        End If
        '
    End Sub

End Module
