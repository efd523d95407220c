' Analyses a pipe ring as a chain of 36 straight members joining 37 joints at angles from 0 to 180
' degrees, carrying four load cases side by side. Geometry fills the joint coordinates and the
' member lengths, sines and cosines. Stiffness turns those into three 3x3 blocks per member.
' Displacements combines the blocks with the F1 and F2 load arrays to solve for the joint
' displacements UN, and NodalForces and EndForces turn UN into joint reactions, factored crown and
' invert values, and member end forces. Everything passes through module-level arrays, so the
' routines must run in that order. The small helpers at the end multiply or invert 3x3 matrices
' and copy 2D planes into and out of the 3D arrays.
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module Module3
    ''' <summary>
    ''' Declares the Windows RtlMoveMemory routine, which copies Length bytes from Source to
    ''' Destination; only GetArrayDimensions calls it.
    ''' </summary>
    Public Declare Sub CopyMemory Lib "kernel32" Alias "RtlMoveMemory" (ByRef Destination As Object, ByRef Source As Object, ByVal Length As Integer)

    Public Sub Geometry()
        'Computes the member length, sine and cosine of the direction of each member

        'OPTIONS: IP= 1  OUTPUTS MEMBER LENGTHS, UNIT SINES & COSINES
        'IP=-1 NO OUTPUTS

        'CONSTANTS:
        'IDBUG=1 GIVES DESIGN OUTPUT
        'IDBUG=2 ADDS SERVICE LOADS, BENDING MOMENT AND SHEAR CURVES
        'IDBUG=3 ADDS MEMBER AND NODAL FORCES, DISPLACEMENTS AND REACTIONS

        'DEFINITION OF VARIABLES

        'ANGLES:

        'A-ARRAY OF ANGLES FROM VERTICAL, RADIANS
        'BS-END ANGLE OF EARTH PRESSURE ON PIPE, RADIANS
        'B- HALF THE ANGLE SUBTENDED BY THE CONCENTRATED LOAD
        'BS- TOTAL OF ANGLES A & B IF ANGLES DO NOT OVERLAP
        'ANGS- ANGLE ON THE INVERT IF SOIL ANGLE IS LESS THAN 180 DEGREES

        'GEOMETRY OF PIPE SECTION:

        'RADM1-RADIUS TO MIDDLE OF THE CIRCULAR ARCH
        'RADM2-RADIUS TO MIDDLE OF THE CIRCULAR INVERT
        'X-ARRAY OF X COORDINATES
        'Y-ARRAY OF Y COORDINATES
        'SI-UNIT VECTOR COMPONENT ALONG the Y AXIS
        'CO-UNIT VECTOR COMPONENT ALONG the X AXIS

        Dim ANGL As Double
        ' Joint angles in degrees, kept only for the printed table.
        Dim K5(37) As Double
        Dim I As Integer

        ' For SYST 4 and above the section is scaled to a unit diameter. SPRADI keeps the real
        ' RADM1, the wall thickness becomes a fraction of the diameter, and both radii become 0.5.
        ' For example, RADM1 = 30 and thickness 6 give THP = 6, WallThickenss = 0.1 and Radius1 =
        ' 0.45. Printed lengths are multiplied back by 2*SPRADI, which is 1 in the default case.
        SPRADI = 0.5
        If SYST >= 4 Then
            SPRADI = RADM1
            THP = WallThickenss
            WallThickenss /= (2 * RADM1)
            RADM1 = 0.5
            RADM2 = 0.5
            Radius1 = RADM1 - (WallThickenss / 2)
            Radius2 = RADM2 - (WallThickenss / 2)
        End If
        ' Clears all 37 slots so a previous run leaves nothing behind in entries the loop never
        ' writes, such as ALEN(37).
        For I = 1 To 37
            X(I) = 0.0
            Y(I) = 0.0
            ALEN(I) = 0.0
            A(I) = 0.0
            SI(I) = 0.0
            CO(I) = 0.0
        Next I

        Dim IBAND As Integer = 0
        BS = 0.0
        ' A full 180 degree Beta fixes both B and BS at once and sets IBAND to 2, so neither
        ' search in the joint loop runs.
        If Beta = 180 Then
            B = 3.139847324337799
            BS = 3.139847324337799
            IBAND = 2
        End If
        ' A 180 degree BetaS fixes BS but leaves IBAND at 0, so the search for B still runs.
        If BetaS = 180 Then BS = 3.139847324337799

        ' The comparisons with 180 above must come first, because from here on Beta and BetaS hold
        ' radians and every later reader sees radians.
        Beta *= PI / 180
        BetaS *= PI / 180
        ' Keeps these inputs strictly below 100 and 180.
        If BotLoadWidth = 100 Then BotLoadWidth = 99.99
        If BotLoadWidth_Wt = 100 Then BotLoadWidth_Wt = 99.99
        If BedAngle_DL = 180 Then BedAngle_DL = 179.9

        ' ANGL is the angle at which the joints switch from the RADM2 arc shifted by V to the
        ' RADM1 arc shifted by U. When U is 0, ANGL is 0 and only joint 1 uses the RADM2 form.
        ANGL = Atan(U / V)

        ' The loop below writes SI and CO only up to index 36, so entry 37 keeps the fixed values
        ' set here.
        SI(37) = Sin(3.1852258848896517)
        CO(37) = Cos(3.1852258848896517)

        For I = 1 To 37
            ' For example, I = 10 gives 45 degrees and A(10) = 0.785 radians.
            K5(I) = (I - 1) * (180 / 36)
            A(I) = (I - 1) * PI / 36
            If A(I) <= PI - ANGL Then
                If A(I) <= ANGL Then
                    X(I) = RADM2 * Sin(A(I))
                    Y(I) = -RADM2 * Cos(A(I)) + V
                Else
                    X(I) = RADM1 * Sin(A(I)) + U
                    Y(I) = -RADM1 * Cos(A(I))
                End If
                ' Searches for B. At the first joint whose angle from the origin, -Atan(X/Y),
                ' passes (Beta+0.0017)/2, B becomes twice the previous joint's angle. For example,
                ' with Beta = 90 degrees and the joint angle equal to A(I), joint 11 (50 degrees)
                ' is first past the threshold, so B = 2*A(10) = 90 degrees.
                If IBAND < 1 Then
                    If -Atan(X(I) / Y(I)) <= (Beta + 0.0017) / 2 Then GoTo label120
                    B = 2 * A(I - 1)
                    IBAND = 1
                    ' If BetaS is no larger than the limit, IBAND goes straight to 2 and BS is
                    ' left for the scan after the loop. If Beta+BetaS reaches the full-circle
                    ' limit, BS is set equal to B.
                    If BetaS <= 3.14247 Then IBAND = 2
                    If Beta + BetaS >= 6.28144 Then
                        BS = B
                        IBAND = 2
                        If IBAND <> 0 Then GoTo label120
                    End If
                End If
                ' Searches for BS on this side. The first joint past (6.2815 - BetaS)/2 sets BS to
                ' twice its own angle.
                If IBAND = 2 OrElse -Atan(X(I) / Y(I)) <= (6.2815 - BetaS) / 2 Then GoTo label120
                BS = 2 * A(I)
                IBAND = 2
                ' IBAND is always nonzero here, so the jump always happens and the third-zone
                ' coordinates below are skipped for this joint.
                If IBAND <> 0 Then GoTo label120
            End If
            ' Reached only when the zone test above fails. That happens past PI-ANGL, and also
            ' whenever the comparison with ANGL cannot hold.
            X(I) = RADM2 * Sin(A(I))
            Y(I) = -RADM2 * Cos(A(I)) - V
