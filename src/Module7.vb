''' <summary>
''' Combines per-element end forces from PVM1 and PVM2 for four load components into factored and
''' service values at 73 ring points, then picks the sections that fill result slots 1 to 6 (DMU,
''' DPU, DVU, DDES, VLOC and related arrays). The 73 points are the 37 nodes at odd indices and the
''' 36 element midpoints at even indices. The first pass rates every point with a steel-demand term
''' (DM) and a shear capacity-to-demand ratio. Three later 20-point passes rate the IINCR, CINCR and
''' SINCR arrays and take their lowest nonzero ratios for slots 2, 4 and 6. Slot 3 takes a
''' negative-moment peak found between nodes 10 and 28, and slots 1 and 5 take the largest positive
''' moment of a ductility combination in each half. The routine sets IPATH = 1 and stops early when
''' the slot-3 factored moment is not negative.
''' </summary>
Module Module7

    Sub PVMMAX()
        Dim LI As Integer
        Dim FC As Double
        ' Every load factor is a factor times its modifier. FC scales shear and moment of
        ' components 1 to 3, and FM scales their thrust-side sums. FPR scales shear and moment of
        ' component 4, and FS scales its thrust-side sum. FI multiplies FP in the factored thrust.
        FC = LoadFactor_DLMV * LoadModifier_DLMV
        Dim FM As Double
        FM = LoadFactor_DLT * LoadModifier_DLT
        Dim FI As Double
        FI = LoadFactor_IPT * LoadModifier_IPT
        Dim FPR As Double
        FPR = LoadFactor_LLMV * LoadModifier_LLMV
        Dim FS As Double
        FS = LoadFactor_LLT * LoadModifier_LLT
        Dim FSF As Double
        Dim DM(73) As Double
        Dim VMP(37) As Double
        Dim MO(37) As Double
        Dim MOP(37) As Double
        Dim VM(36) As Double
        Dim IPT(36) As Double
        Dim [ME](36) As Double
        Dim VMS(37) As Double
        Dim THS(37) As Double
        Dim MOS(37) As Double
        Dim SSHEAR(36) As Double
        Dim SMOMENT(36) As Double
        Dim TMOS(36) As Double
        Dim TH(36) As Double
        Dim VMTPSI(73) As Double
        Dim VMVPSI(73) As Double
        Dim DPHOLD(37) As Double
        Dim VML As Double
        Dim VMR As Double
        Dim TMOST As Double
        Dim ITOTAL As Integer
        Dim J1 As Integer
        Dim LX As Integer
        Dim JJ As Integer
        Dim II As Integer
        Dim FRMTYP As Integer
        Dim PRATIO As Double
        Dim FCPR As Double
        Dim DUCTR As Double
        Dim EPSX1 As Double
        Dim R3 As Double
        Dim FPC As Double
        Dim JTEMP As Double
        Dim DC2 As Double
        Dim Mcr0 As Double
        Dim mn As Double
        Dim DelC1 As Double
        Dim DelC2 As Double
        Dim FPL As Double
        Dim FISF As Double
        Dim BtE As Double
        Dim DEL As Double
        Dim DE1 As Double
        Dim C1 As Double
        Dim MSSX As Double
        Dim RATIO As Double
        Dim RATIO1 As Double
        Dim RATIO2 As Double
        Dim DIAST As Double
        Dim VMAX As Double
        Dim TMOP As Double
        Dim SPMIN As Double
        Dim LMIN As Double
        Dim JIN As Integer
        Dim JCR As Integer
        Dim JNM As Integer

        ' FP is negative for positive HP. For example, HP = 10 and Radius1 = 30 give -10 * 0.4335
        ' * 30 * 12 / 1000 = -1.5606. When SYST = 4 the radius term becomes SPRADI - THP / 2, read
        ' before the scaling below.
        FP = -HP * 0.4335 * Radius1 * 12 / 1000
        If SYST = 4 Then FP = -HP * 0.4335 * (SPRADI - THP / 2) * 12 / 1000

        ' For SYST = 4, WallThickenss and RADM1 are multiplied by 2 * SPRADI. ALEN is then scaled
        ' by the already-scaled RADM1, so the order of these lines matters.
        If SYST = 4 Then
            WallThickenss = WallThickenss * 2 * SPRADI
            RADM1 = RADM1 * 2 * SPRADI
            RADM2 = RADM1
            Radius1 = RADM1 - WallThickenss / 2
            Radius2 = Radius1
            For LI = 1 To 36
                ALEN(LI) = ALEN(LI) * 2 * RADM1
            Next
        End If

        ' FCPPSI carries the same factor of 1000 that the force arrays get at LineNextT5.
        FCPPSI = CompStrength * 1000
        DCALC()
        'COMBINE LOADS AT EACH VM
        For LI = 2 To 36
            'COMBINE LOADS AT EACH NODE
            'DL+EV-MOV VEH+IMPACT
            SHCOMB(1, LI) = (PVM1(2, 1, LI) + PVM1(2, 2, LI) - PVM2(2, 1, LI - 1) - PVM2(2, 2, LI - 1)) * FC / 2
            ' At an interior node LI, the value is the mean of element LI's start value (PVM1) and
            ' the negated end value of element LI-1 (PVM2). For example, a start of 4 and an end
            ' of -6 give (4 + 6) / 2 = 5. Quantity index 1 feeds the TH/TS sums, 2 the SH/SS sums
            ' and 3 the MO/MS sums, and the second index picks the load component.
            THCOMB(1, LI) = (PVM1(1, 1, LI) + PVM1(1, 2, LI) - PVM2(1, 1, LI - 1) - PVM2(1, 2, LI - 1)) * FM / 2
            ' Moment is not averaged across the node: only element LI's start value is taken.
            MOCOMB(1, LI) = (PVM1(3, 1, LI) + PVM1(3, 2, LI)) * FC
            'DL+EV-SERVICE
            SSCOMB(1, LI) = (PVM1(2, 1, LI) + PVM1(2, 2, LI) - PVM2(2, 1, LI - 1) - PVM2(2, 2, LI - 1)) / 2
            ' Service rows repeat the factored rows without factors. The same row number is used,
            ' so the ITOTAL chosen later picks matching factored and service values.
            TSCOMB(1, LI) = (PVM1(1, 1, LI) + PVM1(1, 2, LI) - PVM2(1, 1, LI - 1) - PVM2(1, 2, LI - 1)) / 2
            MSCOMB(1, LI) = (PVM1(3, 1, LI) + PVM1(3, 2, LI))

            ' Nodes 1 and 37 each have one adjoining element, so they take element 1's start or
            ' element 36's negated end without halving. These values do not depend on LI, so each
            ' pass of the loop writes the same numbers.
            SHCOMB(1, 1) = (PVM1(2, 1, 1) + PVM1(2, 2, 1)) * FC
            THCOMB(1, 1) = (PVM1(1, 1, 1) + PVM1(1, 2, 1)) * FM
            MOCOMB(1, 1) = (PVM1(3, 1, 1) + PVM1(3, 2, 1)) * FC
            SHCOMB(1, 37) = (-PVM2(2, 1, 36) - PVM2(2, 2, 36)) * FC
            THCOMB(1, 37) = (-PVM2(1, 1, 36) - PVM2(1, 2, 36)) * FM
            MOCOMB(1, 37) = (-PVM2(3, 1, 36) - PVM2(3, 2, 36)) * FC

            SSCOMB(1, 1) = (PVM1(2, 1, 1) + PVM1(2, 2, 1))
            TSCOMB(1, 1) = (PVM1(1, 1, 1) + PVM1(1, 2, 1))
            MSCOMB(1, 1) = (PVM1(3, 1, 1) + PVM1(3, 2, 1))
            SSCOMB(1, 37) = (-PVM2(2, 1, 36) - PVM2(2, 2, 36))
            TSCOMB(1, 37) = (-PVM2(1, 1, 36) - PVM2(1, 2, 36))
            MSCOMB(1, 37) = (-PVM2(3, 1, 36) - PVM2(3, 2, 36))

            'LL VEH ONLY (DL+EV-MOV VEH+IMPACT+LL)
            SHCOMB(2, LI) = SHCOMB(1, LI) + (PVM1(2, 3, LI) - PVM2(2, 3, LI - 1)) * FC / 2
            ' Row 2 is row 1 plus component 3, using the same FC and FM factors as row 1.
            THCOMB(2, LI) = THCOMB(1, LI) + (PVM1(1, 3, LI) - PVM2(1, 3, LI - 1)) * FM / 2
            MOCOMB(2, LI) = MOCOMB(1, LI) + (PVM1(3, 3, LI)) * FC

            'LL VEH ONLY (DL+EV-SERVICE)
            SSCOMB(2, LI) = SSCOMB(1, LI) + (PVM1(2, 3, LI) - PVM2(2, 3, LI - 1)) / 2
            TSCOMB(2, LI) = TSCOMB(1, LI) + (PVM1(1, 3, LI) - PVM2(1, 3, LI - 1)) / 2
            MSCOMB(2, LI) = MSCOMB(1, LI) + (PVM1(3, 3, LI))

            SHCOMB(2, 1) = SHCOMB(1, 1) + (PVM1(2, 3, 1)) * FC
            THCOMB(2, 1) = THCOMB(1, 1) + (PVM1(1, 3, 1)) * FM
            MOCOMB(2, 1) = MOCOMB(1, 1) + (PVM1(3, 3, 1)) * FC
            SHCOMB(2, 37) = SHCOMB(1, 37) - PVM2(2, 3, 36) * FC
            THCOMB(2, 37) = THCOMB(1, 37) - PVM2(1, 3, 36) * FM
            MOCOMB(2, 37) = MOCOMB(1, 37) - PVM2(3, 3, 36) * FC

            SSCOMB(2, 1) = SSCOMB(1, 1) + (PVM1(2, 3, 1))
            TSCOMB(2, 1) = TSCOMB(1, 1) + (PVM1(1, 3, 1))
            MSCOMB(2, 1) = MSCOMB(1, 1) + (PVM1(3, 3, 1))
            SSCOMB(2, 37) = SSCOMB(1, 37) - PVM2(2, 3, 36)
            TSCOMB(2, 37) = TSCOMB(1, 37) - PVM2(1, 3, 36)
            MSCOMB(2, 37) = MSCOMB(1, 37) - PVM2(3, 3, 36)

            'DL+EV-MOV VEH+IMPACT+EL
            SHCOMB(3, LI) = SHCOMB(1, LI) + (PVM1(2, 4, LI) - PVM2(2, 4, LI - 1)) * FPR / 2
            ' Row 3 is row 1 plus component 4, with FPR on shear and moment and FS on the
            ' thrust-side sum.
            THCOMB(3, LI) = THCOMB(1, LI) + (PVM1(1, 4, LI) - PVM2(1, 4, LI - 1)) * FS / 2
            MOCOMB(3, LI) = MOCOMB(1, LI) + (PVM1(3, 4, LI)) * FPR
            'EL ONLY (DL+EV-SERVICE)
            SSCOMB(3, LI) = SSCOMB(1, LI) + (PVM1(2, 4, LI) - PVM2(2, 4, LI - 1)) / 2
            TSCOMB(3, LI) = TSCOMB(1, LI) + (PVM1(1, 4, LI) - PVM2(1, 4, LI - 1)) / 2
            MSCOMB(3, LI) = MSCOMB(1, LI) + (PVM1(3, 4, LI))

            SHCOMB(3, 1) = SHCOMB(1, 1) + (PVM1(2, 4, 1)) * FPR
            THCOMB(3, 1) = THCOMB(1, 1) + (PVM1(1, 4, 1)) * FS
            MOCOMB(3, 1) = MOCOMB(1, 1) + (PVM1(3, 4, 1)) * FPR
            SHCOMB(3, 37) = SHCOMB(1, 37) - PVM2(2, 4, 36) * FPR
            THCOMB(3, 37) = THCOMB(1, 37) - PVM2(1, 4, 36) * FS
            MOCOMB(3, 37) = MOCOMB(1, 37) - PVM2(3, 4, 36) * FPR

            SSCOMB(3, 1) = SSCOMB(1, 1) + (PVM1(2, 4, 1))
            TSCOMB(3, 1) = TSCOMB(1, 1) + (PVM1(1, 4, 1))
            MSCOMB(3, 1) = MSCOMB(1, 1) + (PVM1(3, 4, 1))
            SSCOMB(3, 37) = SSCOMB(1, 37) - PVM2(2, 4, 36)
            TSCOMB(3, 37) = TSCOMB(1, 37) - PVM2(1, 4, 36)
            MSCOMB(3, 37) = MSCOMB(1, 37) - PVM2(3, 4, 36)

            'LL VEH + EL  'DL+EV-MOV VEH+IMPACT+LL+EL
            SHCOMB(4, LI) = SHCOMB(2, LI) + (PVM1(2, 4, LI) - PVM2(2, 4, LI - 1)) * FPR / 2
            ' Row 4 builds on row 2, so it holds all four components.
            THCOMB(4, LI) = THCOMB(2, LI) + (PVM1(1, 4, LI) - PVM2(1, 4, LI - 1)) * FS / 2
            MOCOMB(4, LI) = MOCOMB(2, LI) + (PVM1(3, 4, LI)) * FPR

            'LL VEH + EL  'DL+EV-SERVICE
            SSCOMB(4, LI) = SSCOMB(2, LI) + (PVM1(2, 4, LI) - PVM2(2, 4, LI - 1)) / 2
            TSCOMB(4, LI) = TSCOMB(2, LI) + (PVM1(1, 4, LI) - PVM2(1, 4, LI - 1)) / 2
            MSCOMB(4, LI) = MSCOMB(2, LI) + (PVM1(3, 4, LI))

            SHCOMB(4, 1) = SHCOMB(2, 1) + (PVM1(2, 4, 1)) * FPR
            THCOMB(4, 1) = THCOMB(2, 1) + (PVM1(1, 4, 1)) * FS
            MOCOMB(4, 1) = MOCOMB(2, 1) + (PVM1(3, 4, 1)) * FPR
            SHCOMB(4, 37) = SHCOMB(2, 37) - PVM2(2, 4, 36) * FPR
            THCOMB(4, 37) = THCOMB(2, 37) - PVM2(1, 4, 36) * FS
            MOCOMB(4, 37) = MOCOMB(2, 37) - PVM2(3, 4, 36) * FPR

            SSCOMB(4, 1) = SSCOMB(2, 1) + (PVM1(2, 4, 1))
            TSCOMB(4, 1) = TSCOMB(2, 1) + (PVM1(1, 4, 1))
            MSCOMB(4, 1) = MSCOMB(2, 1) + (PVM1(3, 4, 1))
            SSCOMB(4, 37) = SSCOMB(2, 37) - PVM2(2, 4, 36)
            TSCOMB(4, 37) = TSCOMB(2, 37) - PVM2(1, 4, 36)
            MSCOMB(4, 37) = MSCOMB(2, 37) - PVM2(3, 4, 36)
        Next

        Dim J11 As Integer
        Dim J22 As Integer
        Dim J33 As Integer
        Dim J44 As Integer
        J11 = 0
        J22 = 0
        J33 = 0
        J44 = 0

        For LI = 1 To 37
            Dim GREATCASE As Object
            ' At each node the four absolute factored shears are reduced by the nested GetGreater
            ' calls. Every row equal to the result gets a vote, so a tie votes for several rows.
            GREATCASE = GetGreater(GetGreater(GetGreater((Math.Abs(SHCOMB(1, LI))), (Math.Abs(SHCOMB(2, LI)))), (Math.Abs(SHCOMB(3, LI)))), (Math.Abs(SHCOMB(4, LI))))
            If GREATCASE = Math.Abs(SHCOMB(1, LI)) Then J11 = J11 + 1
            If GREATCASE = Math.Abs(SHCOMB(2, LI)) Then J22 = J22 + 1
            If GREATCASE = Math.Abs(SHCOMB(3, LI)) Then J33 = J33 + 1
            If GREATCASE = Math.Abs(SHCOMB(4, LI)) Then J44 = J44 + 1
        Next
        ' ITOTAL becomes the row with the most votes. The Ifs run in order and later ones
        ' overwrite, so a tie goes to the higher row; for example, votes of 10, 20, 20 and 5 give
        ' ITOTAL = 3.
        J1 = GetGreater(GetGreater(GetGreater(J11, J22), J33), J44)
        If J1 = J11 Then ITOTAL = 1
        If J1 = J22 Then ITOTAL = 2
        If J1 = J33 Then ITOTAL = 3
        If J1 = J44 Then ITOTAL = 4
        Dim JP As Integer
        ' JP stays 1 only when ITOTAL is 2 or 4. For those rows, FP * FI is added to the factored
        ' thrust-side value and FP to the service value.
        JP = 1
        For LI = 1 To 37
            VMP(LI) = SHCOMB(ITOTAL, LI)
            If ITOTAL = 1 Or ITOTAL = 3 Then JP = 0
            MOP(LI) = THCOMB(ITOTAL, LI) + (FP * FI * JP)
            MO(LI) = MOCOMB(ITOTAL, LI)
            'DL & SERVICE LOADS
            VMS(LI) = SSCOMB(ITOTAL, LI)
            ' MOS receives the service thrust-side sum (TSCOMB) and THS the service moment
            ' (MSCOMB). STPSI and SMPSI below read them in that sense.
            MOS(LI) = TSCOMB(ITOTAL, LI) + (FP * JP)
            THS(LI) = MSCOMB(ITOTAL, LI)
        Next

        ' Each target block fills element-midpoint values for the governing row, then jumps to
        ' LineNextT5.
        Select Case ITOTAL
            Case 1
                GoTo LineNextT1
            Case 2
                GoTo LineNextT2
            Case 3
                GoTo LineNextT3
            Case 4
                GoTo LineNextT4
        End Select
LineNextT1: 'dl+ev+llv
        For LI = 1 To 36
            ' A midpoint averages the two ends of one element, (PVM1 - PVM2) / 2 per component.
            ' Nodes instead join two neighbouring elements.
            VM(LI) = ((PVM1(2, 1, LI) - PVM2(2, 1, LI)) * FC / 2) + ((PVM1(2, 2, LI) - PVM2(2, 2, LI)) * FC / 2)
            IPT(LI) = ((PVM1(1, 1, LI) - PVM2(1, 1, LI)) * FM / 2) + ((PVM1(1, 2, LI) - PVM2(1, 2, LI)) * FM / 2)
            'SERVICE
            SSHEAR(LI) = ((PVM1(2, 1, LI) - PVM2(2, 1, LI)) / 2) + ((PVM1(2, 2, LI) - PVM2(2, 2, LI)) / 2)
            SMOMENT(LI) = ((PVM1(1, 1, LI) - PVM2(1, 1, LI)) / 2) + ((PVM1(1, 2, LI) - PVM2(1, 2, LI)) / 2)
            ' MOMENT is called per element with the factored midpoint shear and the service shear.
            ' Whatever VML, VMR and TMOST hold afterwards is stored as ME, TH and TMOS. IType,
            ' passed here, is read later by the FCPR caps, the CASMN rule and the SIM/CIM choice.
            MOMENT(VM(LI), 1, LI, ITOTAL, VML, VMR, IType, SSHEAR(LI), TMOST)
            ' This line is written only when III equals 8.
            If III = 8 Then PrintLine(III, "ITYPE2= " & PadText(IType, "3", False))
            [ME](LI) = VML
            TMOS(LI) = TMOST
            TH(LI) = VMR
        Next
        GoTo LineNextT5

LineNextT2: 'dl+ev+llv+il
        For LI = 1 To 36
            'DL+EV+MOV
            VM(LI) = ((PVM1(2, 1, LI) - PVM2(2, 1, LI)) * FC / 2) + ((PVM1(2, 2, LI) - PVM2(2, 2, LI)) * FC / 2) + ((PVM1(2, 3, LI) - PVM2(2, 3, LI)) * FC / 2)
            ' Rows 2 and 4 add FP * FI to the factored midpoint thrust and FP to the service one,
            ' matching the JP rule used at the nodes.
            IPT(LI) = ((PVM1(1, 1, LI) - PVM2(1, 1, LI)) * FM / 2) + ((PVM1(1, 2, LI) - PVM2(1, 2, LI)) * FM / 2) + ((PVM1(1, 3, LI) - PVM2(1, 3, LI)) * FM / 2) + (FP * FI)
            'DL+EV+MOV SERVICE
            SSHEAR(LI) = ((PVM1(2, 1, LI) - PVM2(2, 1, LI)) / 2) + ((PVM1(2, 2, LI) - PVM2(2, 2, LI)) / 2) + ((PVM1(2, 3, LI) - PVM2(2, 3, LI)) / 2)
            SMOMENT(LI) = ((PVM1(1, 1, LI) - PVM2(1, 1, LI)) / 2) + ((PVM1(1, 2, LI) - PVM2(1, 2, LI)) / 2) + ((PVM1(1, 3, LI) - PVM2(1, 3, LI)) / 2) + FP
            MOMENT(VM(LI), 1, LI, ITOTAL, VML, VMR, IType, SSHEAR(LI), TMOST)
            [ME](LI) = VML
            TMOS(LI) = TMOST
            TH(LI) = VMR
        Next
        GoTo LineNextT5

LineNextT3: 'dl+ev+llv+li2
        For LI = 1 To 36
            'DL+EV+MOV
            VM(LI) = ((PVM1(2, 1, LI) - PVM2(2, 1, LI)) * FC / 2) + ((PVM1(2, 2, LI) - PVM2(2, 2, LI)) * FC / 2) + ((PVM1(2, 4, LI) - PVM2(2, 4, LI)) * FPR / 2)
            ' Row 3 adds component 4 with FS on thrust and no FP term.
            IPT(LI) = ((PVM1(1, 1, LI) - PVM2(1, 1, LI)) * FM / 2) + ((PVM1(1, 2, LI) - PVM2(1, 2, LI)) * FM / 2) + ((PVM1(1, 4, LI) - PVM2(1, 4, LI)) * FS / 2)
            'DL+EV+MOV SERVICE
            SSHEAR(LI) = ((PVM1(2, 1, LI) - PVM2(2, 1, LI)) / 2) + ((PVM1(2, 2, LI) - PVM2(2, 2, LI)) / 2) + ((PVM1(2, 4, LI) - PVM2(2, 4, LI)) / 2)
            SMOMENT(LI) = ((PVM1(1, 1, LI) - PVM2(1, 1, LI)) / 2) + ((PVM1(1, 2, LI) - PVM2(1, 2, LI)) / 2) + ((PVM1(1, 4, LI) - PVM2(1, 4, LI)) / 2)
            MOMENT(VM(LI), 1, LI, ITOTAL, VML, VMR, IType, SSHEAR(LI), TMOST)
            [ME](LI) = VML
            TMOS(LI) = TMOST
            TH(LI) = VMR
        Next
        GoTo LineNextT5

LineNextT4: 'dl+ev+llv+li2+il
        For LI = 1 To 36
            'DL+EV+MOV
            VM(LI) = ((PVM1(2, 1, LI) - PVM2(2, 1, LI)) * FC / 2) + ((PVM1(2, 2, LI) - PVM2(2, 2, LI)) * FC / 2) + ((PVM1(2, 3, LI) - PVM2(2, 3, LI)) * FC / 2) + ((PVM1(2, 4, LI) - PVM2(2, 4, LI)) * FPR / 2)
            ' Row 4 sums all four components and adds FP * FI.
            IPT(LI) = ((PVM1(1, 1, LI) - PVM2(1, 1, LI)) * FM / 2) + ((PVM1(1, 2, LI) - PVM2(1, 2, LI)) * FM / 2) + ((PVM1(1, 3, LI) - PVM2(1, 3, LI)) * FM / 2) + ((PVM1(1, 4, LI) - PVM2(1, 4, LI)) * FS / 2) + (FP * FI)
            'DL+EV+MOV SERVICE
            SSHEAR(LI) = ((PVM1(2, 1, LI) - PVM2(2, 1, LI)) / 2) + ((PVM1(2, 2, LI) - PVM2(2, 2, LI)) / 2) + ((PVM1(2, 3, LI) - PVM2(2, 3, LI)) / 2) + ((PVM1(2, 4, LI) - PVM2(2, 4, LI)) / 2)
            SMOMENT(LI) = ((PVM1(1, 1, LI) - PVM2(1, 1, LI)) / 2) + ((PVM1(1, 2, LI) - PVM2(1, 2, LI)) / 2) + ((PVM1(1, 3, LI) - PVM2(1, 3, LI)) / 2) + ((PVM1(1, 4, LI) - PVM2(1, 4, LI)) / 2) + FP
            MOMENT(VM(LI), 1, LI, ITOTAL, VML, VMR, IType, SSHEAR(LI), TMOST)
            [ME](LI) = VML
            TMOS(LI) = TMOST
            TH(LI) = VMR
        Next

LineNextT5:
        ' Node LI goes to index 2 * LI - 1, so node 1 maps to 1 and node 37 to 73. Its depth is
        ' DDIN, or DDOUT when its factored moment is negative.
        DE(1) = DDIN(1)

        If MO(1) < 0 Then DE(1) = DDOUT(1)

        ' All PSI arrays are the combined values times 1000. Later slot values are divided by 1000
        ' to undo this.
        MPSI(1) = MO(1) * 1000

        VPSI(1) = VMP(1) * 1000

        TPSI(1) = MOP(1) * 1000

        SMPSI(1) = THS(1) * 1000

        SVPSI(1) = VMS(1) * 1000

        STPSI(1) = MOS(1) * 1000

        For LI = 2 To 37

            DE(2 * LI - 1) = DDIN(LI)

            If MO(LI) < 0 Then DE(2 * LI - 1) = DDOUT(LI)

            MPSI(2 * LI - 1) = MO(LI) * 1000

            VPSI(2 * LI - 1) = VMP(LI) * 1000

            TPSI(2 * LI - 1) = MOP(LI) * 1000

            SMPSI(2 * LI - 1) = THS(LI) * 1000

            SVPSI(2 * LI - 1) = VMS(LI) * 1000

            STPSI(2 * LI - 1) = MOS(LI) * 1000

        Next

        ' Even index 2 * LI holds element LI's midpoint, so element 5 maps to 10. Its depth is TH,
        ' taken from MOMENT, not from DDIN or DDOUT.
        DE(2) = TH(1)

        MPSI(2) = [ME](1) * 1000

        VPSI(2) = VM(1) * 1000

        TPSI(2) = IPT(1) * 1000

        SMPSI(2) = TMOS(1) * 1000

        SVPSI(2) = SSHEAR(1) * 1000

        STPSI(2) = SMOMENT(1) * 1000

        For LI = 2 To 36
            DE(2 * LI) = TH(LI)

            MPSI(2 * LI) = [ME](LI) * 1000

            VPSI(2 * LI) = VM(LI) * 1000

            TPSI(2 * LI) = IPT(LI) * 1000

            SMPSI(2 * LI) = TMOS(LI) * 1000

            SVPSI(2 * LI) = SSHEAR(LI) * 1000

            STPSI(2 * LI) = SMOMENT(LI) * 1000

        Next

        ' JJ drives four passes of the loop. Pass 0 rates all 73 points, then loads IINCR into
        ' indices 1 to 20. Pass 1 fills slot 2 and loads CINCR, and pass 2 fills slot 4 and loads
        ' SINCR. Pass 3 rates the SINCR points and exits, and those ratios are used for slot 6
        ' below.
        JJ = 0

        LX = 73

        Do

            ' PRATIO and FRMTYP restart each pass. FRMTYP is set to 1 after the first point, so
            ' the steel-demand loop runs once per pass.
            PRATIO = 0

            FRMTYP = 0

            For LI = 1 To LX

                ' FCPR falls as depth grows; DE = 4 gives 0.8 + 0.4 = 1.2. DE = 2 gives 1.6, which
                ' is capped at 1.25 when FFN = 0.
                FCPR = 0.8 + (1.6 / DE(LI))

                If (FCPR > 1.25) And (FFN = 0) Then FCPR = 1.25

                If FFN <> 0 Then
                    ' With FFN nonzero, FCPR is capped at 1.3 unless IType is 2. When 2 * Radius1
                    ' > 36 the 1.3 cap holds unless IType is 5; otherwise IType 2 is capped at
                    ' 1.4.
                    If (IType <> 2) And (FCPR > 1.3) Then FCPR = 1.3
                    If (2 * Radius1 > 36) Then
                        If (IType <> 5) And (FCPR > 1.3) Then FCPR = 1.3
                    Else
                        If (2 * Radius1 <= 36) And (FCPR > 1.4) And (IType = 2) Then FCPR = 1.4
                    End If
                End If

                DUCTR = TPSI(LI)

                EPSX1 = VPSI(LI)

                ' R3 depends on the thrust-to-shear ratio. A TPSI of 0 gives 0.5 + 0.5 = 1. A
                ' ratio of 6 gives 0.5 - 1 + 1.118 = 0.618, raised to the 0.75 floor. Inverting
                ' the floored value keeps R3 at or below 1.333.
                R3 = 0.5 - (DUCTR / EPSX1 / 6) + Math.Sqrt((0.25 + ((DUCTR / EPSX1 / 6) ^ 2)))

                If R3 < 0.75 Then R3 = 0.75

                R3 = 1 / R3

                ' With FFN = 1 this linear rule replaces the ratio rule. TPSI = 12000 and
                ' WallThickenss = 5 give 1.1. A negative TPSI uses 6000, so -6000 gives 0.8.
                If FFN = 1 Then R3 = 1 + (TPSI(LI) / (24000 * WallThickenss))

                If (TPSI(LI) < 0) And (FFN = 1) Then R3 = 1 + (TPSI(LI) / (6000 * WallThickenss))

                FPC = RADM1

                JTEMP = DE(LI) / 2 / FPC

                If Not (MPSI(LI) > 0) Then JTEMP = DE(LI) / (2 * FPC)

                ' The steel-demand block runs only in the 73-point pass, since later passes set LX
                ' = 20. It fills DM for all 73 points plus RATIO, RATIO1 and RATIO2, and the
                ' 20-point passes reuse those ratios.
                If LX <> 20 Then
                    If FRMTYP = 0 Then
                        For II = 1 To 73
                            FYPSI = Fy * 1000
                            Q = 10.2 * FCPPSI
                            ' D is the point depth reduced by StrengthFactor_Flexure, and Q
                            ' depends only on FCPPSI.
                            D = DE(II) * StrengthFactor_Flexure 'd cross sectional depth
                            DC2 = Math.Abs(MPSI(II))

                            ' Mcr0 is the smaller root of a quadratic in the thrust and absolute
                            ' moment. It is updated only when the radicand is not negative;
                            ' otherwise it keeps the previous point's value, or 0 at the first
                            ' point.
                            If Not ((Q * (Q * D * D - TPSI(II) * (2 * D - WallThickenss) - 2 * DC2)) < 0) Then
                                Mcr0 = (Q * D - TPSI(II) - Math.Sqrt(Q * (Q * D * D - TPSI(II) * (2 * D - WallThickenss) - 2 * DC2))) / FYPSI
                            End If

                            ' CASMN is 1 for non-negative moment, 0.65 for negative moment and 0.6
                            ' for negative moment with FFN = 1. IType 2, 3 or 5 forces 2 whatever
                            ' the sign.
                            SPMN = (RADM1 + U) * 2
                            CASMN = 1
                            If MPSI(II) < 0 Then CASMN = 0.65

                            If (MPSI(II) < 0) And (FFN = 1) Then CASMN = 0.6

                            If (IType = 2) Or (IType = 3) Then CASMN = 2

                            If (IType = 5) Then CASMN = 2

                            If FFN = 1 Then
                                ' For example, CASMN = 1, SPMN = 100 and a 65000 divisor give
                                ' 10000 / 65000 = 0.154. Results below 0.07 are raised to 0.07.
                                mn = CASMN * SPMN ^ 2 / FYPSI
                            Else
                                mn = CASMN * SPMN ^ 2 / 65000
                            End If
                            If mn < 0.07 Then mn = 0.07

                            ' These are cleared at every point. FLAY is therefore nonzero only for
                            ' ReinfType 2, and DelC1 stays 0 when the crack branch below is
                            ' skipped.
                            FLAY = 0 : DelC1 = 0 : DelC2 = 0 : C01 = 0

                            ' IType selects SIM and CIM, often by moment sign. A value outside 1
                            ' to 6 matches no Case and runs the LineNext25 code.
                            Select Case IType
                                Case 1
                                    GoTo LineNext25
                                Case 2
                                    GoTo LineNext26
                                Case 3
                                    GoTo LineNext27
                                Case 4
                                    GoTo LineNext28
                                Case 5
                                    GoTo LineNext29
                                Case 6
                                    GoTo LineNext30
                            End Select
LineNext25:
                            SIM = WIREI
                            CIM = TBI
                            If MPSI(II) < 0 Then CIM = TBO
                            If MPSI(II) < 0 Then SIM = WIREO
                            GoTo LineNext31
LineNext26:
                            SIM = WIREI
                            CIM = TBI
                            GoTo LineNext31
LineNext27:
                            SIM = WIREE
                            CIM = TBEI
                            If MPSI(II) < 0 Then CIM = TBEO
                            GoTo LineNext31
LineNext28:
                            SIM = WIREI
                            CIM = TBI
                            If MPSI(II) < 0 Then CIM = TBO
                            If MPSI(II) < 0 Then SIM = WIREO
                            GoTo LineNext31
LineNext29:
                            SIM = WIREI
                            CIM = TBI
                            If MPSI(II) < 0 Then CIM = TBEO
                            GoTo LineNext31
LineNext30:
                            SIM = WIREI
                            CIM = TBI
                            If MPSI(II) < 0 Then CIM = TBO
LineNext31:
                            ' ReinfType is truncated by Int. Types 1, 2 and 3 give C0 of 1, 1.5
                            ' and 1.9, and any other value falls into LineNext35.
                            ITMP = Int(ReinfType)

                            Select Case ITMP
                                Case 1
                                    GoTo LineNext35
                                Case 2
                                    GoTo LineNext36
                                Case 3
                                    GoTo LineNext37
                            End Select
LineNext35:
                            C0 = 1
                            ' B2 is a cube root. For CIM = 2, SIM = 4 and NumLayers = 1 it is (0.5
                            ' * 4 * 4)^(1/3) = 2. When FFN = 1, CIM is not squared.
                            B2 = ((0.5 * CIM ^ 2 * SIM) / NumLayers) ^ (1 / 3)
                            If FFN = 1 Then B2 = ((0.5 * CIM * SIM) / NumLayers) ^ (1 / 3)
                            GoTo LineNext39
LineNext36:
                            C0 = 1.5
                            B2 = ((0.5 * CIM ^ 2 * SIM) / NumLayers) ^ (1 / 3)
                            If FFN = 1 Then B2 = ((0.5 * CIM * SIM) / NumLayers) ^ (1 / 3)

                            ' FLAY is set only here; a value of 3 or more triggers the rerun at
                            ' LineNext1000.
                            FLAY = (CIM ^ 2 * SIM) / NumLayers
                            If FFN = 1 Then FLAY = (CIM * SIM) / NumLayers
                            GoTo LineNext39
LineNext37:
                            C0 = 1.9
                            B2 = ((0.5 * CIM ^ 2 * SIM) / NumLayers) ^ (1 / 3)
                            If FFN = 1 Then B2 = ((0.5 * CIM * SIM) / NumLayers) ^ (1 / 3)
LineNext39:

                            ' FSF and FPL are the service absolute moment and thrust at the same
                            ' point.
                            FSF = Math.Abs(SMPSI(II))

                            FPL = STPSI(II)

                            DC = CStr(D / StrengthFactor_Flexure)

                            ' For example, FSF = 20000, FPL = 2000, DC = 6 and WallThickenss = 7
                            ' give 10 + 6 - 3.5 = 12.5. FISF / DC is then 2.08, which enters the
                            ' branch; a negative FPL enters it regardless.
                            FISF = FSF / FPL + DC - WallThickenss / 2

                            If ((FISF / DC >= 1.15) Or (FPL < 0)) Then

                                ' Using the example above, 0.74 + 0.208 = 0.948 is capped at 0.9.
                                ' DEL is then 1 / (1 - 0.9 * 6 / 12.5) = 1.76.
                                BtE = 0.74 + 0.1 * FISF / DC

                                If BtE > 0.9 Then BtE = 0.9

                                DEL = 1 / (1 - BtE * DC / FISF)
LineNext1000:
                                ' LineNext1000 is the rerun entry point, so this line and the C1
                                ' line are evaluated again with the new C0 and B2.
                                DE1 = (FSF + FPL * (DC - WallThickenss / 2)) * B2 / (30000 * BtE * DEL * StrengthFactor_Flexure * DC * StrengthFactor_CrackWidth)

                                'avoid negative EF
                                If FPL <= 0 Then DE1 = (1.1 * FSF - 0.6 * FPL * DC) * B2 / (30000 * DC * StrengthFactor_Flexure * StrengthFactor_CrackWidth)

                                ' C1 grows with C0, B2 and the square of WallThickenss, and DelC1
                                ' is DE1 minus this term.
                                C1 = C0 * B2 * 12 * WallThickenss ^ 2 * Math.Sqrt(FCPPSI) / (30000 * StrengthFactor_CrackWidth * DC * StrengthFactor_Flexure)

                                DelC1 = DE1 - C1
                                ' On the rerun C01 is 1, so control goes to LineNext50, which
                                ' keeps the larger of the two results. C01 is cleared again
                                ' at the start of the next point.
                                If C01 = 1 Then GoTo LineNext50

                                ' With FLAY below 3, which covers every type but 2, there is no
                                ' rerun.
                                If FLAY < 3 Then GoTo LineNext41

                                ' The rerun uses C0 = 1.9 and B2 from FLAY, while DelC2 keeps the
                                ' first result for comparison at LineNext50.
                                C01 = 1
                                C0 = 1.9
                                B2 = (0.5 * FLAY) ^ (1 / 3)
                                DelC2 = DelC1
                                GoTo LineNext1000
LineNext50:
                                If DelC2 > DelC1 Then DelC1 = DelC2
                            End If
LineNext41:
                            ' MSSX is the largest of the three demands, and DM divides it by 12
                            ' times the point depth.
                            MSSX = GetGreater(GetGreater(Mcr0, mn), DelC1)
                            DM(II) = MSSX / (12 * DE(II))

                            ' For a non-negative moment, points past 37 with positive moment
                            ' update RATIO2. All others update RATIO, which restarts only at II =
                            ' 1 and then keeps a running maximum.
                            If Not (MPSI(II) < 0) Then
                                If (II > 37) And (MPSI(II) > 0) Then GoTo LineNext43

                                'RATIO
                                If II = 1 Then RATIO = DM(II)
                                If DM(II) > RATIO Then RATIO = DM(II)
                                GoTo LineNext48
                            End If

                            ' RATIO1 restarts whenever the previous point's moment was positive.
                            ' After the loop it holds the maximum DM over the last negative-moment
                            ' run.
                            If MPSI(II - 1) > 0 Then RATIO1 = DM(II)
                            If DM(II) > RATIO1 Then RATIO1 = DM(II)
                            GoTo LineNext48
LineNext43:
                            ' RATIO2 restarts after a negative-moment point, so it ends as the
                            ' maximum of the last positive run beyond point 37.
                            If MPSI(II - 1) < 0 Then RATIO2 = DM(II)
                            If DM(II) > RATIO2 Then RATIO2 = DM(II)
LineNext48:
                            FRMTYP = 1
                        Next
                    End If
                End If

                ' PRATIO follows the moment sign and region. In the CINCR pass (LX = 20, JJ = 2),
                ' positive points take RATIO2 instead of RATIO. A zero moment matches no rule and
                ' keeps the previous point's PRATIO.
                If (LI <= 37) And (MPSI(LI) > 0) Then PRATIO = RATIO

                If (LI > 37) And (MPSI(LI) > 0) Then PRATIO = RATIO2

                If (LX = 20) And (JJ = 2) And (MPSI(LI) > 0) Then PRATIO = RATIO2

                If MPSI(LI) < 0 Then PRATIO = RATIO1

                If FFN = 1 Then
                    ' With FFN = 1, DIAST subtracts a thrust term before dividing by shear times
                    ' depth, and is clamped to the range 0 to 3.
                    DIAST = (Math.Abs(MPSI(LI)) - TPSI(LI) * (4 * WallThickenss - DE(LI)) / 8) / (Math.Abs(VPSI(LI)) * DE(LI))
                    If DIAST <= 0 Then DIAST = 0
                    If DIAST > 3 Then DIAST = 3

                    ' The 4 / (DIAST + 1) factor is 1 at DIAST = 3 and 2 at DIAST = 1. PRATIO =
                    ' 0.01 makes the leading term 1.73.
                    VMTPSI(LI) = (1.1 + 63 * PRATIO) * Math.Sqrt(FCPPSI) * StrengthFactor_DiagTension * DE(LI) * 12 * FCPR * ProcessFactor_DiagonalTension * R3 / CompStrength * 4 / (DIAST + 1)

                    ' VMAX caps VMTPSI and uses neither PRATIO, FCPR nor DIAST.
                    VMAX = 4.5 * Math.Sqrt(FCPPSI) * StrengthFactor_DiagTension * DE(LI) * 12 * R3 / CompStrength
                Else
                    ' Without FFN = 1, DIAST is an absolute value, so only the upper cap of 3 is
                    ' needed.
                    DIAST = Math.Abs(MPSI(LI) / (VPSI(LI) * StrengthFactor_DiagTension * DE(LI)))
                    If DIAST > 3 Then DIAST = 3

                    VMTPSI(LI) = (1.1 + 63 * PRATIO) * Math.Sqrt(FCPPSI) * StrengthFactor_DiagTension * DE(LI) * 12 * FCPR * ProcessFactor_DiagonalTension * R3 / CompStrength * 4 / (DIAST + 1)

                    VMAX = 4.5 * Math.Sqrt(FCPPSI) * StrengthFactor_DiagTension * DE(LI) * 12 * R3 / CompStrength
                End If

                If VMTPSI(LI) > VMAX Then VMTPSI(LI) = VMAX

                ' VMVPSI is capacity over absolute shear. The minimum searches skip zero entries.
                VMVPSI(LI) = VMTPSI(LI) / Math.Abs(VPSI(LI))
            Next

            Select Case JJ
                Case 1
                    ' This searches the IINCR points for the lowest nonzero ratio; JIN's forces
                    ' and reduced depth fill slot 2.
                    TMOP = 10000000000.0#
                    For LI = 1 To 20
                        If VMVPSI(LI) <> 0 AndAlso VMVPSI(LI) < TMOP Then
                            JIN = LI
                            TMOP = VMVPSI(LI)
                        End If
                    Next
                    DPU(2) = TPSI(JIN) / 1000

                    DVU(2) = VPSI(JIN) / 1000

                    DMU(2) = MPSI(JIN) / 1000

                    DDES(2) = DE(JIN) * StrengthFactor_DiagTension

                    ' VLOC(2) = pi/72 * (IVLOCIN - 2) + pi/36 * JIN / 20, since RADM1 cancels. For
                    ' example, IVLOCIN = 10 and JIN = 5 give pi/9 + pi/144, about 0.371.
                    JTEMP = ((Math.PI * RADM1 / 72) * (IVLOCIN - 2)) + ((2 * (Math.PI * RADM1 / 72) * JIN / 20))

                    VLOC(2) = JTEMP / RADM1

                    'RECOVER SHEAR, MOMENT, AND THRUST
                    For LI = 1 To 20
                        ' The CINCR arrays replace indices 1 to 20, so the next pass rates them.
                        MPSI(LI) = CINCRMO(LI)
                        VPSI(LI) = CINCRSH(LI)
                        TPSI(LI) = CINCRTH(LI)
                        DE(LI) = CINCRD(LI)
                    Next
                    LX = 20
                    JJ = 2

                Case 2
                    ' The CINCR points give JCR for slot 4, positioned from IVLOCCR in the same
                    ' way.
                    SPMIN = 10000000000.0#
                    For LI = 1 To 20
                        If VMVPSI(LI) <> 0 AndAlso VMVPSI(LI) < SPMIN Then
                            JCR = LI
                            SPMIN = VMVPSI(LI)
                        End If
                    Next
                    DPU(4) = TPSI(JCR) / 1000

                    DVU(4) = VPSI(JCR) / 1000

                    DMU(4) = MPSI(JCR) / 1000

                    DDES(4) = DE(JCR) * StrengthFactor_DiagTension

                    JTEMP = ((Math.PI * RADM1 / 72) * (IVLOCCR - 2)) + ((2 * (Math.PI * RADM1 / 72) * JCR / 20))

                    VLOC(4) = JTEMP / RADM1

                    'RECOVER SHEAR, MOMENT, AND THRUST
                    For LI = 1 To 20
                        ' The SINCR arrays are loaded for the last pass, whose ratios feed slot 6
                        ' after the loop.
                        MPSI(LI) = SINCRMO(LI)
                        VPSI(LI) = SINCRSH(LI)
                        TPSI(LI) = SINCRTH(LI)
                        DE(LI) = SINCRD(LI)
                    Next
                    JJ = 3
                    LX = 20
                    If LX = 0 Then Exit Do

                Case 3
                    Exit Do

                Case Else
                    'CALCULATE THE MINIMUM NONZERO RATIO(DIAGONAL STRENGHT/SHEAR)
                    TMOP = 10000000000.0#
                    For LI = 1 To 37
                        If VMVPSI(LI) <> 0 Then
                            If (MPSI(LI) >= 0) And (VMVPSI(LI) < TMOP) Then
                                IVLOCIN = LI
                                TMOP = VMVPSI(LI)
                            End If
                        End If
                    Next

                    SPMIN = 10000000000.0#
                    For LI = 37 To 73
                        If VMVPSI(LI) <> 0 Then
                            If (MPSI(LI) >= 0) And (VMVPSI(LI) < SPMIN) Then
                                IVLOCCR = LI
                                SPMIN = VMVPSI(LI)
                            End If
                        End If
                    Next

                    'DETERMINE MINIMUM NEG. MOMENT RATIO
                    LMIN = 10000000000.0#
                    ' IVLOCNM is the lowest nonzero ratio among negative-moment points anywhere in
                    ' the 73.
                    For LI = 1 To 73
                        If VMVPSI(LI) <> 0 Then
                            If (MPSI(LI) < 0) And (VMVPSI(LI) < LMIN) Then
                                IVLOCNM = LI
                                LMIN = VMVPSI(LI)
                            End If
                        End If
                    Next

                    ' MOMENT is called with fixed arguments just before the IINCR arrays are read.
                    Call MOMENT(1, 2, 1, 1, 1, 1, IType, 1, 1)

                    'RECOVER SHEAR, MOMENT, AND THRUST
                    For LI = 1 To 20
                        MPSI(LI) = IINCRMO(LI)
                        VPSI(LI) = IINCRSH(LI)
                        TPSI(LI) = IINCRTH(LI)
                        DE(LI) = IINCRD(LI)
                    Next
                    JJ = 1
                    LX = 20
                    If LX = 0 Then Exit Do
            End Select
        Loop

        ' VMVPSI now holds the SINCR pass's ratios, so JNM picks the slot 6 point.
        LMIN = 10000000000.0#
        For LI = 1 To 20
            If VMVPSI(LI) <> 0 AndAlso VMVPSI(LI) < LMIN Then
                JNM = LI
                LMIN = VMVPSI(LI)
            End If
        Next
        DPU(6) = TPSI(JNM) / 1000

        DVU(6) = VPSI(JNM) / 1000

        DMU(6) = MPSI(JNM) / 1000

        DDES(6) = DE(JNM) * StrengthFactor_DiagTension

        ' As for slots 2 and 4, the angle is pi/72 * (IVLOCNM - 2) plus JNM twentieths of pi/36.
        JTEMP = ((Math.PI * RADM1 / 72) * (IVLOCNM - 2)) + ((2 * (Math.PI * RADM1 / 72) * JNM / 20))

        VLOC(6) = JTEMP / RADM1

        Dim IFLAG As Integer
        Dim MMTS As Double
        Dim MMTS1 As Double
        Dim MMTS2 As Double
        Dim MMTS3 As Double
        Dim MMTS4 As Double
        Dim MINVALUE As Double

        IFLAG = 0

        MMTS = 0

        MMTS1 = 0

        MMTS2 = 0

        MMTS3 = 0

        MMTS4 = 0

        MINVALUE = 0

        ' This scan covers nodes 10 to 28, using element LI's start moment for each service
        ' combination matching rows 1 to 4.
        For LI = 10 To 28

            MMTS1 = PVM1(3, 1, LI) + PVM1(3, 2, LI)

            MMTS2 = PVM1(3, 1, LI) + PVM1(3, 2, LI) + PVM1(3, 3, LI)

            MMTS3 = PVM1(3, 1, LI) + PVM1(3, 2, LI) + PVM1(3, 3, LI) + PVM1(3, 4, LI)

            MMTS4 = PVM1(3, 1, LI) + PVM1(3, 2, LI) + PVM1(3, 4, LI)

            ' MMTS is the absolute value of the lesser combined moment, using the nested GetLesser
            ' calls.
            MMTS = GetLesser(GetLesser(GetLesser(MMTS1, MMTS2), MMTS3), MMTS4)

            MMTS = Math.Abs(MMTS)

            ' MINVALUE starts at 0, so the first pass takes the Else branch and later passes
            ' compare with the previous MMTS. For values 2, 5, 7 and 6 at LI = 10 to 13, the drop
            ' at LI = 13 selects element LI - 1 = 12.
            If MMTS < MINVALUE Then

                VLOC(3) = A(LI - 1)

                ' When several combinations share MMTS in absolute value, the last matching If
                ' sets IFLAG.
                If MMTS = Math.Abs(MMTS1) Then IFLAG = 1
                If MMTS = Math.Abs(MMTS2) Then IFLAG = 2
                If MMTS = Math.Abs(MMTS3) Then IFLAG = 3
                If MMTS = Math.Abs(MMTS4) Then IFLAG = 4

                ' An IFLAG of 0 matches no Case and runs the LineNext63 code.
                Select Case IFLAG
                    Case 1
                        GoTo LineNext63
                    Case 2
                        GoTo LineNext65
                    Case 3
                        GoTo LineNext67
                    Case 4
                        GoTo LineNext69
                End Select
LineNext63:
                ' Slot 3 uses element LI - 1's start moment. Shear and thrust average element LI -
                ' 1's start with element LI - 2's end, as in the node rows. Every branch ends with
                ' Exit For.
                DMS(3) = PVM1(3, 1, LI - 1) + PVM1(3, 2, LI - 1)

                DMU(3) = (PVM1(3, 1, LI - 1) + PVM1(3, 2, LI - 1)) * FC

                DVU(3) = ((PVM1(2, 1, LI - 1) + PVM1(2, 2, LI - 1) - PVM2(2, 1, LI - 2) - PVM2(2, 2, LI - 2)) / 2) * FC

                DPS(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2) + FP

                DPU(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2) * FM + (FP * FI)

                COMPNU(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2) * FC

                ' The slot 3 depth is the DDOUT value at LI - 1 reduced by StrengthFactor_Flexure.
                DDES(3) = DDOUT(LI - 1) * StrengthFactor_Flexure
                Exit For
LineNext65:
                DMS(3) = PVM1(3, 1, LI - 1) + PVM1(3, 2, LI - 1) + PVM1(3, 3, LI - 1)
                DMU(3) = ((PVM1(3, 1, LI - 1) + PVM1(3, 2, LI - 1)) * FC + PVM1(3, 3, LI - 1) * FC)
                DVU(3) = ((PVM1(2, 1, LI - 1) + PVM1(2, 2, LI - 1) - PVM2(2, 1, LI - 2) - PVM2(2, 2, LI - 2)) / 2 * FC + ((PVM1(2, 3, LI - 1) - PVM2(2, 3, LI - 2)) / 2 * FC))

                DPS(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 + ((PVM1(1, 3, LI - 1) - PVM2(1, 3, LI - 2)) / 2)) + FP
                DPU(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 * FM + ((PVM1(1, 3, LI - 1) - PVM2(1, 3, LI - 2)) / 2 * FM)) + (FP * FI)
                COMPNU(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 * FC + ((PVM1(1, 3, LI - 1) - PVM2(1, 3, LI - 2)) / 2 * FC))
                DDES(3) = DDOUT(LI - 1) * StrengthFactor_Flexure
                Exit For
LineNext67:
                DMS(3) = PVM1(3, 1, LI - 1) + PVM1(3, 2, LI - 1) + PVM1(3, 3, LI - 1) + PVM1(3, 4, LI - 1)

                DMU(3) = ((PVM1(3, 1, LI - 1) + PVM1(3, 2, LI - 1)) * FC + PVM1(3, 3, LI - 1) * FC + PVM1(3, 4, LI - 1) * FPR)

                DVU(3) = ((PVM1(2, 1, LI - 1) + PVM1(2, 2, LI - 1) - PVM2(2, 1, LI - 2) - PVM2(2, 2, LI - 2)) / 2 * FC + ((PVM1(2, 3, LI - 1) - PVM2(2, 3, LI - 2)) / 2 * FC) + ((PVM1(2, 4, LI - 1) - PVM2(2, 4, LI - 2)) / 2 * FPR))

                DPS(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 + ((PVM1(1, 3, LI - 1) - PVM2(1, 3, LI - 2)) / 2) + ((PVM1(1, 4, LI - 1) - PVM2(1, 4, LI - 2)) / 2)) + FP
                DPU(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 * FM + ((PVM1(1, 3, LI - 1) - PVM2(1, 3, LI - 2)) / 2 * FM) + ((PVM1(1, 4, LI - 1) - PVM2(1, 4, LI - 2)) / 2 * FS)) + (FP * FI)
                COMPNU(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 * FC + ((PVM1(1, 3, LI - 1) - PVM2(1, 3, LI - 2)) / 2 * FC) + ((PVM1(1, 4, LI - 1) - PVM2(1, 4, LI - 2)) / 2 * FPR))
                DDES(3) = DDOUT(LI - 1) * StrengthFactor_Flexure
                Exit For
LineNext69:
                DMS(3) = PVM1(3, 1, LI - 1) + PVM1(3, 2, LI - 1) + PVM1(3, 4, LI - 1)

                DMU(3) = ((PVM1(3, 1, LI - 1) + PVM1(3, 2, LI - 1)) * FC + PVM1(3, 4, LI - 1) * FPR)

                DVU(3) = ((PVM1(2, 1, LI - 1) + PVM1(2, 2, LI - 1) - PVM2(2, 1, LI - 2) - PVM2(2, 2, LI - 2)) / 2 * FC + ((PVM1(2, 4, LI - 1) - PVM2(2, 4, LI - 2)) / 2 * FPR))

                DPS(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 + ((PVM1(1, 4, LI - 1) - PVM2(1, 4, LI - 2)) / 2)) + FP
                DPU(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 * FM + ((PVM1(1, 4, LI - 1) - PVM2(1, 4, LI - 2)) / 2 * FS)) + (FP * FI)
                COMPNU(3) = ((PVM1(1, 1, LI - 1) + PVM1(1, 2, LI - 1) - PVM2(1, 1, LI - 2) - PVM2(1, 2, LI - 2)) / 2 * FC + ((PVM1(1, 4, LI - 1) - PVM2(1, 4, LI - 2)) / 2 * FPR))
                DDES(3) = DDOUT(LI - 1) * StrengthFactor_Flexure
                Exit For
            Else
                MINVALUE = MMTS
            End If

        Next

        Dim string1 As String

        ' Slot 3 must hold a negative factored moment. If no drop was found above, slot 3 was not
        ' written here, and the test reads its earlier contents.
        If DMU(3) >= 0 Then
            string1 = "WARNING:" & vbNewLine
            string1 = String.Format("{0}DESIGN NOT POSSIBLE DUE TO OPPOSITE SIGN{1}", string1, vbNewLine)
            string1 = String.Format("{0}MOMENTS AT THE CROWN OR INVERT.{1}", string1, vbNewLine)
            string1 &= "PIPECAR DESIGN CAPABILITIES ARE EXCEEDED"

            ' The warning is written only when IP = 1, but IPATH = 1 and the early exit happen
            ' either way.
            If IP = 1 Then PrintLine(III, New String("*"c, 50) & vbNewLine & string1 & vbNewLine & New String("*"c, 50))
            IPATH = 1
            Exit Sub
        End If

        ' Slots 1 and 5 default to the depths and end angles at nodes 1 and 37. The searches at
        ' the end can move them.
        DDES(1) = DDIN(1) * StrengthFactor_Flexure

        DDES(5) = DDIN(37) * StrengthFactor_Flexure

        VLOC(1) = 0

        VLOC(5) = Math.PI

        'COMBINE 37 CASES (2 THROUGH 36) FOR DUCTILITY
        For LI = 2 To 36

            ' In the ductility combination, each node starts from components 1 and 2. Components 3
            ' and 4 are added only when they do not shrink the factored moment.
            DMMTS(LI) = PVM1(3, 1, LI) + PVM1(3, 2, LI)

            DMMAT(LI) = (PVM1(3, 1, LI) + PVM1(3, 2, LI)) * FC

            ' DPMTS is the service thrust-side sum and DPMAT the factored one with FM. DPHOLD
            ' holds the same sum scaled by FC instead.
            DPMTS(LI) = 0.5 * (PVM1(1, 1, LI) + PVM1(1, 2, LI) - PVM2(1, 1, LI - 1) - PVM2(1, 2, LI - 1))

            DPMAT(LI) = 0.5 * (PVM1(1, 1, LI) + PVM1(1, 2, LI) - PVM2(1, 1, LI - 1) - PVM2(1, 2, LI - 1)) * FM

            DPHOLD(LI) = 0.5 * (PVM1(1, 1, LI) + PVM1(1, 2, LI) - PVM2(1, 1, LI - 1) - PVM2(1, 2, LI - 1)) * FC

            'HYDROSTATIC PRESSURE AND IMPACT AT INVERT
            DPMTS(LI) = DPMTS(LI) + FP

            ' FP joins the service value and FP * FI the factored value at every node, including
            ' nodes 1 and 37 below.
            DPMAT(LI) = DPMAT(LI) + FP * FI

            DVMAT(LI) = 0.5 * (PVM1(2, 1, LI) + PVM1(2, 2, LI) - PVM2(2, 1, LI - 1) - PVM2(2, 2, LI - 1)) * FC

            ' Component 3 is added when the combined absolute factored moment does not fall. For
            ' example, DMMAT = -10 with +4 from component 3 gives 6 and is skipped, while -4 gives
            ' 14 and is added; equality adds.
            If Not (Math.Abs(DMMAT(LI) + PVM1(3, 3, LI) * FC) < Math.Abs(DMMAT(LI))) Then
                'ADD ELEMENTS AND MOMENTS AND SHEAR
                DMMTS(LI) = DMMTS(LI) + PVM1(3, 3, LI)

                DMMAT(LI) = DMMAT(LI) + PVM1(3, 3, LI) * FC

                DVMAT(LI) = DVMAT(LI) + (PVM1(2, 3, LI) - PVM2(2, 3, LI - 1)) / 2 * FC

                DPMTS(LI) = DPMTS(LI) + (PVM1(1, 3, LI) - PVM2(1, 3, LI - 1)) / 2

                DPMAT(LI) = DPMAT(LI) + (PVM1(1, 3, LI) - PVM2(1, 3, LI - 1)) / 2 * FM

                DPHOLD(LI) = DPHOLD(LI) + (PVM1(1, 3, LI) - PVM2(1, 3, LI - 1)) / 2 * FC
            End If

            ' Component 4 is tested against DMMAT, which may already include component 3, so the
            ' order of the two tests matters.
            If Not (Math.Abs(DMMAT(LI) + PVM1(3, 4, LI) * FPR) < Math.Abs(DMMAT(LI))) Then
                'ADD ELEMENTS AND MOMENTS AND SHEAR
                DMMTS(LI) = DMMTS(LI) + PVM1(3, 4, LI)

                DMMAT(LI) = DMMAT(LI) + PVM1(3, 4, LI) * FPR
                DVMAT(LI) = DVMAT(LI) + (PVM1(2, 4, LI) - PVM2(2, 4, LI - 1)) / 2 * FPR
                DPMTS(LI) = DPMTS(LI) + (PVM1(1, 4, LI) - PVM2(1, 4, LI - 1)) / 2
                DPMAT(LI) = DPMAT(LI) + (PVM1(1, 4, LI) - PVM2(1, 4, LI - 1)) / 2 * FS
                DPHOLD(LI) = DPHOLD(LI) + (PVM1(1, 4, LI) - PVM2(1, 4, LI - 1)) / 2 * FPR
            End If
        Next
        'NOW REPEAT SPRINGLINE POINT
        DMMTS(1) = PVM1(3, 1, 1) + PVM1(3, 2, 1)

        ' The end nodes use element 1's start and element 36's negated end without halving, as in
        ' the combination rows.
        DMMAT(1) = (PVM1(3, 1, 1) + PVM1(3, 2, 1)) * FC

        DMMTS(37) = -PVM2(3, 1, 36) - PVM2(3, 2, 36)

        DMMAT(37) = (-PVM2(3, 1, 36) - PVM2(3, 2, 36)) * FC

        DPMTS(1) = PVM1(1, 1, 1) + PVM1(1, 2, 1)
        DPMAT(1) = (PVM1(1, 1, 1) + PVM1(1, 2, 1)) * FM
        DPHOLD(1) = (PVM1(1, 1, 1) + PVM1(1, 2, 1)) * FC
        DPMTS(1) = DPMTS(1) + FP
        DPMAT(1) = DPMAT(1) + FP * FI
        DPMTS(37) = -PVM2(1, 1, 36) - PVM2(1, 2, 36)
        DPMAT(37) = (-PVM2(1, 1, 36) - PVM2(1, 2, 36)) * FM
        DPHOLD(37) = (-PVM2(1, 1, 36) - PVM2(1, 2, 36)) * FC
        DPMTS(37) = DPMTS(37) + FP
        DPMAT(37) = DPMAT(37) + FP * FI

        'NOW ADD ELEMENTS AND MOMENTS AND SHEAR
        'CHECK EL FOR SPRINGLINES
        If Not (Math.Abs(DMMAT(1) + (PVM1(3, 3, 1) * FC)) < Math.Abs(DMMAT(1))) Then
            DMMTS(1) = DMMTS(1) + PVM1(3, 3, 1)
            DPMTS(1) = DPMTS(1) + PVM1(1, 3, 1)
            DMMAT(1) = DMMAT(1) + PVM1(3, 3, 1) * FC
            DPMAT(1) = DPMAT(1) + PVM1(1, 3, 1) * FM
            DPHOLD(1) = DPHOLD(1) + PVM1(1, 3, 1) * FC
        End If

        ' The same no-reduction test applies at the end nodes, but these add the component values
        ' in full because there is no averaging.
        If Not (Math.Abs(DMMAT(1) + PVM1(3, 4, 1) * FPR) < Math.Abs(DMMAT(1))) Then
            DMMTS(1) = DMMTS(1) + PVM1(3, 4, 1)
            DPMTS(1) = DPMTS(1) + PVM1(1, 4, 1)
            DMMAT(1) = DMMAT(1) + PVM1(3, 4, 1) * FPR
            DPMAT(1) = DPMAT(1) + PVM1(1, 4, 1) * FS
            DPHOLD(1) = DPHOLD(1) + PVM1(1, 4, 1) * FPR
        End If

        'NOW ADD 37TH CASE ELEMENTS AND MOMENTS
        If Not (Math.Abs(DMMAT(37) - PVM2(3, 3, 36) * FC) < Math.Abs(DMMAT(37))) Then
            DMMTS(37) = DMMTS(37) - PVM2(3, 3, 36)

            DPMTS(37) = DPMTS(37) - PVM2(1, 3, 36)

            DMMAT(37) = DMMAT(37) - PVM2(3, 3, 36) * FC

            DPMAT(37) = DPMAT(37) - PVM2(1, 3, 36) * FM

            DPHOLD(37) = DPHOLD(37) - PVM2(1, 3, 36) * FC
        End If

        ' At node 37 the components enter negated, and the test compares that difference with the
        ' current absolute moment.
        If Not (Math.Abs(DMMAT(37) - PVM2(3, 4, 36) * FPR) < Math.Abs(DMMAT(37))) Then
            DMMTS(37) = DMMTS(37) - PVM2(3, 4, 36)

            DPMTS(37) = DPMTS(37) - PVM2(1, 4, 36)

            DMMAT(37) = DMMAT(37) - PVM2(3, 4, 36) * FPR

            DPMAT(37) = DPMAT(37) - PVM2(1, 4, 36) * FS

            DPHOLD(37) = DPHOLD(37) - PVM2(1, 4, 36) * FPR
        End If

        'ADD SHEAR TO GIVE ZERO AT TOP AND BOTTOM
        DVMAT(1) = 0
        DVMAT(37) = 0

        ' Slot 1 takes the node from 1 to 19 whose factored moment exceeds the current DMU(1);
        ' later larger values overwrite it. Node 20 is in neither range, and DVU is not set for
        ' slots 1 and 5.
        For LI = 1 To 19
            If DMMAT(LI) > DMU(1) Then
                DMU(1) = DMMAT(LI)

                DPU(1) = DPMAT(LI)

                COMPNU(1) = DPHOLD(LI)

                VLOC(1) = A(LI)
            End If
        Next
        ' Slot 5 repeats the search over nodes 21 to 36; node 37 is not included.
        For LI = 21 To 36
            If DMMAT(LI) > DMU(5) Then
                DMU(5) = DMMAT(LI)

                DPU(5) = DPMAT(LI)

                COMPNU(5) = DPHOLD(LI)

                VLOC(5) = A(LI)
            End If
        Next
    End Sub

End Module
