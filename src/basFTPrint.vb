' Writes the pipe design summary report from shared design state. When IP is 1 it prints a heading
' and the installation, material, loading, pipe, fluid and reinforcing sections to file number
' III. Fixed-width stirrup records go to file number 3 whatever IP is. It reads module-level
' results such as AsReq, SGOV, STSPA, STEXT, AREADT and DDES, and it also writes back to STEXT,
' SPAN, Cover_Int, Cover_Ext and FluidDepth. Select Case on SDOT, LLType and IType sends control
' to numbered labels, and GoTo jumps bring each branch to the shared end labels 400 and 990. The
' reinforcing table at 900 and its text copy at 950 act as subroutines: the caller sets a flag and
' a return code and jumps there, and a Select at the end of the block jumps back.
Option Strict Off

Imports Microsoft.VisualBasic.Compatibility

Module basFTPrint
    ''' <summary>
    ''' Takes no arguments and returns nothing. Every input is module-level state, so the design
    ''' values it reads must already hold the current design when it is called.
    ''' </summary>
    Public Sub Prnt()

        Dim TNE As Double, TSC As Double, TD1 As Double, TAST As Double
        ' InTableSub/TableReturn and InTextSub/TextReturn form the call-and-return pairs for the
        ' shared table block at 900 and the text block at 950.
        Dim InTextSub As Boolean
        Dim TextReturn As Integer
        Dim Dia_Ins As Double
        Dim TDC As Double
        ' In Visual Basic .NET one As clause covers every name before it, so IJ, WARNED and LK are
        ' all Integer, and every name on the next line is Double.
        Dim IJ, WARNED, LK As Integer
        Dim TGR, TD2, OUSP, OLSP, DUM, RISE, D2, D1, FIBY, STIR, NSTIR As Double
        Dim N, REIN As Integer
        ' A fixed-length string pads or cuts its value to the declared width. The live load
        ' comparisons further down depend on JOB always holding exactly 25 characters.
        Dim JOB As New VB6.FixedLengthString(25)
        ' The loop below fills only indices 1 to 3, so STITLE(REIN) expects REIN to be 1, 2 or 3.
        ' Index 0 stays Nothing, and 4 or more raises an index error.
        Dim STITLE(3) As String
        Dim DTITLE As New VB6.FixedLengthString(26)
        Dim TITLE As New VB6.FixedLengthString(26)
        ' Holds the d values printed in the reinforcing tables, one for each AsReq index from 1 to
        ' 5; index 0 is unused.
        Dim DES_STR(5) As Double
        Dim SDOT As Short
        Dim LJ As Short
        Dim ELSTEXT As String
        Dim STS, REQ_IST, REQ_ROL As Double
        Dim InTableSub As Boolean
        Dim TableReturn As Integer
        Dim REQ_SGL, Elcir_Ins As Double

        For LJ = 1 To 3
            ' GetToken picks the LJ-th comma-separated piece of the list, and PadRight(25) makes
            ' every entry at least 25 characters long.
            STITLE(LJ) = basCVT.GetToken("              SMOOTH WIRE,SMOOTH WELDED WIRE FABRIC,     DEFORMED WIRE OR BAR", LJ, ",").ToString().PadRight(25)
        Next

        ' Int rounds toward negative infinity, so a fractional ReinfType or NumLayers is cut down
        ' before it is used as an index or a printed count.
        REIN = Int(ReinfType)
        SDOT = SYST
        N = Int(NumLayers)
        NSTIR = 0
        STIR = 0
        ' Circumference at the inside cover, 2π × (Radius1 + Cover_Int). Cover_Int is still the
        ' value left by earlier code, because this routine only reassigns it in the IType dispatch
        ' further down. The double circular path computes FIBY again after that.
        FIBY = 6.283185307179586 * (Radius1 + Cover_Int)
        ' D1 is the larger of STEXT(1) and STEXT(2), and D2 the larger of STEXT(4) and STEXT(5).
        ' Only their sum is compared with the circumference below.
        D1 = CDbl(basCVT.GetGreater(STEXT(1), STEXT(2)))
        D2 = CDbl(basCVT.GetGreater(STEXT(4), STEXT(5)))

        ' When the two lengths together reach the circumference, STIR becomes 1 and all four STEXT
        ' entries are rewritten close to half the circumference, spaced 0.05 apart. Example:
        ' Radius1 36 and Cover_Int 1 give FIBY ≈ 232.478, so STEXT(1), (2), (4) and (5) become
        ' about 116.289, 116.239, 116.189 and 116.139. The shared array itself changes, so TD1 and
        ' TD2 computed later read the new figures.
        If FIBY <= (D1 + D2) Then
            STIR = 1
            STEXT(1) = FIBY / 2 + 0.05
            STEXT(2) = FIBY / 2

            STEXT(4) = FIBY / 2 - 0.05
            STEXT(5) = FIBY / 2 - 0.1
        End If
        ' Each design d is divided by its strength reduction factor: flexure for indices 1, 3 and
        ' 5, diagonal tension for 2 and 4. Example: DDES(1) = 4.5 with StrengthFactor_Flexure =
        ' 0.9 gives 5.0.
        DES_STR(1) = DDES(1) / StrengthFactor_Flexure
        DES_STR(2) = DDES(2) / StrengthFactor_DiagTension
        DES_STR(3) = DDES(3) / StrengthFactor_Flexure
        DES_STR(4) = DDES(4) / StrengthFactor_DiagTension
        DES_STR(5) = DDES(5) / StrengthFactor_Flexure

        ' Everything written to file number III depends on IP = 1. With any other IP the report
        ' stays silent, but the shared values, the file 3 records and ELSTEXT are still updated.
        If IP = 1 Then PrintLine(III, " ")
        If IP = 1 Then PrintLine(III, RepString(2, vbCrLf) & Space(22) & "   RENLEDEX PIPE CULVERT DESIGN SUMMARY")

        ' Unequal radii select the elliptical heading, with SPAN = 2(U + Radius1) and RISE =
        ' 2(Radius2 − V). Example: Radius1 30, U 5, Radius2 42 and V 6 give a 70 span by 72 rise.
        ' SPAN is not among the local declarations, so its new value remains after the call.
        If Radius1 <> Radius2 Then
            SPAN = 2 * (U + Radius1)
            RISE = 2 * (Radius2 - V)
            ELSTEXT = Space(5) & PadText(SPAN, "F5.1", False) & " INCH SPAN X " & PadText(RISE, "F5.1", False) & " INCH RISE REINFORCED ELLIPTICAL CONCRETE PIPE "
            If IP = 1 Then
                ' With unit = 1, values print as stored under inch labels. Otherwise each length
                ' is multiplied by conv(unit, 2) and labelled mm, and the same split repeats in
                ' the later sections with other conv indices.
                If unit = 1 Then
                    PrintLine(III, Space(5) & PadText(SPAN * conv(unit, 2), "F5.1", False) & " INCH SPAN X " & PadText(RISE * conv(unit, 2), "F5.1", False) & " INCH RISE REINFORCED ELLIPTICAL CONCRETE PIPE ")
                Else
                    PrintLine(III, Space(5) & PadText(SPAN * conv(unit, 2), "F5.1", False) & " mm SPAN X " & PadText(RISE * conv(unit, 2), "F5.1", False) & " mm RISE REINFORCED ELLIPTICAL CONCRETE PIPE ")
                End If
                PrintLine(III, Space(5) & RepString(71, "*"))
            End If
        Else
            ' Equal radii mean a circular pipe, whose printed diameter is twice Radius1.
            DUM = Radius1 * 2
            ELSTEXT = Space(13) & PadText(DUM, "F5.1", False) & " INCH DIAMETER REINFORCED CONCRETE CIRCULAR PIPE "
            If IP = 1 Then
                If unit = 1 Then
                    PrintLine(III, Space(13) & PadText(DUM * conv(unit, 2), "F5.1", False) & " INCH DIAMETER REINFORCED CONCRETE CIRCULAR PIPE ")
                Else
                    PrintLine(III, Space(13) & PadText(DUM * conv(unit, 2), "F5.1", False) & " mm DIAMETER REINFORCED CONCRETE CIRCULAR PIPE ")
                End If
                PrintLine(III, Space(5) & RepString(71, "*"))
            End If
        End If

        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "I N S T A L L A T I O N  D A T A  ")

            PrintLine(III, Space(5) & RepString(71, "*"))
        End If

        ' Beta and BetaS are in radians, so π/2 prints as 90. Beta (lower, at the invert) is the
        ' bedding angle and BetaS (upper) the load angle, as Geometry uses them.
        OLSP = Beta * 180 / 3.141592653589793
        OUSP = BetaS * 180 / 3.141592653589793

        ' Only SDOT values 1 to 4 print the fill and soil weight lines. SDOT 1 and 2 also print
        ' the interaction factor HH; 3 and 4 leave it out.
        If IP = 1 And SDOT = 4 Then
            If unit = 1 Then
                PrintLine(III, Space(7) & "HEIGHT OF FILL ABOVE CROWN, FT " & Space(29) & PadText(Fill, "F6.2", False))
                PrintLine(III, Space(7) & "SOIL UNIT WEIGHT, PCF " & Space(37) & PadText(GammaS, "F6.2", False))
            Else
                PrintLine(III, Space(7) & "HEIGHT OF FILL ABOVE CROWN, m " & Space(30) & PadText(Fill * conv(unit, 3), "F6.2", False))
                PrintLine(III, Space(7) & "SOIL UNIT WEIGHT, kN/m³ " & Space(36) & PadText(GammaS * conv(unit, 15), "F6.2", False))
            End If
        End If

        If IP = 1 And SDOT = 3 Then
            If unit = 1 Then
                PrintLine(III, Space(7) & "HEIGHT OF FILL ABOVE CROWN, FT " & Space(29) & PadText(Fill, "F6.2", False))
                PrintLine(III, Space(7) & "SOIL UNIT WEIGHT, PCF " & Space(37) & PadText(GammaS, "F6.2", False))
            Else
                PrintLine(III, Space(7) & "HEIGHT OF FILL ABOVE CROWN, m " & Space(30) & PadText(Fill * conv(unit, 3), "F6.2", False))
                PrintLine(III, Space(7) & "SOIL UNIT WEIGHT, kN/m³ " & Space(36) & PadText(GammaS * conv(unit, 15), "F6.2", False))
            End If
        End If

        If IP = 1 And SDOT = 2 Then
            If unit = 1 Then
                PrintLine(III, Space(7) & "HEIGHT OF FILL ABOVE CROWN, FT " & Space(29) & PadText(Fill, "F6.2", False))
                PrintLine(III, Space(7) & "SOIL UNIT WEIGHT, PCF " & Space(37) & PadText(GammaS, "F6.2", False))
            Else
                PrintLine(III, Space(7) & "HEIGHT OF FILL ABOVE CROWN, m " & Space(30) & PadText(Fill * conv(unit, 3), "F6.2", False))
                PrintLine(III, Space(7) & "SOIL UNIT WEIGHT, kN/m³ " & Space(36) & PadText(GammaS * conv(unit, 15), "F6.2", False))
            End If
            PrintLine(III, Space(7) & "SOIL-STRUCTURE INTERACTION FACTOR" & Space(27) & PadText(HH, "F6.2", False))
        End If

        If IP = 1 And SDOT = 1 Then
            If unit = 1 Then
                PrintLine(III, Space(7) & "HEIGHT OF FILL ABOVE CROWN, FT " & Space(29) & PadText(Fill, "F6.2", False))
                PrintLine(III, Space(7) & "SOIL UNIT WEIGHT, PCF " & Space(37) & PadText(GammaS, "F6.2", False))
            Else
                PrintLine(III, Space(7) & "HEIGHT OF FILL ABOVE CROWN, m " & Space(30) & PadText(Fill * conv(unit, 3), "F6.2", False))
                PrintLine(III, Space(7) & "SOIL UNIT WEIGHT, kN/m³ " & Space(36) & PadText(GammaS * conv(unit, 15), "F6.2", False))
            End If
            PrintLine(III, Space(7) & "SOIL-STRUCTURE INTERACTION FACTOR" & Space(27) & PadText(HH, "F6.2", False))
        End If

        ' TITLE holds 26 characters, so the shorter SIDD text is padded with trailing spaces.
        TITLE.Value = "         AASHTO SECTION 17"
        If FFN = 1 Then TITLE.Value = "    SIDD METHOD"

        ' A negative SDOT raises run-time error 5. SDOT 1, 0 and any value above 4 find no jump
        ' and fall through to the radial title.
        Select Case SDOT
            Case Is < 0
                Error 5
            Case 1
            Case 2
                GoTo 50
            Case 3
                GoTo 51
            Case 4
                GoTo 52
        End Select

        DTITLE.Value = "        RADIAL LOAD SYSTEM"
        GoTo 55

