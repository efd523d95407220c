' Runs a pipe structural analysis at most twice in one call. In the first pass READ1 reads the
' input cards into shared module arrays (BDATA, IBDATA) and many scalars. INIT and Geometry derive
' section values, the load routines build the load vectors, and the solver and design routines
' run. The second pass repeats the work after the user picks a report type. Each step reads what
' the previous one stored, so READ1 comes before INIT and INIT before Geometry; the shared IPATH
' lets a stage end or restart the pass.
Imports Microsoft.VisualBasic.Compatibility
Module Module1
    ''' <summary>
    ''' gOutputFile names the report file opened as unit 8 and later given to frmPrint; both
    ''' variables are String.
    ''' </summary>
    Public gOutputFile, gInputFile As String

    Public Sub Fortran_Main()
        Dim DEFAULT_Renamed As New VB6.FixedLengthString(1)
        ' Unit numbers are fixed across the module: 8 for the report, 3 for the stirrup records
        ' that DoPipeStir checks, 9 for errors. OpenMode.Output empties each file, so every call
        ' starts them fresh.
        FileOpen(8, gOutputFile, OpenMode.Output)
        FileOpen(3, GetDataDir() & "\PIPESHR.dat", OpenMode.Output)
        FileOpen(9, GetDataDir() & "\Err.dat", OpenMode.Output)
        ' IP = 0 and IPRINT = 0 mark the first pass; the second pass runs with IP = 1, which makes
        ' READ1 rebuild IDBUG from IDBG.
        IP = 0
        IPRINT = 0
        III = 0
        ISTRP = 0
        IDBG = 1
        IDBUG = 0
        ' IPATH is cleared each pass. A negative value after READ1 or INIT starts the pass over,
        ' and a positive one jumps to label 50, skipping the remaining stages.
        Do
            IPATH = 0
            READ1()
            If IPATH > 0 Then GoTo 50
            If IPATH < 0 Then Continue Do
            INIT()
            If IPATH < 0 Then Continue Do
            If IPATH > 0 Then GoTo 50
            Geometry()
            ' SYST 4 selects the Heger load routines; other systems use the general ones.
            If SYST <> 4 Then DeadLoads() Else DeadLoads_Heger()
            ' The last argument of LoadVector numbers the load case, 1 to 4 in the order called
            ' here.
            LoadVector(DLPR, DLPT, 1)
            LoadVector(SLPR, SLPT, 2)
            LoadVector(FLPR, FLPT, 3)
            ' For LRFD 7th edition the live loads are computed as if SYST were 3 and pType 2. INIT
            ' and Geometry are rerun so the shared values they derive match that system before
            ' LiveLoads reads them.
            Dim SaveSYST As Integer = SYST 'temporarily change load system.
            Dim Savepypeboyancy As Double = pType
            If PipeSpec = Specification.LRFD7thEd Then
                SYST = 3
                pType = 2
                INIT()
                Geometry()
            End If
            If SYST <> 4 Then LiveLoads() Else LiveLoads_Heger()
            LoadVector(WLPR, WLPT, 4)
            If PipeSpec = Specification.LRFD7thEd Then
                SYST = SaveSYST
                pType = Savepypeboyancy
                ' Geometry is rerun with the restored system so Stiffness and the later steps do
                ' not use the SYST 3 geometry. Heger dead loads are recomputed for the same
                ' reason. Beta and BetaS are put back in degrees first, as EQUAL sets them.
                Beta = BDATA(7)
                BetaS = BDATA(32)
                Geometry()
                If SYST = 4 Then DeadLoads_Heger()
            End If

            ' IPATH is tested after NodalForces, PVMMAX and DESGN; a positive value skips the rest
            ' of the pass, including Prnt.
            Stiffness()
            Displacements()
            NodalForces()
            If IPATH > 0 Then GoTo 50
            EndForces()
            PVMMAX()
            If IPATH > 0 Then GoTo 50
            DESGN()
            If IPATH > 0 Then GoTo 50
            Prnt()
