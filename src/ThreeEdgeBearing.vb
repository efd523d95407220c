' Holds the inputs, intermediate values and results of a three-edge-bearing calculation for
' reinforced concrete pipe. It runs either as a design, finding the reinforcement needed for given
' D-loads, or as an analysis, finding D-load capacities for a given inside reinforcement area, and
' writes a text report. Callers fill the fields through the properties or ReadPIPFile, then call
' Process3EB, which makes a temporary report file, runs Calc3EB and deletes the file; Calc3EB ends
' in PrintReinfDesCrit or PrintDLoadCap, which write through StartReport and PrintFigure and copy
' the text into frmMain.rtfView. Calc3EB overwrites some input fields while it runs (TASK, CMP and
' W1, DL01 in analysis, and CW for arch pipe), so those properties then return calculation values.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class ThreeEdgeBearing
    ''' <summary>
    ''' Calc3EB sets this True only where it prints a report; FormClosing reads and clears it to
    ''' decide whether the main window gets a copy.
    ''' </summary>
    Dim bCloseWindow As Boolean
    ' The width of the section, 12 in. for a foot of pipe, that gives the reinforcing ratio.
    Dim B0 As Double = 12
    Dim CM As Double
    Dim CMO As Double
    ''' <summary>
    ''' Calc3EB recomputes this from WALLT, INDIA, CS, CM and CMO before use, so a value set through
    ''' ComputeCoefficient is replaced; under the yield criterion it is then forced to 1, with the
    ''' computed value kept in CMPI.
    ''' </summary>
    Dim CMP As Double
    Dim CMPI As Double
    Dim CS, CSHP, CX As Single
    Dim CW As Double
    ''' <summary>
    ''' Compared with the eight-character texts "   YIELD" and "ULTIMATE", so the stored value must
    ''' carry the same padding.
    ''' </summary>
    Dim DESCRIT As String
    Dim DESNUM As Integer
    Dim DL01, DLU As Double
    ''' <summary>
    ''' Analysis results: ultimate D-loads for diagonal tension, flexure and radial tension;
    ''' PrintDLoadCap reports the least of the three as the capacity.
    ''' </summary>
    Dim DLUDT As Double
    Dim DLUF As Double
    Dim DLURT As Double
    Dim E4 As Double
    Dim FPRIMEC As Double
    Dim FSU, FV_Renamed As Double
    Dim FY As Double
    Dim INAREA As Double
    Dim INDIA As Double
    Dim IRECOVER As Double
    Dim JDSCP As String
    ''' <summary>
    ''' Path of the report file; Process3EB replaces it before each run and deletes the file
    ''' afterwards, StartReport writes to it and LoadTextToPrint reads it back.
    ''' </summary>
    Private mTempFileName As String
    Dim N9 As Double
    ''' <summary>
    ''' Stirrup line counts at the invert and, for arch pipe, at the crown; set only in the design
    ''' path when stirrups are needed.
    ''' </summary>
    Dim NUMLIN, NUMLINCR As Integer
    Dim ORECOVER As Double
    Dim PHIC As Double
    Dim PHID, PHIF As Double
    Dim PHIR As Double
    ''' <summary>
    ''' Compared both trimmed ("CIRCULAR", "VELLIPT", "HELLIPT", "ARCH") and untrimmed against
    ''' eight-character texts such as "ARCH    ", so the stored value is expected padded to eight
    ''' characters.
    ''' </summary>
    Dim PSHAPE As String
    Dim PSHAPEF As String
    Dim R1 As Double
    Dim R2 As Double
    ''' <summary>
    ''' Crack-control area computed with the C0 of the chosen reinforcement type, kept while Calc3EB
    ''' recomputes R3 with the type 3 factor C0 = 1.9.
    ''' </summary>
    Dim R3SPEC As Double
    Dim R4 As Double
    Dim R8 As Double
    Dim RARCHCR As Double
    Dim RARCHIN As Double
    ''' <summary>
    ''' Values 1, 2 and 3 select C0 = 1, 1.5 and 1.9 in the crack formulas; in analysis, type 2 also
    ''' turns on the LCIRFT step.
    ''' </summary>
    Dim RETYPE As Short
    Dim S1 As Double
    Dim Shift As String
    Dim STSP As Double
    ''' <summary>
    ''' Read as "1" for analysis and as design for any other non-empty text; Calc3EB rewrites it to
    ''' "ANALYSIS" or "DESIGN", the form the report heading shows and SavePIPFile maps back to a
    ''' code.
    ''' </summary>
    Dim TASK As String
    Dim TYPE3T As String
    Dim W1 As Double
    Dim WALLT As Double
    ''' <summary>
    ''' Reset at each design pass; diagonal tension sets 3 first, radial tension sets 1 only if it
    ''' is not already 3, and 2 is set last when diagonal reinforcement governs but stays below 0.24
    ''' × D.
    ''' </summary>
    Dim Z As Integer

    Public Property ArchCrownRadius() As Double
        Get
            ArchCrownRadius = RARCHCR
        End Get
        Set(ByVal Value As Double)
            RARCHCR = Value
        End Set
    End Property
    Public Property ArchInvertRadius() As Double
        Get
            ArchInvertRadius = RARCHIN
        End Get
        Set(ByVal Value As Double)
            RARCHIN = Value
        End Set
    End Property
    Public Property CalcTask() As String
        Get
            CalcTask = TASK
        End Get
        Set(ByVal Value As String)
            TASK = Value
        End Set
    End Property
    Public Property CircumReinforceSpacing() As Double
        Get
            CircumReinforceSpacing = S1
        End Get
        Set(ByVal Value As Double)
            S1 = Value
        End Set
    End Property
    Public Property CloseWindow() As Boolean
        Get
            CloseWindow = bCloseWindow
        End Get
        Set(ByVal Value As Boolean)
            bCloseWindow = Value
        End Set
    End Property
    Public Property ComputeCoefficient() As Double
        Get
            ComputeCoefficient = CMP
        End Get
        Set(ByVal Value As Double)
            CMP = Value
        End Set
    End Property
    Public Property ConcreteStrength() As Double
        Get
            ConcreteStrength = FPRIMEC
        End Get
        Set(ByVal Value As Double)
            FPRIMEC = Value
        End Set
    End Property
    Public Property CsProp() As Single
        Get
            CsProp = CS
        End Get
        Set(ByVal Value As Single)
            CS = Value
        End Set
    End Property
    Public Property CxProp() As Single
        Get
            CxProp = CX
        End Get
        Set(ByVal Value As Single)
            CX = Value
        End Set
    End Property
    Public Property DesignCoeffForPipeWeight() As Single
        Get
            DesignCoeffForPipeWeight = CSHP
        End Get
        Set(ByVal Value As Single)
            CSHP = Value
        End Set
    End Property
    Public Property DesignCoefficientCM() As Double
        Get
            DesignCoefficientCM = CM
        End Get
        Set(ByVal Value As Double)
            CM = Value
        End Set
    End Property
    Public Property DesignCoefficientCMO() As Double
        Get
            DesignCoefficientCMO = CMO
        End Get
        Set(ByVal Value As Double)
            CMO = Value
        End Set
    End Property
    ''' <summary>
    ''' For arch pipe Calc3EB sets CW to 0 for the crown repeats and to 1 after them, so the value
    ''' set here is not kept for that shape.
    ''' </summary>
    Public Property DesignCoefficientCW() As Double
        Get
            DesignCoefficientCW = CW
        End Get
        Set(ByVal Value As Double)
            CW = Value
        End Set
    End Property
    Public Property DesignCriteria() As String
        Get
            DesignCriteria = DESCRIT
        End Get
        Set(ByVal Value As String)
            DESCRIT = Value
        End Set
    End Property
    Public Property DevelopableStirrupStrength() As Double
        Get
            DevelopableStirrupStrength = FV_Renamed
        End Get
        Set(ByVal Value As Double)
            FV_Renamed = Value
        End Set
    End Property
    ''' <summary>
    ''' Analysis replaces this specified value with the computed crack D-load, so reading it after
    ''' an analysis returns the result.
    ''' </summary>
    Public Property DL01Prop() As Double
        Get
            DL01Prop = DL01
        End Get
        Set(ByVal Value As Double)
            DL01 = Value
        End Set
    End Property
    Public Property DLUProp() As Double
        Get
            DLUProp = DLU
        End Get
        Set(ByVal Value As Double)
            DLU = Value
        End Set
    End Property
    Public Property InnerDiameter() As Double
        Get
            InnerDiameter = INDIA
        End Get
        Set(ByVal Value As Double)
            INDIA = Value
        End Set
    End Property
    Public Property InnerReinforceArea() As Double
        Get
            InnerReinforceArea = INAREA
        End Get
        Set(ByVal Value As Double)
            INAREA = Value
        End Set
    End Property
    Public Property InsideReinforceCover() As Double
        Get
            InsideReinforceCover = IRECOVER
        End Get
        Set(ByVal Value As Double)
            IRECOVER = Value
        End Set
    End Property
    Public Property JobDescription() As String
        Get
            JobDescription = JDSCP
        End Get
        Set(ByVal Value As String)
            JDSCP = Value
        End Set
    End Property
    Public Property MaxStirrupSpacing() As Double
        Get
            MaxStirrupSpacing = STSP
        End Get
        Set(ByVal Value As Double)
            STSP = Value
        End Set
    End Property
    Public Property NumberOfReinforceLayers() As Double
        Get
            NumberOfReinforceLayers = N9
        End Get
        Set(ByVal Value As Double)
            N9 = Value
        End Set
    End Property
    Public Property OutsideRinforceCover() As Double
        Get
            OutsideRinforceCover = ORECOVER
        End Get
        Set(ByVal Value As Double)
            ORECOVER = Value
        End Set
    End Property
    Public Property PhiCProp() As Double
        Get
            PhiCProp = PHIC
        End Get
        Set(ByVal Value As Double)
            PHIC = Value
        End Set
    End Property
    Public Property PhiDProp() As Double
        Get
            PhiDProp = PHID
        End Get
        Set(ByVal Value As Double)
            PHID = Value
        End Set
    End Property
    Public Property PhiFProp() As Double
        Get
            PhiFProp = PHIF
        End Get
        Set(ByVal Value As Double)
            PHIF = Value
        End Set
    End Property
    Public Property PhiRProp() As Double
        Get
            PhiRProp = PHIR
        End Get
        Set(ByVal Value As Double)
            PHIR = Value
        End Set
    End Property
    Public Property PipeShape() As String
        Get
            PipeShape = PSHAPE
        End Get
        Set(ByVal Value As String)
            PSHAPE = Value
        End Set
    End Property
    Public Property PipeShapeFormat() As String
        Get
            PipeShapeFormat = PSHAPEF
        End Get
        Set(ByVal Value As String)
            PSHAPEF = Value
        End Set
    End Property
    ''' <summary>
    ''' Calc3EB recomputes W1 as CSHP × WALLT × (INDIA + WALLT), so a value set here is replaced at
    ''' the next run.
    ''' </summary>
    Public Property PipeWeight() As Double
        Get
            PipeWeight = W1
        End Get
        Set(ByVal Value As Double)
            W1 = Value
        End Set
    End Property
    Public Property ReinforceType() As Short
        Get
            ReinforceType = RETYPE
        End Get
        Set(ByVal Value As Short)
            RETYPE = Value
        End Set
    End Property
    Public Property ReinforceType3() As String
        Get
            ReinforceType3 = TYPE3T
        End Get
        Set(ByVal Value As String)
            TYPE3T = Value
        End Set
    End Property
    Public Property ReinforceUltimateStress() As Double
        Get
            ReinforceUltimateStress = FSU
        End Get
        Set(ByVal Value As Double)
            FSU = Value
        End Set
    End Property
    Public Property ReinforceYieldStress() As Double
        Get
            ReinforceYieldStress = FY
        End Get
        Set(ByVal Value As Double)
            FY = Value
        End Set
    End Property
    Public Property ResistingWidth() As Double
        Get
            ResistingWidth = B0
        End Get
        Set(ByVal Value As Double)
            B0 = Value
        End Set
    End Property
    Public Property ShiftString() As String
        Get
            ShiftString = Shift
        End Get
        Set(ByVal Value As String)
            Shift = Value
        End Set
    End Property
    Public Property WallThickness() As Double
        Get
            WallThickness = WALLT
        End Get
        Set(ByVal Value As Double)
            WALLT = Value
        End Set
    End Property
    ''' <summary>
    ''' Deletes any report file left from an earlier run, takes a new temporary name from
    ''' CreateTempFile, runs Calc3EB, then deletes the file again; by then a finished run has
    ''' already copied the report text into frmMain.rtfView.
    ''' </summary>
    Public Sub Process3EB()


        ' An empty name means there was no earlier run, so Dir and Kill run only for a name
        ' already set and only when Dir still finds the file.
        If CStr(mTempFileName) = "" Then
        ElseIf Dir(mTempFileName) <> "" Then
            Kill(mTempFileName)
        End If

        mTempFileName = CreateTempFile("pip")

        Calc3EB()


        If CStr(mTempFileName) = "" Then
        ElseIf Dir(mTempFileName) <> "" Then
            Kill(mTempFileName)
        End If



    End Sub
    ''' <summary>
    ''' Runs the whole calculation as GoTo jumps between numbered labels. Design makes two passes:
    ''' the first uses the outside cover to size the outside springline area R4, the second restores
    ''' the inside cover and sizes the inside area for flexure (R1), crack control (R3SPEC and R3),
    ''' diagonal tension (R2) and radial tension (E4), then stirrups when Z is set. Analysis starts
    ''' at label 275 and walks the same formulas to get DLUF, DL01, DLUDT and E4. Missing input ends
    ''' the run with a message, as do the invert compression checks.
    ''' </summary>
    Private Sub Calc3EB()
        ' Pass flags: PSTNONE is 1 on the outside-cover pass and 2 on the inside pass; PSTNTWO 1
        ' tells the crack step to store R3SPEC and repeat with type 3, and 2 marks that repeat
        ' done.
        Dim PSTNONE, PSTNTWO As Integer
        Dim K1, K3 As Double
        Dim RM9 As Short
        Dim I1, CVF As Double
        Dim d2 As Short
        Dim T2, T8, T10, T, T21, T26, T29 As Double
        Dim R7 As Double
        Dim SPLRT, R7B, R7C As Double
        Dim H As Double
        Dim L6 As Double
        Dim R6A, C8 As Double
        Dim R8A, R6B As Double
        Dim SST As Double
        Dim R7G As Double
        Dim R6C As Integer
        Dim A As Double
        Dim S7 As Double
        Dim l99, l100 As Double
        Dim LCIRFT, B2C, STST, RECVF As Double

        Dim errD, errA, errN As Double
        Dim errStr As String
        ' Kept for the report heading, which prints the trimmed shape.
        PSHAPEF = PSHAPE
        ' CMP and most later formulas divide by INDIA or by depths built from WALLT, so a zero in
        ' either stops the run.
        If CDbl(INDIA) = 0 Or CDbl(WALLT) = 0 Then
            RM9 = MsgBox("INSIDE DIAMETER AND WALL THICKNESS MUST BE SPECIFIED")
            Exit Sub
        End If

        ' With WALLT = 4 and INDIA = 48 this is 4 × 52 = 208 × CSHP, replacing any value set
        ' through PipeWeight.
        W1 = CSHP * WALLT * (INDIA + WALLT)
        ' T10 is the ratio of outside to inside effective depth, each 0.96 × WALLT less a cover;
        ' WALLT 5 with both covers 1 gives 3.8 / 3.8 = 1.
        T10 = (0.96 * WALLT - ORECOVER) / (0.96 * WALLT - IRECOVER)
        CMP = 1 + WALLT / INDIA + (0.562 * CS * T10 / CM - 0.364 / CMO) * (INDIA + WALLT) / INDIA

        ' CMPI keeps the computed factor; under the yield criterion the flexure formulas use CMP =
        ' 1 instead.
        CMPI = CMP
        If DESCRIT = "   YIELD" Then CMP = 1
        If CDbl(INDIA) = 0 Or CDbl(WALLT) = 0 Then
            RM9 = MsgBox("INSIDE DIAMETER AND WALL THICKNESS MUST BE SPECIFIED")
            Exit Sub
        End If
        ' Only "1" selects analysis; every other non-empty text becomes design.
        If TASK = "" Then
            MsgBox("No Design Task entered.")
            Exit Sub
        ElseIf TASK = "1" Then
            TASK = "ANALYSIS"
            GoTo 275
        Else
            TASK = "DESIGN"
        End If
        PSTNONE = 1
        PSTNTWO = 0
        ' Save the original inside recover.
        S7 = IRECOVER
        ' The first pass sizes the outside reinforcement, so the inside cover field holds the
        ' outside cover until it is restored from S7 before the second pass.
        IRECOVER = ORECOVER
120:
        ' Label 120 is where the second pass re-enters, so D, Z, R6C and d2 are all reset from the
        ' cover now in IRECOVER.
        D = 0.96 * WALLT - IRECOVER

        Z = 0
        R6C = 0
        d2 = RETYPE
        ' Design stress T2 is FY under the yield criterion, otherwise FSU, reduced to 95% unless
        ' FY equals FSU.
        If FY = FSU Then
            I1 = 1
        Else
            I1 = 0.95
        End If

        If DESCRIT = "   YIELD" Then
            T2 = FY
        Else
            T2 = I1 * FSU
        End If

        ' Starting guess for the flexural steel area, refined by the loop from label 260 to label
        ' 273.
        T = 0.000000175 * DLU * (INDIA ^ 2) / D / PHIF

260:
        ' T8 is the compression block depth for steel area T, and T21 the lever arm the flexure
        ' formula uses.
        T8 = T2 * T / 10.2 / FPRIMEC
265:
        T21 = D * PHIF - 0.5 * T8
        ' The 0.7 addition to the arm applies only to circular pipe with wall up to 5, covers from
        ' 0.9 to 1.1, T8 under 0.7, not type 3 "D" and not the yield criterion; T8 = 0.4 adds 0.3.
        If WALLT > 5 Then GoTo 273
        If TYPE3T = "D" Then GoTo 273
        If PSHAPE <> "CIRCULAR" Then GoTo 273
        If DESCRIT = "   YIELD" Then GoTo 273
        If IRECOVER < 0.9 Or IRECOVER > 1.1 Then GoTo 273
        If ORECOVER < 0.9 Or ORECOVER > 1.1 Then GoTo 273
        If T8 >= 0.7 Then GoTo 273
        T21 = T21 + 0.7 - T8
273:
        If TASK = "ANALYSIS" Then GoTo 445
        R1 = T
        ' Solves the flexure equation for steel area with the current arm; the arm depends on T
        ' through T8, so the loop repeats until two successive areas differ by no more than 0.005.
        T = INDIA * (INDIA + WALLT) * (DLU + 9 * W1 / INDIA) / (85 * CM * CMP * T2 * T21)
        If Math.Abs(T - R1) > 0.005 Then GoTo 260
        R1 = T

        ' Minimum areas are CX × (INDIA + WALLT)² / FY and 0.07; CX 1, INDIA 48, WALLT 5 and FY
        ' 65000 give 2809 / 65000 ≈ 0.043, so 0.07 governs.
        If R1 < CX * ((INDIA + WALLT) ^ 2) / FY Then R1 = CX * ((INDIA + WALLT) ^ 2) / FY
        If R1 < 0.07 Then R1 = 0.07

        ' The outside-cover pass needs only flexure and crack control, so it skips the shear and
        ' radial steps.
        If PSTNONE = 1 Then GoTo 2702
330:
        ' K3 caps the concrete strength at 7000 for diagonal tension; T26 = 0.8 + 1.6 / D is
        ' capped at 1.25, so D = 3.8 gives about 1.221.
        If FPRIMEC > 7000 Then
            K3 = 7000
        Else
            K3 = FPRIMEC
        End If
        T26 = 0.8 + 1.6 / D
        If T26 > 1.25 Then T26 = 1.25
        ' T29 is half of INDIA for circular, 0.27 or 0.86 of INDIA for vertical or horizontal
        ' ellipse, or RARCHIN for arch, each plus half the wall.
        If Trim(PSHAPE) <> "CIRCULAR" Then GoTo 340
        T29 = 0.5 * (INDIA + WALLT)
        GoTo 347
340:
        If Trim(PSHAPE) <> "VELLIPT" Then GoTo 345
        T29 = 0.27 * INDIA + WALLT / 2
        GoTo 347
345:
        If Trim(PSHAPE) <> "HELLIPT" Then GoTo 3451
        T29 = 0.86 * INDIA + WALLT / 2
        GoTo 347
3451:
        If Trim(PSHAPE) <> "ARCH" Then GoTo 347
        T29 = RARCHIN + WALLT / 2
347:
        ' SPLRT and the factor H, capped at 1, feed both the diagonal tension design and the
        ' analysis capacity.
        SPLRT = 1 + PHID * D / 2 / T29
        H = (0.063 * (INDIA + WALLT) + 0.251 * PHID * D) / D / PHID
        If H > 1 Then H = 1
        If TASK = "ANALYSIS" Then GoTo 719
360:
        ' R2 is the inside area needed for diagonal tension, reduced by 0.21 × D and later floored
        ' at 0.
        R2 = 0.00065 * (DLU + 11 * CW * W1 / INDIA) * SPLRT * INDIA / (T26 * System.Math.Sqrt(K3)) * H / PHID - 0.21 * D
        If PSHAPE <> "ARCH    " Then GoTo 700
        ' For arch pipe R2 is computed again for the crown with the crown radius in SPLRT and CW =
        ' 0; R6C marks that repeat, after which CW becomes 1, SPLRT returns to the invert value
        ' and the larger R2 is kept.
        If R6C = 1 Then GoTo 365
        R7B = R2
        SPLRT = 1 + PHID * D / 2 / (RARCHCR + WALLT / 2)
        CW = 0
        R6C = 1
        GoTo 360
365:
        CW = 1
        R6C = 0
        SPLRT = 1 + PHID * D / 2 / T29
        If R2 < R7B Then R2 = R7B
700:
        If R2 < 0 Then R2 = 0
        ' Diagonal tension needing more than 0.24 × D of inside steel calls for stirrups, marked
        ' as Z = 3.
        If R2 > 0.24 * D Then Z = 3
760:
        L6 = T29 - (0.5 * WALLT - IRECOVER)
        ' L6 is T29 less half the wall plus the inside cover. R7C uses x = 2 × (T29 − WALLT / 2),
        ' which is INDIA for circular pipe: 1 + 0.00833 × (72 − x) up to 72, (x − 144)² / 26000 +
        ' 0.8 up to 144, then 0.8; x = 48 gives 1.2, x = 108 about 0.85.
        R7C = 1 + 0.00833 * (72 - 2 * (T29 - 0.5 * WALLT))
        If 2 * (T29 - 0.5 * WALLT) > 72 Then R7C = ((2 * (T29 - 0.5 * WALLT) - 144) ^ 2) / 26000 + 0.8
        If 2 * (T29 - 0.5 * WALLT) > 144 Then R7C = 0.8
        ' E4 is the ultimate D-load radial tension allows, less the pipe weight term; for arch
        ' pipe the crown value R7, built the same way from the crown radius, replaces it when
        ' smaller.
        E4 = R7C * 1230 * L6 * PHIR * D * System.Math.Sqrt(FPRIMEC) / (INDIA * (INDIA + WALLT)) - 9 * CW * W1 / INDIA
        If PSHAPE <> "ARCH    " Then GoTo 795
        R6A = RARCHCR + IRECOVER
        C8 = 1 + 0.00833 * (72 - 2 * RARCHCR)
        If 2 * RARCHCR > 72 Then C8 = ((2 * RARCHCR - 144) ^ 2) / 26000 + 0.8
        If 2 * RARCHCR > 144 Then C8 = 0.8
        R7 = C8 * 1230 * R6A * PHIR * D * System.Math.Sqrt(FPRIMEC) / (INDIA * (INDIA + WALLT))
        If R7 < E4 Then E4 = R7
795:
        If TASK = "ANALYSIS" Then GoTo 530
        ' When the radial capacity exceeds the specified ultimate D-load no radial stirrups are
        ' needed; otherwise Z becomes 1 unless diagonal tension already set 3.
        If E4 > DLU Then GoTo 2702
        If Z <> 3 Then Z = 1
2702:
        ' B2 and C0 feed the crack formulas, with d2 the reinforcement type or 3 on the repeat;
        ' IRECOVER 1, S1 4 and N9 1 give B2 = 2^0.3333 ≈ 1.26.
        If d2 = 1 Then B2 = ((0.5 * (IRECOVER ^ 2) * S1 / N9) ^ 0.3333) : C0 = 1
        If d2 = 2 Then B2 = ((0.5 * (IRECOVER ^ 2) * S1 / N9) ^ 0.3333) : C0 = 1.5
        If d2 = 3 Then B2 = ((0.5 * (IRECOVER ^ 2) * S1 / N9) ^ 0.3333) : C0 = 1.9
        If TASK = "ANALYSIS" Then GoTo 830
        ' R3 is the inside area needed to hold the crack D-load DL01, less a concrete term; a
        ' negative result means the concrete alone suffices and becomes 0.
        R3 = (DL01 + 9 * W1 / INDIA) * INDIA * (INDIA + WALLT) * B2 / (2100000 * PHIC * D * CM)
        R3 = R3 - (C0 * B2 * (WALLT ^ 2) * System.Math.Sqrt(FPRIMEC)) / (2500 * D * PHIC)
        If R3 < 0 Then R3 = 0
        ' On the second design pass the area for the chosen type is stored in R3SPEC and R3 is
        ' computed again with type 3 values before moving on.
        If PSTNTWO <> 1 Then GoTo 815
        R3SPEC = R3
        d2 = 3
        PSTNTWO = 2
        GoTo 2702
815:
        If PSTNONE = 2 Then GoTo 60
        ' Outside springline area is CS times the larger of the flexure and crack areas from the
        ' outside-cover pass.
        If R1 > R3 Then R4 = R1 * CS Else R4 = R3 * CS
        T10 = DLU * INDIA * 0.5 / 12 + W1 / 4
        T8 = 0.96 * WALLT - IRECOVER
        ' T2 here is 12 × f'c × (0.85 − 0.05 per 1000 over 4000), so 5000 gives 0.80 and T2 =
        ' 48000; errD is the compression-limited area, less a term built from DLU and W1.
        T2 = 12 * FPRIMEC * (0.85 - 0.05 * ((FPRIMEC - 4000) / 1000))
        errD = (55000 * T2 * PHIF * T8 / (87000 + FY) - 0.75 * T10) / FY
        ' Exceeding the springline limit only shows the message; the run goes on with that R4.
        If R4 < errD Then GoTo 817
        errStr = ""
        errStr = String.Format("{0}REINFORCEMENT IS LIMITED BY MAXIMUM CONCRETE COMPRESSION{1}", errStr, vbCrLf)
        errStr = String.Format("{0}INDICATING THAT REQUIRED REINFORCEMENT EXCEEDS 0.75 TIMES{1}", errStr, vbCrLf)
        errStr = String.Format("{0}THE BALANCED REINFORCING RATIO.  A THICKER PIPE WALL OR{1}", errStr, vbCrLf)
        errStr = String.Format("{0}HIGHER CONCRETE STRENGTH IS REQUIRED.{1}", errStr, vbCrLf)
        errStr = String.Format("{0}MAX. ALLOWABLE OUTSIDE REINF. AT SPRINGLINE = {1}  {2}{3}", errStr, VB6.Format(Val(errD & "") * conv(unit, 23), "#.###"), conver(unit, 23), vbCrLf)
        errStr = String.Format("{0}REQUIRED OUTSIDE REINF. AT SPRINGLINE = {1}  {2}", errStr, VB6.Format(Val((R4) & "") * conv(unit, 23), "#.###"), conver(unit, 23))
        MsgBox(errStr)
817:
        ' The second pass then starts at label 120 with the inside cover restored and PSTNTWO set
        ' so the crack step stores R3SPEC.
        If R4 < 0.07 Then R4 = 0.07
        PSTNTWO = 1
        PSTNONE = 2
        IRECOVER = S7
        GoTo 120
60:
        ' This A1 only decides Z = 2: the diagonal tension area lies above the larger of flexure
        ' and chosen-type crack areas but under 0.24 × D.
        If R1 < R3SPEC Then A1 = R3SPEC Else A1 = R1
        If R2 > A1 And R2 < 0.24 * D And Z <> 1 Then Z = 2

        If Z = 0 Then GoTo 680

        ' When stirrups are needed A1 is taken from R3 of the type 3 repeat instead of R3SPEC; an
        ' A1 at or above errA ends the run without a report.
        If R1 > R3 Then A1 = R1 Else A1 = R3
        T8 = 0.96 * WALLT - IRECOVER
        T2 = 12 * FPRIMEC * (0.85 - 0.05 * ((FPRIMEC - 4000) / 1000))
        errA = 55000 * T2 * PHIF * T8 / (87000 + FY) / FY
        If A1 < errA Then GoTo 640
        errStr = ""
        errStr = String.Format("{0}REINFORCEMENT IS LIMITED BY MAXIMUM CONCRETE COMPRESSION{1}", errStr, vbCrLf)
        errStr = String.Format("{0}INDICATING THAT REQUIRED REINFORCEMENT EXCEEDS 0.75 TIMES{1}", errStr, vbCrLf)
        errStr = String.Format("{0}THE BALANCED REINFORCING RATIO.  A THICKER PIPE WALL OR{1}", errStr, vbCrLf)
        errStr = String.Format("{0}HIGHER CONCRETE STRENGTH IS REQUIRED.{1}", errStr, vbCrLf)
        errStr = String.Format("{0}MAX. ALLOWABLE INSIDE REINF. AT INVERT = {1} {2}{3}", errStr, VB6.Format(Val(errA & "") * conv(unit, 23), "#.###"), conver(unit, 23), vbCrLf)
        errStr = String.Format("{0}REQUIRED INSIDE REINF. AT INVERT = {1} {2}", errStr, VB6.Format(Val((A1) & "") * conv(unit, 23), "#.###"), conver(unit, 23))
        MsgBox(errStr)
        Exit Sub
640:
        ' SST is the stirrup area per line for radial tension, from the load V and factor U scaled
        ' by spacing over stirrup strength.
        U = 0.013 * INDIA * (INDIA + WALLT) / (PHID * D * L6)
        V = DLU + 9 * CW * W1 / INDIA

        SST = U * V * STSP / FV_Renamed
        ' A is the inside reinforcing ratio, capped at 0.02.
        A = A1 / (B0 * D)
        If A > 0.02 Then A = 0.02
        T10 = 0.045 * INDIA / D / PHID
        B = (SPLRT + 0.25 * (INDIA + WALLT) / L6) * (DLU + 11 * CW * W1 / INDIA)
        ' T26 is lowered so (1 + 57A) × T26 stays at 1.8 at most; A = 0.01 gives 1.57, so a T26 of
        ' 1.25 becomes 1.8 / 1.57 ≈ 1.146.
        If (1 + 57 * A) * T26 < 1.8 Then
        Else
            T26 = 1.8 / (1 + 57 * A)
        End If
        ' R7G is the diagonal tension load the concrete carries; R6B, the stirrup area for
        ' diagonal tension, scales the excess of B over it and is negative when the concrete
        ' suffices.
        R7G = 322 * (1 + 57 * A) * PHID * D * System.Math.Sqrt(FPRIMEC) / INDIA * T26 / SPLRT
        R6B = T10 * (B - R7G) * STSP / FV_Renamed
        ' Arch pipe repeats the stirrup design for the crown, with the crown radius in SPLRT and
        ' L6 and CW = 0, and keeps the larger invert or crown areas.
        If PSHAPE <> "ARCH    " Then GoTo 710
        If R6C = 1 Then GoTo 713
        R8A = R6B
        R6A = SST
        R6C = 1
        CW = 0
        SPLRT = 1 + PHID * D / 2 / (RARCHCR + WALLT / 2)
        L6 = RARCHCR + IRECOVER
        GoTo 640
713:
        If R6B < R8A Then R6B = R8A
        If SST < R6A Then SST = R6A
        CW = 1
710:
        ' R8 is the larger of the radial and diagonal stirrup areas; the stirrup extents l99 at
        ' the invert and l100 at the crown are fractions of INDIA chosen by shape and by DLU bands
        ' at 2000, 3000 and 3750.
        If R6B < SST Then R8 = SST Else R8 = R6B
        If PSHAPE = "ARCH    " Then
            If DLU <= 2000 Then
                l99 = 0.6 * INDIA : l100 = 0.4 * INDIA
            ElseIf DLU <= 3000 Then
                l99 = 0.8 * INDIA : l100 = 0.6 * INDIA
            ElseIf DLU <= 3750 Then
                l99 = 1 * INDIA : l100 = 0.8 * INDIA
            Else
                l99 = 1.1 * INDIA : l100 = 1 * INDIA
            End If
        ElseIf PSHAPE = "HELLIPT " Then
            If DLU <= 2000 Then
                l99 = 0.5 * INDIA
            ElseIf DLU <= 3000 Then
                l99 = 0.7 * INDIA
            ElseIf DLU <= 3750 Then
                l99 = 0.9 * INDIA
            Else
                l99 = INDIA
            End If
        ElseIf PSHAPE = "VELLIPT " Then
            If DLU <= 2000 Then
                l99 = 0.3 * INDIA
            ElseIf DLU <= 3000 Then
                l99 = 0.5 * INDIA
            ElseIf DLU <= 3750 Then
                l99 = 0.7 * INDIA
            Else
                l99 = 0.9 * INDIA
            End If
        Else
            If DLU <= 2000 Then
                l99 = 0.4 * INDIA
            ElseIf DLU <= 3000 Then
                l99 = 0.6 * INDIA
            ElseIf DLU <= 3750 Then
                l99 = 0.8 * INDIA
            Else
                l99 = INDIA
            End If
        End If
        ' Lines are the extent over the spacing plus 2, truncated: circular, INDIA 48, DLU 2500
        ' and STSP 2 give 28.8 / 2 + 2 = 16.4, so 16. NUMLINCR is printed only for arch pipe.
        NUMLIN = Int(l99 / STSP + 2)
        NUMLINCR = Int(l100 / STSP + 2)
680:
        ' bCloseWindow marks a finished calculation for FormClosing.
        PrintReinfDesCrit()
        bCloseWindow = True
        Exit Sub
275:
        ' Analysis needs the inside area; the OkCancel box ends the run whichever button is
        ' pressed.
        If INAREA = 0 Then
            MsgBox("You must enter value for Inner Reinforcing Area.", MsgBoxStyle.OkCancel)
            Exit Sub
        End If
        d2 = RETYPE
        ' Analysis takes D from the wall, the inside cover and 0.163 × √(S1 × INAREA); S1 2 with
        ' INAREA 0.5 subtracts 0.163.
        D = WALLT - IRECOVER - 0.163 * (S1 * INAREA) ^ 0.5

        T10 = (0.96 * WALLT - ORECOVER) / D

        CMP = 1 + WALLT / INDIA + (0.562 * CS * T10 / CM - 0.364 / CMO) * (INDIA + WALLT) / INDIA

        CMPI = CMP
        If DESCRIT = "   YIELD" Then CMP = 1
        ' K1, the steel stress for flexure, is FY under the yield criterion or for type 3 "D"
        ' under "ULTIMATE", otherwise 0.95 × FSU.
        If DESCRIT <> "   YIELD" Then GoTo 280
        K1 = FY
        GoTo 290
280:
        If DESCRIT = "ULTIMATE" And RETYPE = 3 And TYPE3T = "D" Then GoTo 286

        K1 = 0.95 * FSU
        GoTo 290
286:
        K1 = FY
290:
        ' The compression block for the given area; the run then joins the design arm calculation
        ' at label 265, and label 273 sends analysis on to label 445.
        T8 = K1 * INAREA / (10.2 * FPRIMEC)

        GoTo 265
445:
        ' Flexure capacity: the design flexure equation solved for D-load instead of area, less
        ' the pipe weight term.
        DLUF = 85 * CM * CMP * INAREA * K1 * T21 / (INDIA * (INDIA + WALLT))
        DLUF = DLUF - 9 * W1 / INDIA
        T8 = D
        T2 = 12 * FPRIMEC * (0.85 - 0.05 * ((FPRIMEC - 4000) / 1000))
        errN = (55000 * T2 * PHIF * T8 / (87000 + FY)) / FY
        ' Areas at or above the compression limit end the analysis with a message and no report;
        ' smaller ones go on to the crack capacity.
        If INAREA < errN Then GoTo 2702

        errStr = ""
        errStr = String.Format("{0}REINFORCEMENT IS LIMITED BY MAXIMUM CONCRETE COMPRESSION{1}", errStr, vbCrLf)
        errStr = String.Format("{0}INDICATING THAT REQUIRED REINFORCEMENT EXCEEDS 0.75 TIMES{1}", errStr, vbCrLf)
        errStr = String.Format("{0}THE BALANCED REINFORCING RATIO.  A THICKER PIPE WALL OR{1}", errStr, vbCrLf)
        errStr = String.Format("{0}HIGHER CONCRETE STRENGTH IS REQUIRED.{1}", errStr, vbCrLf)
        errStr = String.Format("{0}MAX. ALLOWABLE INSIDE REINF. AT INVERT = {1} {2}{3}", errStr, VB6.Format(Val(errN & "") * conv(unit, 23), "#.###"), conver(unit, 23), vbCrLf)
        errStr = String.Format("{0}SPECIFIED INSIDE REINF. AT INVERT = {1} {2}", errStr, VB6.Format(Val((INAREA) & "") * conv(unit, 23), "#.###"), conver(unit, 23))
        MsgBox(errStr)
        Exit Sub
830:
        ' CVF is the steel stress allowed for crack control, capped at FY; for type 2 with LCIRFT
        ' at least 3 a second stress RECVF using the factor 1.9 can lower it, and other types
        ' leave LCIRFT at 0, which skips that step.
        A = INAREA / (B0 * D)
        CVF = (30000 / B2) + ((C0 * (WALLT ^ 2) * (FPRIMEC ^ 0.5)) / (A * PHIC * D * D))
        '        REBAR STRESS IS LIMITED TO THAT STRESS DEVELOPABLE
        '        BY TIES WITH PB(30,AND LIMITED TO 30000
        '        THIS STRESS BASED ON AN EXPERIMENT REPORTED IN PROC. OF
        '        ASCE.  THE REPORT INDICATES THAT THIS METHOD IS GOOD ONLY
        '        FOR REBAR YIELD OF 40,000 TO 66,000.  REBAR YIELD
        '        OF 40000 TESTED
        '        REBAR STRENGTH IS LIMITED TO 30000 BECAUSE OF DEVELOPME NT AND
        '        SPLICE PROBLEMS.  HOWEVER, OBSERVERS MENTION
        '        THAT THE TIE DEVELOPMENT PROBLEMS WERE IMMEDIATLY REPAIRED
        '        IN THOSE SITUATIONS WHERE REBAR YIELD EXCEEDED 30000.
        '        THE LIMITATION OF 30000 SHOULD BE FURTHER INVESTIGATED.
        If RETYPE <> 2 Then GoTo 792
        'changed to S1 (circumferential reinforcement spacing) June 2003
        LCIRFT = Math.Sqrt(IRECOVER) * S1 / N9
        '        CONNECTICUT MODIFICATION FACTOR
792:
        If LCIRFT < 3 Then GoTo 693
        B2C = (0.5 * LCIRFT) ^ 0.3333
        STST = 1.9
        RECVF = 30000 / B2C + STST * (WALLT ^ 2) * (FPRIMEC ^ 0.5) / (A * PHIC * D * D)

        If RECVF < CVF Then CVF = RECVF
693:
        If CVF > FY Then CVF = FY
        ' DL01 becomes the crack D-load capacity, replacing the specified value; the run then goes
        ' to label 330 for the shear factors.
        DL01 = 70 * CM * CVF * INAREA * PHIC * D / (INDIA * (INDIA + WALLT)) - 9 * W1 / INDIA
        GoTo 330
719:
        ' DLUDT solves the diagonal tension formula for D-load; the run then computes E4 at label
        ' 760 and ends at label 530.
        If A > 0.02 Then A = 0.02
        DLUDT = 322 * T26 * (1 + 57 * A) * PHID * D * (K3 ^ 0.5) / (SPLRT * INDIA * H) - 11 * CW * W1 / INDIA
        GoTo 760
530:

        ' Radial tension capacity is E4 itself.
        DLURT = E4
        PrintDLoadCap()
        bCloseWindow = True
    End Sub
    ''' <summary>
    ''' Reads the whole report file into frmMain.rtfView, disposing the reader and the stream even
    ''' when reading throws; the report methods call FileClose first so all text is written.
    ''' </summary>
    Private Sub LoadTextToPrint(ByVal docName As String)

        Dim fReader As FileStream
        Dim strRowStr As String
        'Open the file 
        fReader = New FileStream(docName, FileMode.Open)
        Try
            ' Create a StreamReader to load the text results
            Dim streamReader As New StreamReader(fReader)

            Try

                'read the contents of the file into the string
                strRowStr = streamReader.ReadToEnd

            Finally

                ' Cleanup
                streamReader.Dispose()
            End Try
        Finally
            ' Cleanup
            fReader.Dispose()
        End Try

        frmMain.rtfView.Text = strRowStr
    End Sub
    ''' <summary>
    ''' Formats the value with three decimals and left-pads it with spaces to 10 characters so
    ''' report figures line up on the right: 12.5 becomes "    12.500". Text longer than 10
    ''' characters makes the pad count negative, which New String rejects with an exception.
    ''' </summary>
    Private Function sPadText(ByVal strVal As Object, Optional ByVal FormatCode As Object = "", Optional ByRef bLeftJustify As Boolean = False) As String
        Dim retString As String
        Dim retPad As String
        Dim tmpString As String
        Dim LenRet As Integer

        'Gets the string builds it into
        ' a length of 10 and pads it with Spaces
        'to align with the right side

        'Convert string argument into a formatted #
        tmpString = VB6.Format(Val(strVal & ""), "0.000")
        'get the length of the padding
        LenRet = 10 - Len(tmpString)
        'build the padded portion of the string
        retPad = New String(" "c, LenRet)
        'concatenate to go to the right
        retString = retPad & tmpString

        sPadText = retString
    End Function

    ''' <summary>
    ''' Writes a three-edge-bearing project file. frmMain.OpenFile finds "3EB" in columns 15 to 34
    ''' of the first line. Values are kept in inches, psi and lbs/ft/ft, as the calculation holds
    ''' them; CalcTask is written as "1" (analysis) or "2" (design), which Calc3EB starts from.
    ''' </summary>
    Public Function SavePIPFile(ByVal sFileName As String) As Boolean
        ' WriteLine separates values with commas and quotes strings, the form Input reads back, so
        ' the three lines must list the fields in exactly the order ReadPIPFile reads them.
        Dim fn As Short = FreeFile()
        FileOpen(fn, sFileName, OpenMode.Output)
        PrintLine(fn, Space(14) & "3EB")
        ' TASK may hold the raw code or the word Calc3EB wrote; both map back to "1" or "2", and
        ' an empty task is saved as "2".
        WriteLine(fn, JDSCP, PSHAPE, DESCRIT, TYPE3T, IIf(TASK = "1" Or TASK = "ANALYSIS", "1", "2"))
        WriteLine(fn, INDIA, RARCHIN, RARCHCR, WALLT, IRECOVER, ORECOVER, INAREA, RETYPE, FY, FSU, FPRIMEC, N9, S1)
        WriteLine(fn, PHIF, PHIC, PHID, PHIR, CS, CX, CM, CMO, CW, CSHP, FV_Renamed, STSP, DL01, DLU)
        FileClose(fn)
        SavePIPFile = True
    End Function

    ''' <summary>
    ''' Reads a file written by SavePIPFile: the header line is skipped without checking, then each
    ''' Input fills one field in the written order, converting to that field's type. Fields the file
    ''' does not hold, such as B0 and the results, keep their current values.
    ''' </summary>
    Public Sub ReadPIPFile(ByVal sFileName As String)
        Dim fn As Short = FreeFile()
        FileOpen(fn, sFileName, OpenMode.Input)
        LineInput(fn)
        Input(fn, JDSCP) : Input(fn, PSHAPE) : Input(fn, DESCRIT) : Input(fn, TYPE3T) : Input(fn, TASK)
        Input(fn, INDIA) : Input(fn, RARCHIN) : Input(fn, RARCHCR) : Input(fn, WALLT) : Input(fn, IRECOVER)
        Input(fn, ORECOVER) : Input(fn, INAREA) : Input(fn, RETYPE) : Input(fn, FY) : Input(fn, FSU)
        Input(fn, FPRIMEC) : Input(fn, N9) : Input(fn, S1)
        Input(fn, PHIF) : Input(fn, PHIC) : Input(fn, PHID) : Input(fn, PHIR) : Input(fn, CS) : Input(fn, CX)
        Input(fn, CM) : Input(fn, CMO) : Input(fn, CW) : Input(fn, CSHP) : Input(fn, FV_Renamed) : Input(fn, STSP)
        Input(fn, DL01) : Input(fn, DLU)
        FileClose(fn)
    End Sub

    ''' <summary>
    ''' Called when frm3EB closes: once a calculation has run on the form's own calc object, a copy
    ''' of its entries and results becomes the main window's, which Save writes.
    ''' </summary>
    Public Sub FormClosing()
        If bCloseWindow Then
            ' Clearing the flag before the copy means the copy carries False, and a second close
            ' with no new run leaves frmMain's copy alone; MemberwiseClone suffices because every
            ' field is a value type or an immutable string.
            bCloseWindow = False
            frmMain.ThreeEdgeBearingCalc = CType(MemberwiseClone(), ThreeEdgeBearing)
        End If
    End Sub

    ''' <summary>
    ''' Writes the design report after the common heading: the two D-loads, each inside area found,
    ''' the governing invert and springline areas, E4 and the stirrup result, then closes the file
    ''' and loads it into the viewer.
    ''' </summary>
    Private Sub PrintReinfDesCrit()
        Dim fn As Short = StartReport("REQUIRED REINFORCEMENT FOR SPECIFIED D-LOADS")
        PrintFigure(fn, "SPECIFIED " & CrackName() & " D-LOAD", DL01, 9)
        PrintFigure(fn, "SPECIFIED ULTIMATE D-LOAD", DLU, 9)
        PrintLine(fn)
        PrintFigure(fn, "INSIDE REINFORCEMENT FOR FLEXURE", R1, 23)
        PrintFigure(fn, "INSIDE REINFORCEMENT FOR " & CrackName() & " CRACK", R3SPEC, 23)
        PrintFigure(fn, "INSIDE REINFORCEMENT FOR DIAGONAL TENSION", R2, 23)
        PrintFigure(fn, "REQUIRED INSIDE REINFORCEMENT AT INVERT", A1, 23)
        PrintFigure(fn, "REQUIRED OUTSIDE REINFORCEMENT AT SPRINGLINE", R4, 23)
        PrintFigure(fn, "ULTIMATE D-LOAD FOR RADIAL TENSION", E4, 9)
        PrintLine(fn)
        ' Z is 1 when radial tension, and 2 or 3 when diagonal tension, calls for stirrups.
        If Z = 0 Then
            PrintLine(fn, "STIRRUPS ARE NOT REQUIRED")
        Else
            PrintLine(fn, "STIRRUPS ARE REQUIRED FOR " & IIf(Z = 1, "RADIAL", "DIAGONAL") & " TENSION")
            PrintFigure(fn, "STIRRUP AREA PER LINE", R8, 23)
            PrintFigure(fn, "STIRRUP SPACING", STSP, 2)
            PrintFigure(fn, "LINES OF STIRRUPS AT INVERT", NUMLIN, 0)
            If PSHAPE = "ARCH    " Then PrintFigure(fn, "LINES OF STIRRUPS AT CROWN", NUMLINCR, 0)
        End If
        FileClose(fn)
        LoadTextToPrint(mTempFileName)
    End Sub

    ''' <summary>
    ''' Writes the analysis report; the capacity line is the least of the flexure, diagonal tension
    ''' and radial tension D-loads, so 2100, 1850 and 2400 give 1850, while the crack D-load is
    ''' shown but not part of that minimum.
    ''' </summary>
    Private Sub PrintDLoadCap()
        Dim fn As Short = StartReport("D-LOAD CAPACITY FOR SPECIFIED INSIDE REINFORCING")
        PrintFigure(fn, "SPECIFIED INSIDE REINFORCING AREA", INAREA, 23)
        PrintLine(fn)
        PrintFigure(fn, CrackName() & " CRACK D-LOAD", DL01, 9)
        PrintFigure(fn, "ULTIMATE D-LOAD FOR FLEXURE", DLUF, 9)
        PrintFigure(fn, "ULTIMATE D-LOAD FOR DIAGONAL TENSION", DLUDT, 9)
        PrintFigure(fn, "ULTIMATE D-LOAD FOR RADIAL TENSION", DLURT, 9)
        PrintFigure(fn, "ULTIMATE D-LOAD CAPACITY", Math.Min(DLUF, Math.Min(DLUDT, DLURT)), 9)
        FileClose(fn)
        LoadTextToPrint(mTempFileName)
    End Sub

    ''' <summary>
    ''' Opens the report file and writes its heading and the data the calculation used.
    ''' </summary>
    Private Function StartReport(ByVal sTask As String) As Short
        ' OpenMode.Output empties any earlier content; the caller adds its own lines on the
        ' returned number and must FileClose it before LoadTextToPrint reads the file.
        Dim fn As Short = FreeFile()
        FileOpen(fn, mTempFileName, OpenMode.Output)
        ' TASK holds the word Calc3EB wrote, so the heading reads DESIGN or ANALYSIS.
        PrintLine(fn, "THREE EDGE BEARING " & TASK & ": " & sTask)
        PrintLine(fn, JDSCP)
        PrintLine(fn)
        PrintLine(fn, "PIPE SHAPE" & Space(40) & Trim(PSHAPEF))
        PrintFigure(fn, "INNER DIAMETER OR SPAN", INDIA, 2)
        If PSHAPE = "ARCH    " Then
            PrintFigure(fn, "ARCH PIPE INVERT RADIUS", RARCHIN, 2)
            PrintFigure(fn, "ARCH PIPE CROWN RADIUS", RARCHCR, 2)
        End If
        PrintFigure(fn, "WALL THICKNESS", WALLT, 2)
        PrintFigure(fn, "INSIDE REINFORCING COVER", IRECOVER, 2)
        PrintFigure(fn, "OUTSIDE REINFORCING COVER", ORECOVER, 2)
        ' TYPE3T is appended only for type 3 reinforcement.
        PrintLine(fn, "REINFORCING TYPE" & Space(34) & RETYPE & IIf(RETYPE = 3, " " & TYPE3T, ""))
        PrintFigure(fn, "REINFORCING YIELD STRESS", FY, 13)
        PrintFigure(fn, "REINFORCING ULTIMATE STRESS", FSU, 13)
        PrintLine(fn, "DESIGN CRITERIA" & Space(35) & Trim(DESCRIT))
        PrintFigure(fn, "CONCRETE STRENGTH", FPRIMEC, 13)
        PrintFigure(fn, "NO. OF REINFORCING LAYERS", N9, 0)
        PrintFigure(fn, "CIRCUM. REINFORCING SPACING", S1, 2)
        PrintFigure(fn, "FLEXURAL STRENGTH REDUCTION FACTOR (PHIF)", PHIF, 0)
        PrintFigure(fn, CrackName() & " CRACK STRENGTH REDUCTION FACTOR (PHIC)", PHIC, 0)
        PrintFigure(fn, "DIAG. TENS. STRENGTH REDUCTION FACTOR (PHID)", PHID, 0)
        PrintFigure(fn, "RAD. TENS. STRENGTH REDUCTION FACTOR (PHIR)", PHIR, 0)
        PrintFigure(fn, "CS (ASO/ASI)", CS, 0)
        PrintFigure(fn, "CX (FOR INSIDE REINFORCEMENT)", CX, 0)
        PrintFigure(fn, "DEVELOPABLE STIRRUP STRENGTH", FV_Renamed, 13)
        PrintFigure(fn, "MAXIMUM STIRRUP SPACING", STSP, 2)
        PrintFigure(fn, "PIPE WEIGHT", W1, 8)
        PrintLine(fn)
        Return fn
    End Function

    ''' <summary>
    ''' Writes one report line: the caption, then the value in the current units and their name.
    ''' </summary>
    Private Sub PrintFigure(ByVal fn As Short, ByVal sCaption As String, ByVal dValue As Double, ByVal iConv As Short)
        ' The caption is padded or cut to 50 characters so values start at column 51; the same
        ' iConv picks both the factor from conv and the unit text from conver.
        PrintLine(fn, VB.Left(sCaption & Space(50), 50) & sPadText(dValue * conv(unit, iConv)) & " " & conver(unit, iConv))
    End Sub

    ''' <summary>
    ''' 0.254 mm and 0.01 inch are the same width, named in the unit system that unit selects.
    ''' </summary>
    Private Function CrackName() As String
        CrackName = IIf(unit = 2, "0.254 MM", "0.01 INCH")
    End Function

End Class