50:
        DTITLE.Value = "       UNIFORM LOAD SYSTEM"
        GoTo 55

51:
        DTITLE.Value = "UNIFORM/MANUAL LOAD SYSTEM"
        GoTo 55

52:
        DTITLE.Value = "          SIDD LOAD SYSTEM"

55:
        If IP = 1 Then PrintLine(III, Space(7) & "LOAD SYSTEM" & Space(29) & PadText(DTITLE.Value, "26", True))

        ' The second Select on SDOT uses the same mapping to choose the parameter lines that
        ' follow the title. Each block ends at label 69.
        Select Case SDOT
            Case Is < 0
                Error 5
            Case 1
            Case 2
                GoTo 60
            Case 3
                GoTo 61
            Case 4
                GoTo 62
        End Select

        If IP <> 1 Then GoTo 69

        PrintLine(III, Space(15) & "BEDDING ANGLE, DEGREES" & Space(29) & PadText(OLSP, "F7.0", False))
        PrintLine(III, Space(15) & "LOAD ANGLE, DEGREES" & Space(32) & PadText(OUSP, "F7.0", False))
        PrintLine(III, Space(15) & "PIPE WEIGHT REACTION BED ANGLE, DEGREES." & Space(12) & PadText(BedAngle_DL, "F6.0", False))
        GoTo 69

60:
        If IP <> 1 Then GoTo 69
        PrintLine(III, Space(15) & "LATERAL PRESSURE COEFFICIENT " & Space(24) & PadText(LatPressCoeff, "F6.3", False))
        PrintLine(III, Space(15) & "BOTTOM LOAD WIDTH, (SOIL,WATER,LIVE) %" & Space(12) & PadText(BotLoadWidth, "F6.0", False))
        PrintLine(III, Space(15) & "BOTTOM LOAD WIDTH (PIPE WT.) %" & Space(20) & PadText(BotLoadWidth_Wt, "F6.0", False))
        GoTo 69