50:
            ' Label 50 ends each pass. The second pass, with IPRINT already 1, leaves the outer
            ' loop; the first sets IPRINT and prepares the second.
            If IPRINT = 1 Then Exit Do
            IPRINT = 1
            ' With the value preset to "D" the Do Until condition already holds, so ISTRP becomes
            ' 1 and the "N" exit is not taken.
            DEFAULT_Renamed.Value = "D"
            Do Until DEFAULT_Renamed.Value = "N" Or DEFAULT_Renamed.Value = "n" Or DEFAULT_Renamed.Value = "D" Or DEFAULT_Renamed.Value = "P" Or DEFAULT_Renamed.Value = "p" Or DEFAULT_Renamed.Value = "d"
                DEFAULT_Renamed.Value = "D"
                Stop
            Loop
            If DEFAULT_Renamed.Value = "P" Or DEFAULT_Renamed.Value = "p" Or DEFAULT_Renamed.Value = "D" Or DEFAULT_Renamed.Value = "d" Then
                ISTRP = 1
            End If

            If DEFAULT_Renamed.Value = "N" Or DEFAULT_Renamed.Value = "n" Then Exit Do

            ' The header is written before IDBG is range-checked, so each pick, in range or not,
            ' adds a header to unit 8. A pick of 0 closes every file and returns without a second
            ' pass or printing. A pick of 9 is accepted along with 1 to 4, and other values ask
            ' again.
            Do
                IDBG = 0
                System.Windows.Forms.Cursor.Current = Cursors.Default
                IDBG = frmCalcOptions.SelectedOption
                If IDBG = 0 Then
                    FileClose()
                    Exit Sub
                End If
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                CreateOuptutHeader()
                If IDBG = 9 Then Exit Do
            Loop Until IDBG >= 1 And IDBG <= 4

            ' 9 becomes 10 so that IDBUG is 9; picks 1 to 4 give IDBUG 0 to 3.
            If IDBG = 9 Then IDBG = 10
            IDBUG = IDBG - 1
            III = 8
            IP = 1
        Loop
        ' FileClose with no argument closes all units, so DoPipeStir can reopen PIPESHR.dat for
        ' input and the report file is released before frmPrint gets it.
        FileClose()
        If DoPipeStir() = True Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
            frmStirrup.ShowDialog(frmMain)
        End If
        FileClose()
        Dim frm As frmPrint = New frmPrint
        frm.FileToPrint = gOutputFile
        frm.DoPrint(False)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads one job from the card matrix CVTCardFile into BDATA, IBDATA and scalar globals, one
    ''' card (row) per step, with up to 8 numbers per card. IBDATA(J) records how an entry or option
    ''' was set: 1 from input, -1 derived or defaulted, 0 untouched. Cards run in order 1 to 23, so
    ''' a card may use values from an earlier one; EQUAL runs after the last.
    ''' </summary>
    Public Sub READ1()
        Dim I As Integer
        Dim J, Ifld(23) As Integer
        Dim K As Integer
        Dim LINE(20) As String
        Dim BBB(5) As String
        Dim uu As Double, VAL_Renamed() As Double
        ReDim VAL_Renamed(8)

        ' GetToken returns the J-th entry of the comma list, giving one count per card in Ifld.
        For J = 1 To 23
            Ifld(J) = GetToken("3,4,3,3,3,3,2,4,6,2,6,5,4,6,3,2,6,1,1,5,8,7,5", J, ",")
        Next J

        initCVTMatrix()
        LLType = 0
        SYST = 0 ' default system to 0, code assumes -> SYST values are 0,1,2,3 where 1 is DOT truck
        pType = 0 ' pipe type 0 -> 2, 0->dry 2->buoyant
        PressureTop = 0
        PressureLatTop = 0
        PressureLatBot = 0
        BANGLE = 0
        VAF = 0
        HAF = 0
        'BDATA and IBDATA preset to zero...
        For J = 1 To 52
            If J < 36 Then BDATA(J) = 0
            IBDATA(J) = 0
        Next J

        If IP <> 1 Then GoTo 201

        IDBUG = IDBG - 1
        GoTo 201