label120:
            If I <> 1 Then
                ALEN(I - 1) = ((X(I) - X(I - 1)) ^ 2 + (Y(I) - Y(I - 1)) ^ 2) ^ 0.5
                SI(I - 1) = (Y(I) - Y(I - 1)) / ALEN(I - 1)
                CO(I - 1) = (X(I) - X(I - 1)) / ALEN(I - 1)
            End If
        Next I

        ' If no search set BS, the second half of the joints (90 to 180 degrees) is scanned for
        ' the first angle at or past PI - BetaS/2. For example, BetaS = 95 degrees gives a 132.5
        ' degree threshold, which joint 28 (135 degrees) passes first, so BS = 270 degrees in
        ' radians.
        If BS = 0.0 Then
            For I = 19 To 37
                If A(I) >= PI - BetaS / 2 Then
                    BS = 2 * A(I)
                    Exit For
                End If
            Next I
        End If

        ' The tables print only when IDBUG is at least 3 and IP is 1; the arrays are filled either
        ' way.
        If IDBUG >= 3 Then
            PrintLine(III, " ")
            If IP = 1 Then
                PrintLine(III, String.Format("{0}{1}GEOMETRY", RepString(2, vbCrLf), New String(" "c, 35)))
                PrintLine(III, Space(30) & "JOINT COORDINATES")
                PrintLine(III)
                PrintLine(III, String.Format("{0}I{1}ANGLE FROM VERTICAL{2}{3} FROM CENTER", Space(6), Space(12), Space(14), conver(unit, 18)))
            End If
            If IP = 1 Then PrintLine(III, String.Format("{0}JOINT{1}DEGREES{2}RADIANS{3}X(I){4}Y(I)", Space(4), Space(6), Space(11), Space(13), Space(8)))
            If IP = 1 Then
                For I = 1 To 37
                    ' Coordinates are multiplied by 2*SPRADI to undo the unit-diameter scaling,
                    ' then by conv(unit, 2) for the chosen units.
                    PrintLine(III, Space(5) & PadText(I, 2) & Space(11) & PadText(K5(I), "F4.0") & Space(12) & PadText(A(I), "F5.3") & Space(10) & PadText(VB6.Format(X(I) * 2 * SPRADI * conv(unit, 2), "0.000"), "F9.3") & Space(3) & PadText(VB6.Format(Y(I) * 2 * SPRADI * conv(unit, 2), "0.000"), "F9.3"))
                Next I
            End If
            If IP = 1 Then PrintLine(III, vbCrLf & " ")
            If IP = 1 Then PrintLine(III, String.Format("{0}{1}GEOMETRY{2}{3}MEMBER LENGTHS, UNIT SINES & COSINES{4}{5}I{6}LENGTH {7}SI(I){8}CO(I)", RepString(2, vbCrLf), Space(35), vbCrLf, Space(21), RepString(2, vbCrLf), Space(12), Space(14), Space(14), Space(8)))
            If IP = 1 Then PrintLine(III, String.Format("{0}MEMBER{1}  {2}", Space(10), Space(11), UCase(conver(unit, 2))))

            If IP = 1 Then
                For I = 1 To 36
                    ' Lengths are scaled back the same way as the coordinates. Sines and cosines
                    ' have no units and print as computed.
                    PrintLine(III, Space(11) & PadText(I, 2) & Space(13) & PadText(ALEN(I) * 2 * SPRADI * conv(unit, 2), "F7.3") & Space(15) & PadText(VB6.Format(SI(I), "0.000"), "F5.3") & Space(8) & PadText(VB6.Format(CO(I), "0.000"), "F5.3"))
                Next I
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each member, builds K1 (start-joint block), K2 (end-joint block) and K12 (coupling
    ''' block) in global X-Y axes from the member length and direction. Later routines use the
    ''' transpose of K12 for the reverse coupling. It needs ALEN, SI and CO from Geometry and must
    ''' run after it, because Geometry also rescales WallThickenss.
    ''' </summary>
    Public Sub Stiffness()
        'Computes the stiffness matrices for each member

        'OPTION:    IP=1  OUTPUTS ENTRIES FOR MATRICES K1, K12, K2

        'DEFINITION OF VARIABLES

        'K1-STIFFNESS MATRIX
        'K12-STIFFNESS MATRIX
        'K2-STIFFNESS MATRIX

        Dim EA As Double = 12 * WallThickenss
        ' EA and EI depend only on WallThickenss; ECON enters later through P, E1 and E3.
        Dim EI As Double = WallThickenss ^ 3
        Dim I, J, K As Integer
        For I = 1 To 36
            For J = 1 To 3
                For K = 1 To 3
                    K12(K, J, I) = 0.0
                    K2(K, J, I) = 0.0
                    K1(K, J, I) = 0.0
                Next K
            Next J
        Next I
        For I = 1 To 36
            ' P is ECON divided by the member length, and REI is EI divided by the length squared,
            ' so short members give large entries.
            Dim P As Double = ECON / ALEN(I)
            Dim REI As Double = EI / ALEN(I) ^ 2
            ' AE, T and SA are the axial term EA and the bending term 12*REI rotated into X-Y. For
            ' a member with SI = 0 and CO = 1, AE = P*EA, T = 12*P*REI and SA = 0.
            Dim AE As Double = P * (CO(I) ^ 2 * EA + 12 * SI(I) ^ 2 * REI)
            Dim T As Double = P * (SI(I) ^ 2 * EA + 12 * CO(I) ^ 2 * REI)
            Dim SA As Double = P * SI(I) * CO(I) * (EA - 12 * REI)
            Dim E1 As Double = 6 * SI(I) * ECON * REI
            ' Algebraically E2 equals 6*CO*ECON*REI, the same coupling as E1 with the cosine in
            ' place of the sine.
            Dim E2 As Double = E1 / SI(I) * CO(I)
            ' E3 = 4*ECON*EI/L is the rotational term at a member end. K12 carries half of it at
            ' (3,3), the usual two-to-one ratio between near-end and carry-over rotation.
            Dim E3 As Double = 4 * EI * P
            ' K1 and K2 are symmetric and differ only in the signs of the rotation-coupling terms
            ' E1 and E2.
            K1(1, 1, I) = AE
            K1(1, 2, I) = SA
            K1(2, 1, I) = SA
            K1(1, 3, I) = -E1
            K1(3, 1, I) = -E1
            K1(2, 2, I) = T
            K1(2, 3, I) = E2
            K1(3, 2, I) = E2
            K1(3, 3, I) = E3
            K2(1, 1, I) = AE
            K2(1, 2, I) = SA
            K2(2, 1, I) = SA
            K2(2, 3, I) = -E2
            K2(3, 2, I) = -E2
            K2(3, 3, I) = E3
            K2(1, 3, I) = E1
            K2(3, 1, I) = E1
            K2(2, 2, I) = T
            ' K12 is not symmetric. Its transpose, which Displacements and EndForces build
            ' explicitly, couples the end joint back to the start joint.
            K12(1, 1, I) = -AE
            K12(1, 2, I) = -SA
            K12(2, 1, I) = -SA
            K12(1, 3, I) = -E1
            K12(2, 2, I) = -T
            K12(2, 3, I) = E2
            K12(3, 2, I) = -E2
            K12(3, 3, I) = 0.5 * E3
            K12(3, 1, I) = E1
        Next I
    End Sub

    ''' <summary>
    ''' Solves the block-tridiagonal joint equations for all four load cases at once, using forward
    ''' elimination from joint 2 to 36 and then back substitution. Joint 1 is held fixed. At joint
    ''' 37 only the second component is free. The result is left in UN(component, load case, joint)
    ''' for NodalForces and EndForces.
    ''' </summary>
    Public Sub Displacements()
        'Generates and solves the matrix equations of equilibrium

        'OPTION  IP=1 PRINTS JOINT DISPLACEMENTS IN TABULAR FORM

        'DEFINITION OF VARIABLES:

        'F1-MATRIX OF JOINT FORCES AND MOMENTS WITH THE SOIL ON THE
        '   LEFT-HAND SIDE OF THE MEMBER
        'F2-MATRIX OF JOINT FORCES AND MOMENTS WITH THE SOIL ON THE
        '   RIGHT-HAND SIDE OF THE MEMBER
        'UN- ARRAY OF UNKNOWN JOINT DISPLACEMENTS

        Dim I
        Dim Temp, Idx
        Dim SA(3, 3) As Double
        ' Local elimination multipliers per joint, unrelated to the EA scalar in Stiffness. For
        ' joint 36 only column 1 is used.
        Dim EA(3, 3, 37) As Double
        ' Reduced right-hand sides per joint, one column per load case.
        Dim BC(3, 4, 37) As Double
        Dim CORN(3) As Double
        Dim PA(3, 3) As Double
        Dim PB(3, 4) As Double
        Dim SB(3, 3) As Double
        Dim SC(3, 4) As Double
        Dim J, K As Integer

        ' Joint 1 is fixed, so elimination starts at joint 2, whose diagonal block is member 1's
        ' end block plus member 2's start block. The load is F2 of member 1 plus F1 of member 2.
        For J = 1 To 3
            For K = 1 To 3
                SB(J, K) = K2(J, K, 1) + K1(J, K, 2)
                SC(J, K) = F2(J, K, 1) + F1(J, K, 2)
                SC(J, 4) = F2(J, 4, 1) + F1(J, 4, 2)
            Next K
        Next J
        ' PA holds the inverse of the current diagonal block. A singular block makes InvertMatrix
        ' divide by zero.
        InvertMatrix(SB, PA)
        ' The multiply routines accept only 2D arrays. The 3D plane is therefore copied out with
        ' GetSlice, filled, and written back into plane Idx with ReplaceSlice.
        Temp = GetSlice(EA, 2)
        Idx = 2
        MatrixMultiply(PA, GetSlice(K12, 2), Temp)
        ReplaceSlice(EA, Temp, Idx)
        Temp = GetSlice(BC, 2)
        Idx = 2
        MatrixNultiply(PA, SC, Temp, 4)
        ReplaceSlice(BC, Temp, Idx)
        ' The general elimination step for joint I: SB = K2(I-1) + K1(I) - transpose(K12(I-1)) *
        ' EA(I-1), and likewise for the loads using BC(I-1).
        For I = 3 To 36
            For J = 1 To 3
                For K = 1 To 3
                    SA(K, J) = K12(J, K, I - 1)
                Next K
            Next J
            ' MatrixMultiply overwrites SB, so SB can be reused as the output only because the old
            ' SB is no longer needed.
            MatrixMultiply(SA, GetSlice(EA, I - 1), SB)
            For J = 1 To 3
                For K = 1 To 3
                    SB(J, K) = K2(J, K, I - 1) - SB(J, K) + K1(J, K, I)
                Next K
            Next J
            InvertMatrix(SB, PA)
            ' SC is first overwritten with SA*BC(I-1) and then turned into the reduced load in the
            ' loop below.
            MatrixNultiply(SA, GetSlice(BC, I - 1), SC, 4)
            For J = 1 To 3
                For K = 1 To 4
                    SC(J, K) = F2(J, K, I - 1) - SC(J, K) + F1(J, K, I)
                Next K
            Next J
            Idx = I
            Temp = GetSlice(BC, I)
            MatrixNultiply(PA, SC, Temp, 4)
            ReplaceSlice(BC, Temp, Idx)
            ' Joint 37 has a single free component, so for joint 36 only column 2 of K12(36) is
            ' eliminated, giving a 3-vector instead of a 3x3 block.
            If I <> 36 Then
                Idx = I
                Temp = GetSlice(EA, I)
                MatrixMultiply(PA, GetSlice(K12, I), Temp)
                ReplaceSlice(EA, Temp, Idx)
            Else
                ' CORN is column 2 of member 36's K12, the coupling to the free component at joint
                ' 37.
                CORN(1) = K12(1, 2, I)
                CORN(2) = K12(2, 2, I)
                CORN(3) = K12(3, 2, I)
                Idx = 36
                ' The vector overload of MatrixMultiply computes PA*CORN. ReplaceSlice, given a 1D
                ' source, writes it into EA(1..3, 1, 36).
                Temp = GetRow(EA, 36)
                MatrixMultiply(CORN, PA, Temp)
                ReplaceSlice(EA, Temp, 36)
            End If
        Next I
        ' Sets the boundary values for each load case J. Joint 1 and components 1 and 3 of joint
        ' 37 are zero.
        For J = 1 To 4
            UN(1, J, 37) = 0.0
            UN(3, J, 37) = 0.0
            ' Substitutes UN(36) = BC(36) - EA(:,1,36)*UN(2,37) into one equation built from row 2
            ' of member 36's K2, leaving a single unknown. A zero denominator has no guard.
            UN(2, J, 37) = (K2(2, 1, 36) * BC(1, J, 36) - K2(2, 3, 36) * BC(3, J, 36) + K2(2, 2, 36) * BC(2, J, 36) + F2(2, J, 36)) / (K2(2, 1, 36) * EA(1, 1, 36) - K2(2, 3, 36) * EA(3, 1, 36) + K2(2, 2, 36) * (1 + EA(2, 1, 36)))
            UN(1, J, 1) = 0.0
            UN(2, J, 1) = 0.0
            UN(3, J, 1) = 0.0
            ' Joint 36 follows directly once the joint 37 value is known.
            UN(1, J, 36) = -EA(1, 1, 36) * UN(2, J, 37) + BC(1, J, 36)
            UN(2, J, 36) = -EA(2, 1, 36) * UN(2, J, 37) + BC(2, J, 36)
            UN(3, J, 36) = -EA(3, 1, 36) * UN(2, J, 37) + BC(3, J, 36)
        Next J
        ' Back substitution, UN(I) = BC(I) - EA(I)*UN(I+1), runs from joint 35 down to joint 2.
        ' The Do...Loop While form executes the body before the first test.
        I = 35
        Do
            MatrixNultiply(GetSlice(EA, I), GetSlice(UN, I + 1), PB, 4)
            For J = 1 To 3
                For K = 1 To 4
                    UN(J, K, I) = BC(J, K, I) - PB(J, K)
                Next K
            Next J
            I = I - 1
        Loop While I >= 2

        ' Prints X, Y and rotation for each joint under the four load-case columns.
        If IDBUG >= 3 Then
            If IP = 1 Then PrintLine(III, " ")
            If IP = 1 Then
                If unit = 1 Then
                    PrintLine(III, String.Format("{0}{1}DISPLACEMENTS, IN.{2}", RepString(2, vbCrLf), Space(30), vbCrLf))
                Else
                    PrintLine(III, String.Format("{0}{1}DISPLACEMENTS, mm.{2}", RepString(2, vbCrLf), Space(30), vbCrLf))
                End If
                PrintLine(III, Space(34) & "LOADING")
                PrintLine(III, String.Format("{0}1{1}2{2}3{3}4{4}", Space(14), Space(15), Space(15), Space(15), vbCrLf))
                For I = 1 To 37
                    PrintLine(III, String.Format("{0}JOINT{1}{2}", Space(6), Space(2), PadText(I, "2")))
                    For J = 1 To 3
                        Select Case J
                            Case 1
                                Print(III, String.Format("{0}X{1}", Space(2), Space(5)))
                            Case 2
                                Print(III, String.Format("{0}Y{1}", Space(2), Space(5)))
                            Case 3
                                Print(III, String.Format("{0}ROT{1}", Space(1), Space(4)))
                            Case Else
                                Continue For
                        End Select
                        For K = 1 To 4
                            If K < 4 Then
                                Print(III, PadText(UN(J, K, I) * conv(unit, 2), "E12.5") & Space(4))
                            Else
                                PrintLine(III, PadText(UN(J, K, I) * conv(unit, 2), "E12.5"))
                            End If
                        Next K
                    Next J
                Next I
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the reactions at joint 1 (REAC plane 1) and joint 37 (REAC plane 2) for each load
    ''' case. It then combines load cases into service (DMS, DPS) and factored (DMU, DPU, COMPNU)
    ''' values at the crown (index 1) and invert (index 5). Either failure check sets IPATH to 1;
    ''' the pressure check also leaves at once, before REAC is touched.
    ''' </summary>
    Public Sub NodalForces()
        'Computes the joint reaction nodel forces
        'REAC-ARRAY OF JOINT REACTIONS

        Dim I, J, LC, Element As Integer

        Dim PC(3, 3) As Double
        Dim PB(3, 4) As Double
        Dim PD(3, 4) As Double
        Dim PM(4) As Double

        ' FP is the thrust from pressure HP. For example, HP = 10 and Radius1 = 30 give
        ' -10*0.4335*30*12/1000, about -1.56. SYST 4 uses the unscaled radius instead, because
        ' Radius1 was normalised by Geometry.
        FP = -HP * 0.4335 * Radius1 * 12 / 1000
        If SYST = 4 Then
            FP = -HP * 0.4335 * (SPRADI - THP / 2) * 12 / 1000
        End If
        TensileStress = HP * 0.4335 * Radius1 / WallThickenss
        ' For example, CompStrength = 4 gives a limit of 4.5*Sqrt(4000), about 284.6.
        If TensileStress > 4.5 * Sqrt(CompStrength * 1000.0) Then
            'design not possible
            If IP = 1 Then PrintLine(III, String.Format("{0}TENSILE STRESS OF {1} {2} DUE TO PRESSURE EXCEEDS 4.5 x Sqr(Fc)", Space(3), PadText(TensileStress * conv(unit, 10), "F8.2"), conver(unit, 10)))
            IPATH = 1
            Exit Sub
        End If

        ' The PM multipliers by load case and SPDIAM are set only when SYST is exactly 4, and they
        ' are read only in the SYST = 4 branches. Otherwise PM stays zero.
        If SYST = 4 Then
            SPDIAM = 2 * SPRADI
            PM(1) = PW
            PM(2) = LDF
            PM(3) = B7
            PM(4) = LDFQ
        End If
        ' Only indices 1 and 5 are filled below; the clear makes sure the rest read as zero.
        For I = 1 To 5
            DVU(I) = 0.0
            DPS(I) = 0.0
            DMS(I) = 0.0
            DPU(I) = 0.0
            DMU(I) = 0.0
        Next I

        ' UN at joint 1 is zero, so K1*UN(1) drops out and the joint 1 reaction is K12(1)*UN(2) -
        ' F1(1).
        MatrixNultiply(GetSlice(K12, 1), GetSlice(UN, 2), PB, 4)
        For I = 1 To 3
            For LC = 1 To 4
                Dim IsLRFD7 As Boolean = False
                ' Load case 4 under LRFD7thEd skips the PM scaling but still has its moment
                ' multiplied by 2*SPRADI. That factor is 1 for SYST below 4 and the real diameter
                ' above.
                If LC = 4 And PipeSpec = Specification.LRFD7thEd Then IsLRFD7 = True
                If SYST <> 4 Or IsLRFD7 Then
                    REAC(I, LC, 1) = PB(I, LC) - F1(I, LC, 1)
                    If IsLRFD7 And I = 3 Then REAC(I, LC, 1) *= 2 * SPRADI
                Else
                    ' For SYST 4, every component is scaled by its load case's PM. The moment
                    ' (component 3) is also multiplied by SPDIAM.
                    REAC(I, LC, 1) = (PB(I, LC) - F1(I, LC, 1)) * PM(LC)
                    If I = 3 Then
                        REAC(I, LC, 1) *= SPDIAM
                    End If
                End If
            Next LC
        Next I
        ' Only components 1 and 3 are computed at joint 37; component 2 is set to zero further
        ' down. Only row 1 of PC is nonzero, so PD(1, LC) is column Element of K12(36) dotted with
        ' UN at joint 36.
        For Element = 1 To 3 Step 2
            PC(1, 1) = K12(1, Element, 36)
            PC(1, 2) = K12(2, Element, 36)
            PC(1, 3) = K12(3, Element, 36)

            PC(2, 1) = 0.0
            PC(2, 2) = 0.0
            PC(2, 3) = 0.0
            PC(3, 1) = 0.0
            PC(3, 2) = 0.0
            PC(3, 3) = 0.0
            MatrixNultiply(PC, GetSlice(UN, 36), PD, 4)
            For LC = 1 To 4
                Dim IsLRFD7 As Boolean = False
                If LC = 4 And PipeSpec = Specification.LRFD7thEd Then IsLRFD7 = True
                If SYST <> 4 Or IsLRFD7 Then
                    ' The K2 term uses only UN(2) at joint 37, because its other two components
                    ' are zero.
                    REAC(Element, LC, 2) = PD(1, LC) - F2(Element, LC, 36) + K2(Element, 2, 36) * UN(2, LC, 37)
                    If IsLRFD7 And Element = 3 Then REAC(Element, LC, 2) *= 2 * SPRADI
                Else
                    REAC(Element, LC, 2) = (PD(1, LC) - F2(Element, LC, 36) + K2(Element, 2, 36) * UN(2, LC, 37)) * PM(LC)
                    If Element = 3 Then REAC(Element, LC, 2) *= SPDIAM
                End If
            Next LC
        Next Element

        ' These locals hide the module arrays A and B inside this routine. Each is a load factor
        ' times a load modifier, applied by category below.
        Dim A As Double = LoadFactor_DLMV * LoadModifier_DLMV
        Dim B As Double = LoadFactor_DLT * LoadModifier_DLT
        Dim C As Double = LoadFactor_IPT * LoadModifier_IPT
        Dim E As Double = LoadFactor_LLMV * LoadModifier_LLMV
        Dim F As Double = LoadFactor_LLT * LoadModifier_LLT

        'computes the wall center moments at the crown
        DMS(1) = REAC(3, 1, 1) + REAC(3, 2, 1)
        ' Load cases 1 and 2 always count at the crown. Cases 3 and 4 are added only when they do
        ' not reduce the size of the moment. For example, with DMS(1) = 5, a case 3 moment of -2
        ' would give 3, so it is skipped, while +2 gives 7 and is added.
        DPS(1) = REAC(1, 1, 1) + REAC(1, 2, 1)
        DMU(1) = A * DMS(1)
        DPU(1) = B * DPS(1) + FP * C
        COMPNU(1) = A * DPS(1)
        ' Adding case 3 rebuilds DMU, DPU and COMPNU from the new totals. Case 4 below is added on
        ' top with the separate factors E and F.
        If Not Abs(DMS(1) + REAC(3, 3, 1)) < Abs(DMS(1)) Then
            DMS(1) += REAC(3, 3, 1)
            DPS(1) += REAC(1, 3, 1)
            DMU(1) = A * DMS(1)
            DPU(1) = B * DPS(1) + FP * C
            COMPNU(1) = A * DPS(1)
        End If
        ' This test compares against the totals as updated by the case 3 step, so the order of the
        ' two checks matters.
        If Not Abs(DMS(1) + REAC(3, 4, 1)) < Abs(DMS(1)) Then
            DMS(1) += REAC(3, 4, 1)
            DPS(1) += REAC(1, 4, 1)
            DMU(1) += REAC(3, 4, 1) * E
            DPU(1) += REAC(1, 4, 1) * F
            COMPNU(1) += REAC(1, 4, 1) * E
        End If

        ' Invert moments at joint 37 are taken with the opposite sign, and cases 3 and 4 are
        ' subtracted, so both ends are judged in the same sense.
        DMS(5) = -REAC(3, 1, 2) - REAC(3, 2, 2)
        DPS(5) = REAC(1, 1, 2) + REAC(1, 2, 2)
        DMU(5) = DMS(5) * A
        DPU(5) = DPS(5) * B + FP * C
        COMPNU(5) = DPS(5) * A
        ' The same magnitude rule as at the crown: a case is kept only if it does not make the
        ' moment smaller.
        If Not Abs(DMS(5) - REAC(3, 3, 2)) < Abs(DMS(5)) Then
            DMS(5) -= REAC(3, 3, 2)
            DPS(5) += REAC(1, 3, 2)
            DMU(5) = DMS(5) * A
            DPU(5) = DPS(5) * B + FP * C
            COMPNU(5) = DPS(5) * A
        End If

        If Not Abs(DMS(5) - REAC(3, 4, 2)) < Abs(DMS(5)) Then
            DMS(5) -= REAC(3, 4, 2)
            DPS(5) += REAC(1, 4, 2)
            DMU(5) = DMU(5) - REAC(3, 4, 2) * E
            DPU(5) = DPU(5) + REAC(1, 4, 2) * F
            COMPNU(5) = COMPNU(5) + REAC(1, 4, 2) * E
        End If

        ' The stored joint 37 moments are flipped only after the invert values above have been
        ' worked out. EndForces prints REAC plane 2 with this sign.
        For J = 1 To 4
            REAC(3, J, 2) = -REAC(3, J, 2)
        Next J
        ' Component 2 at joint 37 is the free one, so its reaction is zero.
        For J = 1 To 4
            REAC(2, J, 2) = 0.0
        Next J

        ' A zero or negative factored moment at either end stops the design. The REAC changes
        ' above are already made when this fires.
        If DMU(1) <= 0.0 Or DMU(5) <= 0.0 Then
            'design not possible
            Dim Desc As String = ""
            Desc = String.Format("{0}WARNING:{1}", Desc, vbCrLf)
            Desc = String.Format("{0}DESIGN NOT POSSIBLE DUE TO OPPOSITE SIGN{1}", Desc, vbCrLf)
            Desc = String.Format("{0}MOMENTS AT THE CROWN OR INVERT.{1}", Desc, vbCrLf)
            Desc &= "PIPECAR DESIGN CAPABILITIES ARE EXCEEDED"
            If IP = 1 Then
                PrintLine(III, New String("*"c, 50) & vbCrLf & Desc & vbCrLf & New String("*"c, 50))
            End If
            IPATH = 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the forces at both ends of every member from UN and rotates them into member axes,
    ''' storing the start-end values in PVM1 and the far-end values in PVM2. The computation runs
    ''' twice: the first pass prints load cases 1 and 2, the second prints cases 3 and 4. Each pass
    ''' recomputes PVM1 and PVM2 from UN before scaling, so the SYST 4 scaling is applied once, not
    ''' twice. Joint values are averaged from the two members meeting at the joint, while joints 1
    ''' and 37 print the reactions from NodalForces.
    ''' </summary>
    Public Sub EndForces()
        Dim COMPN(12) As Double
        Dim I, J, K, L, LC, M, N As Integer
        Dim Temp(,) As Double
        Dim Idx As Integer
        Dim A0(3, 4) As Double
        Dim B0(3, 4) As Double
        Dim AC(3, 4) As Double
        Dim BD(3, 4) As Double
        Dim AE(3, 4) As Double
        Dim BF(3, 4) As Double

        For I = 1 To 3
            For J = 1 To 4
                A0(I, J) = 0.0
                B0(I, J) = 0.0
                AC(I, J) = 0.0
                BD(I, J) = 0.0
                AE(I, J) = 0.0
                BF(I, J) = 0.0
            Next J
        Next I
        ' Same multipliers by load case as in NodalForces, and likewise zero unless SYST is 4.
        Dim PM(4) As Double
        If SYST = 4 Then
            PM(1) = PW
            PM(2) = LDF
            PM(3) = B7
            PM(4) = LDFQ
        End If
        For I = 1 To 12
            COMPN(I) = 0.0
        Next I
        For I = 1 To 3
            For J = 1 To 4
                For K = 1 To 36
                    PVM1(I, J, K) = 0.0
                    PVM2(I, J, K) = 0.0
                Next K
            Next J
        Next I
        ' Headers print for IDBUG of 2 or more and IP = 1; the forces are computed regardless.
        If IDBUG >= 2 AndAlso IP = 1 Then
            PrintLine(III, " ")
            If unit = 1 Then
                PrintLine(III, String.Format("{0}{1}SERVICE LOAD FORCES", RepString(2, vbCrLf), Space(30)))
                PrintLine(III, Space(12) & "N=THRUST(KIPS/FT) V=SHEAR(KIPS/FT), M=MOMENT(IN.KIPS/FT)")
                PrintLine(III, String.Format("{0}{1}DEAD LOAD{2}SOIL LOAD", RepString(2, vbCrLf), Space(27), Space(23)))
                PrintLine(III, String.Format("{0}DEG FROM {1}  {2}", Space(7), RepString(30, "-"), RepString(30, "-")))
                PrintLine(III, String.Format(" JOINT VERTICAL{0}N{1}V{2}M{3}N{4}V{5}M", Space(7), Space(9), Space(9), Space(11), Space(9), Space(9)))
            Else
                PrintLine(III, String.Format("{0}{1}SERVICE LOAD FORCES", RepString(2, vbCrLf), Space(30)))
                Print(III, Space(12), "N=THRUST(kN/m), V=SHEAR(kN/m), M=MOMENT(kN-m/m)")
                PrintLine(III, String.Format("{0}{1}DEAD LOAD{2}SOIL LOAD", RepString(2, vbCrLf), Space(27), Space(23)))
                PrintLine(III, String.Format("{0}DEG FROM {1}  {2}", Space(7), RepString(30, "-"), RepString(30, "-")))
                PrintLine(III, String.Format(" JOINT VERTICAL{0}N{1}V{2}M{3}N{4}V{5}M", Space(7), Space(9), Space(9), Space(11), Space(9), Space(9)))
            End If
        End If
        DEG = 0.0
        For I = 1 To 36
            ' PN rotates a global vector into member axes, giving N = CO*Fx + SI*Fy and V = -SI*Fx
            ' + CO*Fy. The third component passes through unchanged.
            Dim PN(3, 3) As Double
            PN(1, 1) = CO(I)
            PN(1, 2) = SI(I)
            PN(1, 3) = 0.0
            PN(2, 1) = -SI(I)
            PN(2, 2) = CO(I)
            PN(2, 3) = 0.0
            PN(3, 1) = 0.0
            PN(3, 2) = 0.0
            PN(3, 3) = 1.0
            ' PL is the transpose of this member's K12.
            Dim PL(3, 3) As Double
            For L = 1 To 3
                For K = 1 To 3
                    PL(K, L) = K12(L, K, I)
                Next K
            Next L
            ' ReplaceSlice ignores the index for a 2D target, so Idx plays no part in these copies
            ' into A0, B0 and AE.
            Idx = 0
            Temp = GetSlice(A0, 1)
            MatrixNultiply(GetSlice(K1, I), GetSlice(UN, I), Temp, 4)
            ReplaceSlice(A0, Temp, Idx)
            MatrixNultiply(GetSlice(K12, I), GetSlice(UN, I + 1), AC, 4)
            Idx = 0
            Temp = GetSlice(B0, 1)
            MatrixNultiply(GetSlice(PL, 1), GetSlice(UN, I), Temp, 4)
            ReplaceSlice(B0, Temp, Idx)
            Idx = 0
            Temp = GetSlice(AE, 1)
            MatrixNultiply(GetSlice(K2, I), GetSlice(UN, I + 1), Temp, 4)
            ReplaceSlice(AE, Temp, Idx)
            For K = 1 To 3
                For J = 1 To 4
                    ' BD = K1*UN(I) + K12*UN(I+1) - F1 is the start-end force, and BF =
                    ' transpose(K12)*UN(I) + K2*UN(I+1) - F2 is the far-end force.
                    BD(K, J) = A0(K, J) - F1(K, J, I) + AC(K, J)
                    BF(K, J) = B0(K, J) - F2(K, J, I) + AE(K, J)
                Next J
            Next K

            Idx = I
            Temp = GetSlice(PVM1, I)
            MatrixNultiply(GetSlice(PN, 1), GetSlice(BD, 1), Temp, 4)
            ReplaceSlice(PVM1, Temp, Idx)
            Idx = I
            Temp = GetSlice(PVM2, I)
            MatrixNultiply(GetSlice(PN, 1), GetSlice(BF, 1), Temp, 4)
            ReplaceSlice(PVM2, Temp, Idx)
            ' Member I-1 was scaled on the previous iteration, so both sides of the joint carry
            ' the same scaling before they are averaged.
            If I <> 1 Then
                M = 0
                For LC = 1 To 4
                    For L = 1 To 3
                        Dim IsLRFD7 As Boolean = False
                        If LC = 4 And PipeSpec = Specification.LRFD7thEd Then IsLRFD7 = True
                        If SYST = 4 And Not IsLRFD7 Then
                            PVM1(L, LC, I) = PVM1(L, LC, I) * PM(LC)
                            PVM2(L, LC, I) = PVM2(L, LC, I) * PM(LC)
                            If L = 3 Then
                                PVM1(L, LC, I) = PVM1(L, LC, I) * 2 * SPRADI
                                PVM2(L, LC, I) = PVM2(L, LC, I) * 2 * SPRADI
                            End If
                        ElseIf IsLRFD7 AndAlso L = 3 Then
                            PVM1(L, LC, I) = PVM1(L, LC, I) * 2 * SPRADI
                            PVM2(L, LC, I) = PVM2(L, LC, I) * 2 * SPRADI
                        End If
                        M += 1
                        ' Each joint value is the mean of member I's start value and the negated
                        ' end value of member I-1. For example, 10 and -10 give 10. M runs through
                        ' 12 slots, with three components for each of the four load cases.
                        COMPN(M) = (PVM1(L, LC, I) - PVM2(L, LC, I - 1)) / 2
                    Next L
                Next LC
                DEG = (I - 1) * 5.0
                If IDBUG >= 2 And IP = 1 Then
                    Print(III, Space(2) & PadText(I, "2") & Space(5))
                    Print(III, PadText(DEG, "F4.0") & Space(3))
                    For N = 1 To 3
                        If N <> 3 Then
                            Print(III, PadText(COMPN(N) * conv(unit, 20), "F10.2"))
                        Else
                            Print(III, PadText(COMPN(N) * conv(unit, 19), "F10.2"))
                        End If
                    Next N
                    Print(III, Space(2))
                    For N = 4 To 6
                        If N <> 6 Then
                            Print(III, PadText(COMPN(N) * conv(unit, 20), "F10.2"))
                        Else
                            Print(III, PadText(COMPN(N) * conv(unit, 19), "F10.2"))
                        End If
                    Next N
                    PrintLine(III)
                End If
            Else
                ' At joint 1 there is no member before it, so the reactions for cases 1 and 2 are
                ' printed instead.
                If IDBUG >= 2 And IP = 1 Then
                    Print(III, Space(2) & PadText(I, "2") & Space(5))
                    Print(III, PadText(DEG, "F4.0") & Space(3))
                    'print the thrust at the end of the member
                    For N = 1 To 3
                        If N <> 3 Then
                            Print(III, PadText(REAC(N, 1, 1) * conv(unit, 20), "F10.2"))
                        Else
                            Print(III, PadText(REAC(N, 1, 1) * conv(unit, 19), "F10.2"))
                        End If
                    Next N
                    Print(III, Space(2))
                    For N = 1 To 3
                        If N <> 3 Then
                            Print(III, PadText(REAC(N, 2, 1) * conv(unit, 20), "F10.2"))
                        Else
                            Print(III, PadText(REAC(N, 2, 1) * conv(unit, 19), "F10.2"))
                        End If
                    Next N
                    PrintLine(III)
                End If
                ' The joint 1 member is scaled here because the I <> 1 branch above never handles
                ' it.
                If SYST = 4 Then
                    For LC = 1 To 4
                        For L = 1 To 3
                            Dim IsLRFD7 As Boolean = False
                            If LC = 4 And PipeSpec = Specification.LRFD7thEd Then IsLRFD7 = True
                            If Not IsLRFD7 Then
                                PVM1(L, LC, I) = PVM1(L, LC, I) * PM(LC)
                                PVM2(L, LC, I) = PVM2(L, LC, I) * PM(LC)
                                If L = 3 Then
                                    PVM1(L, LC, I) = PVM1(L, LC, I) * 2 * SPRADI
                                    PVM2(L, LC, I) = PVM2(L, LC, I) * 2 * SPRADI
                                End If
                            ElseIf IsLRFD7 AndAlso L = 3 Then
                                PVM1(L, LC, I) = PVM1(L, LC, I) * 2 * SPRADI
                                PVM2(L, LC, I) = PVM2(L, LC, I) * 2 * SPRADI
                            End If
                        Next L
                    Next LC
                End If
            End If
        Next I
        ' Joint 37 at 180 degrees prints the joint 37 reactions from NodalForces, which have
        ' already had their moment sign flipped.
        If IDBUG >= 2 Then
            I = 37
            DEG = 180.0
            If IP = 1 Then
                Print(III, Space(2) & PadText(I, "2") & Space(5))
                Print(III, PadText(DEG, "F4.0") & Space(3))
                For N = 1 To 3
                    If N <> 3 Then
                        Print(III, PadText(REAC(N, 1, 2) * conv(unit, 20), "F10.2"))
                    Else
                        Print(III, PadText(REAC(N, 1, 2) * conv(unit, 19), "F10.2"))
                    End If
                Next N
                Print(III, Space(2))
                For N = 1 To 3
                    If N <> 3 Then
                        Print(III, PadText(REAC(N, 2, 2) * conv(unit, 20), "F10.2"))
                    Else
                        Print(III, PadText(REAC(N, 2, 2) * conv(unit, 19), "F10.2"))
                    End If
                Next N
                PrintLine(III)
            End If
        End If
        If IDBUG >= 2 Then
            If IP = 1 Then PrintLine(III, " ")
            If IP = 1 Then
                If unit = 1 Then
                    PrintLine(III, String.Format("{0}{1}SERVICE LOAD FORCES", RepString(2, vbCrLf), Space(30)))
                    PrintLine(III, Space(12) & "N=THRUST(KIPS/FT) V=SHEAR(KIPS/FT), M=MOMENT(IN.KIPS/FT)")
                    PrintLine(III, vbCrLf)
                    PrintLine(III, String.Format("{0}FLUID LOAD{1}LIVE LOAD", Space(26), Space(23)))
                    PrintLine(III, String.Format("{0}DEG FROM {1}  {2}", Space(7), RepString(30, "-"), RepString(30, "-")))
                    PrintLine(III, String.Format(" JOINT VERTICAL{0}N{1}V{2}M{3}N{4}V{5}M", Space(7), Space(9), Space(9), Space(11), Space(9), Space(9)))
                Else
                    PrintLine(III, String.Format("{0}{1}SERVICE LOAD FORCES", RepString(2, vbCrLf), Space(30)))
                    PrintLine(III, Space(12) & "N=THRUST(kN/m) V=SHEAR(kN/m), M=MOMENT(kN-m/m)")
                    PrintLine(III, vbCrLf)
                    PrintLine(III, String.Format("{0}FLUID LOAD{1}LIVE LOAD", Space(26), Space(23)))
                    PrintLine(III, String.Format("{0}DEG FROM {1}  {2}", Space(7), RepString(30, "-"), RepString(30, "-")))
                    PrintLine(III, String.Format(" JOINT VERTICAL{0}N{1}V{2}M{3}N{4}V{5}M", Space(7), Space(9), Space(9), Space(11), Space(9), Space(9)))
                End If
            End If
        End If
        ' The second pass repeats the same calculation so the load case 3 and 4 table can be
        ' printed. It leaves PVM1 and PVM2 in the same final state as the first pass.
        DEG = 0.0
        For I = 1 To 36
            Dim PN(3, 3) As Double
            PN(1, 1) = CO(I)
            PN(1, 2) = SI(I)
            PN(1, 3) = 0.0
            PN(2, 1) = -SI(I)
            PN(2, 2) = CO(I)
            PN(2, 3) = 0.0
            PN(3, 1) = 0.0
            PN(3, 2) = 0.0
            PN(3, 3) = 1.0
            Dim PL(3, 3) As Double
            For L = 1 To 3
                For K = 1 To 3
                    PL(K, L) = K12(L, K, I)
                Next K
            Next L

            Idx = 0
            Temp = GetSlice(A0, 1)
            MatrixNultiply(GetSlice(K1, I), GetSlice(UN, I), Temp, 4)
            ReplaceSlice(A0, Temp, Idx)
            MatrixNultiply(GetSlice(K12, I), GetSlice(UN, I + 1), AC, 4)
            Idx = 0
            Temp = GetSlice(B0, 1)
            MatrixNultiply(GetSlice(PL, 1), GetSlice(UN, I), Temp, 4)
            ReplaceSlice(B0, Temp, Idx)
            ' This index is ignored here as well, since AE is 2D.
            Idx = I + 1
            Temp = GetSlice(AE, 1)
            MatrixNultiply(GetSlice(K2, I), GetSlice(UN, I + 1), Temp, 4)
            ReplaceSlice(AE, Temp, Idx)
            For K = 1 To 3
                For J = 1 To 4
                    BD(K, J) = A0(K, J) - F1(K, J, I) + AC(K, J)
                    BF(K, J) = B0(K, J) - F2(K, J, I) + AE(K, J)
                Next J
            Next K

            Idx = I
            Temp = GetSlice(PVM1, I)
            MatrixNultiply(GetSlice(PN, 1), GetSlice(BD, 1), Temp, 4)
            ReplaceSlice(PVM1, Temp, Idx)
            Idx = I
            Temp = GetSlice(PVM2, I)
            MatrixNultiply(GetSlice(PN, 1), GetSlice(BF, 1), Temp, 4)
            ReplaceSlice(PVM2, Temp, Idx)
            If I <> 1 Then
                M = 0
                For LC = 1 To 4
                    For L = 1 To 3
                        Dim IsLRFD7 As Boolean = False
                        If LC = 4 And PipeSpec = Specification.LRFD7thEd Then IsLRFD7 = True
                        If SYST = 4 And Not IsLRFD7 Then
                            PVM1(L, LC, I) = PVM1(L, LC, I) * PM(LC)
                            PVM2(L, LC, I) = PVM2(L, LC, I) * PM(LC)
                            If L = 3 Then
                                PVM1(L, LC, I) = PVM1(L, LC, I) * 2 * SPRADI
                                PVM2(L, LC, I) = PVM2(L, LC, I) * 2 * SPRADI
                            End If
                        ElseIf IsLRFD7 AndAlso L = 3 Then
                            PVM1(L, LC, I) = PVM1(L, LC, I) * 2 * SPRADI
                            PVM2(L, LC, I) = PVM2(L, LC, I) * 2 * SPRADI
                        End If
                        M += 1
                        COMPN(M) = (PVM1(L, LC, I) - PVM2(L, LC, I - 1)) / 2
                    Next L
                Next LC
                DEG = (I - 1) * 5.0
                If IDBUG >= 2 And IP = 1 Then
                    Print(III, Space(2) & PadText(I, "2") & Space(5))
                    Print(III, PadText(DEG, "F4.0") & Space(3))
                    ' Slots 7 to 12 hold load cases 3 and 4.
                    For N = 7 To 9
                        If N <> 9 Then
                            Print(III, PadText(COMPN(N) * conv(unit, 20), "F10.2"))
                        Else
                            Print(III, PadText(COMPN(N) * conv(unit, 19), "F10.2"))
                        End If
                    Next N
                    Print(III, Space(2))
                    For N = 10 To 12
                        If N <> 12 Then
                            Print(III, PadText(COMPN(N) * conv(unit, 20), "F10.2"))
                        Else
                            Print(III, PadText(COMPN(N) * conv(unit, 19), "F10.2"))
                        End If
                    Next N
                    PrintLine(III)
                End If
            Else
                If IDBUG >= 2 And IP = 1 Then
                    Print(III, Space(2) & PadText(I, "2") & Space(5))
                    Print(III, PadText(DEG, "F4.0") & Space(3))
                    For N = 1 To 3
                        If N <> 3 Then
                            Print(III, PadText(REAC(N, 3, 1) * conv(unit, 20), "F10.2"))
                        Else
                            Print(III, PadText(REAC(N, 3, 1) * conv(unit, 19), "F10.2"))
                        End If
                    Next N
                    Print(III, Space(2))
                    For N = 1 To 3
                        If N <> 3 Then
                            Print(III, PadText(REAC(N, 4, 1) * conv(unit, 20), "F10.2"))
                        Else
                            Print(III, PadText(REAC(N, 4, 1) * conv(unit, 19), "F10.2"))
                        End If
                    Next N
                    PrintLine(III)
                End If
                ' Unlike the first pass, under LRFD7thEd load case 4 scales only the moment of
                ' member 1. The other components stay unscaled.
                If SYST = 4 Then
                    For LC = 1 To 4
                        Dim IsLRFD7 As Boolean = False
                        If LC = 4 And PipeSpec = Specification.LRFD7thEd Then IsLRFD7 = True
                        If Not IsLRFD7 Then
                            For L = 1 To 3
                                PVM1(L, LC, I) = PVM1(L, LC, I) * PM(LC)
                                PVM2(L, LC, I) = PVM2(L, LC, I) * PM(LC)
                                If L = 3 Then
                                    PVM1(L, LC, I) = PVM1(L, LC, I) * 2 * SPRADI
                                    PVM2(L, LC, I) = PVM2(L, LC, I) * 2 * SPRADI
                                End If
                            Next L
                        ElseIf IsLRFD7 Then
                            PVM1(3, LC, I) = PVM1(3, LC, I) * 2 * SPRADI
                            PVM2(3, LC, I) = PVM2(3, LC, I) * 2 * SPRADI
                        End If
                    Next LC
                End If
            End If
        Next I
        If IDBUG >= 2 Then
            I = 37
            DEG = 180
            If IP = 1 Then
                Print(III, Space(2) & PadText(I, "2") & Space(5))
                Print(III, PadText(DEG, "F4.0") & Space(3))
                For N = 1 To 3
                    If N <> 3 Then
                        Print(III, PadText(REAC(N, 3, 2) * conv(unit, 20), "F10.2"))
                    Else
                        Print(III, PadText(REAC(N, 3, 2) * conv(unit, 19), "F10.2"))
                    End If
                Next N
                Print(III, Space(2))
                For N = 1 To 3
                    If N <> 3 Then
                        Print(III, PadText(REAC(N, 4, 2) * conv(unit, 20), "F10.2"))
                    Else
                        Print(III, PadText(REAC(N, 4, 2) * conv(unit, 19), "F10.2"))
                    End If
                Next N
                PrintLine(III)
            End If
            If IDBUG >= 2 Then
                ' Repeats the NodalForces formula for FP so the pressure thrust can be printed.
                FP = -HP * 0.4335 * Radius1 * 12.0 / 1000
                If SYST = 4 Then
                    FP = -HP * 0.4335 * (SPRADI - THP / 2) * 12.0 / 1000.0
                End If
                If IP = 1 Then
                    Print(III, RepString(2, vbCrLf))
                    If unit = 1 Then
                        PrintLine(III, String.Format("{0}THRUST (KIPS/FT) AT EACH JOINT DUE TO FLUID PRESSURE  =  {1}", Space(12), PadText(FP * conv(unit, 20), "F7.2")))
                    Else
                        PrintLine(III, String.Format("{0}THRUST (kN/m) AT EACH JOINT DUE TO FLUID PRESSURE  =  {1}", Space(12), PadText(FP * conv(unit, 20), "F7.2")))
                    End If
                End If
            End If
        End If

        If IDBUG >= 1 And IP = 1 Then PrintLine(III, " ")
    End Sub

    ''' <summary>
    ''' Treats the memory at arr's address as a Variant. If the &amp;H2000 flag is set in its
    ''' leading type word, it follows the pointer stored 8 bytes in, through one extra level when
    ''' &amp;H4000 is also set. It then returns the first 16-bit field of the structure found there,
    ''' which in a SAFEARRAY is the dimension count. In every other case it returns 0.
    ''' </summary>
    Public Function GetArrayDimensions(ByRef arr As Double) As Short
        Dim addr As Long
        Dim res As Long
        Dim pSA As Integer
        CopyMemory(pSA, VarPtrSupport.VarPtr(arr), 2)
        ' The &H4000 flag means the slot holds a pointer to the array pointer, not the array
        ' pointer itself.
        If (pSA And &H2000) Then
            If (pSA And &H4000) Then
                CopyMemory(addr, VarPtrSupport.VarPtr(arr) + 8, 4)
                CopyMemory(res, addr, 4)
            Else
                CopyMemory(res, VarPtrSupport.VarPtr(arr) + 8, 4)
            End If
            If res <> 0& Then
                ' get cFeatures from the SAFEARRAY structure
                CopyMemory(GetArrayDimensions, res, 2)
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns a fresh 2D copy. For a rank-2 array it copies the whole array; for a rank-3 array it
    ''' copies plane idx of the third index. Only indices from 1 upward are copied, and row and
    ''' column 0 of the result stay zero. Any other rank returns Nothing.
    ''' </summary>
    Function GetSlice(ByRef tmpM As Object, Optional ByRef idx As Integer = 1) As Double(,)
        Dim tmpRet(,) As Double
        Dim i, j, tmpInner As Integer
        Select Case CShort(DirectCast(tmpM, Array).Rank)
            Case 2
                Dim tmpUB As Integer = UBound(tmpM, 1)
                tmpInner = UBound(tmpM, 2)
                ' The result is sized from the source bounds, so it always matches the 3 by 3 or 3
                ' by 4 blocks used here.
                ReDim tmpRet(tmpUB, tmpInner)
                For i = 1 To tmpUB
                    For j = 1 To tmpInner
                        tmpRet(i, j) = tmpM(i, j)
                    Next j
                Next i
                GetSlice = tmpRet
            Case 3
                Dim tmpUB As Integer = UBound(tmpM, 1)
                tmpInner = UBound(tmpM, 2)
                ReDim tmpRet(tmpUB, tmpInner)
                For i = 1 To tmpUB
                    For j = 1 To tmpInner
                        tmpRet(i, j) = tmpM(i, j, idx)
                    Next j
                Next i
                GetSlice = tmpRet
        End Select
    End Function

    ''' <summary>
    ''' Returns column 1 of plane idx as a vector, with element 0 left at zero. Displacements uses
    ''' it to size the output for joint 36.
    ''' </summary>
    Public Function GetRow(ByRef tmpM As Double(,,), ByRef idx As Integer) As Double()
        Dim tmpUB As Integer = UBound(tmpM, 1)
        Dim tmpRet(tmpUB) As Double
        Dim i As Integer
        For i = 1 To tmpUB
            tmpRet(i) = tmpM(i, 1, idx)
        Next i
        Return tmpRet
    End Function

    ''' <summary>
    ''' Writes Src back into Targ. A 2D target takes the whole source and ignores tmpIDX. A 3D
    ''' target takes a 2D source into plane tmpIDX, or a 1D source into Targ(1..3, 1, tmpIDX). Loops
    ''' run from LBound, so the zero row and column produced by GetSlice are copied too.
    ''' </summary>
    Public Sub ReplaceSlice(ByRef Targ As Object, ByRef Src As Object, ByRef tmpIDX As Integer)
        Dim i, j As Integer
        Dim DimsT, DimsS As Short
        DimsT = CShort(DirectCast(Targ, Array).Rank)
        DimsS = CShort(DirectCast(Src, Array).Rank)
        Select Case DimsT
            Case 2
                For i = LBound(Src, 1) To UBound(Src, 1)
                    For j = LBound(Src, 2) To UBound(Src, 2)
                        Targ(i, j) = Src(i, j)
                    Next j
                Next i
            Case 3
                ' A 1D source always writes exactly elements 1 to 3.
                If DimsS = 1 Then
                    For i = 1 To 3
                        Targ(i, 1, tmpIDX) = Src(i)
                    Next i
                Else
                    For i = LBound(Src, 1) To UBound(Src, 1)
                        For j = LBound(Src, 2) To UBound(Src, 2)
                            Targ(i, j, tmpIDX) = Src(i, j)
                        Next j
                    Next i
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Inverts a 3x3 matrix by dividing its cofactors by the determinant, using entries 1 to 3
    ''' only. A and B must be separate arrays, because A is read while B is written.
    ''' </summary>
    Public Sub InvertMatrix(ByRef A(,) As Double, ByRef B(,) As Double)
        'CALCULATE THE INVERSE OF MATRIX A AND PUT IT INTO MATRIX B
        Dim Dnm As Double = A(1, 1) * A(2, 2) * A(3, 3) + A(1, 2) * A(2, 3) * A(3, 1) + A(1, 3) * A(2, 1) * A(3, 2) - A(3, 1) * A(2, 2) * A(1, 3) - A(3, 2) * A(2, 3) * A(1, 1) - A(3, 3) * A(2, 1) * A(1, 2)
        ' For example, diag(2, 4, 5) has Dnm = 40, so B(1,1) = 20/40 = 0.5. A zero determinant
        ' divides by zero without any check.
        B(1, 1) = (A(2, 2) * A(3, 3) - A(2, 3) * A(3, 2)) / Dnm
        B(1, 2) = -(A(1, 2) * A(3, 3) - A(3, 2) * A(1, 3)) / Dnm
        B(1, 3) = (A(1, 2) * A(2, 3) - A(2, 2) * A(1, 3)) / Dnm
        B(2, 1) = -(A(2, 1) * A(3, 3) - A(3, 1) * A(2, 3)) / Dnm
        B(2, 2) = (A(1, 1) * A(3, 3) - A(1, 3) * A(3, 1)) / Dnm
        B(2, 3) = -(A(1, 1) * A(2, 3) - A(2, 1) * A(1, 3)) / Dnm
        B(3, 1) = (A(2, 1) * A(3, 2) - A(3, 1) * A(2, 2)) / Dnm
        B(3, 2) = -(A(1, 1) * A(3, 2) - A(3, 1) * A(1, 2)) / Dnm
        B(3, 3) = (A(1, 1) * A(2, 2) - A(2, 1) * A(1, 2)) / Dnm
    End Sub

    ''' <summary>
    ''' C = A*B for 3x3 blocks. C is cleared entry by entry as it is built, so it must not be the
    ''' same array as A or B.
    ''' </summary>
    Public Sub MatrixMultiply(ByRef A(,) As Double, ByRef B(,) As Double, ByRef C(,) As Double)
        'COMPUTES MATRIX MULTIPLICATION OF A(I,K)B(K,J)C(I,J) = A(I,1)B(1,J)
        'K-SUBROUTINE PARAMETER
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        For i = 1 To 3
            For j = 1 To 3
                C(i, j) = 0.0
                For k = 1 To 3
                    C(i, j) += A(i, k) * B(k, j)
                Next k
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' C = A*B, where A is 3x3 and B and C have M columns; M is 4 wherever the four load cases are
    ''' carried.
    ''' </summary>
    Public Sub MatrixNultiply(ByRef A(,) As Double, ByRef B(,) As Double, ByRef C(,) As Double, ByRef M As Integer)
        'Computes matrix multiply subroutine PD(2, 4)
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        For i = 1 To 3

            For j = 1 To M
                C(i, j) = 0.0

                For k = 1 To 3
                    C(i, j) += A(i, k) * B(k, j)
                Next k
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Computes Y = A*X, so Y(j) sums A(j, i)*X(i) over i. Displacements uses it to apply the
    ''' inverted block to a single column. Y must be separate from X.
    ''' </summary>
    Public Sub MatrixMultiply(ByRef X() As Double, ByRef A(,) As Double, ByRef Y() As Double)
        'COMPUTES MATRIX MULTIPLICATION OF X(K)A(K,J)Y(J) = X(I)A(I,J)
        Dim i As Integer
        Dim j As Integer

        For j = 1 To 3
            Y(j) = 0.0
            For i = 1 To 3
                Y(j) = Y(j) + A(j, i) * X(i)
            Next i
        Next j
    End Sub

End Module