61:
        ' Uniform/manual branch: the stored pressures are multiplied by 12000 before printing, and
        ' in other units also by conv(unit, 16). With unit = 1 the GoTo 69 skips the metric block
        ' that follows.
        If IP <> 1 Then GoTo 69

        If unit = 1 Then
            PrintLine(III, Space(15) & "VERTICAL PRESSURE, PSF" & Space(28) & PadText(PressureTop * 12000.0#, "F8.1", False))
            PrintLine(III, Space(15) & "LATERAL ', 'PRESSURE AT TOP, PSF" & Space(22) & PadText(PressureLatTop * 12000.0#, "F8.1", False))
            PrintLine(III, Space(15) & "LATERAL PRESSURE AT ', 'BOTTOM, PSF" & Space(19) & PadText(PressureLatBot * 12000.0#, "F8.1", False))
            PrintLine(III, Space(15) & "TOP LOAD WIDTH, %" & Space(35) & PadText(TopLoadWidth, "F6.2", False))
            PrintLine(III, Space(15) & "BOTTOM LOAD WIDTH, %" & Space(32) & PadText(BotLoadWidth, "F6.2", False))
            PrintLine(III, Space(15) & "DISTANCE FROM INVERT TO BOTTOM OF SIDE LOAD, IN." & Space(4) & PadText(Aprime, "F6.2", False))
            PrintLine(III, Space(15) & "HEIGHT OF SIDE LOAD, IN." & Space(28) & PadText(HeightsideLoad, "F6.2", False))
            PrintLine(III, Space(15) & "BOTTOM LOAD WIDTH (PIPE WT.) %" & Space(20) & PadText(BotLoadWidth_Wt, "F6.0", False))
            GoTo 69
        End If
        PrintLine(III, Space(15) & "VERTICAL PRESSURE, kPa " & Space(28) & PadText(PressureTop * 12000.0# * conv(unit, 16), "F8.1", False))
        PrintLine(III, Space(15) & "LATERAL ', 'PRESSURE AT TOP, kPa " & Space(22) & PadText(PressureLatTop * 12000.0# * conv(unit, 16), "F8.1", False))
        PrintLine(III, Space(15) & "LATERAL PRESSURE AT ', 'BOTTOM, kPa " & Space(19) & PadText(PressureLatBot * 12000.0# * conv(unit, 16), "F8.1", False))
        PrintLine(III, Space(15) & "TOP LOAD WIDTH, %" & Space(35) & PadText(TopLoadWidth, "F6.2", False))
        PrintLine(III, Space(15) & "BOTTOM LOAD WIDTH, %" & Space(32) & PadText(BotLoadWidth, "F6.2", False))
        PrintLine(III, Space(15) & "DISTANCE FROM INVERT TO BOTTOM OF SIDE LOAD, m " & Space(4) & PadText(Aprime * conv(unit, 3), "F6.2", False))
        PrintLine(III, Space(15) & "HEIGHT OF SIDE LOAD, m " & Space(28) & PadText(HeightsideLoad * conv(unit, 3), "F6.2", False))
        PrintLine(III, Space(15) & "BOTTOM LOAD WIDTH (PIPE WT.) %" & Space(20) & PadText(BotLoadWidth_Wt, "F6.0", False))
        GoTo 69

62:
        If IP = 1 Then
            PrintLine(III, Space(15) & "INSTALLATION TYPE     " & Space(28) & PadText(INSTAL, "8", False))
            PrintLine(III, Space(15) & "VERTICAL ARCHING FACTOR" & Space(27) & PadText(VAF, "F8.2", False))
            PrintLine(III, Space(15) & "HORIZONTAL ARCHING FACTOR" & Space(25) & PadText(HAF, "F8.2", False))
        End If

69:
        ' Cage misorientation is printed only for IType 3, 5 and 6, the cage types the reinforcing
        ' section names as having an elliptical cage. ELROT is converted from radians to degrees.
        If IType = 3 Or IType = 5 Or IType = 6 Then
            If IP = 1 Then PrintLine(III, Space(7) & "ELLIPTICAL CAGE MISORIENTATION ANGLE, DEG." & Space(18) & PadText(ELROT * 180 / 3.141592653589793, "F6.2", False))
        End If

        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "M A T E R I A L  P R O P E R T I E S  ")

            PrintLine(III, Space(5) & RepString(71, "-"))
        End If

        If IP = 1 Then
            If unit = 1 Then
                PrintLine(III, Space(7) & "REINFORCING - MINIMUM SPECIFIED YIELD STRENGTH, KSI " & Space(8) & PadText(Fy, "F6.2", False))
                PrintLine(III, Space(15) & "REINFORCING TYPE " & Space(16) & PadText(STITLE(REIN), "25", False))
                PrintLine(III, Space(15) & "NO. OF LAYERS OF REINFORCING " & Space(21) & PadText(N, "5", False))
                PrintLine(III, Space(15) & "CONCRETE - SPECIFIED COMPRESSIVE STRENGTH, KSI " & Space(4) & PadText(CompStrength, "F6.1", False))
            Else
                PrintLine(III, Space(7) & "REINFORCING - MINIMUM SPECIFIED YIELD STRENGTH, MPa " & Space(8) & PadText(Fy * conv(unit, 17), "F6.2", False))
                PrintLine(III, Space(15) & "REINFORCING TYPE " & Space(16) & PadText(STITLE(REIN), "25", False))
                PrintLine(III, Space(15) & "NO. OF LAYERS OF REINFORCING " & Space(21) & PadText(N, "5", False))
                PrintLine(III, Space(15) & "CONCRETE - SPECIFIED COMPRESSIVE STRENGTH, MPa " & Space(4) & PadText(CompStrength * conv(unit, 17), "F6.1", False))
            End If
        End If

        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "D E S I G N  A N D  L O A D I N G  D A T A  ")

            PrintLine(III, Space(5) & RepString(71, "-"))
        End If

        If IP = 1 Then PrintLine(III, Space(7) & "BASIS FOR DESIGN" & Space(24) & PadText(TITLE.Value, "26", True))

        If IP = 1 Then PrintLine(III, Space(7) & "DEAD LOAD FACTOR - MOMENT AND SHEAR" & Space(25) & PadText(LoadFactor_DLMV, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "DEAD LOAD FACTOR - THRUST" & Space(35) & PadText(LoadFactor_DLT, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "LIVE LOAD FACTOR - MOMENT AND SHEAR" & Space(25) & PadText(LoadFactor_LLMV, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "LIVE LOAD FACTOR - THRUST" & Space(35) & PadText(LoadFactor_LLT, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "INTERNAL PRESSURE FACTOR - THRUST" & Space(27) & PadText(LoadFactor_IPT, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "DEAD LOAD MODIFIER - MOMENT AND SHEAR" & Space(23) & PadText(LoadModifier_DLMV, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "DEAD LOAD MODIFIER - THRUST" & Space(33) & PadText(LoadModifier_DLT, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "LIVE LOAD MODIFIER - MOMENT AND SHEAR" & Space(23) & PadText(LoadModifier_LLMV, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "LIVE LOAD MODIFIER - THRUST" & Space(33) & PadText(LoadModifier_LLT, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "INTERNAL PRESSURE MODIFIER - THRUST" & Space(25) & PadText(LoadModifier_IPT, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "STRENGTH REDUCTION FACTOR-FLEXURE" & Space(27) & PadText(StrengthFactor_Flexure, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "STRENGTH REDUCTION FACTOR-DIAGONAL TENSION" & Space(18) & PadText(StrengthFactor_DiagTension, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "STRENGTH REDUCTION FACTOR-RADIAL TENSION" & Space(20) & PadText(StrengthFactor_RadTension, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "LIMITING CRACK WIDTH FACTOR " & Space(32) & PadText(StrengthFactor_CrackWidth, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "RADIAL TENSION PROCESS FACTOR " & Space(30) & PadText(ProcessFactor_RadialTension, "F6.2", False))
        If IP = 1 Then PrintLine(III, Space(7) & "DIAGONAL TENSION PROCESS FACTOR " & Space(28) & PadText(ProcessFactor_DiagonalTension, "F6.2", False))

        ' LLType 1, 0 and any value above 6 keep NONE. 2 gives aircraft or other; 3, 4 and 6 give
        ' highway; 5 gives Cooper series. A negative value raises error 5.
        Select Case LLType
            Case Is < 0
                Error 5
            Case 1
            Case 2
                GoTo 154
            Case 3
                GoTo 155
            Case 4
                GoTo 156
            Case 5
                GoTo 157
            Case 6
                GoTo 155
        End Select

        JOB.Value = "                     NONE"
        GoTo 159
154:
        JOB.Value = "        AIRCRAFT OR OTHER"
        GoTo 159
155:
        JOB.Value = "                  HIGHWAY"
        GoTo 159
156:
        JOB.Value = "                  HIGHWAY"
        GoTo 159
157:
        JOB.Value = "            COOPER SERIES"
159:
        ' The two tests are exact opposites, so the LIVE LOAD TYPE line prints exactly once
        ' whatever JOB holds. The equality tests work only because each literal is already 25
        ' characters, matching JOB's fixed width.
        If (JOB.Value <> "                  HIGHWAY") And (JOB.Value <> "            COOPER SERIES") Then
            If IP = 1 Then PrintLine(III, Space(7) & "LIVE LOAD TYPE" & Space(27) & PadText(JOB.Value, "25", True))
        End If
        If (JOB.Value = "                  HIGHWAY") Or (JOB.Value = "            COOPER SERIES") Then
            If IP = 1 Then PrintLine(III, Space(7) & "LIVE LOAD TYPE" & Space(27) & PadText(JOB.Value, "25", True))
        End If

        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "P I P E  D A T A  ")

            PrintLine(III, Space(5) & RepString(71, "-"))
        End If
        ' Radii and offsets are listed only for elliptical geometry.
        If Not (Radius1 = Radius2) And IP = 1 Then
            If unit = 1 Then
                PrintLine(III, Space(7) & "RADIUS 1, IN." & Space(47) & PadText(Radius1, "F6.2", False))
                PrintLine(III, Space(7) & "RADIUS 2,IN. " & Space(47) & PadText(Radius2, "F6.2", False))
                PrintLine(III, Space(7) & "HORIZONTAL OFFSET, IN." & Space(38) & PadText(U, "F6.2", False))
                PrintLine(III, Space(7) & "VERTICAL OFFSET, IN." & Space(40) & PadText(V, "F6.2", False))
            Else
                PrintLine(III, Space(7) & "RADIUS 1, mm " & Space(47) & PadText(Radius1 * conv(unit, 2), "F6.2", False))
                PrintLine(III, Space(7) & "RADIUS 2, mm " & Space(47) & PadText(Radius2 * conv(unit, 2), "F6.2", False))
                PrintLine(III, Space(7) & "HORIZONTAL OFFSET, mm " & Space(38) & PadText(U * conv(unit, 2), "F6.2", False))
                PrintLine(III, Space(7) & "VERTICAL OFFSET, mm " & Space(40) & PadText(V * conv(unit, 2), "F6.2", False))
            End If
        End If

        ' IType sets the shared covers before they are printed. 1, 4, 6, 0 and any value above 6
        ' use TBI and TBO; 2 computes the outside cover from the wall; 3 uses TBEI and TBEO; 5
        ' pairs TBI with TBEO. A negative value raises error 5.
        Select Case IType
            Case Is < 0
                Error 5
            Case 1
            Case 2
                GoTo 184
            Case 3
                GoTo 185
            Case 4
                GoTo 186
            Case 5
                GoTo 187
            Case 6
                GoTo 188
        End Select
        Cover_Int = TBI
        Cover_Ext = TBO
        GoTo 190

184:
        Cover_Int = TBI
        ' Single cage: the outside cover is the wall minus the inside cover and DWI. Example:
        ' WallThickenss 6, TBI 1 and DWI 0.25 give 4.75.
        Cover_Ext = WallThickenss - TBI - DWI
        GoTo 190
185:
        Cover_Int = TBEI
        Cover_Ext = TBEO
        GoTo 190
186:
        Cover_Int = TBI
        Cover_Ext = TBO
        GoTo 190
187:
        Cover_Int = TBI
        Cover_Ext = TBEO
        GoTo 190
188:
        Cover_Int = TBI
        Cover_Ext = TBO
190:
        If IP = 1 Then
            If unit = 1 Then
                PrintLine(III, Space(7) & "WALL THICKNESS, IN." & Space(41) & PadText(WallThickenss, "F6.2", False))
                PrintLine(III, Space(7) & "INSIDE CONCRETE COVER OVER REINFORCING, IN. " & Space(16) & PadText(Cover_Int, "F6.2", False))
                PrintLine(III, Space(7) & "OUTSIDE CONCRETE COVER OVER REINFORCING, IN." & Space(16) & PadText(Cover_Ext, "F6.2", False))
            Else
                PrintLine(III, Space(7) & "WALL THICKNESS, mm " & Space(41) & PadText(WallThickenss * conv(unit, 2), "F6.2", False))
                PrintLine(III, Space(7) & "INSIDE CONCRETE COVER OVER REINFORCING, mm  " & Space(16) & PadText(Cover_Int * conv(unit, 2), "F6.2", False))
                PrintLine(III, Space(7) & "OUTSIDE CONCRETE COVER OVER REINFORCING, mm " & Space(16) & PadText(Cover_Ext * conv(unit, 2), "F6.2", False))
            End If
        End If
        ' For SYST = 4 the shared FluidDepth is multiplied by 2 × SPRADI in place. The printed
        ' depth is the scaled value, and FluidDepth stays scaled after the call, so each call with
        ' SYST = 4 multiplies it again.
        If SYST = 4 Then FluidDepth = FluidDepth * 2 * SPRADI
        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "F L U I D  D A T A  ")

            PrintLine(III, Space(5) & RepString(71, "-"))

            If unit = 1 Then
                PrintLine(III, Space(7) & "FLUID UNIT WEIGHT, PCF. " & Space(37) & PadText(GammaF, "F6.2", False))
                PrintLine(III, Space(7) & "DEPTH OF FLUID,INCHES ABOVE INVERT " & Space(26) & PadText(FluidDepth, "F6.2", False))
                PrintLine(III, Space(7) & "PRESSURE HEAD, FT" & Space(44) & PadText(HP, "F6.2", False))
            Else
                PrintLine(III, Space(7) & "FLUID UNIT WEIGHT, kN/m³ " & Space(35) & PadText(GammaF * conv(unit, 15), "F6.2", False))
                PrintLine(III, Space(7) & "DEPTH OF FLUID, mm ABOVE INVERT   " & Space(26) & PadText(FluidDepth * conv(unit, 2), "F6.2", False))
                PrintLine(III, Space(7) & "PRESSURE HEAD, m " & Space(43) & PadText(HP * conv(unit, 3), "F6.2", False))
            End If
        End If

        ' Five line breaks separate the fluid section from the reinforcing section.
        If IP = 1 Then Print(III, " " & RepString(5, vbCrLf))

        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "R E I N F O R C I N G   D A T A   ")

            PrintLine(III, Space(5) & RepString(71, "-"))
        End If

        ' IType 1, 0 and values above 6 continue into the double circular logic below, and 2 to 6
        ' jump to labels 2 to 6. Branches 2 to 5 end with an explicit jump, while branch 6 runs
        ' straight on into label 400.
        Select Case IType
            Case Is < 0
                Error 5
            Case 1
            Case 2
                GoTo 2
            Case 3
                GoTo 3
            Case 4
                GoTo 4
            Case 5
                GoTo 5
            Case 6
                GoTo 6
        End Select

        If IP = 1 Then PrintLine(III, Space(5) & "REINFORCING CAGE TYPE" & Space(30) & "DOUBLE CIRCULAR")

        ' Double circular defaults: STS, REQ_IST and REQ_ROL start as AsReq(1), (3) and (5). They
        ' become the invert inside, springline outside and crown inside rows of the table at 900.
        STS = AsReq(1)
        REQ_IST = AsReq(3)
        REQ_ROL = AsReq(5)
        ' Computed again because the IType dispatch above has reassigned Cover_Int.
        FIBY = 6.283185307179586 * (Radius1 + Cover_Int)
        TD1 = CDbl(basCVT.GetGreater(STEXT(1), STEXT(2)))
        ' TAST is the largest of AREADT(1), (2) and (6). TD1 is the larger of the first pair of
        ' STEXT values, which may have been rewritten at the start.
        TAST = CDbl(basCVT.GetGreater(basCVT.GetGreater(AREADT(1), AREADT(2)), AREADT(6)))

        ' TSC ends as the smaller nonzero spacing of STSPA(1) and STSPA(2). When STSPA(6) is
        ' nonzero, STSPA(4) or STSPA(5) is folded in together with STSPA(6); if both 4 and 5 are
        ' zero, STSPA(6) is left out. Example: STSPA(1) 2, STSPA(2) 0, STSPA(4) 3, STSPA(5) 0 and
        ' STSPA(6) 1.5 give min(min(2, 3), 1.5) = 1.5.
        If STSPA(2) <> 0 Then TSC = STSPA(2)

        If STSPA(1) <> 0 Then TSC = STSPA(1)

        If (STSPA(1) <> 0) And (STSPA(2) <> 0) Then TSC = CDbl(basCVT.GetLesser(STSPA(1), STSPA(2)))

        If STSPA(6) <> 0 Then

            If STSPA(4) <> 0 Then TSC = CDbl(basCVT.GetLesser(basCVT.GetLesser(TSC, STSPA(4)), STSPA(6)))

            If STSPA(5) <> 0 Then TSC = CDbl(basCVT.GetLesser(basCVT.GetLesser(TSC, STSPA(5)), STSPA(6)))

            If (STSPA(4) <> 0) And (STSPA(5) <> 0) Then TSC = CDbl(basCVT.GetLesser(basCVT.GetLesser(basCVT.GetLesser(TSC, STSPA(4)), STSPA(5)), STSPA(6)))
        End If

        ' TSC is a local that starts at zero. When neither STSPA(1) nor STSPA(2) is set and
        ' STSPA(6) is zero, it is still zero here, and this floor raises it, like any value below
        ' 0.5, to 0.5.
        If TSC < 0.5 Then TSC = 0.5

        ' Decision tree for the first record. SGOV(1) of 4 or more stays here. Otherwise label 300
        ' handles SGOV(2) of 7 or more and label 310 SGOV(2) equal to 6, and any other SGOV(2)
        ' goes to 390, which prints the tables and skips both records.
        If SGOV(1) < 4 Then GoTo 300
        InTableSub = True
        ' Setting InTableSub and a return code and then jumping to 900 works as a call. The Select
        ' at the end of that block jumps back to the label 49000 lower, here 1010. The If is
        ' always true right after the assignment.
        TableReturn = 50010
        If TableReturn <> 0 Then GoTo 900
1010:
        InTextSub = True
        ' The text block at 950 follows the same pattern. Codes 50020, 50021, 50022, 50024 and
        ' 50027 return to the label 49000 lower, while 50023, 50025 and 50026 return to 400.
        TextReturn = 50020
        If TextReturn <> 0 Then GoTo 950
1020:
        ' SGOV(1) = 8 skips the record. Otherwise one line goes to file 3: tag 1 with TD1, TAST
        ' and TSC, then ISTRP, STIR and FIBY, because Print followed by PrintLine writes a single
        ' line.
        If SGOV(1) = 8 Then GoTo 320

        Print(3, "1" & PadText(TD1, "F10.3", False) & PadText(TAST, "F10.3", False) & PadText(TSC, "F10.3", False))
        PrintLine(3, PadText(ISTRP, "2", False) & PadText(STIR, "F10.3", False) & PadText(FIBY, "F10.3", False))
        GoTo 320

300:
        If SGOV(2) < 7 Then GoTo 310
        InTableSub = True
        TableReturn = 50011
        If TableReturn <> 0 Then GoTo 900
1011:
        InTextSub = True
        TextReturn = 50021
        If TextReturn <> 0 Then GoTo 950
1021:
        ' This path writes the tag 1 record without testing for 8, so an SGOV(2) of 8 also
        ' produces it.
        Print(3, "1" & PadText(TD1, "F10.3", False) & PadText(TAST, "F10.3", False) & PadText(TSC, "F10.3", False))
        PrintLine(3, PadText(ISTRP, "2", False) & PadText(STIR, "F10.3", False) & PadText(FIBY, "F10.3", False))
        GoTo 320

310:
        If SGOV(2) <> 6 Then GoTo 390
        InTableSub = True
        TableReturn = 50012
        If TableReturn <> 0 Then GoTo 900
1012:
        InTextSub = True
        TextReturn = 50022
        If TextReturn <> 0 Then GoTo 950
1022:
        Print(3, "1" & PadText(TD1, "F10.3", False) & PadText(TAST, "F10.3", False) & PadText(TSC, "F10.3", False))
        PrintLine(3, PadText(ISTRP, "2", False) & PadText(STIR, "F10.3", False) & PadText(FIBY, "F10.3", False))
        ' STS is raised to at least AsReq(2) only after the table and text above have shown the
        ' earlier STS. Only tables printed later on this path show the raised value.
        STS = CDbl(basCVT.GetGreater(STS, AsReq(2)))

320:
        ' The second record mirrors the first using the second group. TD2 comes from STEXT(4) and
        ' (5), and TGR from AREADT(4), (5) and (6). TNE is the smallest nonzero spacing of
        ' STSPA(4) and (5), folding in STSPA(1) or (2) with STSPA(6) when STSPA(6) is nonzero.
        TD2 = CDbl(basCVT.GetGreater(STEXT(4), STEXT(5)))
        TGR = CDbl(basCVT.GetGreater(basCVT.GetGreater(AREADT(4), AREADT(5)), AREADT(6)))

        If STSPA(4) <> 0 Then TNE = STSPA(4)

        If STSPA(5) <> 0 Then TNE = STSPA(5)

        If (STSPA(4) <> 0) And (STSPA(5) <> 0) Then TNE = CDbl(basCVT.GetLesser(STSPA(4), STSPA(5)))

        If STSPA(6) <> 0 Then

            If STSPA(1) <> 0 Then TNE = CDbl(basCVT.GetLesser(basCVT.GetLesser(TNE, STSPA(1)), STSPA(6)))

            If STSPA(2) <> 0 Then TNE = CDbl(basCVT.GetLesser(basCVT.GetLesser(TNE, STSPA(2)), STSPA(6)))

            If (STSPA(1) <> 0) And (STSPA(2) <> 0) Then TNE = CDbl(basCVT.GetLesser(basCVT.GetLesser(basCVT.GetLesser(TNE, STSPA(1)), STSPA(2)), STSPA(6)))
        End If

        ' TNE also starts at zero, so the same 0.5 floor covers the case where no spacing was
        ' picked.
        If TNE < 0.5 Then TNE = 0.5

        ' SGOV(5) is tested first, then SGOV(4). SGOV(5) of 4 or more writes the tag 2 record
        ' unless it equals 8. Otherwise SGOV(4) of 7 or more writes it, and exactly 6 writes it
        ' and goes on to the stirrup tables. Any other value goes to 360.
        If Not SGOV(5) < 4 Then
            If SGOV(5) = 8 Then GoTo 400

            Print(3, "2" & PadText(TD2, "F10.3", False) & PadText(TGR, "F10.3", False) & PadText(TNE, "F10.3", False))
            PrintLine(3, PadText(ISTRP, "2", False) & PadText(STIR, "F10.3", False) & PadText(FIBY, "F10.3", False))
            GoTo 400
        End If

        If Not SGOV(4) < 7 Then
            Print(3, "2" & PadText(TD2, "F10.3", False) & PadText(TGR, "F10.3", False) & PadText(TNE, "F10.3", False))
            PrintLine(3, PadText(ISTRP, "2", False) & PadText(STIR, "F10.3", False) & PadText(FIBY, "F10.3", False))
            GoTo 400
        End If

        If SGOV(4) <> 6 Then GoTo 360

        Print(3, "2" & PadText(TD2, "F10.3", False) & PadText(TGR, "F10.3", False) & PadText(TNE, "F10.3", False))
        PrintLine(3, PadText(ISTRP, "2", False) & PadText(STIR, "F10.3", False) & PadText(FIBY, "F10.3", False))
        ' REQ_ROL is raised to at least AsReq(4) before the table at 50013 or 50014 prints, so
        ' that table shows the raised crown value.
        REQ_ROL = CDbl(basCVT.GetGreater(REQ_ROL, AsReq(4)))

        ' Any SGOV from 4 to 7 prints the stirrup requirement. NSTIR = 1 records this, so the
        ' check at 400 does not print it again.
        For LK = 1 To 5
            If SGOV(LK) > 3 And SGOV(LK) < 8 Then GoTo 330
        Next LK
        GoTo 340
330:
        If IP = 1 Then PrintLine(III, Space(7) & "*** STIRRUP REINFORCING IS REQUIRED ***")

        NSTIR = 1
340:
        ' The 'without stirrups' table needs SGOV(1) below 4 and SGOV(2) exactly 6. Otherwise
        ' label 350 prints the 'without crown stirrups' table and the invert warning.
        If SGOV(1) >= 4 Then GoTo 350
        If SGOV(2) <> 6 Then GoTo 350
        If IP = 1 Then
            PrintLine(III, Space(7) & "SEE TABLE BELOW FOR STIRRUP REINFORCEMENT")
            PrintLine(III, Space(7) & RepString(70, "-"))
            PrintLine(III, Space(7) & "ALTERNATE REINFORCING WITHOUT STIRRUPS")
        End If
        InTableSub = True
        TableReturn = 50013
        If TableReturn <> 0 Then GoTo 900
1013:
        InTextSub = True
        TextReturn = 50023
        ' Return code 50023 leads to 400, so the 350 block is skipped after this text.
        If TextReturn <> 0 Then GoTo 950
350:
        If IP = 1 Then
            PrintLine(III, Space(7) & "SEE TABLE BELOW FOR STIRRUP REINFORCEMENT")
            PrintLine(III, Space(7) & RepString(70, "-"))
            PrintLine(III, Space(7) & "ALTERNATE REINFORCING WITHOUT CROWN STIRRUPS ")
        End If
        InTableSub = True
        TableReturn = 50014
        If TableReturn <> 0 Then GoTo 900
1014:
        If IP = 1 Then
            PrintLine(III, Space(7) & "*** STIRRUP REINFORCING IS REQUIRED AT INVERT ***")
            PrintLine(III, Space(7) & "SEE TABLE BELOW FOR STIRRUP REINFORCEMENT AT INVERT")
        End If
        InTextSub = True
        TextReturn = 50024
        If TextReturn <> 0 Then GoTo 950
1024:
        ' SGOV(2) = 8 skips the tag 1 record, matching the SGOV(1) = 8 test earlier.
        If SGOV(2) = 8 Then GoTo 400

        Print(3, "1" & PadText(TD1, "F10.3", False) & PadText(TAST, "F10.3", False) & PadText(TSC, "F10.3", False))
        PrintLine(3, PadText(ISTRP, "2", False) & PadText(STIR, "F10.3", False) & PadText(FIBY, "F10.3", False))
        GoTo 400

360:
        For LK = 1 To 5
            If SGOV(LK) > 3 And SGOV(LK) < 8 Then GoTo 370
        Next LK
        GoTo 380
370:
        If IP = 1 Then PrintLine(III, Space(7) & "*** STIRRUP REINFORCING IS REQUIRED ***")
        NSTIR = 1
380:
        ' Only SGOV(1) below 4 together with SGOV(2) = 6 prints the alternate table here. Return
        ' code 50025 then goes to 400, so control does not run on into label 390.
        If SGOV(1) >= 4 Then GoTo 400
        If SGOV(2) <> 6 Then GoTo 400
        If IP = 1 Then
            PrintLine(III, Space(7) & "SEE TABLE BELOW FOR STIRRUP REINFORCEMENT")
            PrintLine(III, Space(7) & RepString(70, "-"))
            PrintLine(III, Space(7) & "ALTERNATE REINFORCING WITHOUT STIRRUPS")
        End If
        InTableSub = True
        TableReturn = 50015
        If TableReturn <> 0 Then GoTo 900
1015:
        InTextSub = True
        TextReturn = 50025
        If TextReturn <> 0 Then GoTo 950
390:
        ' Reached when SGOV(1) is below 4 and SGOV(2) is neither 6 nor 7 or above. The table and
        ' text print with the AsReq defaults and no file 3 record is written. Return code 50026
        ' goes to 400, which keeps control out of label 2.
        InTableSub = True
        TableReturn = 50016
        If TableReturn <> 0 Then GoTo 900
1016:
        InTextSub = True
        TextReturn = 50026
        If TextReturn <> 0 Then GoTo 950

2:
        ' Single circular cage: REQ_SGL is the largest of AsReq(1) to AsReq(5) and is printed with
        ' DES_STR(1) and WIREI. Example: 0.2, 0.3, 0.25, 0.1 and 0.4 give 0.4. In other units
        ' areas use conv(unit, 21) and lengths conv(unit, 2).
        If IP = 1 Then PrintLine(III, Space(5) & "REINFORCING CAGE TYPE" & Space(30) & "SINGLE CIRCULAR")
        REQ_SGL = CDbl(basCVT.GetGreater(basCVT.GetGreater(basCVT.GetGreater(basCVT.GetGreater(AsReq(1), AsReq(2)), AsReq(3)), AsReq(4)), AsReq(5)))
        If IP = 1 Then
            If unit = 1 Then
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (IN.)    SPACING(IN.) (SQ.IN./FT)")
                PrintLine(III, Space(40) & "-------------------------------------")
                Print(III, Space(7) & "REINFORCING" & Space(24))
                PrintLine(III, PadText(DES_STR(1), "F6.3", False) & Space(6) & PadText(WIREI, "F6.3", False) & Space(6) & PadText(REQ_SGL, "F6.3", False))
            Else
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (mm)      SPACING(mm)    (mm²/m)")
                PrintLine(III, Space(40) & "-------------------------------------")
                Print(III, Space(7) & "REINFORCING" & Space(24))
                PrintLine(III, PadText(DES_STR(1) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6) & PadText(REQ_SGL * conv(unit, 21), "F6.3", False))
            End If
        End If
        ' With IPRINT = 0 the same table is built again from an empty ELSTEXT, replacing the
        ' heading text assigned at the start.
        If IPRINT = 0 Then
            If unit = 1 Then
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & Space(40) & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "   (IN.)    SPACING(IN.) (SQ.IN./FT)" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "REINFORCING" & Space(24)
                ELSTEXT = ELSTEXT & PadText(DES_STR(1), "F6.3", False) & Space(6) & PadText(WIREI, "F6.3", False) & Space(6) & PadText(REQ_SGL, "F6.3", False)
            Else
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & Space(40) & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "   (mm)      SPACING(mm)    (mm²/m)" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "REINFORCING" & Space(24)
                ELSTEXT = ELSTEXT & PadText(DES_STR(1) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6) & PadText(REQ_SGL * conv(unit, 21), "F6.3", False)
            End If
        End If
        ' Accepts 0 to 3, 6 and 9 silently and flags 4, 5, 7, 8 and anything above 9. WARNED lets
        ' only the first flagged SGOV print: 8 prints the concrete compression message, the others
        ' the stirrup message.
        WARNED = 0
        For IJ = 1 To 5
            If Not (SGOV(IJ) <= 3 Or SGOV(IJ) = 6) AndAlso SGOV(IJ) <> 9 AndAlso WARNED <> 1 Then
                WARNED = 1
                If SGOV(IJ) <> 8 Then
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "Renledex Pipe DESIGNS STIRRUPS ONLY FOR DOUBLE CIRCULAR CAGES")
                    End If
                Else
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "*** DESIGN NOT POSSIBLE DUE TO EXCESSIVE CONCRETE COMPRESSION ***")
                    End If
                End If
            End If
        Next IJ
        GoTo 400

3:
        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "REINFORCING CAGE TYPE" & Space(28) & "SINGLE ELLIPTICAL")
        End If
        ' DES_STR(3) takes the d value of whichever AsReq index holds the maximum. The tests run
        ' in order and overwrite each other, so on a tie the last matching index wins, and a match
        ' at index 3 keeps what the earlier lines left. Example: AsReq(2) = AsReq(5) = 0.4 as the
        ' maximum leaves DES_STR(5).
        REQ_SGL = CDbl(basCVT.GetGreater(basCVT.GetGreater(basCVT.GetGreater(basCVT.GetGreater(AsReq(1), AsReq(2)), AsReq(3)), AsReq(4)), AsReq(5)))
        If REQ_SGL = AsReq(1) Then DES_STR(3) = DES_STR(1)
        If REQ_SGL = AsReq(2) Then DES_STR(3) = DES_STR(2)
        If REQ_SGL = AsReq(3) Then DES_STR(3) = DES_STR(3)
        If REQ_SGL = AsReq(4) Then DES_STR(3) = DES_STR(4)
        If REQ_SGL = AsReq(5) Then DES_STR(3) = DES_STR(5)

        If IP = 1 Then
            If unit = 1 Then
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (IN.)    SPACING(IN.) (SQ.IN./FT)")
                PrintLine(III, Space(40) & "-------------------------------------")
                Print(III, Space(7) & "REINFORCING" & Space(24))
                PrintLine(III, PadText(DES_STR(3), "F6.3", False) & Space(6) & PadText(WIREE, "F6.3", False) & Space(6) & PadText(REQ_SGL, "F6.3", False))
            Else
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING     AREA    ")
                PrintLine(III, Space(40) & "   (mm)      SPACING(mm)    (mm²/m)")
                PrintLine(III, Space(40) & "-------------------------------------")
                Print(III, Space(7) & "REINFORCING" & Space(24))
                PrintLine(III, PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREE * conv(unit, 2), "F6.3", False) & Space(6) & PadText(REQ_SGL * conv(unit, 21), "F6.3", False))
            End If
        End If
        If IPRINT = 0 Then
            If unit = 1 Then
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & Space(40) & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "   (IN.)    SPACING(IN.) (SQ.IN./FT)" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "REINFORCING" & Space(24)
                ELSTEXT = ELSTEXT & PadText(DES_STR(3), "F6.3", False) & Space(6) & PadText(WIREE, "F6.3", False) & Space(6) & PadText(REQ_SGL, "F6.3", False)
            Else
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & Space(40) & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "   (mm)      SPACING(mm)   (mm²/m)" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "REINFORCING" & Space(24)
                ELSTEXT = ELSTEXT & PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREE * conv(unit, 2), "F6.3", False) & Space(6) & PadText(REQ_SGL * conv(unit, 21), "F6.3", False)
            End If
        End If
        WARNED = 0
        For IJ = 1 To 5
            If Not (SGOV(IJ) <= 3 Or SGOV(IJ) = 6) AndAlso SGOV(IJ) <> 9 AndAlso WARNED <> 1 Then
                WARNED = 1
                If SGOV(IJ) <> 8 Then
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "RENLEDEX PIPE DESIGNS STIRRUPS ONLY FOR DOUBLE CIRCULAR CAGES")
                    End If
                Else
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "*** DESIGN NOT POSSIBLE DUE TO EXCESSIVE CONCRETE COMPRESSION ***")
                    End If
                End If
            End If
        Next IJ
        GoTo 400

4:
        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "REINFORCING CAGE TYPE" & Space(20) & "DOUBLE CIRCULAR WITH MATS")
        End If
        ' Mats: STS is the larger of AsReq(1) and (2), REQ_ROL the larger of AsReq(5) and (4), and
        ' REQ_IST is AsReq(3). If STS or REQ_ROL is 1.0E+26 or more, all three become exactly
        ' 1.0E+26, so every table row shows that value.
        STS = CDbl(basCVT.GetGreater(AsReq(1), AsReq(2)))
        REQ_IST = AsReq(3)
        REQ_ROL = CDbl(basCVT.GetGreater(AsReq(5), AsReq(4)))

        If Not ((STS < 1.0E+26) And (REQ_ROL < 1.0E+26)) Then
            STS = 1.0E+26
            REQ_IST = 1.0E+26
            REQ_ROL = 1.0E+26
        End If
        InTableSub = True
        TableReturn = 50017
        If TableReturn <> 0 Then GoTo 900
1017:
        InTextSub = True
        TextReturn = 50027
        If TextReturn <> 0 Then GoTo 950
1027:
        ' The first flagged SGOV prints its message and jumps to 400. For IType 4, label 420 then
        ' exits before the closing notes; only when no SGOV is flagged does this branch reach 990.
        For IJ = 1 To 5
            If Not (SGOV(IJ) <= 3 Or SGOV(IJ) = 6) AndAlso SGOV(IJ) <> 9 Then
                If SGOV(IJ) <> 8 Then
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "Renledex Pipe DESIGNS STIRRUPS ONLY FOR DOUBLE CIRCULAR CAGES")
                    End If
                    GoTo 400
                End If
                If IP = 1 Then
                    PrintLine(III)
                    PrintLine(III, Space(5) & "*** DESIGN NOT POSSIBLE DUE TO EXCESSIVE CONCRETE COMPRESSION ***")
                End If
                GoTo 400
            End If
        Next IJ
        GoTo 990

5:
        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "REINFORCING CAGE TYPE" & Space(20) & "SINGLE CIRCULAR AND ELLIPTICAL")
        End If
        ' Single circular plus elliptical: Dia_Ins is the larger of AsReq(1) and (5), and
        ' Elcir_Ins the largest of (3), (2) and (4). DES_STR(1) and DES_STR(3) follow the matching
        ' index, last match winning. The inside cage carries only the excess: 0.5 against 0.35
        ' leaves 0.15, while 0.5 against 0.6 is clamped to 0 and later prints INSIDE CIRCULAR CAGE
        ' IS NOT REQUIRED.
        Dia_Ins = CDbl(basCVT.GetGreater(AsReq(1), AsReq(5)))
        Elcir_Ins = CDbl(basCVT.GetGreater(basCVT.GetGreater(AsReq(3), AsReq(2)), AsReq(4)))
        If Dia_Ins = AsReq(1) Then DES_STR(1) = DES_STR(1)
        If Dia_Ins = AsReq(5) Then DES_STR(1) = DES_STR(5)
        If Elcir_Ins = AsReq(3) Then DES_STR(3) = DES_STR(3)
        If Elcir_Ins = AsReq(2) Then DES_STR(3) = DES_STR(2)
        If Elcir_Ins = AsReq(4) Then DES_STR(3) = DES_STR(4)

        Dia_Ins = Dia_Ins - Elcir_Ins
        If Dia_Ins < 0 Then Dia_Ins = 0
        ' An elliptical area of exactly 1.0E+26 sets the inside area to the same value instead of
        ' the clamped difference.
        If Elcir_Ins = 1.0E+26 Then Dia_Ins = 1.0E+26
        If IP = 1 Then
            If unit = 1 Then
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (IN.)    SPACING(IN.) (SQ.IN./FT)")
                PrintLine(III, Space(40) & "-------------------------------------")

                Print(III, Space(5) & "INSIDE CIRCULAR REINFORCING" & Space(10))
                PrintLine(III, PadText(DES_STR(1), "F6.3", False) & Space(6) & PadText(WIREI, "F6.3", False) & Space(6) & PadText(Dia_Ins, "F6.3", False))
                Print(III, Space(5) & "ELLIPTICAL REINFORCING" & Space(15))
                PrintLine(III, PadText(DES_STR(3), "F6.3", False) & Space(6) & PadText(WIREE, "F6.3", False) & Space(6) & PadText(Elcir_Ins, "F6.3", False))
            Else
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (mm)      SPACING(mm)   (mm²/m)")
                PrintLine(III, Space(40) & "-------------------------------------")

                Print(III, Space(5) & "INSIDE CIRCULAR REINFORCING" & Space(10))
                PrintLine(III, PadText(DES_STR(1) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6) & PadText(Dia_Ins * conv(unit, 21), "F6.3", False))
                Print(III, Space(5) & "ELLIPTICAL REINFORCING" & Space(15))
                PrintLine(III, PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREE * conv(unit, 2), "F6.3", False) & Space(6) & PadText(Elcir_Ins * conv(unit, 21), "F6.3", False))
            End If
        End If
        If IPRINT = 0 Then
            If unit = 1 Then
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & "   (IN.)    SPACING(IN.) (SQ.IN./FT)" & vbCrLf
                ELSTEXT = ELSTEXT & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & "INSIDE CIRCULAR REINFORCING" & Space(10)
                ELSTEXT = ELSTEXT & PadText(DES_STR(1), "F6.3", False) & Space(6) & PadText(WIREI, "F6.3", False) & Space(6) & PadText(Dia_Ins, "F6.3", False) & vbCrLf
                ELSTEXT = ELSTEXT & "ELLIPTICAL REINFORCING" & Space(15)
                ELSTEXT = ELSTEXT & PadText(DES_STR(3), "F6.3", False) & Space(6) & PadText(WIREE, "F6.3", False) & Space(6) & PadText(Elcir_Ins, "F6.3", False)
            Else
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & "   (mm)      SPACING(mm)   (mm²/m)" & vbCrLf
                ELSTEXT = ELSTEXT & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & "INSIDE CIRCULAR REINFORCING" & Space(10)
                ELSTEXT = ELSTEXT & PadText(DES_STR(1), "F6.3", False) & Space(6) & PadText(WIREI, "F6.3", False) & Space(6) & PadText(Dia_Ins, "F6.3", False) & vbCrLf
                ELSTEXT = ELSTEXT & "ELLIPTICAL REINFORCING" & Space(15)
                ELSTEXT = ELSTEXT & PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREE * conv(unit, 2), "F6.3", False) & Space(6) & PadText(Elcir_Ins * conv(unit, 21), "F6.3", False)
            End If
        End If
        If Dia_Ins = 0 And IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "INSIDE CIRCULAR CAGE IS NOT REQUIRED")
        End If
        WARNED = 0
        For IJ = 1 To 5
            If Not (SGOV(IJ) <= 3 Or SGOV(IJ) = 6) AndAlso SGOV(IJ) <> 9 AndAlso WARNED <> 1 Then
                WARNED = 1
                If SGOV(IJ) <> 8 Then
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "RENLEDEX PIPE DESIGNS STIRRUPS ONLY FOR DOUBLE CIRCULAR CAGES")
                    End If
                Else
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "*** DESIGN NOT POSSIBLE DUE TO EXCESSIVE CONCRETE COMPRESSION ***")
                    End If
                End If
            End If
        Next IJ
        GoTo 400

6:
        If IP = 1 Then
            PrintLine(III)
            PrintLine(III, Space(5) & "REINFORCING CAGE TYPE" & Space(20) & "DOUBLE CIRCULAR AND ELLIPTICAL")
        End If
        ' Double circular plus elliptical: STS is the largest of AsReq(1), (2), (4) and (5), and
        ' DES_STR(1) comes from the matching index. STS is split by RATIO into TDC = STS/(RATIO+1)
        ' and an elliptical part RATIO × TDC. The outside need is AsReq(3) minus the elliptical
        ' part, clamped at 0. Example: STS 0.6, RATIO 2 and AsReq(3) 0.5 give 0.2, 0.4 and 0.1.
        STS = CDbl(basCVT.GetGreater(basCVT.GetGreater(basCVT.GetGreater(AsReq(1), AsReq(2)), AsReq(4)), AsReq(5)))
        If STS = AsReq(1) Then DES_STR(1) = DES_STR(1)
        If STS = AsReq(2) Then DES_STR(1) = DES_STR(2)
        If STS = AsReq(4) Then DES_STR(1) = DES_STR(4)
        If STS = AsReq(5) Then DES_STR(1) = DES_STR(5)
        REQ_IST = AsReq(3)
        TDC = STS / (RATIO + 1)
        Elcir_Ins = RATIO * TDC
        REQ_IST = REQ_IST - Elcir_Ins
        If REQ_IST < 0 Then REQ_IST = 0
        ' An STS of 1.0E+26 or more sets all three results to exactly 1.0E+26.
        If Not STS < 1.0E+26 Then
            TDC = 1.0E+26
            Elcir_Ins = 1.0E+26
            REQ_IST = 1.0E+26
        End If
        If IP = 1 Then
            If unit = 1 Then
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (IN.)    SPACING(IN.) (SQ.IN./FT)")
                PrintLine(III, Space(40) & "-------------------------------------")

                Print(III, Space(5) & "INSIDE CIRCULAR REINFORCING" & Space(10))
                PrintLine(III, PadText(DES_STR(1), "F6.3", False) & Space(6) & PadText(WIREI, "F6.3", False) & Space(6) & PadText(TDC, "F6.3", False))
                Print(III, Space(5) & "ELLIPTICAL REINFORCING" & Space(15))
                ' The elliptical row reuses DES_STR(1). The outside row shows DES_STR(3), which
                ' this branch leaves as DDES(3) divided by the flexure factor.
                PrintLine(III, PadText(DES_STR(1), "F6.3", False) & Space(6) & PadText(WIREE, "F6.3", False) & Space(6) & PadText(Elcir_Ins, "F6.3", False))
                Print(III, Space(5) & "OUTSIDE CIRCULAR REINFORCING" & Space(9))
                PrintLine(III, PadText(DES_STR(3), "F6.3", False) & Space(6) & PadText(WIREO, "F6.3", False) & Space(6) & PadText(REQ_IST, "F6.3", False))
            Else
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (mm)      SPACING(mm)   (mm²/m)")
                PrintLine(III, Space(40) & "-------------------------------------")

                Print(III, Space(5) & "INSIDE CIRCULAR REINFORCING" & Space(10))
                PrintLine(III, PadText(DES_STR(1) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6) & PadText(TDC * conv(unit, 21), "F6.3", False))
                Print(III, Space(5) & "ELLIPTICAL REINFORCING" & Space(15))
                PrintLine(III, PadText(DES_STR(1) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREE * conv(unit, 2), "F6.3", False) & Space(6) & PadText(Elcir_Ins * conv(unit, 21), "F6.3", False))
                Print(III, Space(5) & "OUTSIDE CIRCULAR REINFORCING" & Space(9))
                PrintLine(III, PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREO * conv(unit, 2), "F6.3", False) & Space(6) & PadText(REQ_IST * conv(unit, 21), "F6.3", False))
            End If
        End If
        If IPRINT = 0 Then
            If unit = 1 Then
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & "   (IN.)    SPACING(IN.) (SQ.IN./FT)" & vbCrLf
                ELSTEXT = ELSTEXT & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & "INSIDE CIRCULAR REINFORCING" & Space(10)
                ELSTEXT = ELSTEXT & PadText(DES_STR(1), "F6.3", False) & Space(6) & PadText(WIREI, "F6.3", False) & Space(6) & PadText(Dia_Ins, "F6.3", False) & vbCrLf
                ELSTEXT = ELSTEXT & "ELLIPTICAL REINFORCING" & Space(15) & vbCrLf
                ELSTEXT = ELSTEXT & PadText(DES_STR(3), "F6.3", False) & Space(6) & PadText(WIREE, "F6.3", False) & Space(6) & PadText(Elcir_Ins, "F6.3", False)
                ELSTEXT = ELSTEXT & "OUTSIDE CIRCULAR REINFORCING" & Space(9)
                ELSTEXT = ELSTEXT & PadText(DES_STR(3), "F6.3", False) & Space(6) & PadText(WIREO, "F6.3", False) & Space(6) & PadText(REQ_IST, "F6.3", False)
            Else
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & "   (mm)      SPACING(mm)   (mm²/m)" & vbCrLf
                ELSTEXT = ELSTEXT & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & "INSIDE CIRCULAR REINFORCING" & Space(10)
                ELSTEXT = ELSTEXT & PadText(DES_STR(1) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6) & PadText(Dia_Ins * conv(unit, 21), "F6.3", False) & vbCrLf
                ELSTEXT = ELSTEXT & "ELLIPTICAL REINFORCING" & Space(15) & vbCrLf
                ELSTEXT = ELSTEXT & PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREE * conv(unit, 2), "F6.3", False) & Space(6) & PadText(Elcir_Ins * conv(unit, 21), "F6.3", False)
                ELSTEXT = ELSTEXT & "OUTSIDE CIRCULAR REINFORCING" & Space(9)
                ELSTEXT = ELSTEXT & PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6) & PadText(WIREO * conv(unit, 2), "F6.3", False) & Space(6) & PadText(REQ_IST * conv(unit, 21), "F6.3", False)
            End If
        End If
        ' Same single-warning loop as the other branches. Afterwards control runs straight into
        ' label 400.
        WARNED = 0
        For IJ = 1 To 5
            If Not (SGOV(IJ) <= 3 Or SGOV(IJ) = 6) AndAlso SGOV(IJ) <> 9 AndAlso WARNED <> 1 Then
                WARNED = 1
                If SGOV(IJ) <> 8 Then
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "RENLEDEX PIPE DESIGNS STIRRUPS ONLY FOR DOUBLE CIRCULAR CAGES")
                    End If
                Else
                    If IP = 1 Then
                        PrintLine(III)
                        PrintLine(III, Space(5) & "*** DESIGN NOT POSSIBLE DUE TO EXCESSIVE CONCRETE COMPRESSION ***")
                    End If
                End If
            End If
        Next IJ

400:
        ' Last stirrup check for paths that have not printed it (NSTIR not 1). Any SGOV from 4 to
        ' 7 prints the requirement, and for any IType other than 1 also the note that stirrups are
        ' designed only for double circular cages.
        If NSTIR <> 1 Then
            For LK = 1 To 5
                If SGOV(LK) > 3 And SGOV(LK) < 8 Then GoTo 410
            Next LK
            GoTo 420
410:
            If IP = 1 Then
                PrintLine(III)
                PrintLine(III, Space(7) & "*** STIRRUP REINFORCING IS REQUIRED ***")
            End If
            If IType <> 1 Then
                If IP = 1 Then
                    PrintLine(III)
                    PrintLine(III, Space(5) & "RENLEDEX PIPE DESIGNS STIRRUPS ONLY FOR DOUBLE CIRCULAR CAGES")
                End If
            End If
        End If
420:
        ' IType 4 ends here without the closing notes, and every other type goes on to them at
        ' 990. The blocks between here and 990 run only when jumped to.
        If IType <> 4 Then GoTo 990
        Exit Sub

900:
        ' Shared table block, reached by GoTo 900 with InTableSub set. It prints STS, REQ_IST and
        ' REQ_ROL as they stand at the jump, next to DES_STR(1), (3) and (5) and the spacings
        ' WIREI and WIREO.
        If IP = 1 Then
            If unit = 1 Then
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (IN.)    SPACING(IN.) (SQ.IN./FT)")
                PrintLine(III, Space(40) & "-------------------------------------")
                Print(III, Space(7) & "INVERT- INSIDE REINFORCING" & Space(9))
                Print(III, PadText(DES_STR(1), "F6.3", False) & Space(6))
                Print(III, PadText(WIREI, "F6.3", False) & Space(6))
                PrintLine(III, PadText(STS, "F6.3", False))
                Print(III, Space(7) & "SPRINGLINE- OUTSIDE REINFORCING" & Space(4))
                Print(III, PadText(DES_STR(3), "F6.3", False) & Space(6))
                Print(III, PadText(WIREO, "F6.3", False) & Space(6))
                PrintLine(III, PadText(REQ_IST, "F6.3", False))
                Print(III, Space(7) & "CROWN- INSIDE REINFORCING" & Space(10))
                Print(III, PadText(DES_STR(5), "F6.3", False) & Space(6))
                Print(III, PadText(WIREI, "F6.3", False) & Space(6))
                PrintLine(III, PadText(REQ_ROL, "F6.3", False))
            Else
                PrintLine(III)
                PrintLine(III, Space(40) & "    d *       MAXIMUM    REINFORCING")
                PrintLine(III, Space(40) & "             REINFORCING    AREA    ")
                PrintLine(III, Space(40) & "   (mm)      SPACING(mm)   (mm2/m)")
                PrintLine(III, Space(40) & "-------------------------------------")
                Print(III, Space(7) & "INVERT- INSIDE REINFORCING" & Space(9))
                Print(III, PadText(DES_STR(1) * conv(unit, 2), "F6.3", False) & Space(6))
                Print(III, PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6))
                PrintLine(III, PadText(STS * conv(unit, 21), "F6.3", False))
                Print(III, Space(7) & "SPRINGLINE- OUTSIDE REINFORCING" & Space(4))
                Print(III, PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6))
                Print(III, PadText(WIREO * conv(unit, 2), "F6.3", False) & Space(6))
                PrintLine(III, PadText(REQ_IST * conv(unit, 21), "F6.3", False))
                Print(III, Space(7) & "CROWN- INSIDE REINFORCING" & Space(10))
                Print(III, PadText(DES_STR(5) * conv(unit, 2), "F6.3", False) & Space(6))
                Print(III, PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6))
                PrintLine(III, PadText(REQ_ROL * conv(unit, 21), "F6.3", False))
            End If
        End If

        ' The flag is cleared so the next call has to set it again. Each code from 50010 to 50017
        ' returns to the label 49000 lower, and an unlisted code ends the routine. With the flag
        ' False, control falls through into the text block at 950.
        If InTableSub Then
            InTableSub = False
            Select Case TableReturn
                Case 50010
                    GoTo 1010
                Case 50011
                    GoTo 1011
                Case 50012
                    GoTo 1012
                Case 50013
                    GoTo 1013
                Case 50014
                    GoTo 1014
                Case 50015
                    GoTo 1015
                Case 50016
                    GoTo 1016
                Case 50017
                    GoTo 1017
            End Select
            Exit Sub
        End If