600:
        For J = 1 To 8
            uu = Val(CVTCardFile(I, J) & "")
            VAL_Renamed(J) = uu
        Next J
        K = Ifld(I)
        Select Case I
        Case Is < 0
            Error(5)
        Case 18
        Case 1 'KPAGE 1 reading stuff on page 1
            ' A nonzero second value supplies BDATA(1) to BDATA(3) directly. Otherwise the first
            ' value is halved into both BDATA(1) and BDATA(2), so 48 gives 24 and 24. BDATA(4) and
            ' BDATA(5) then get equal tiny values, so that UVRAT in INIT is 1.
            If VAL_Renamed(2) <> 0 Then
                BDATA(1) = VAL_Renamed(1)
                BDATA(2) = VAL_Renamed(2)
                BDATA(3) = VAL_Renamed(3)
                IBDATA(1) = 1
                IBDATA(2) = 1
                IBDATA(3) = 1
                GoTo 601
            End If
            BDATA(1) = VAL_Renamed(1) / 2.0#
            BDATA(2) = VAL_Renamed(1) / 2.0#
            BDATA(3) = VAL_Renamed(3)
            IBDATA(1) = 1
            IBDATA(3) = 1
            IBDATA(2) = -1
            'CHANGE BELOW TO ARBITRARY MINIMUM VALUE
            BDATA(4) = 0.000001
            BDATA(5) = 0.000001
            IBDATA(4) = -1
            IBDATA(5) = -1
            GoTo 601
        Case 2
            ' Card 2 is skipped when BDATA(1) equals BDATA(2), so the tiny values set by card 1
            ' stay.
            If BDATA(1) = BDATA(2) Then GoTo 601
            BDATA(4) = VAL_Renamed(1)
            BDATA(5) = VAL_Renamed(2)
            IBDATA(4) = 1
            IBDATA(5) = 1
            BDATA(41) = VAL_Renamed(3)
            BDATA(42) = VAL_Renamed(4)
            GoTo 601
        Case 3
            BDATA(6) = VAL_Renamed(1)
            IBDATA(6) = 1
            ' Int drops the fraction. SYST 0 or 1 gives pType 1, 2 or 3 gives pType 2, and 4 gives
            ' pType 3. Cards 10 and 14 test SYST and pType, so they rely on this card coming
            ' first.
            SYST = Int(VAL_Renamed(2))
            If SYST <> 0 Then IBDATA(36) = 1
            If SYST > 1 Then pType = 2 Else pType = 1
            If SYST = 4 Then pType = 3
            BedAngle_DL = VAL_Renamed(3)
            INSTAL = VAL_Renamed(4)
            If BedAngle_DL <> 0 And pType = 1 Then IBDATA(45) = 1
            GoTo 601
        Case 4
            BDATA(7) = VAL_Renamed(1)
            IBDATA(7) = 1
            BDATA(32) = VAL_Renamed(2)
            IBDATA(32) = 1
            BDATA(8) = VAL_Renamed(3)
            IBDATA(8) = 1
            GoTo 601
        Case 5
            BDATA(9) = VAL_Renamed(1)
            BDATA(10) = VAL_Renamed(2)
            BDATA(11) = VAL_Renamed(3)
            VAF = VAL_Renamed(4)
            IBDATA(9) = 1
            IBDATA(10) = 1
            IBDATA(11) = 1
            GoTo 601
        Case 6
            BDATA(12) = VAL_Renamed(1)
            IBDATA(12) = 1
            PINT = VAL_Renamed(2)
            HAF = VAL_Renamed(3)
            If PINT <> 0 Then IBDATA(46) = 1
            HP = PINT
            GoTo 601
        Case 7
            If VAL_Renamed(1) <> 0 Then
                BDATA(13) = VAL_Renamed(1)
                IBDATA(13) = 1
            End If
            If VAL_Renamed(2) <> 0 Then
                BDATA(14) = VAL_Renamed(2)
                IBDATA(14) = 1
            End If
            GoTo 601
        Case 8
            TBO = VAL_Renamed(1)
            TBI = VAL_Renamed(2)
            TBEO = VAL_Renamed(3)
            TBEI = VAL_Renamed(4)
            BDATA(15) = TBO
            IBDATA(15) = 1
            BDATA(16) = TBI
            IBDATA(16) = 1
            GoTo 601
        Case 9
            BDATA(17) = VAL_Renamed(1)
            LoadFactor_DLT = VAL_Renamed(2)
            BDATA(18) = VAL_Renamed(2)
            LoadFactor_LLMV = VAL_Renamed(3)
            LoadFactor_LLT = VAL_Renamed(4)
            LoadFactor_EVMV = VAL_Renamed(7)
            LoadFactor_EVT = VAL_Renamed(8)
            ' J = 49 and 50 flag a nonzero VAL(3) and VAL(4).
            For J = 49 To 50
                If VAL_Renamed(J - 46) <> 0 Then IBDATA(J) = 1
            Next J
            BDATA(25) = VAL_Renamed(5)
            BDATA(33) = VAL_Renamed(6)
            IBDATA(17) = 1
            IBDATA(25) = 1
            IBDATA(33) = 1
            GoTo 601
        Case 10
            FFN = VAL_Renamed(3)
            ' SYST here is the value card 3 already stored.
            If SYST = 4 Then FFN = 1.0#
            If VAL_Renamed(1) <> 0 Then
                BDATA(21) = VAL_Renamed(1)
                IBDATA(21) = 1
            End If
            If VAL_Renamed(2) <> 0 Then
                BDATA(22) = VAL_Renamed(2)
                IBDATA(22) = 1
            End If
            GoTo 601
        Case 11
            If VAL_Renamed(1) <> 0 Then
                WIREI = VAL_Renamed(1)
                BDATA(23) = WIREI
                IBDATA(23) = 1
            End If
            If VAL_Renamed(2) <> 0 Then
                WIREO = VAL_Renamed(2)
                BDATA(24) = WIREO
                IBDATA(24) = 1
            End If
            WIREE = VAL_Renamed(3)
            WIREIR = VAL_Renamed(4)
            WIRECR = VAL_Renamed(5)
            WIRESR = VAL_Renamed(6)
            GoTo 601
        Case 12
            BDATA(26) = VAL_Renamed(1)
            BDATA(34) = VAL_Renamed(2)
            BDATA(35) = VAL_Renamed(3)
            StrengthFactor_RadTension = VAL_Renamed(4)
            LoadFactor_IPT = VAL_Renamed(5)
            IBDATA(26) = 1
            IBDATA(34) = 1
            IBDATA(35) = 1
            GoTo 601
        Case 13
            LLType = Int(VAL_Renamed(1))
            If LLType <> 0 Then IBDATA(48) = 1
            VMAG = VAL_Renamed(2)
            rLen = VAL_Renamed(3)
            RWID = VAL_Renamed(4)
            GoTo 601
        Case 14
            TopLoadWidth = VAL_Renamed(1)
            BotLoadWidth = VAL_Renamed(2)
            HeightsideLoad = VAL_Renamed(3)
            Aprime = VAL_Renamed(4)
            LatPressCoeff = VAL_Renamed(5)
            BotLoadWidth_Wt = VAL_Renamed(6) 'new value added for buoyant pipe.
            If BotLoadWidth_Wt <> 0 And pType = 2 Then IBDATA(45) = 1
            ' J = 37 to 41 check VAL(1) to VAL(5); IBDATA(40) is set to 1 whatever VAL(4) holds.
            For J = 37 To 41
                If VAL_Renamed(J - 36) <> 0 Or J = 40 Then IBDATA(J) = 1
            Next J
            GoTo 601

        Case 15
            PressureTop = VAL_Renamed(1)
            PressureLatTop = VAL_Renamed(2)
            PressureLatBot = VAL_Renamed(3)
            For J = 42 To 44
                ' Here a zero pressure sets the flag to -1 instead of leaving it at 0.
                If VAL_Renamed(J - 41) <> 0 Then IBDATA(J) = 1 Else IBDATA(J) = -1
            Next J
            GoTo 601

        Case 16
            IType = VAL_Renamed(1)
            ELROT = VAL_Renamed(2)
            ' Degrees to radians: 90 becomes about 1.5708.
            ELROT = ELROT * Math.PI / 180.0
            PHII = 40.0#
            PHIC = 40.0#
            PHIS = 40.0#
            GoTo 601

        Case 17
            DWI = VAL_Renamed(1)
            DWO = VAL_Renamed(2)
            DWE = VAL_Renamed(3)
            DWII = VAL_Renamed(4)
            DWIC = VAL_Renamed(5)
            DWOS = VAL_Renamed(6)
            BDATA(19) = DWI
            BDATA(20) = DWO
            ' IType comes from card 16, read just before; for example DWE 0.5 and DWI 0.25 give
            ' RATIO = 4.
            If IType = 6 Then
                RATIO = (DWE / DWI) ^ 2
            End If
            GoTo 601
        Case 19
        Case 20
            'DATA LOAD MODIFIERS ON PAGE 42
            LoadModifier_DLMV = VAL_Renamed(1)
            LoadModifier_DLT = VAL_Renamed(2)
            LoadModifier_LLMV = VAL_Renamed(3)
            LoadModifier_LLT = VAL_Renamed(4)
            LoadModifier_IPT = VAL_Renamed(5)
            LoadModifier_EVMV = VAL_Renamed(6)
            LoadModifier_EVT = VAL_Renamed(7)
            GoTo 601
        Case 21
            'PARSE VALUE OF LIVE LOAD DEFAULT VALUES ON PAGE 43
            BDATA(43) = VAL_Renamed(1)
            BDATA(44) = VAL_Renamed(2)
            BDATA(45) = VAL_Renamed(3)
            BDATA(46) = VAL_Renamed(4)
            BDATA(47) = VAL_Renamed(8)
            GoTo 601
        Case 22
            'PARSE VALUE OF LIVE LOAD DEFAULT VALUES ON PAGE 44
            BDATA(48) = VAL_Renamed(2)
            BDATA(49) = VAL_Renamed(3)
            BDATA(50) = VAL_Renamed(4)
            BDATA(51) = VAL_Renamed(5)
            BDATA(52) = VAL_Renamed(7)
            GoTo 601
        Case 23
            'PARSE VALUE OF LIVE LOAD DEFAULT VALUES ON PAGE 45
            BDATA(53) = VAL_Renamed(1)
            BDATA(54) = VAL_Renamed(2)
            BDATA(55) = VAL_Renamed(3)
            BDATA(56) = VAL_Renamed(4)
            BDATA(57) = VAL_Renamed(5)
            GoTo 601
        End Select

601:
        I = I + 1
201:
        If I <= 23 Then GoTo 600
        EQUAL()
    End Sub

    ''' <summary>
    ''' Derives section values from what READ1 stored. It picks inner and outer values by IType and
    ''' computes SPANO, LDF and BDATA 27 to 31, flagging the last five -1 as derived. It then runs
    ''' EQUAL and, for SYST 4, fills SAREA and the SP coefficients by INSTAL. Fortran_Main calls it
    ''' a second time after changing SYST, and each call recomputes these values from the shared
    ''' inputs.
    ''' </summary>
    Public Sub INIT()
        Dim jd(40) As Double
        Dim J As Integer
        For J = 1 To 35
            jd(J) = 0
        Next J
        ' IType 4 and any value not listed (0, 1, 6 and above) make the same inner and outer
        ' choice; type 3 uses TBE for both covers.
        Select Case IType
            Case Is < 0
                Error(5)
            Case 2
                SPIN = WIREI
                SPOUT = WIREI
                Cover_Int = TBI
                Cover_Ext = WallThickenss - TBI
            Case 3
                SPIN = WIREE
                SPOUT = WIREE
                Cover_Int = TBE
                Cover_Ext = TBE
            Case 4
                SPIN = WIREI
                SPOUT = WIREO
                Cover_Int = TBI
                Cover_Ext = TBO

            Case 5
                SPIN = WIREI
                SPOUT = WIREE
                Cover_Int = TBI
                Cover_Ext = TBEO

            Case Else
                SPIN = WIREI
                SPOUT = WIREO
                Cover_Int = TBI
                Cover_Ext = TBO
        End Select
        ' For example BDATA(1) = 24 and BDATA(6) = 4 give SPANO = 2*28/12 ≈ 4.667. With BDATA(9) =
        ' 120 and BDATA(3) = 10, LDF = 0.12*4.667*(10 + 0.499) ≈ 5.88.
        SPANO = 2.0 * (BDATA(1) + BDATA(6)) / 12.0
        LDF = BDATA(9) / 1000.0 * SPANO * (BDATA(3) + 0.107 * SPANO)
        BDATA(27) = 29000.0
        ' For example BDATA(10) = 145 and BDATA(14) = 4 give 145^1.5*33*sqrt(4000)/1000 ≈ 3644.2.
        ' A zero result, as when either input is 0, is replaced by the fixed value on the next
        ' line.
        BDATA(28) = BDATA(10) ^ 1.5 * 33.0 * Math.Sqrt(BDATA(14) * 1000.0) / 1000.0
        If BDATA(28) <> 0 Then Else BDATA(28) = 4286.824
        UVRAT = BDATA(4) / BDATA(5)

        ' With BDATA(1) = BDATA(2) = 24 and the tiny BDATA(4) and BDATA(5) from card 1, atan(1) =
        ' pi/4 and the bracket is 576*pi/2. The root is then 24, so BDATA(31) is 48.
        BDATA(31) = Math.Sqrt(2.0 * (BDATA(2) ^ 2 * Math.Atan(UVRAT) +
                              BDATA(1) ^ 2 * (Math.PI / 2 - Math.Atan(UVRAT)) -
                              BDATA(4) * BDATA(5)) / Math.PI) * 2.0

        IBDATA(27) = -1
        IBDATA(28) = -1
        IBDATA(29) = -1
        IBDATA(30) = -1
        IBDATA(31) = -1
        ' For example 24 + 4/2 = 26.
        BDATA(29) = BDATA(1) + BDATA(6) / 2.0
        BDATA(30) = BDATA(2) + BDATA(6) / 2.0
        EQUAL()
        ' Everything below applies only to SYST 4; the other systems are done once EQUAL has run.
        If SYST <> 4 Then Exit Sub
        'System 4 - Load Cases for Heger test work

        Select Case INSTAL
            Case Is < 0
                Error(5)

            ' Each INSTAL case has default fractions, and a given VAF or HAF is split in the same
            ' proportions. SAREA(3) = VAF/2 and SAREA(1), SAREA(2) share it as 0.425:0.275, so VAF
            ' 1.0 gives 0.5, 0.196 and 0.304. HAF is divided by the default sum 0.15+0.08+0.17 =
            ' 0.4, so SAREA(4) to SAREA(6) add up to HAF.
            Case 2
                If VAF = 0 Then
                    SAREA(1) = 0.425
                    SAREA(2) = 0.275
                    SAREA(3) = 0.7
                Else
                    SAREA(3) = VAF / 2.0
                    SAREA(2) = 0.5 * VAF * 0.275 / 0.7
                    SAREA(1) = 0.5 * VAF * 0.425 / 0.7
                End If

                If HAF = 0 Then
                    SAREA(4) = 0.15
                    SAREA(5) = 0.08
                    SAREA(6) = 0.17
                Else
                    SAREA(4) = HAF * 0.15 / 0.4
                    SAREA(5) = HAF * 0.08 / 0.4
                    SAREA(6) = HAF * 0.17 / 0.4
                End If
                SPK = 0.19
                SPU = 0.82
                SPV = 0.7
                SPM = 0.21
                SPA = 1.45
                SPD = 0.4
                SPFB = 0.05

            Case 3
                If VAF = 0 Then
                    SAREA(1) = 0.525
                    SAREA(2) = 0.175
                    SAREA(3) = 0.7
                Else
                    SAREA(3) = VAF / 2.0
                    SAREA(2) = 0.5 * VAF * 0.175 / 0.7
                    SAREA(1) = 0.5 * VAF * 0.525 / 0.7
                End If

                If HAF = 0 Then
                    SAREA(4) = 0.1
                    SAREA(5) = 0.1
                    SAREA(6) = 0.17
                Else
                    ' 0.37 is the sum 0.1 + 0.1 + 0.17 of this case's defaults.
                    SAREA(4) = HAF * 0.1 / 0.37
                    SAREA(5) = HAF * 0.1 / 0.37
                    SAREA(6) = HAF * 0.17 / 0.37
                End If

                SPK = 0.2
                SPU = 0.85
                SPV = 0.6
                SPM = 0.18
                SPA = 1.45
                SPD = 0.36
                SPFB = 0.05

            Case 4
                If VAF = 0 Then
                    SAREA(1) = 0.725
                    SAREA(2) = 0.0001
                    SAREA(3) = 0.725
                Else
                    SAREA(3) = VAF / 2.0
                    SAREA(2) = 0.5 * VAF * 0.0001 / 0.725
                    SAREA(1) = 0.5 * VAF * 0.725 / 0.725
                End If

                If HAF = 0 Then
                    SAREA(4) = 0.0001
                    SAREA(5) = 0.11
                    SAREA(6) = 0.19
                Else
                    ' The default sum here is 0.3001, so SAREA(4) to SAREA(6) add up to about
                    ' 1.0003 times HAF rather than exactly HAF.
                    SAREA(4) = HAF * 0.0001 / 0.3
                    SAREA(5) = HAF * 0.11 / 0.3
                    SAREA(6) = HAF * 0.19 / 0.3
                End If

                SPK = 0.25
                SPU = 0.9
                SPV = 0.0001
                SPM = 0.2499
                SPA = 1.45
                SPD = 0.3
                SPFB = 0.0001

            Case 5
                If VAF = 0 Then
                    SAREA(1) = 0.175
                    SAREA(2) = 0.5
                    SAREA(3) = 0.675
                Else
                    SAREA(3) = VAF / 2.0
                    SAREA(2) = 0.5 * VAF * 0.5 / 0.675
                    SAREA(1) = 0.5 * VAF * 0.175 / 0.675
                End If

                If HAF = 0 Then
                    SAREA(4) = 0.1
                    SAREA(5) = 0.2
                    SAREA(6) = 0.2
                Else
                    SAREA(4) = HAF * 0.1 / 0.5
                    SAREA(5) = HAF * 0.2 / 0.5
                    SAREA(6) = HAF * 0.2 / 0.5
                End If

                SPK = 0.17
                SPU = 0.9
                SPV = 0.23
                SPM = 0.3
                SPA = 1.4
                SPD = 0.5
                SPFB = 0.05

            ' Case Else covers INSTAL 0, 1 and values above 5.
            Case Else
                If VAF = 0 Then
                    SAREA(1) = 0.31
                    SAREA(2) = 0.365
                    SAREA(3) = 0.675
                Else
                    SAREA(3) = VAF / 2.0
                    SAREA(2) = 0.5 * VAF * 0.365 / 0.675
                    SAREA(1) = 0.5 * VAF * 0.31 / 0.675
                End If

                If HAF = 0 Then
                    SAREA(4) = 0.19
                    SAREA(5) = 0.08
                    SAREA(6) = 0.18
                Else
                    SAREA(4) = HAF * 0.19 / 0.45
                    SAREA(5) = HAF * 0.08 / 0.45
                    SAREA(6) = HAF * 0.18 / 0.45
                End If
                SPK = 0.18
                SPU = 0.8
                SPV = 0.8
                SPM = 0.24
                SPA = 1.4
                SPD = 0.4
                SPFB = 0.05
        End Select
    End Sub
    ''' <summary>
    ''' Starts the report of the second pass on unit 8 (III is still 0 here): a page mark, "1" alone
    ''' on its line, which the viewer and the printer replace with the page title, then the program,
    ''' the job's project as Job Information or the opened file last gave it, the units and the
    ''' report chosen (IDBG 1 to 4).
    ''' </summary>
    Public Sub CreateOuptutHeader()
        PrintLine(8, "1")
        PrintLine(8, Space(5) & "RENLEDEX PIPE " & ver & "  " & verdate)
        PrintLine(8, Space(5) & "JOB: " & Trim(Left(frmJobInformation.jobInfo.Project & "", 50)))
        ' GetToken picks the report name by position IDBG, so the list order matches options 1 to
        ' 4.
        PrintLine(8, Space(5) & "UNITS: " & conver(unit, 14) & Space(5) & "REPORT: " & GetToken("SUMMARY,TOTAL LOADS,APPLIED PRESSURES,COMPUTER GEOMETRY", IDBG, ","))
        PrintLine(8, Space(5) & RepString(71, "*"))
    End Sub

    ''' <summary>
    ''' True when Prnt left stirrup records in PIPESHR.dat (one line for each pipe section that
    ''' needs stirrups, in each pass), which frmStirrup then reads.
    ''' </summary>
    Public Function DoPipeStir() As Boolean
        ' Fortran_Main closes every unit, including 3, before calling this, so PIPESHR.dat can be
        ' reopened here for input.
        Dim intFn As Short = FreeFile()
        FileOpen(intFn, GetDataDir() & "\PIPESHR.dat", OpenMode.Input)
        ' An empty file is at EOF immediately, which gives False.
        DoPipeStir = Not EOF(intFn)
        FileClose(intFn)
    End Function

End Module