950:
        ' Text copy of the table at 900, built into ELSTEXT only when IPRINT is 0 and not gated by
        ' IP.
        If IPRINT = 0 Then
            If unit = 1 Then
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & Space(40) & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "   (IN.)    SPACING(IN.) (SQ.IN./FT)" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "INVERT- INSIDE REINFORCING" & Space(9)
                ELSTEXT = ELSTEXT & PadText(DES_STR(1), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(WIREI, "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(STS, "F6.3", False) & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "SPRINGLINE- OUTSIDE REINFORCING" & Space(4)
                ELSTEXT = ELSTEXT & PadText(DES_STR(3), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(WIREO, "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(REQ_IST, "F6.3", False) & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "CROWN- INSIDE REINFORCING" & Space(10)
                ELSTEXT = ELSTEXT & PadText(DES_STR(5), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(WIREI, "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(REQ_ROL, "F6.3", False)
            Else
                ELSTEXT = ""
                ELSTEXT = ELSTEXT & Space(40) & "    d *       MAXIMUM    REINFORCING" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "             REINFORCING    AREA    " & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "   (mm)      SPACING(mm)   (mm²/m)" & vbCrLf
                ELSTEXT = ELSTEXT & Space(40) & "-------------------------------------" & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "INVERT- INSIDE REINFORCING" & Space(9)
                ELSTEXT = ELSTEXT & PadText(DES_STR(1) * conv(unit, 2), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(STS * conv(unit, 21), "F6.3", False) & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "SPRINGLINE- OUTSIDE REINFORCING" & Space(4)
                ELSTEXT = ELSTEXT & PadText(DES_STR(3) * conv(unit, 2), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(WIREO * conv(unit, 2), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(REQ_IST * conv(unit, 21), "F6.3", False) & vbCrLf
                ELSTEXT = ELSTEXT & Space(7) & "CROWN- INSIDE REINFORCING" & Space(10)
                ELSTEXT = ELSTEXT & PadText(DES_STR(5) * conv(unit, 2), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(WIREI * conv(unit, 2), "F6.3", False) & Space(6)
                ELSTEXT = ELSTEXT & PadText(REQ_ROL * conv(unit, 21), "F6.3", False)
            End If
        End If

        ' Return dispatch for text calls. Codes 50023, 50025 and 50026 go to 400 instead of back
        ' to where they were set, and an unlisted code ends the routine. With InTextSub False,
        ' control falls through to the closing notes.
        If InTextSub Then
            InTextSub = False
            Select Case TextReturn
                Case 50020
                    GoTo 1020
                Case 50021
                    GoTo 1021
                Case 50022
                    GoTo 1022
                Case 50023
                    GoTo 400
                Case 50024
                    GoTo 1024
                Case 50025
                    GoTo 400
                Case 50026
                    GoTo 400
                Case 50027
                    GoTo 1027
            End Select
            Exit Sub
        End If

990:
        ' Closing notes on cage orientation and on the d column. They print for every IType except
        ' 4 once the reinforcing section is done, and for IType 4 only when no SGOV message was
        ' raised.
        If IP = 1 Then
            PrintLine(III, Space(5) & RepString(71, "-"))
            PrintLine(III, " >>> IF THIS PIPE IS MANUFACTURED WITH ANY REINFORCING SCHEME OTHER " &
                    " THAN")

            PrintLine(III, Space(5) & "A SINGLE OR DOUBLE CIRCULAR CAGE, THE MANUFACTURER MUST CLEARLY MARK")

            PrintLine(III, Space(5) & "THE PIPE TO INDICATE THE PROPER ORIENTATION IN THE GROUND. REINFORCING")
            PrintLine(III, Space(5) & "DESIGNS SHOULD ALLOW FOR SOME TOLERANCE IN LOCATION OF PIPE INVERT IN ")
            Print(III, Space(5) & "THE FIELD INSTALLATION." & RepString(2, vbCrLf))

            PrintLine(III, Space(3) & "* d IS THE DISTANCE FROM THE COMPRESSION FACE TO THE CENTROID OF THE ")

            PrintLine(III, Space(5) & "TENSION REINFORCEMENT AND IS USED TO DETERMINE THE REQUIRED")

            PrintLine(III, Space(5) & "REINFORCEMENT. IF SELECTION OF REINFORCEMENT RESULTS IN A SMALLER d")

            PrintLine(III, Space(5) & "THAN THIS VALUE, THE DESIGN SHOULD BE REEVALUATED.")
        End If

    End Sub

End Module
