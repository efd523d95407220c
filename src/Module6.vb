' Turns pipe-ring load cases into joint pressures and member end forces for a ring of 37 joints.
' DeadLoads or DeadLoads_Heger fill the self-weight, earth and fluid arrays (DLPR/DLPT, SLPR/SLPT,
' FLPR/FLPT), and LiveLoads or LiveLoads_Heger fill WLPR/WLPT. In each array, slot 2 of a joint
' serves the member that starts there and slot 1 serves the member that ends there. The same
' routines record band-edge joints in JTRANS and replacement end pressures in TRANSP, which
' LoadVector swaps in while it converts one set into F1/F2 forces. LiveLoads reads module values
' that DeadLoads sets, such as PBOTFAC, NBOTX, R3, PW, w and B7.
Option Strict Off
Imports System.Math
Imports VB = Microsoft.VisualBasic

Module Module6

   ''' <summary>
   ''' Edge of the top pressure band, snapped to a joint's X by the searches in DeadLoads and
   ''' SetLLPressures_LRFD7th. The top pressure is then spread over NTOPX (w/(2*NTOPX)) or rescaled
   ''' by U4/NTOPX, so the band total does not depend on where the snap lands.
   ''' </summary>
   Public NTOPX As Double
   ''' <summary>
   ''' PA5 through PA6 hold the current joint's pressure ordinates inside the Heger loops. Each pass
   ''' of DeadLoads_Heger and LiveLoads_Heger overwrites them, so after a call they hold the values
   ''' of the last joint each loop visited.
   ''' </summary>
   Public PA5 As Double
   Public PA3 As Double
   Public PA2B As Double
   Public PA1B As Double
   Public PA1A As Double
   Public PA2A As Double
   Public PA2C As Double
   Public PA4 As Double
   Public PA6 As Double
   ''' <summary>
   ''' AREA1X and AREA2X split a total of 0.5 between SAREA(1) and SAREA(2) in proportion. For
   ''' example, SAREA(1)=1 and SAREA(2)=3 give 0.125 and 0.375. Both Heger routines recompute them
   ''' before they are used.
   ''' </summary>
   Private AREA1X As Double
   Private AREA2X As Double


   ''' <summary>
   ''' Fills the self-weight, earth and fluid pressure sets for pType 1 (cosine-shaped pressures
   ''' scaled to w) or pType 2 (rectangular top and bottom bands plus a linear lateral band). It
   ''' records the transition joints for LoadVector. It then rescales each reaction so that its
   ''' trapezoid-summed vertical resultant matches the weight it balances. The GoTo labels route the
   ''' two cases: pType 2 skips the cosine integrals and the earth loop, while pType 1 skips the
   ''' band searches.
   ''' </summary>
   Public Sub DeadLoads()

      Dim I As Integer
      Dim J As Integer
      Dim K As Integer
      Dim M As Integer
      Dim A1 As Double
      Dim COEFF As Double
      Dim SCOEF As Double
      Dim RES As Double
      Dim GAM1 As Double
      Dim GAM5 As Double
      Dim SEG As Double
      Dim U4 As Double
      Dim U2 As Double
      Dim TCOR As Double
      Dim NTOPY As Double
      Dim NBOTY As Double
      Dim YTOP As Double
      Dim YBOT As Double
      Dim NBOT As Double
      Dim NTOP As Double
      Dim VERTSUM As Double
      Dim RADSUM As Double
      Dim DLFACB As Double
      Dim DLFACF As Double
      Dim DD As Double
      Dim XXJ3 As Double
      Dim XXJ1 As Double
      Dim XXJ2 As Double
      Dim PD As Double
      Dim DL1 As Double
      Dim GAM5S As Double
      Dim TRANSL As Double
      Dim PWTRAN As Double
      Dim FLTRAN As Double
      Dim XJ1 As Double
      Dim PHTB As Double
      Dim FACT As Double
      Dim Y1 As Double
      Dim Y0 As Double
      Dim PTOP As Double
      Dim AKS As Double
      Dim XX3 As Double
      Dim XX4 As Double
      Dim DLFAC(37) As Double
      Dim SLFAC(37) As Double
      Dim FLFAC(37) As Double
      Dim FLFAC2(37) As Double
      Dim FLFAC3(37) As Double
      Dim DLFAC3(37) As Double
      Dim BRFAC(37) As Double
      Dim BRFAC2(37) As Double
      Dim B6(37) As Double
      Dim SCON(37) As Double

      ' Every array is cleared for all 37 joints first. Each pType writes only some of them, so
      ' later readers see zeros instead of values left from an earlier case. WLPR/WLPT and BRFAC
      ' are cleared here as well.
      For J = 1 To 37
         For I = 1 To 2
            DLPR(J, I) = 0.0#
            DLPT(J, I) = 0.0#
            SLPR(J, I) = 0.0#
            SLPT(J, I) = 0.0#
            WLPR(J, I) = 0.0#
            WLPT(J, I) = 0.0#
            FLPR(J, I) = 0.0#
            FLPT(J, I) = 0.0#
         Next I
         BRFAC(J) = 0
      Next J

      'STORE SPECIFIED VALUES
      NTOPY = PressureLatTop
      ' These three inputs are overwritten with scaled working values below. At the end they are
      ' reassigned from these copies divided by 12000, so on return they equal the entry values
      ' over 12000, not the entry values themselves.
      NBOTY = PressureLatBot
      PTOP = PressureTop
      'DETERMINE LEVEL OF FREE FLUID
      YTOP = Y(37) - WallThickenss / 2.0#
      ' Walks down from joint 37. YTOP keeps the last outer-surface level that is still at or
      ' above Y(1)+FluidDepth+WallThickenss/2, so the fluid head is measured from a joint level
      ' rather than the exact depth. If joint 37 already falls below, YTOP stays at
      ' Y(37)-WallThickenss/2.
      For J = 1 To 37
         YBOT = Y(38 - J) + WallThickenss / 2.0# * System.Math.Cos(A(38 - J))
         If YBOT < FluidDepth + Y(1) + WallThickenss / 2.0# Then Exit For
         YTOP = YBOT
      Next J
      ' Accumulators start at zero and the normalising divisors SEG, DLFACB and DLFACF start at 1.
      ' A branch that never recomputes a divisor therefore divides by 1 instead of zero.
      VERTSUM = 0.0#
      RADSUM = 0.0#
      PWTRAN = 0.0#
      TRANSL = 0.0#
      U2 = 0.0#
      NBOT = 0.0#
      NTOP = 0.0#
      SEG = 1.0#
      DLFACB = 1.0#
      DLFACF = 1.0#
      B2 = 0.0#
      B7 = 0.0#
      PW = 0.0#
      ' LoadVector applies the TRANSP overrides only when dist is not 1, so copying pType here
      ' decides whether the band-edge values are used.
      dist = pType

      'INITIALIZE TRANSITION LOADS VECTOR
      LTRANS = 0
      For J = 1 To 4
         For K = 1 To 4
            JTRANS(J, K) = 0
            For I = 1 To 2
               TRANSP(J, K, I) = 0.0#
            Next I
         Next K
      Next J

      '   JTRANS(J-K)  J=LOCATION IN THE VECTOR TRANSP(I-J-K),AJ=ORDINATE OF SLOPE=0 POINTS
      '   DUE TO APPLIED MOVING LOADS.  IT IS USED TO CALCULATE THE MOVING LOAD CONTRIBUTION
      '   TO THE LOAD AT THE INTERSECTION OF TWO SEGMENTS.
      '   I=1    RADIAL PRESSURE(positive inwards)
      '   I=2    TANGENTIAL PRESSURE(positive in the direction of the drawn circle)
      '   J=1    SOIL LOAD
      '   J=2    MOVING LOADS
      '   J=3    FLUID LOADS
      '   J=4    LIVE LOADS(INTERSECTION OF COVER AND LATERAL PRESSURE GREATER THAN ZERO)
      '   K=1    FIXED AND FREE ENDS OF PIPE
      '   K=2    POINT OF INTERSECTION OF COVER AND LATERAL PRESSURE
      '   K=3    TOP OF PIPE
      '   K=4    INTERSECTION OF COVER PRESSURE AND LIVE LOAD GREATER THAN ZERO


      'CALCULATE THE WEIGHT
      GAM1 = GammaS
      ' Default total vertical load from GammaS, HH, the section size and Fill. For SYST 3 it is
      ' replaced by PressureTop acting across the top band of both halves; TopLoadWidth is stored
      ' as a percentage, as SetValues_LRFD7th_UniformLLDistribution shows, hence the /100.
      w = GAM1 * HH * (WallThickenss + Radius1 + U) * (Fill + (Radius2 - V + WallThickenss) / 56.0#) / 6000.0#
      'UNIT CONVERSION FROM PSI AND FT. MUST HAVE CONSISTENT UNITS
      If SYST = 3 Then
         w = PressureTop / 1000.0# * TopLoadWidth / 100.0# * 2.0# * (Radius1 + WallThickenss + U) / 12.0#
      End If
      'FIND RADIUS USED TO COMPUTE WEIGHT LOADS AND FLUID LOADS
      R3 = RADM1
      ' R3 is the radius that turns w, VERTSUM and B7 into pressure amplitudes. A nonzero EQUID
      ' replaces RADM1 with half of EQUID plus the wall.
      If EQUID <> 0 Then R3 = (EQUID + WallThickenss) / 2.0#
      'TRANSFER DATA FROM DEAD LOAD DATA STORAGE BLOCK TO WORKING VARIABLES
      TCOR = Radius1 + WallThickenss
      COEFF = Radius2 + WallThickenss
      ' pType 1 skips all band and lateral set-up and goes straight to the cosine amplitudes. U4
      ' and U2, computed next, are the band widths percentage times U+TCOR; for example, 86.6
      ' percent of 30 gives 25.98.
      If pType = 1.0# Then GoTo 140 'soil circular
      'DETERMINE LOCATION OF TOP HALF OF RECTANGULAR LOAD(TRAP)
      U4 = TopLoadWidth / 100.0# * (U + TCOR)
      'DETERMINE LOCATION OF BOTTOM HALF OF RECTANGULAR LOAD(TRAP)
      U2 = BotLoadWidth / 100.0# * (U + TCOR)
      '   DETERMINE B Angle WHICH CORRESPONDS TO THE FORWARD LOCATION OF THE BOTTOM
      '   HALF OF THE RECTANGULAR LOAD.  FIND THE JOINT BEHIND THE LOAD AND ASSIGN
      '   U2(X-LOCATION) TO NBOTX (B2 VALUE). FIND THE JOINT VECTOR COUNTER (PBOTFAC) OF THIS
      For J = 2 To 19
         ' Bracket search, assuming X rises from joint 1 to 19. A match needs X(J-1) <= U2 < X(J)
         ' and picks the joint behind the load edge: X(5)=10, X(6)=12 and U2=11 give NBOTX=10 and
         ' PBOTFAC=5. An exact hit X(J)=U2 picks joint J with NBOTX=U2. The loop does not stop at
         ' a match.
         If X(J) <= U2 Or X(J - 1) > U2 Then GoTo 20
         NBOTX = X(J - 1)
         PBOTFAC = CShort(J - 1)
         GoTo 30
20:      If X(J) <> U2 Then GoTo 30
         NBOTX = U2
         PBOTFAC = CShort(J)
30:   Next J
      ' Clamps U2 outside the searched range: below X(2) the bottom band ends at joint 2, and
      ' beyond X(19) it ends at joint 19.
      If U2 < X(2) Then
         NBOTX = X(2)
         PBOTFAC = 2
      End If
      If U2 > X(19) Then
         NBOTX = X(19)
         PBOTFAC = 19
      End If
      ' Mirror search over joints 19 to 36, where X falls toward the crown. A match needs X(J+1)
      ' <= U4 < X(J) and picks the joint ahead, J+1: X(30)=12, X(31)=9 and U4=10 give NTOPX=9 and
      ' PTOPFAC=31. A U4 beyond X(19) is clamped to joint 19 after the loop.
      For J = 19 To 36
         '   DETERMINE B Angle WHICH CORRESPONDS TO THE FOREWARD LOCATION OF THE Top
         '   HALF OF THE RECTANGULAR LOAD.  FIND THE JOINT FRONT THE LOAD AND ASSIGN
         '   U4(X-LOCATION) TO NTOPX (B7 VALUE). FIND THE JOINT VECTOR COUNTER (PTOPFAC) OF THIS.
         If X(J) <= U4 Or X(J + 1) > U4 Then GoTo 40
         NTOPX = X(J + 1)
         PTOPFAC = CShort(J + 1)
         GoTo 50
40:      If X(J) <> U4 Then GoTo 50
         NTOPX = U4
         PTOPFAC = CShort(J)
50:   Next J
      If U4 > X(19) Then
         NTOPX = X(19)
         PTOPFAC = 19
      End If
      ' The lateral band runs from GAM5S to GAM5. Working the algebra, GAM5-GAM5S equals
      ' HeightsideLoad and GAM5S equals Aprime-(COEFF-V). For SYST 2 the band height is therefore
      ' 2*(COEFF-V).
      If SYST = 2 Then HeightsideLoad = 2.0# * (COEFF - V)
      DL1 = 2.0# * (COEFF - V) - Aprime - HeightsideLoad
      GAM5 = COEFF - V - DL1
      GAM5S = -(COEFF - V - Aprime)

      ' LATN is the joint at or just below the band bottom: Y(J-1) <= GAM5S < Y(J) picks J-1, and
      ' Y1 takes that joint's Y. An exact hit sets Y1 to GAM5S. If Y(1) is already at or above
      ' GAM5S, LATN starts as joint 1; if GAM5S reaches Y(37), it becomes joint 37.
      If Y(1) < GAM5S Then GoTo 59
      Y1 = Y(1)
      LATN = 1

59:   For J = 2 To 37
         If Y(J) <= GAM5S Or Y(J - 1) > GAM5S Then GoTo 60
         Y1 = Y(J - 1)
         LATN = J - 1
         GoTo 70
60:      If Y(J) <> GAM5S Then GoTo 70
         LATN = J
         Y1 = GAM5S
70:   Next J
      If GAM5S >= Y(37) Then
         Y1 = Y(37)
         LATN = 37
      End If
      ' LATP is the joint at or just above the band top: Y(J-1) < GAM5 <= Y(J) picks J, and Y0
      ' takes its Y. The lateral load therefore covers joints LATN to LATP, a snapped span of
      ' height Y0-Y1.
      If Y(1) >= GAM5 Then
         Y0 = Y(1)
         LATP = 1
      End If
      If GAM5 >= Y(37) Then
         Y0 = Y(37)
         LATP = 37
      End If
      For J = 2 To 37
         If Y(J) < GAM5 Or Y(J - 1) >= GAM5 Then GoTo 90
         Y0 = Y(J)
         LATP = J
         GoTo 100
90:      If Y(J - 1) <> GAM5 Then GoTo 100
         Y0 = GAM5
         LATP = J - 1
100:  Next J
      ' Keeps Y0-Y1 nonzero, because both FACT and XXJ2 divide by it.
      If Y0 = Y1 Then Y1 = Y1 - 0.00001
      '   CONSIDER ARCHING AND ASSIGN CORRECT PRESSURE TO TOP BOTTOM AND LATP.
      'THIS CALCULATION ASSUMES THAT THE PRESSURE(FUNCTION) FOR THE CASE WITH A CONSTANT
      '   PRESSURE ON THE TOP BOTTOM HALF OF THE HORIZONTAL DIAMETER IS A STRAIGHT LINE
      '   BETWEEN THE TOP AND BOTTOM.  THE AREA UNDER THIS FUNCTION MUST BE EQUAL TO THE
      '   AREA UNDER THE FUNCTION FOR A CONSTANT PRESSURE BETWEEN +U AND -U WITH A HALF
      '   PARABOLIC PRESSURE(FUNCTION) FOR THE WALL ABOVE.  THE PARABOLIC
      '   PRESSURE(FUNCTION) VARIES FROM A PRETTY LARGE VALUE AT +U TO ZERO AT +U+H.
      If SYST = 3 Then
         ' For SYST 3, the factor U4/NTOPX re-spreads the top pressure from the exact width U4
         ' onto the snapped width NTOPX, so the band total is unchanged. Otherwise each half's top
         ' band carries w/2 over NTOPX.
         PressureTop = (1.0# / 12000.0#) * PressureTop * U4 / NTOPX
      Else
         PressureTop = w / (2.0# * NTOPX)
      End If
      ' PHTB is the opposite-signed bottom pressure whose resultant over NBOTX equals the top
      ' resultant over NTOPX. For example, PressureTop 1 on NTOPX 5 gives 5, so NBOTX 4 gives PHTB
      ' = -1.25.
      PHTB = -PressureTop * NTOPX / NBOTX
      ' USE THE SOIL WEIGHT AND ARCHING PRESSURE AT THE LATP AND LATN
      If SYST = 2 Then
         ' SYST 2 builds the lateral pressures from soil weight. The top value comes from Fill,
         ' and the bottom value adds LatPressCoeff times the band height GAM5-GAM5S.
         PressureLatTop = GammaS * Fill * LatPressCoeff / 12000.0#
         PressureLatBot = PressureLatTop + LatPressCoeff * (GAM5 - GAM5S) * GammaS / 144000.0#
         ' FACT shifts both ends by the same amount so the linear pressure over the snapped span
         ' Y0-Y1 has the same area as over the exact band. Example: ends 2 and 4 (mean 3), band 10
         ' and span 12 give FACT = 3*(10/12-1) = -0.5. The ends become 1.5 and 3.5, and 2.5*12
         ' equals 3*10.
         FACT = 0.5 * (PressureLatTop + PressureLatBot) * ((GAM5 - GAM5S) / (Y0 - Y1) - 1.0#)
         PressureLatTop = PressureLatTop + FACT
         PressureLatBot = PressureLatBot + FACT
      Else
         ' use the lateral  pressure
         FACT = 0.5 * (PressureLatTop + PressureLatBot) * ((GAM5 - GAM5S) / (Y0 - Y1) - 1.0#)
         ' Same area correction applied to the given lateral pressures, which are then divided by
         ' 12000 like PressureTop for SYST 3.
         PressureLatTop = (PressureLatTop + FACT) / 12000.0#
         PressureLatBot = (PressureLatBot + FACT) / 12000.0#
      End If

      ' FIND SLOPE
      XXJ2 = (PressureLatBot - PressureLatTop) / (Y0 - Y1)
      ' DEFINE PRESSURE VECTOR. TOP AND BOTTOM HALF STILL CONSIDERED SEPARATELY FOR BACKFILL CONTRIBUTION.
      For J = 1 To 19
         ' B6 holds each joint's vertical band pressure: PHTB on joints 1 to PBOTFAC, PressureTop
         ' on PTOPFAC to 37, and zero in between.
         If J > PBOTFAC Then
            B6(J) = 0.0#
         Else
            B6(J) = PHTB
         End If
         ' SCON follows the straight line that starts at PressureLatBot at Y(LATN) and falls by
         ' XXJ2 per unit Y, reaching PressureLatTop at Y0 when Y(LATN) equals Y1. It is zero
         ' outside LATN to LATP.
         If J < LATN Or J > LATP Then SCON(J) = 0.0# Else SCON(J) = PressureLatBot - XXJ2 * (Y(J) - Y(LATN))
      Next J
      ' When the top band reaches joint 19, that joint carries both bands, so PressureTop is added
      ' to whatever bottom value B6(19) already has.
      If PTOPFAC = 19 Then B6(19) = PressureTop + B6(19)
      For J = 20 To 37
         If J >= PTOPFAC Then
            B6(J) = PressureTop
         Else
            B6(J) = 0
         End If
         If J > LATP Or J < LATN Then SCON(J) = 0.0# Else SCON(J) = PressureLatBot - XXJ2 * (Y(J) - Y(LATN))
      Next J

      ' CALCULATE THE LOAD COMPONENTS TO BE APPLIED TO THE EXTERIOR DEGREES OF THE JOINTS.
      For J = 1 To 37
         ' Resolves SCON and B6 into radial and tangential parts at each joint. Slot 2 uses SI and
         ' CO of member J, the member starting at J; slot 1 uses those of member J-1. Joint 1 has
         ' no incoming member, so its slot 1 is left at zero.
         SLPT(J, 2) = (SCON(J) * System.Math.Cos(A(J)) * SI(J) + B6(J) * System.Math.Sin(A(J)) * System.Math.Abs(CO(J)))
         SLPR(J, 2) = SCON(J) * System.Math.Sin(A(J)) * SI(J) - B6(J) * System.Math.Cos(A(J)) * System.Math.Abs(CO(J))
         If J = 1 Then GoTo 135
         SLPT(J, 1) = SCON(J) * System.Math.Cos(A(J)) * SI(J - 1) + B6(J) * System.Math.Sin(A(J)) * System.Math.Abs(CO(J - 1))
         SLPR(J, 1) = SCON(J) * System.Math.Sin(A(J)) * SI(J - 1) - B6(J) * System.Math.Cos(A(J)) * System.Math.Abs(CO(J - 1))
135:  Next J
      ' Band-edge overrides. At each edge, LoadVector swaps in a value that keeps only the load
      ' component present beyond that edge, so a band stops at its edge joint instead of tapering
      ' across the next member. TRANSP(1) starts member PBOTFAC and TRANSP(4) ends member
      ' PTOPFAC-1, both with the lateral part only.
      If PTOPFAC = 19 And PBOTFAC = 19 Then GoTo 175
      TRANSP(1, 2, 2) = SCON(PBOTFAC) * System.Math.Cos(A(PBOTFAC)) * SI(PBOTFAC)
      TRANSP(4, 2, 2) = SCON(PTOPFAC) * System.Math.Cos(A(PTOPFAC)) * SI(PTOPFAC - 1)
      GoTo 185
175:  TRANSP(1, 2, 2) = PressureTop * System.Math.Sin(A(19)) * System.Math.Abs(CO(19))
      ' When both bands meet at joint 19, the tangential overrides take the vertical terms
      ' instead: PressureTop for the member starting at 19 and PHTB for the member ending there.
      TRANSP(4, 2, 2) = PHTB * System.Math.Sin(A(19)) * System.Math.Abs(CO(19))
185:  TRANSP(1, 2, 1) = SCON(PBOTFAC) * System.Math.Sin(A(PBOTFAC)) * SI(PBOTFAC)
      ' TRANSP(2) ends member LATN-1 and TRANSP(3) starts member LATP, each with only the vertical
      ' B6 part, so the lateral band stops at LATN and LATP. If LATN is joint 1, no member ends
      ' there and TRANSP(2) stays zero.
      If LATN <= 1 Then GoTo 200
      TRANSP(2, 2, 2) = B6(LATN) * System.Math.Sin(A(LATN)) * System.Math.Abs(CO(LATN - 1))
      TRANSP(2, 2, 1) = -B6(LATN) * System.Math.Cos(A(LATN)) * System.Math.Abs(CO(LATN - 1))
200:  TRANSP(3, 2, 2) = B6(LATP) * System.Math.Sin(A(LATP)) * System.Math.Abs(CO(LATP))
      TRANSP(3, 2, 1) = -B6(LATP) * System.Math.Cos(A(LATP)) * System.Math.Abs(CO(LATP))
      TRANSP(4, 2, 1) = SCON(PTOPFAC) * System.Math.Sin(A(PTOPFAC)) * SI(PTOPFAC - 1)
      ' JTRANS row 2 tells LoadVector where to apply TRANSP(1 to 4, 2, *). Entries 1 and 3 are
      ' matched against a member's start joint, and entries 2 and 4 against its end joint.
      JTRANS(2, 1) = PBOTFAC
      JTRANS(2, 2) = LATN
      JTRANS(2, 3) = LATP
      JTRANS(2, 4) = PTOPFAC
      ' pType 2 goes straight to the self-weight loop. pType 1, and any other value, evaluates the
      ' cosine amplitudes next.
      If pType = 2.0# Then GoTo 50480
140: ' START OF THE SOIL LOAD CALCULATION

      '***   PARTICULAR INTEGRALS OF THE FOURTH ORDER STATICALLY INDETERMINATE DIFFERENTIAL
      'EQUATION FOR THE FLEXURE OF A CIRCULAR RING SUPPORTED BY A LINEARLY ARCHING SOIL
      A1 = System.Math.Sin((PI / B - 1.0#) * B / 2.0#) / 2.0# / (PI / B - 1.0#)
      ' By product-to-sum, A1+D equals the integral of cos(PI/B*a)*cos(a) from 0 to B/2. As a
      ' result, SCOEF*cos(PI/B*A) over both halves at radius R3 has a vertical resultant of
      ' exactly w, since 2*R3*SCOEF*(A1+D) = w.
      D = System.Math.Sin((PI / B + 1.0#) * B / 2.0#) / 2.0# / (PI / B + 1.0#)
      SCOEF = w / 2.0# / R3 / (A1 + D)
      ' Same construction for the crown. PD is the arc from BS/2 to PI, and XXJ1+XXJ3 is the
      ' matching integral. The later sin(0.5*(A-BS/2)*PI/PD) equals cos(PI/(2*PD)*(PI-A)), so
      ' PressureTop likewise carries w in total and the pressure falls to zero at BS/2.
      PD = PI - BS / 2.0#
      XXJ1 = System.Math.Sin((PI / 2.0# / PD - 1.0#) * PD) / 2.0# / (PI / 2.0# / PD - 1.0#)
      XXJ3 = System.Math.Sin((PI / 2.0# / PD + 1.0#) * PD) / 2.0# / (PI / 2.0# / PD + 1.0#)
      PressureTop = w / 2.0# / R3 / (XXJ1 + XXJ3)

      ' DEAD LOAD CONTRIBUTION - pipe
50480: For J = 1 To 37
         DLFAC(J) = (J - 1) * 5.0#

         '   PREPARE DLPR AND DLPT CONTRIBUTION TO BUILT UP STRUCTURE PRESSURE FOR THE DEAD LOAD
         If J <> 1 Then
            If J <> 37 Then GoTo 50660
            GoTo 50671
         End If
         ' Joint 1 sets the base per-length wall weight, and joint 37 stores its negation. Every
         ' other joint reads these two values, so the loop must start at joint 1. Joint 37 keeps
         ' this value and only joins the summation below.
         DLPR(1, 1) = -WallThickenss * GammaC / 144000.0#
         DLPR(1, 2) = DLPR(1, 1)
         DLPR(37, 1) = -DLPR(1, 1)
         DLPR(37, 2) = DLPR(37, 1)
         DLPT(1, 1) = 0.0#
         DLPT(37, 1) = 0.0#
         BRFAC(J) = 0.0#
         DLPT(1, 2) = DLPT(1, 1)
         DLPT(37, 2) = DLPT(37, 1)
         GoTo 50671
50660:   DLPR(J, 1) = DLPR(1, 1) * System.Math.Cos(A(J))
         ' Each other joint resolves the same per-length weight: radial DLPR(1,1)*cos(A(J)), and
         ' tangential -DLPR(1,1)*sin(A(J)) through the negated copy in DLPR(37,1). Both slots get
         ' the same value.
         DLPT(J, 1) = DLPR(37, 1) * System.Math.Sin(A(J))
         DLPR(J, 2) = DLPR(J, 1)
         DLPT(J, 2) = DLPT(J, 1)
50671:   '   CALCULATE AND SUM INTEGRANDS OF INTEGRALS USED TO EVALUATE
         '   IMPLIED UNIFORM PRESSURE DUE TO ASSUMED BUILT UP STRUCTURE PRESSURE
         DLFAC3(J) = DLPR(J, 1) * System.Math.Cos(A(J)) - DLPT(J, 1) * System.Math.Sin(A(J))
         If J < 2 Then
            VERTSUM = 0.0#
         Else
            ' VERTSUM integrates the vertical self-weight component by trapezoids over ALEN(J-1).
            ' For example, values -0.2 and -0.4 over a length of 3 add -0.9. PW, on the next line,
            ' doubles each ALEN term, giving a whole-ring weight.
            VERTSUM = (DLFAC3(J) + DLFAC3(J - 1)) / 2.0# * ALEN(J - 1) + VERTSUM
         End If
         '   CALCULATE CONTRIBUTUION OF PIPE WEIGHT TO TOTAL WEIGHT
         PW = WallThickenss * GammaC * ALEN(J) * 2.0# / 144000.0# + PW

         '   DETERMINE THE ABSOLUTE VALUE OF THE TRANSITION LOAD FOR THE CASE OF SOIL LOAD,LOCAL
         '   BOTTOM OF PIPE RECTANGULAR SOIL LOAD AND NO LIVE LOAD.
         If pType = 1.0# Or BotLoadWidth_Wt = 0.0# Then GoTo 50840
         ' For pType 2 with a bottom reaction width, LTRANS and TRANSL snap U2 to the joint behind
         ' the edge, as in the earlier search. The search reruns on every pass of J with the same
         ' result.
         U2 = BotLoadWidth_Wt / 100.0# * (U + TCOR)
         For M = 2 To 19
            If X(M) <= U2 Or X(M - 1) >= U2 Then GoTo 50810
            TRANSL = X(M - 1)
            LTRANS = M - 1
            GoTo 50830
50810:      If X(M) <> U2 Then GoTo 50830
            TRANSL = U2
            LTRANS = M
50830:   Next M
         If U2 > (X(19)) Then
            TRANSL = X(19)
            LTRANS = 19
         End If
         ' TRANSP(1,1) takes the self-weight at LTRANS before the reaction is added further down,
         ' so member LTRANS starts without the bottom reaction.
         TRANSP(1, 1, 1) = DLPR(LTRANS, 2)
         TRANSP(1, 1, 2) = DLPT(LTRANS, 2)
         JTRANS(1, 1) = LTRANS
50840:   If pType = 2.0# Then GoTo 51040
         '   UNIT   LOAD RESULTING FROM UNIT SOIL LOAD
         SLPT(J, 1) = 0.0#
         ' pType 1 earth pressure by region of A(J): the cosine SCOEF*cos(PI/B*A) up to B/2, zero
         ' between B/2 and BS/2, and beyond BS/2 the crown curve, which is zero at BS/2 and
         ' reaches PressureTop where A(J) is PI.
         SLPT(J, 2) = 0.0#
         If A(J) > B / 2.0# Then GoTo 50900

         SLPR(J, 1) = SCOEF * System.Math.Cos(PI / B * A(J))
         SLPR(J, 2) = SLPR(J, 1)
         GoTo 50980
50900:   ' Additional bottom load as indicated by AASHTO '06 for circular pipe
         If A(J) > BS / 2.0# Then GoTo 50950
         SLPR(J, 1) = 0.0#
         SLPR(J, 2) = 0.0#
         GoTo 50980
50950:   SLPR(J, 1) = PressureTop * System.Math.Sin(0.5 * (A(J) - BS / 2.0#) * (PI / PD))
         SLPR(J, 2) = SLPR(J, 1)
50980:   SLFAC(J) = SLPR(J, 1) * System.Math.Cos(A(J))
         ' SLFAC is the vertical part. B2 integrates it over the region up to B/2 and NBOT over
         ' the rest, each trapezoid assigned by the A of its upper joint. These sums later show
         ' how far the discrete resultant strays from w.
         If J = 1 Then GoTo 51040
         If A(J) > (B / 2.0#) Then GoTo 51010
         B2 = (SLFAC(J) + SLFAC(J - 1)) / 2.0# * ALEN(J - 1) + B2
         GoTo 51040
51010:   NBOT = (SLFAC(J) + SLFAC(J - 1)) / 2.0# * ALEN(J - 1) + NBOT
51040:   FLPR(J, 1) = (YTOP - (Y(J) + WallThickenss / 2.0# * System.Math.Cos(A(J)))) * GammaF / 144000.0# * (-1.0#)
         ' Fluid pressure is the head from YTOP down to the joint's outer surface times GammaF,
         ' made negative. Joints above YTOP would come out positive, and are clamped to zero.
         If FLPR(J, 1) <= 0.0# Then GoTo 51050
         FLPR(J, 1) = 0.0#
51050:   FLPT(J, 1) = 0.0#
         FLPT(J, 2) = 0.0#
         FLFAC(J) = 0.0#
         FLFAC2(J) = FLPR(J, 1) * System.Math.Cos(A(J))
         ' DD is Radius1/RADM1 when Atan(U/V) < A(J) <= PI-Atan(U/V), and Radius2/RADM2 otherwise.
         ' It scales both the pressure and its share of B7.
         DD = Radius2 / RADM2
         If A(J) > PI - System.Math.Atan(U / V) Then GoTo 51070
         If A(J) <= System.Math.Atan(U / V) Then GoTo 51070
         DD = Radius1 / RADM1
51070:   FLPR(J, 1) = FLPR(J, 1) * DD
         FLPR(J, 2) = FLPR(J, 1)
         If J < 2 Then GoTo 51090
         ' B7 integrates the unscaled vertical fluid component times DD and is reset at joint 1,
         ' so each call starts afresh. LiveLoads prints -2*B7 as the fluid weight.
         B7 = (FLFAC2(J) + FLFAC2(J - 1)) / 2.0# * ALEN(J - 1) * DD + B7
         GoTo 51100
51090:   B7 = 0.0#
51100: Next J
      '   DETERMINE THE VALUE OF THE TRANSITION LOADS FOR THE CASES OF BACKFILL AND FLUID LOADS
      If pType = 1.0# Then GoTo 51200
      ' pType 2: a zero BotLoadWidth_Wt leaves the pipe weight without a reaction. pType 1 was
      ' routed to the bedding reaction just above.
      If BotLoadWidth_Wt = 0.0# Then GoTo 51500
      For J = 1 To 19
         If J > LTRANS Then GoTo 51180
         ' PWTRAN spreads PW over 2*TRANSL, so PWTRAN*2*TRANSL = PW; for example, PW 2 and TRANSL
         ' 10 give 0.1. It is added on joints 1 to LTRANS, skipping slot 1 of joint 1.
         PWTRAN = PW / (2.0# * TRANSL)
         If J = 1 Then GoTo 51150
         DLPR(J, 1) = DLPR(J, 1) + PWTRAN * System.Math.Cos(A(J)) * System.Math.Abs(CO(J - 1))
         DLPT(J, 1) = DLPT(J, 1) - PWTRAN * System.Math.Sin(A(J)) * System.Math.Abs(CO(J - 1))
51150:   DLPR(J, 2) = DLPR(J, 2) + PWTRAN * System.Math.Cos(A(J)) * System.Math.Abs(CO(J))
         DLPT(J, 2) = DLPT(J, 2) - PWTRAN * System.Math.Sin(A(J)) * System.Math.Abs(CO(J))
51180: Next J
      GoTo 51500
51200: ' DETERMINE THE BEDDING ANGLE
      ' A zero BedAngle_DL leaves the self-weight without a reaction and goes on to the fluid
      ' step.
      If BedAngle_DL = 0.0# Then GoTo 51500

      ' Finds the first joint from 2 to 19 where twice Atan(X(J)/XX3) in degrees, plus 2, exceeds
      ' BedAngle_DL. XX3 uses RADM2 less V, or RADM1 once A(J) is past Atan(U/V). BANGLE then
      ' becomes twice A of the joint before it.
      For J = 2 To 19
         AKS = A(J)
         ' An exact match with 2*A(J)*179.9/PI takes that joint directly, trimmed by 0.01.
         If BedAngle_DL = 2.0# * A(J) * 179.9 / PI Then
            BANGLE = 2.0# * A(J) - 0.01
            GoTo 51260
         End If
         XX3 = RADM2 * System.Math.Cos(AKS) - V
         If A(J) > System.Math.Atan(U / V) Then XX3 = RADM1 * System.Math.Cos(AKS)
         XX4 = 2.0# * System.Math.Atan(X(J) / XX3) * 180.0# / PI + 2.0#
         If BedAngle_DL < XX4 Then Exit For
      Next J

      ' J = 20 means the loop never exited, so BANGLE becomes 2*A(19) less 0.01. If 2*A(19) equals
      ' PI, the trim keeps PI/BANGLE-1 from being zero in the divisions below.
      If J <> 20 Then GoTo 51250
      BANGLE = 2.0# * A(J - 1) - 0.01
      GoTo 51260
51250: BANGLE = 2.0# * A(J - 1)
51260: If BANGLE = 0.0# Then GoTo 51500
      ' A1 and D are overwritten with the BANGLE integral. RES is then the cosine amplitude over
      ' BANGLE whose exact vertical resultant, by the same identity as SCOEF, is -VERTSUM.
      A1 = System.Math.Sin((PI / BANGLE - 1.0#) * BANGLE / 2.0#) / 2.0# / (PI / BANGLE - 1.0#)
      D = System.Math.Sin((PI / BANGLE + 1.0#) * BANGLE / 2.0#) / 2.0# / (PI / BANGLE + 1.0#)
      RES = -VERTSUM / R3 / (A1 + D) / 2.0#

      For J = 1 To 37
         If A(J) > BANGLE / 2.0# Then GoTo 51420
         BRFAC(J) = RES * System.Math.Cos(A(J) * PI / BANGLE)
         BRFAC2(J) = BRFAC(J) * System.Math.Cos(A(J))
         If J = 1 Then GoTo 51420
         RADSUM = (BRFAC2(J) + BRFAC2(J - 1)) / 2.0# * ALEN(J - 1) + RADSUM
51420: Next J
      ' The trapezoid sum RADSUM differs from the exact integral. Dividing by XJ1 =
      ' -RADSUM/VERTSUM makes the discrete reaction cancel VERTSUM exactly; for example, VERTSUM
      ' -1 and RADSUM 0.98 give XJ1 0.98.
      XJ1 = -RADSUM / VERTSUM
      For J = 1 To 37
         DLPR(J, 1) = DLPR(J, 1) + BRFAC(J) / XJ1
         DLPR(J, 2) = DLPR(J, 1)
      Next J

51500: If pType <> 2.0# Then GoTo 51520
      ' For pType 2 fluid, TRANSP(1,3) records the pressure at PBOTFAC before the reaction is
      ' added. A uniform reaction FLTRAN = -B7/NBOTX then goes on joints with X up to NBOTX, so
      ' FLTRAN*2*NBOTX equals the fluid weight -2*B7.
      TRANSP(1, 3, 1) = FLPR(PBOTFAC, 2)
      TRANSP(1, 3, 2) = FLPT(PBOTFAC, 2)
      JTRANS(3, 1) = PBOTFAC
      For J = 1 To 19
         If X(J) > NBOTX Then GoTo 51510
         FLTRAN = -B7 / NBOTX
         If J = 1 Then GoTo 51505
         FLPT(J, 1) = FLPT(J, 1) - FLTRAN * System.Math.Sin(A(J)) * System.Math.Abs(CO(J - 1))
         FLPR(J, 1) = FLPR(J, 1) + FLTRAN * System.Math.Cos(A(J)) * System.Math.Abs(CO(J - 1))
51505:   FLPT(J, 2) = FLPT(J, 2) - FLTRAN * System.Math.Sin(A(J)) * System.Math.Abs(CO(J))
         FLPR(J, 2) = FLPR(J, 2) + FLTRAN * System.Math.Cos(A(J)) * System.Math.Abs(CO(J))
51510: Next J
51520: If pType = 2.0# Then GoTo 51610
      '   THE ABOVE CALCULATION IS TO BE PERFORMED FOR PIPES OTHER THAN CIRCULAR

      If w <> 0 Then
         ' For any pType other than 2, SEG = 2*B2/w and DLFACB = -2*NBOT/w. Dividing each region
         ' by its factor makes its trapezoid resultant w/2 in size. If w is zero, both stay 1.
         SEG = B2 / w * 2.0#
         DLFACB = NBOT * -2.0# / w
      End If
      ' A1 and D still hold their last values: from BANGLE if the bedding step ran, otherwise from
      ' B. XXJ3 only sets a starting amplitude, because DLFACF below rescales the fluid reaction
      ' whichever pair was used.
      XXJ3 = -B7 / R3 / (A1 + D)

      For J = 1 To 37
         If A(J) > B / 2.0# Then GoTo 51570
         SLPR(J, 1) = SLPR(J, 1) / SEG
         FLFAC(J) = XXJ3 * System.Math.Cos(A(J) * PI / B)
         FLFAC3(J) = FLFAC(J) * System.Math.Cos(A(J))
         GoTo 51580
51570:   SLPR(J, 1) = SLPR(J, 1) / DLFACB
51580:   SLPR(J, 2) = SLPR(J, 1)
         If J = 1 Or A(J) > B / 2.0# Then GoTo 51595
         NTOP = (FLFAC3(J) + FLFAC3(J - 1)) / 2.0# * ALEN(J - 1) + NTOP
51595: Next J
      ' DLFACF = -NTOP/B7, so the added FLFAC/DLFACF integrates to -B7 and balances the fluid.
      ' With no fluid (B7 zero) it stays 1.
      If B7 <> 0 Then DLFACF = -NTOP / B7
      For J = 1 To 37
         FLPR(J, 1) = FLPR(J, 1) + FLFAC(J) / DLFACF
         FLPR(J, 2) = FLPR(J, 1)
      Next J

51610: PressureLatTop = NTOPY / 12000.0#
      PressureLatBot = NBOTY / 12000.0#
      PressureTop = PTOP / 12000.0#
   End Sub

   ''' <summary>
   ''' Heger-style unit load sets. Earth pressure is built from piecewise parabolic bottom bands,
   ''' lateral pieces, and linear top and side pressures driven by SAREA and the SP values.
   ''' Self-weight is normalised to a unit total by SPPW, and fluid by SPFW, with a bottom reaction
   ''' added in the SAREA(1)/SAREA(2) shape. Lengths are scaled by 2*SPRADI: FluidDepth is divided
   ''' by it, and PW and FluidWeight are multiplied by its square.
   ''' </summary>
   Public Sub DeadLoads_Heger()

      ' Objective: Simulate Heger procedure in Heger's DOS program
      '   PURPOSE - TO CALCULATE THE DEAD LOAD CONDITIONS

      Dim J As Integer
      Dim PB1A As Double
      Dim PB1B As Double
      Dim VERTSUM As Double
      Dim DD As Double
      Dim YBOT As Double
      Dim YTOP As Double
      Dim PA1V As Double
      Dim PA2V As Double
      Dim SPCB As Double
      Dim PA4V As Double
      Dim PA5V As Double
      Dim SPCC As Double
      Dim FLFAC(37) As Double
      Dim FLFAC2(37) As Double
      Dim DLFAC3(37) As Double

      B7 = 0.0#
      PW = 0.0#

      'SETTING THE FLUID DEPTH TO PIPE HEIGHT
      FluidDepth = FluidDepth / (2.0# * SPRADI)

      ' FluidDepth was divided in the module variable itself, so each call divides the current
      ' value again.
      For J = 1 To 37
         YBOT = Y(38 - J) + WallThickenss / 2.0# * System.Math.Cos(A(38 - J))
         If YBOT < FluidDepth + Y(1) + WallThickenss / 2.0# Then Exit For
      Next J

      ' Here YTOP is the outer-surface level of the first joint found below the fluid threshold,
      ' or of joint 1 if none is below it.
      YTOP = YBOT
      dist = pType

      ' Peak ordinates derived from SAREA. PA1V and PA2V serve the two bottom bands, and PA4V and
      ' PA5V the lower lateral pieces.
      PA1V = SAREA(1) * 3.0# / (SPK * (1.0# + SPU))
      PA2V = SAREA(2) / (SPM * (1.0# + SPV) / 3.0# + 2.0# * (0.5 - SPK - SPM) / 3.0#)
      ' SPCB, SPCC and SPCE are the far-end values of linear pressures that start at SPA or SPD.
      ' Each linear pressure then has area SAREA(n) over a half-width of 0.5; for example,
      ' SAREA(3)=1 and SPA=1 give SPCB=3, and 0.5*(1+3)/2 = 1.
      SPCB = SAREA(3) * 4.0# - SPA
      PA4V = SAREA(7) / 0.017
      PA5V = 1.5 / (0.5 - SPFB) * SAREA(4)
      SPCC = 4.0# * SAREA(5) - SPD
      SPCE = SAREA(6) * 4.0# - SPD

      For J = 1 To 37
         If J <= 19 Then
            '   PA1B DEFINES X-YH PORTION OF B-B FUNCTION
            PA1A = PA1V * (1.0# - (X(J) / SPK) ^ 2.0# / SPU)
            ' The band pieces join continuously. At X = SPU*SPK, PA1A and PA1B both equal
            ' PA1V*(1-SPU). PA1B and PA2A are zero at SPK, and PA2A meets PA2B at PA2V*(1-SPV).
            ' PA2B and PA2C reach PA2V at SPK+SPM, and PA2C falls to zero at X = 0.5.
            PA1B = PA1V * ((SPK - X(J)) / SPK) ^ 2.0# / (1.0# - SPU)
            PA2A = PA2V * ((X(J) - SPK) / SPM) ^ 2.0# / (1.0# - SPV)
            PA2B = PA2V * (1.0# - ((SPK + SPM - X(J)) / SPM) ^ 2.0# / SPV)
            PA2C = PA2V * (1.0# - ((X(J) - SPK - SPM) / (0.5 - SPK - SPM)) ^ 2.0#)
            PA4 = PA4V
            ' PA5 is linear in Y, giving SPD at Y=0 and SPCC at Y=-0.5.
            PA5 = SPD - 2.0# * (SPCC - SPD) * Y(J)
            ' From 0.5+Y >= SPFB upward, PA5 adds a parabolic bump of height PA5V centred at Y =
            ' -(0.5-SPFB)/2.
            If 0.5 + Y(J) >= SPFB Then
               PA5 = SPD - 2.0# * (SPCC - SPD) * Y(J) + PA5V - 16.0# * PA5V * (Y(J) + (0.5 - SPFB) / 2.0#) ^ 2.0#
            End If
            '   TRANSLATE PRESSURE VALUES TO COINCIDE WITH X(J) AND Y(J) COORDS. IN MEMBER COORDINATE SYSTEM
            If X(J) <= SPU * SPK Then
               ' The joint's X band picks which piece gives the vertical pressure. It is resolved
               ' with A(J) times CO of member J for slot 2 and member J-1 for slot 1; joint 1 has
               ' only slot 2.
               SLPR(J, 2) = PA1A * System.Math.Cos(A(J)) * CO(J)
               SLPT(J, 2) = -PA1A * System.Math.Sin(A(J)) * CO(J)
               If J <> 1 Then
                  SLPR(J, 1) = PA1A * System.Math.Cos(A(J)) * CO(J - 1)
                  SLPT(J, 1) = -PA1A * System.Math.Sin(A(J)) * CO(J - 1)
               End If
            ElseIf X(J) <= SPK Then
               SLPR(J, 2) = PA1B * System.Math.Cos(A(J)) * CO(J)
               SLPT(J, 2) = -PA1B * System.Math.Sin(A(J)) * CO(J)
               SLPR(J, 1) = PA1B * System.Math.Cos(A(J)) * CO(J - 1)
               SLPT(J, 1) = -PA1B * System.Math.Sin(A(J)) * CO(J - 1)
            ElseIf X(J) <= SPK + SPM * (1.0# - SPV) Then
               SLPR(J, 2) = PA2A * System.Math.Cos(A(J)) * CO(J)
               SLPT(J, 2) = -PA2A * System.Math.Sin(A(J)) * CO(J)
               SLPR(J, 1) = PA2A * System.Math.Cos(A(J)) * CO(J - 1)
               SLPT(J, 1) = -PA2A * System.Math.Sin(A(J)) * CO(J - 1)
            ElseIf X(J) <= SPK + SPM Then
               SLPR(J, 2) = PA2B * System.Math.Cos(A(J)) * CO(J)
               SLPT(J, 2) = -PA2B * System.Math.Sin(A(J)) * CO(J)
               SLPR(J, 1) = PA2B * System.Math.Cos(A(J)) * CO(J - 1)
               SLPT(J, 1) = -PA2B * System.Math.Sin(A(J)) * CO(J - 1)
            Else
               SLPR(J, 2) = PA2C * System.Math.Cos(A(J)) * CO(J)
               SLPT(J, 2) = -PA2C * System.Math.Sin(A(J)) * CO(J)
               SLPR(J, 1) = PA2C * System.Math.Cos(A(J)) * CO(J - 1)
               SLPT(J, 1) = -PA2C * System.Math.Sin(A(J)) * CO(J - 1)
            End If
            '   BEGIN THE CONTRIBUTION OF THE LATERAL PRESSURE TO THE SLPR AND SLPT VECTORS
            If J < 4 Then
               ' Lateral pressure: joints 1 to 3 get PA4+PA5 on both sides. Joint 4 gets it only
               ' on its incoming side, so PA4 covers members 1 to 3. Joints 5 to 18 get PA5, and
               ' joint 19 only in slot 1, leaving slot 2 to the upper half.
               SLPR(J, 2) = SLPR(J, 2) + (PA4 + PA5) * System.Math.Sin(A(J)) * SI(J)
               SLPT(J, 2) = SLPT(J, 2) + (PA4 + PA5) * System.Math.Cos(A(J)) * SI(J)
               If J <> 1 Then
                  SLPR(J, 1) = SLPR(J, 1) + (PA4 + PA5) * System.Math.Sin(A(J)) * SI(J - 1)
                  SLPT(J, 1) = SLPT(J, 1) + (PA4 + PA5) * System.Math.Cos(A(J)) * SI(J - 1)
               End If
            ElseIf J = 4 Then
               SLPR(J, 2) = SLPR(J, 2) + PA5 * System.Math.Sin(A(J)) * SI(J)
               SLPT(J, 2) = SLPT(J, 2) + PA5 * System.Math.Cos(A(J)) * SI(J)
               SLPR(J, 1) = SLPR(J, 1) + (PA4 + PA5) * System.Math.Sin(A(J)) * SI(J - 1)
               SLPT(J, 1) = SLPT(J, 1) + (PA4 + PA5) * System.Math.Cos(A(J)) * SI(J - 1)
            ElseIf J <> 19 Then
               SLPR(J, 2) = SLPR(J, 2) + PA5 * System.Math.Sin(A(J)) * SI(J)
               SLPT(J, 2) = SLPT(J, 2) + PA5 * System.Math.Cos(A(J)) * SI(J)
               SLPR(J, 1) = SLPR(J, 1) + PA5 * System.Math.Sin(A(J)) * SI(J - 1)
               SLPT(J, 1) = SLPT(J, 1) + PA5 * System.Math.Cos(A(J)) * SI(J - 1)
            Else
               SLPR(J, 1) = SLPR(J, 1) + PA5 * System.Math.Sin(A(J)) * SI(J - 1)
               SLPT(J, 1) = SLPT(J, 1) + PA5 * System.Math.Cos(A(J)) * SI(J - 1)
            End If
         End If
         ' Upper half from joint 19 on: PA3 is a vertical pressure linear in X from SPA, and PA6 a
         ' lateral pressure linear in Y from SPD. Joint 19's slot 2 is replaced here, while its
         ' slot 1 keeps the lower-half value.
         If J >= 19 Then
            PA3 = SPA + 2.0# * (SPCB - SPA) * X(J)
            PA6 = SPD + 2.0# * (SPCE - SPD) * Y(J)
            If J = 19 Then
               SLPR(J, 2) = PA6 * System.Math.Sin(A(J)) * SI(J)
               SLPT(J, 2) = PA3 * System.Math.Sin(A(J)) * System.Math.Abs(CO(J))
            Else
               SLPR(J, 2) = PA6 * System.Math.Sin(A(J)) * SI(J) + PA3 * System.Math.Cos(A(J)) * CO(J)
               SLPT(J, 2) = PA6 * System.Math.Cos(A(J)) * SI(J) + PA3 * System.Math.Sin(A(J)) * System.Math.Abs(CO(J))
               SLPR(J, 1) = PA6 * System.Math.Sin(A(J)) * SI(J - 1) + PA3 * System.Math.Cos(A(J)) * CO(J - 1)
               SLPT(J, 1) = PA6 * System.Math.Cos(A(J)) * SI(J - 1) + PA3 * System.Math.Sin(A(J)) * System.Math.Abs(CO(J - 1))
            End If
         End If
      Next J

      '   PREPARE DLPR AND DLPT CONTRIBUTION TO BUILT UP STRUCTURE PRESSURE FOR THE DEAD LOAD
      DLPR(1, 1) = -WallThickenss * GammaC / 144000.0#
      DLPR(1, 2) = DLPR(1, 1)
      DLPR(37, 1) = -(DLPR(1, 1))
      DLPR(37, 2) = DLPR(37, 1)
      DLPT(1, 1) = 0.0#
      DLPT(37, 1) = 0.0#
      DLPT(1, 2) = DLPT(1, 1)
      DLPT(37, 2) = DLPT(37, 1)
      For J = 1 To 37
         DLPR(J, 1) = DLPR(1, 1) * System.Math.Cos(A(J))
         DLPT(J, 1) = DLPR(37, 1) * System.Math.Sin(A(J))
         DLPR(J, 2) = DLPR(J, 1)
         DLPT(J, 2) = DLPT(J, 1)
         '   CALCULATE AND SUM INTEGRANDS OF INTEGRALS USED TO EVALUATE IMPLIED UNIFORM PRESSURE
         '   DUE TO ASSUMED BUILT UP STRUCTURE PRESSURE
         DLFAC3(J) = DLPR(J, 1) * System.Math.Cos(A(J)) - DLPT(J, 1) * System.Math.Sin(A(J))
         If J < 2 Then
            VERTSUM = 0.0#
         Else
            VERTSUM = VERTSUM + (DLFAC3(J) + DLFAC3(J - 1)) / 2.0# * ALEN(J - 1)
         End If
         ' SPPW ends as -2*VERTSUM, the whole-ring vertical self-weight on the scaled geometry.
         ' After the loop it divides DLPR/DLPT to a unit total, while PW carries the (2*SPRADI)^2
         ' factor for full units.
         SPPW = -2.0# * VERTSUM

         '   CALCULATE CONTRIBUTION OF PIPE WEIGHT TO TOTAL WEIGHT
         PW = WallThickenss * GammaC * ALEN(J) * 2.0# * (2.0# * SPRADI) ^ 2.0# / 144000.0# + PW

         '   FLUID PRESURE DATA
         FLPR(J, 1) = (YTOP - (Y(J) + WallThickenss / 2.0# * System.Math.Cos(A(J)))) * GammaF / 144000.0# * (-1.0#)
         ' Joints above YTOP get zero fluid pressure.
         If FLPR(J, 1) > 0.0# Then FLPR(J, 1) = 0.0#
         FLPT(J, 1) = 0.0#
         FLPT(J, 2) = 0.0#
         FLFAC(J) = 0.0#

         FLFAC2(J) = FLPR(J, 1) * System.Math.Cos(A(J))
         '   THE FOLLOWING LINES ARE TO PROPERLY TAKE INTO ACCOUNT VARYING PIPE THICKNESS
         '   IN CALCULATING THE FLUID LOAD
         DD = Radius2 / RADM2
         ' Same DD rule as DeadLoads: Radius1/RADM1 when Atan(U/V) < A(J) <= PI-Atan(U/V), and
         ' Radius2/RADM2 otherwise.
         If Not (A(J) > PI - System.Math.Atan(U / V)) And A(J) > System.Math.Atan(U / V) Then DD = Radius1 / RADM1
         FLPR(J, 1) = FLPR(J, 1) * DD
         FLPR(J, 2) = FLPR(J, 1)
         If J < 2 Then
            B7 = 0
            FluidWeight = 0
         Else
            B7 = (FLFAC2(J) + FLFAC2(J - 1)) / 2.0# * ALEN(J - 1) * DD + B7
            FluidWeight = FluidWeight + (FLFAC2(J) + FLFAC2(J - 1)) / 2.0# * ALEN(J - 1) * DD * (2.0# * SPRADI) ^ 2.0#
         End If
      Next J
      ' FluidWeight is the full-size fluid weight, and SPFW is the same weight on the scaled
      ' geometry; SPFW divides the fluid arrays. After this, B7 holds FluidWeight.
      FluidWeight = -2.0# * FluidWeight
      SPFW = -2.0# * B7
      B7 = FluidWeight

      ' PA2V is reused for the self-weight reaction under joints 1 to 4; algebraically it equals
      ' 1.5/(X(3)+X(4)).
      PA2V = 1.5 / ((X(4)) * (1.0# + X(3) / X(4)))
      For J = 1 To 37
         ' The self-weight set becomes a unit load. The fluid set is divided only when SPFW is
         ' nonzero, so a dry pipe avoids a zero divisor.
         DLPR(J, 1) = DLPR(J, 1) / SPPW
         DLPT(J, 1) = DLPT(J, 1) / SPPW
         DLPR(J, 2) = DLPR(J, 2) / SPPW
         DLPT(J, 2) = DLPT(J, 2) / SPPW

         If SPFW <> 0 Then
            FLPR(J, 1) = FLPR(J, 1) / SPFW
            FLPT(J, 1) = FLPT(J, 1) / SPFW
            FLPR(J, 2) = FLPR(J, 2) / SPFW
            FLPT(J, 2) = FLPT(J, 2) / SPFW
         End If

         ' PB1A and PB1B repeat the PA1A/PA1B shape with SPK = X(4) and SPU = X(3)/X(4). Both
         ' equal PA2V*(1-X(3)/X(4)) at X(3), and PB1B is zero at X(4).
         PB1A = PA2V * (1.0# - (X(J) / X(4)) ^ 2.0# * X(4) / X(3))
         PB1B = PA2V * ((X(4) - X(J)) / X(4)) ^ 2.0# / (1.0# - X(3) / X(4))
         If J = 1 Then
            DLPR(J, 2) = DLPR(J, 2) + PB1A * System.Math.Cos(A(J)) * CO(J)
            DLPT(J, 2) = DLPT(J, 2) - PB1A * System.Math.Sin(A(J)) * CO(J)
         End If
         If J = 2 Or J = 3 Then
            DLPR(J, 2) = DLPR(J, 2) + PB1A * System.Math.Cos(A(J)) * CO(J)
            DLPT(J, 2) = DLPT(J, 2) - PB1A * System.Math.Sin(A(J)) * CO(J)
            DLPR(J, 1) = DLPR(J, 1) + PB1A * System.Math.Cos(A(J)) * CO(J - 1)
            DLPT(J, 1) = DLPT(J, 1) - PB1A * System.Math.Sin(A(J)) * CO(J - 1)
         End If
         If J = 4 Then
            DLPR(J, 1) = DLPR(J, 2) + PB1B * System.Math.Cos(A(J)) * CO(J - 1)
            DLPT(J, 1) = DLPT(J, 2) - PB1B * System.Math.Sin(A(J)) * CO(J - 1)
         End If

         ' The fluid set gets the bottom band shape as its reaction, with AREA1X and AREA2X in
         ' place of SAREA(1) and SAREA(2). These values and PA1V/PA2V are recomputed on every pass
         ' with unchanged results.
         AREA1X = 0.5 * (SAREA(1) / (SAREA(1) + SAREA(2)))
         AREA2X = 0.5 * (SAREA(2) / (SAREA(1) + SAREA(2)))

         PA1V = AREA1X * 3.0# / (SPK * (1.0# + SPU))
         PA2V = AREA2X / (SPM * (1.0# + SPV) / 3.0# + 2.0# * (0.5 - SPK - SPM) / 3.0#)

         If J <= 19 Then
            PA1A = PA1V * (1.0# - (X(J) / SPK) ^ 2.0# / SPU)
            PA1B = PA1V * ((SPK - X(J)) / SPK) ^ 2.0# / (1.0# - SPU)
            PA2A = PA2V * ((X(J) - SPK) / SPM) ^ 2.0# / (1.0# - SPV)
            PA2B = PA2V * (1.0# - ((SPK + SPM - X(J)) / SPM) ^ 2.0# / SPV)
            PA2C = PA2V * (1.0# - ((X(J) - SPK - SPM) / (0.5 - SPK - SPM)) ^ 2.0#)
            If X(J) <= SPU * SPK Then
               FLPR(J, 2) = PA1A * System.Math.Cos(A(J)) * CO(J) + FLPR(J, 2)
               FLPT(J, 2) = -PA1A * System.Math.Sin(A(J)) * CO(J) + FLPT(J, 2)
               If J <> 1 Then
                  FLPR(J, 1) = PA1A * System.Math.Cos(A(J)) * CO(J - 1) + FLPR(J, 1)
                  FLPT(J, 1) = -PA1A * System.Math.Sin(A(J)) * CO(J - 1) + FLPT(J, 1)
               End If
            ElseIf X(J) <= SPK Then
               FLPR(J, 2) = PA1B * System.Math.Cos(A(J)) * CO(J) + FLPR(J, 2)
               FLPT(J, 2) = -PA1B * System.Math.Sin(A(J)) * CO(J) + FLPT(J, 2)
               FLPR(J, 1) = PA1B * System.Math.Cos(A(J)) * CO(J - 1) + FLPR(J, 1)
               FLPT(J, 1) = -PA1B * System.Math.Sin(A(J)) * CO(J - 1) + FLPT(J, 1)
            ElseIf X(J) <= SPK + SPM * (1.0# - SPV) Then
               FLPR(J, 2) = PA2A * System.Math.Cos(A(J)) * CO(J) + FLPR(J, 2)
               FLPT(J, 2) = -PA2A * System.Math.Sin(A(J)) * CO(J) + FLPT(J, 2)
               FLPR(J, 1) = PA2A * System.Math.Cos(A(J)) * CO(J - 1) + FLPR(J, 1)
               FLPT(J, 1) = -PA2A * System.Math.Sin(A(J)) * CO(J - 1) + FLPT(J, 1)
            ElseIf X(J) <= SPK + SPM Then
               FLPR(J, 2) = PA2B * System.Math.Cos(A(J)) * CO(J) + FLPR(J, 2)
               FLPT(J, 2) = -PA2B * System.Math.Sin(A(J)) * CO(J) + FLPT(J, 2)
               FLPR(J, 1) = PA2B * System.Math.Cos(A(J)) * CO(J - 1) + FLPR(J, 1)
               FLPT(J, 1) = -PA2B * System.Math.Sin(A(J)) * CO(J - 1) + FLPT(J, 1)
            Else
               FLPR(J, 2) = PA2C * System.Math.Cos(A(J)) * CO(J) + FLPR(J, 2)
               FLPT(J, 2) = -PA2C * System.Math.Sin(A(J)) * CO(J) + FLPT(J, 2)
               FLPR(J, 1) = PA2C * System.Math.Cos(A(J)) * CO(J - 1) + FLPR(J, 1)
               FLPT(J, 1) = -PA2C * System.Math.Sin(A(J)) * CO(J - 1) + FLPT(J, 1)
            End If
         End If
      Next J

   End Sub

   ''' <summary>
   ''' Builds WLPR/WLPT for the selected live load. It first gets the total load and spread from
   ''' LiveLoad routines or the special-vehicle formulas, then sets the spread BLL from the fill
   ''' depth. The load is then distributed as a crown cosine with a bottom reaction (pType 1) or as
   ''' uniform top and bottom bands over the widths DeadLoads found (pType 2). Finally it records
   ''' transitions, normalises the pressures and prints tables as IDBUG asks.
   ''' </summary>
   Public Sub LiveLoads()
      '   CALCULATE THE JOINT LOADS FOR THE AASHTO LIVE LOAD
      '   PERFORM CALCULATIONS FOR THE MOVING LOADS ACTING ON BACKFILL

      Dim R17 As Double
      Dim Y1 As Double
      Dim DFCT As Double
      Dim COEFS As Double
      Dim COEFS2 As Double
      Dim DB2 As Double
      Dim C15 As Double
      Dim YY21 As Double
      Dim AA16 As Double
      Dim RL5 As Double
      Dim R15 As Double
      Dim DB As Double
      Dim OPLC As Double
      Dim NTOP As Double
      Dim DLFACB As Double
      Dim SEG As Double
      Dim AV As Double
      Dim FLWT As Double
      Dim CUNITS As String
      Dim IFLAG As Integer
      Dim IFLAG2 As Integer
      Dim I As Integer
      Dim J As Integer
      Dim DLFAC(37) As Double

      ' IP = 1 restores the load factors and rLen from XXX1 to XXX5; any other IP saves them there
      ' first.
      If IP = 1 Then GoTo 40 'simulation excution
      'SaveLL
      XXX1 = LoadFactor_LLMV
      XXX2 = LoadFactor_DLMV
      XXX3 = LoadFactor_LLT
      XXX4 = LoadFactor_DLT
      XXX5 = rLen
      GoTo 50

40:
      'getLL
      LoadFactor_LLMV = XXX1
      LoadFactor_DLMV = XXX2
      LoadFactor_LLT = XXX3
      LoadFactor_DLT = XXX4
      rLen = XXX5
50:
      ' Resets the live-load geometry. Whichever branch runs must leave AL1 nonzero before PL =
      ' TLL/AL1.
      B2 = 0.0#
      AL1 = 0.0#
      AL2 = 0.0#
      XZR = 0.0#
      PL = 0.0#
      H1 = 0.0#
      H2 = 0.0#

      NTOP = 0.0#
      DLFACB = 1.0#
      SEG = 1.0#
      For I = 1 To 37
         WLPR(I, 1) = 0.0#
         WLPT(I, 1) = 0.0#
         WLPR(I, 2) = 0.0#
         WLPT(I, 2) = 0.0#
      Next I
      ' SPANO is the outer width 2*(Radius1+U+WallThickenss) divided by 12, and ROUT is the outer
      ' half-width.
      SPANO = 2.0# * (Radius1 + U + WallThickenss) / 12.0#
      ROUT = Radius1 + U + WallThickenss

      ' A negative LLType raises runtime error 5. LLType 1 skips to printing, 2 uses LiveLoad.AOLL
      ' and 5 the special vehicle. LLType 3, 4 and any other value take the
      ' specification-dependent HWLL call.
      If LLType < 0 Then Error 5
      Select Case LLType
         Case 1
            GoTo 261
         Case 2
            GoTo 30
         Case 3
            ' ADD AASHTO not truncated
      End Select

      Select Case LLType
         Case 4
         Case 5 'special vehicles 1
            GoTo 20
      End Select

      ' The 7th-edition path also sets uniform-distribution pressures and switches SYST to 3 and
      ' pType to 2, so the rest of this call follows the pType 2 band layout.
      If PipeSpec = Specification.LRFD7thEd Then
         LiveLoad.HWLL_LRFD_7thEd()
         SetValues_LRFD7th_UniformLLDistribution()
         GoTo 70
      End If

      If PipeSpec = Specification.LRFD8thEd Then
         LiveLoad.HWLL_LRFD_8thEd()
         GoTo 70
      End If

      LiveLoad.HWLL() 'calls truncated cone shape method
      GoTo 70
20:   'SPECIAL 1 VEHICLE "UNIFORMLY DISTRIBUTED LIVE LOAD"
      '   LIVE LOAD PARAMETRIC DATA AVAILABLE
      PL = VMAG
      ' The special vehicle's spread and factor depend on Fill. For example, Fill 5 gives DFCT 1.2
      ' and AL1 (4.44+6.7)*12 = 133.68. From Fill 10 on, DFCT is 1 and AL1 is
      ' (-3.64+2.14*Fill)*12.
      AL2 = 5.0#
      DFCT = 1.4 - 0.04 * Fill
      AL1 = (4.44 + 1.34 * Fill) * 12.0#
      If Fill < 10 Then GoTo 29
      DFCT = 1.0#
      AL1 = (-3.64 + 2.14 * Fill) * 12.0#
29:   PL = DFCT * PL / (AL1 * AL2)
      WL = PL
      BLL = PI
      GoTo 60
30:   ' NO LIVE LOAD PARAMETRIC DATA AVAILABLE
      LiveLoad.AOLL()

70:   ' DISTRIBUTE THE APPLIED MOVING LOAD
      PL = LiveLoad.TLL / AL1
      ' PL, set just above, spreads LiveLoad.TLL over AL1.
      WL = PL * LiveLoad.ImpactFactor / (AL1 * AL2)
      Y1 = Fill * 12.0#
      ' With Fill over 8 and also over DiamOut, the live load is dropped entirely: GLL, WL and PL
      ' become zero.
      If Not (Fill > 8.0# And Fill > DiamOut) Then GoTo 32297
      LiveLoad.GLL = 0.0#
      WL = 0.0#
      PL = 0.0#
32297: If RADM2 <> RADM1 Then GoTo 33280
      ' A zero H1 or H2 becomes a tiny distinct value, so H2-H1 and H1 are never zero in the
      ' divisions below.
      If H1 = 0.0# Then H1 = 0.000009
      If H2 = 0.0# Then H2 = 0.00001

      '   BEGIN CALCULATION FOR CONVENTIONAL BACKFILL
      WL = PL
      '   ESTABLISH LIVE LOAD DISTRIBUTION ANGLE AS A FUNCTION OF Y1(FILL DEPTH)
      BLL = PI
      ' BLL rises linearly from 97.628 degrees at Y1 = H1 to 180 degrees at H2, converted to
      ' radians; halfway gives 138.814 degrees. Depths at or past H2 keep PI.
      If Y1 < H2 Then BLL = (97.628 + 82.372 * (Y1 - H1) / (H2 - H1)) * PI / 180.0#
      ' Below H1, BLL runs linearly from 2*R17 at zero depth to 2*0.85196 at H1, which equals
      ' 97.628 degrees, so the two rules meet.
      If Y1 < H1 Then
         R17 = ASin(XZR / ROUT)
         BLL = 2.0# * ((0.85196 - R17) * Y1 / H1 + R17)
      End If
      GoTo 60
33280:
      COEFS = Radius1 + WallThickenss
      COEFS2 = Radius2 + WallThickenss
      ' For the other shape, H1 depends on whether Atan(U/V) is at least 48.814 degrees, and R17
      ' uses COEFS2 instead of ROUT.
      If System.Math.Atan(U / V) * 180.0# / PI >= 48.814 Then
         H1 = 0.5186 * COEFS2 - XZR / 0.875
      Else
         H1 = (0.7526 * COEFS + U) / 0.875 + 0.6585 * COEFS - (COEFS2 - V) - XZR / 0.875
      End If
      WL = PL
      '   ESTABLISH LIVE LOAD DISTRIBUTION ANGLE AS A FUNCTION OF Y1(FILL DEPTH)
      BLL = PI
      If Y1 < H2 Then BLL = (97.628 + 82.372 * (Y1 - H1) / (H2 - H1)) * PI / 180.0#
      If Y1 < H1 Then
         R17 = ASin(XZR / COEFS2)
         BLL = 2.0# * ((0.85196 - R17) * Y1 / H1 + R17)
      End If

60:   'CALCULATE THE LOAD TO BE APPLIED TO THE JOINTS
      ' pType 1 distributes the load as cosine pressures; any other pType goes to the band layout.
      If pType <> 1.0# Then GoTo 260

      ' FIND THE LIVE LOAD APPLICATION ANGLE BLL AND ASSIGN LIVE LOAD
      If BLL < PI Then GoTo 20130
      ' For a full spread, WL is rescaled from the outer radius to RADM1, and OPLC is its total
      ' over 2*(U+RADM1).
      WL = WL * (U + Radius1 + WallThickenss) / (U + RADM1)
      OPLC = WL * 2.0# * (U + RADM1)
      GoTo 20149
20130: ' The Live Load Application angle is less than 180 degrees
      IFLAG = 0
      ' For a narrower spread, the first joint from 20 upward whose 2*Atan(|X/Y|) is at most BLL
      ' fixes BLL to that joint. WL is re-spread so that OPLC = WL*2*X(I) equals the old WL*AL1.
      ' IFLAG stops later joints from changing it.
      For I = 20 To 37
         If IFLAG > 0 Then GoTo 20144
         If BLL < 2.0# * System.Math.Atan(System.Math.Abs(X(I) / Y(I))) Then GoTo 20144
         IFLAG = 1

         ' If joint 37 is the first to qualify, a warning is printed (when IP = 1) and BLL, WL and
         ' OPLC fall back to the fixed small angle and X(36). LLType 2 also resets rLen.
         If I = 37 Then GoTo 20137
         BLL = 2.0# * System.Math.Atan(System.Math.Abs(X(I) / Y(I)))
         WL = WL * AL1 / (2.0# * X(I))
         OPLC = WL * 2.0# * X(I)
         GoTo 20144
20137:   If IP <> 1 Then GoTo 20141

         Print(III, RepString(2, vbCrLf))
         PrintLine(III, Space(14) & New String("*"c, 50))
         PrintLine(III, Space(14) & "*" & Space(48) & "*" & Space(18) & "WARNING" & Space(23) & "*")
         PrintLine(III, Space(14) & "*" & Space(48) & "*")
         PrintLine(III, Space(14) & "*" & Space(5) & "CALCULATED LIVE LOAD APPLICATION ANGLE" & Space(5) & "*")
         PrintLine(III, Space(14) & "*" & Space(4) & "IS LESS THAN 10 DEG. DESIGN IS PERFORMED" & Space(4) & "*")
         PrintLine(III, Space(14) & "*" & Space(4) & "FOR LIVE LOAD APPLICATION EQUAL TO 10 DEG" & Space(3) & "*")
         PrintLine(III, Space(14) & New String("*"c, 50))

20141:   BLL = 0.08727
         If LLType = 2 Then
            rLen = 10000000000.0#
         End If
         WL = WL * AL1 / (2.0# * X(36))
         OPLC = WL * 2.0# * X(36)
20144: Next I
20149: If BLL = PI Then BLL = PI - 0.001# * PI / 180.0#
      ' CALCULATE THE PARAMETERS REQUIRED TO DESIGN THE PIPE
      DB2 = System.Math.Sin((PI / B - 1.0#) * B / 2.0#) / 2.0# / (PI / B - 1.0#)
      ' BLL was nudged just below PI above because PI/BLL-1 would otherwise be zero in C15. AA16
      ' and RL5 use the same integral normalisation as SCOEF, so the bottom cosine and the crown
      ' curve over BLL each carry OPLC across both halves at R3.
      D = System.Math.Sin((PI / B + 1.0#) * B / 2.0#) / 2.0# / (PI / B + 1.0#)
      AA16 = OPLC / 2.0# / R3 / (DB2 + D)

      C15 = System.Math.Sin((PI / BLL - 1.0#) * BLL / 2.0#) / 2.0# / (PI / BLL - 1.0#)
      YY21 = System.Math.Sin((PI / BLL + 1.0#) * BLL / 2.0#) / 2.0# / (PI / BLL + 1.0#)
      RL5 = OPLC / 2.0# / R3 / (C15 + YY21)
      ' Three regions by A(I): the bottom cosine up to B/2, zero in between, and from PI-BLL/2 the
      ' crown curve. B2 and NTOP integrate each region's vertical part for the later rescaling.
      For I = 1 To 37
         If Not (A(I) > B / 2.0#) Then
            WLPR(I, 1) = AA16 * System.Math.Cos(PI / B * A(I))
            WLPR(I, 2) = WLPR(I, 1)
         ElseIf Not (A(I) >= PI - BLL / 2.0#) Then
            WLPR(I, 1) = 0.0#
            WLPR(I, 2) = 0.0#
         Else
            AV = PI - BLL / 2.0#
            WLPR(I, 1) = RL5 * System.Math.Sin(0.5 * (A(I) - AV) * (2.0# * PI / BLL))
            WLPR(I, 2) = WLPR(I, 1)
         End If
         DLFAC(I) = WLPR(I, 1) * System.Math.Cos(A(I))
         If I <> 1 Then
            If Not (A(I) > B / 2.0#) Then
               B2 = (DLFAC(I) + DLFAC(I - 1)) / 2.0# * ALEN(I - 1) + B2
            Else
               NTOP = (DLFAC(I) + DLFAC(I - 1)) / 2.0# * ALEN(I - 1) + NTOP
            End If
         End If
      Next I

260:  If pType <> 2.0# Then GoTo 21868
      ' pType 2 with a full spread: RL5 spreads WL*ROUT over X(19), OPLC is 2*WL*ROUT, and the top
      ' band starts at joint 19.
      If BLL = PI Then
         R15 = ROUT
         DB = X(19)
         RL5 = WL * R15 / DB
         OPLC = WL * R15 * 2.0#
         LLTOPI = 19
      Else
         IFLAG2 = 0
         ' Otherwise the first qualifying joint from 20 upward sets LLTOPI and the half-width DB,
         ' so that RL5*DB = WL*AL1/2, half of OPLC. Joint 37 falls back to joint 36 and prints the
         ' warning.
         For I = 20 To 37
            If IFLAG2 <= 0 AndAlso BLL >= 2.0# * System.Math.Atan(System.Math.Abs(X(I) / Y(I))) Then
               IFLAG2 = 1
               If I <> 37 Then
                  R15 = AL1 / 2.0#
                  DB = X(I)
                  RL5 = WL * R15 / DB
                  OPLC = WL * R15 * 2.0#
                  LLTOPI = I
                  BLL = 2.0# * System.Math.Atan(System.Math.Abs(X(I) / Y(I)))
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
                  If LLType = 2 Then
                     rLen = 10000000000.0#
                  End If
                  R15 = AL1 / 2.0#
                  DB = X(36)
                  RL5 = WL * R15 / DB
                  OPLC = WL * R15 * 2.0#
                  LLTOPI = 36
               End If
            End If
         Next I
      End If
      ' AA16 balances the top over the bottom band: AA16*NBOTX = WL*R15. For example, WL*R15 = 6
      ' and NBOTX 4 give 1.5. NBOTX and PBOTFAC were set by DeadLoads or SetLLPressures_LRFD7th.
      AA16 = WL * R15 / NBOTX
      For I = 1 To 19
         If I <= PBOTFAC Then
            If I <> 1 Then
               WLPT(I, 1) = -AA16 * System.Math.Sin(A(I)) * CO(I - 1)
               WLPR(I, 1) = AA16 * System.Math.Cos(A(I)) * System.Math.Abs(CO(I - 1))
            End If
            WLPT(I, 2) = -AA16 * System.Math.Sin(A(I)) * CO(I)
            WLPR(I, 2) = AA16 * System.Math.Cos(A(I)) * System.Math.Abs(CO(I))
         Else
            WLPT(I, 1) = 0.0#
            WLPR(I, 1) = 0.0#
            WLPT(I, 2) = 0.0#
            WLPR(I, 2) = 0.0#
         End If
      Next I
      ' When the top band starts at joint 19, that joint also gets RL5 in its tangential slots.
      If LLTOPI = 19 Then
         WLPT(19, 1) = WLPT(19, 1) + RL5 * System.Math.Abs(CO(18))
         WLPT(19, 2) = WLPT(19, 2) + RL5 * System.Math.Abs(CO(19))
      End If
      For I = 20 To 37
         If I >= LLTOPI Then
            WLPT(I, 1) = RL5 * System.Math.Sin(A(I)) * System.Math.Abs(CO(I - 1))
            WLPR(I, 1) = RL5 * System.Math.Abs(System.Math.Cos(A(I))) * System.Math.Abs(CO(I - 1))
            WLPT(I, 2) = RL5 * System.Math.Sin(A(I)) * System.Math.Abs(CO(I))
            WLPR(I, 2) = RL5 * System.Math.Abs(System.Math.Cos(A(I))) * System.Math.Abs(CO(I))
         Else
            WLPT(I, 1) = 0.0#
            WLPR(I, 1) = 0.0#
            WLPT(I, 2) = 0.0#
            WLPR(I, 2) = 0.0#
         End If
      Next I

21868: JTRANS(4, 1) = PBOTFAC
      JTRANS(4, 4) = LLTOPI
      ' JTRANS row 4 marks PBOTFAC and LLTOPI for LoadVector. The row-4 TRANSP values are nonzero
      ' only when both are joint 19; otherwise the override puts zero at the start of member
      ' PBOTFAC and the end of member LLTOPI-1, so the bands stop at their edges.
      If PBOTFAC = 19 And LLTOPI = 19 Then
         TRANSP(1, 4, 2) = RL5 * System.Math.Sin(A(19)) * System.Math.Abs(CO(19))
         TRANSP(4, 4, 2) = -AA16 * System.Math.Sin(A(19)) * System.Math.Abs(CO(19))
      Else
         TRANSP(1, 4, 1) = 0.0#
         TRANSP(1, 4, 2) = 0.0#
         TRANSP(4, 4, 1) = 0.0#
         TRANSP(4, 4, 2) = 0.0#
      End If
      ' For the cosine layout, DLFACB = 2*B2/OPLC and SEG = -2*NTOP/OPLC rescale each region so
      ' its trapezoid resultant is OPLC/2 in size. This step is skipped when OPLC is zero.
      If pType <> 2.0# And OPLC <> 0.0# Then
         DLFACB = B2 / OPLC * 2.0#
         SEG = NTOP * -2.0# / OPLC
         For J = 1 To 37
            If Not (A(J) > B / 2.0#) Then
               WLPR(J, 1) = WLPR(J, 1) / DLFACB
               WLPR(J, 2) = WLPR(J, 1)
            Else
               WLPR(J, 1) = WLPR(J, 1) / SEG
               WLPR(J, 2) = WLPR(J, 1)
            End If
         Next J
      End If

261:  'PRINT THE PRESSURES AT EACH JOINT
      ' With IDBUG 2 or more and IP = 1, the per-joint pressures are printed. Joints 1 to 18 come
      ' from slot 2, 20 to 37 from slot 1, and all values are multiplied by conv(unit, 22).
      If IDBUG >= 2 And IP = 1 Then
         PrintLine(III, vbCrLf & " ")
         If unit = 1 Then
            PrintLine(III, RepString(3, vbCrLf) & Space(22) & "PRESSURES AT EACH JOINT, KIPS/IN./FT" & vbCrLf)
         Else
            PrintLine(III, RepString(3, vbCrLf) & Space(22) & "PRESSURES AT EACH JOINT, kN/mm./m" & vbCrLf)
         End If
         PrintLine(III, Space(25) & "DEAD" & Space(22) & "SOIL")
         PrintLine(III, Space(2) & "I" & Space(3) & "DEG FROM" & Space(4) & RepString(2, New String("-"c, 19) & Space(8)))
         PrintLine(III, " JT.  VERTICAL" & Space(7) & "RADIAL" & Space(4) & "TANG" & Space(13) & "RADIAL" & Space(4) & "TANG")
         For I = 1 To 18
            PrintLine(III, PadText(I, 3) & Space(5) & PadText(A(I) * 180 / PI, "F4.0") & Space(6) & PadText(DLPR(I, 2) * conv(unit, 22), "F9.4") & Space(1) & PadText(DLPT(I, 2) * conv(unit, 22), "F9.4") & Space(8) & PadText(SLPR(I, 2) * conv(unit, 22), "F9.4") & Space(1) & PadText(SLPT(I, 2) * conv(unit, 22), "F9.4"))
         Next I
         I = 19
         ' Joint 19 is printed as the mean of its two slots, since it ends one half and starts the
         ' other.
         PrintLine(III, PadText(I, 3) & Space(5) & PadText(A(I) * 180 / PI, "F4.0") & Space(6) & PadText((DLPR(I, 2) + DLPR(I, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(1) & PadText((DLPT(I, 2) + DLPT(I, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(8) & PadText((SLPR(I, 2) + SLPR(I, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(1) & PadText((SLPT(I, 2) + SLPT(I, 1)) * conv(unit, 22) / 2.0#, "F9.4"))
         For I = 20 To 37
            PrintLine(III, PadText(I, 3) & Space(5) & PadText(A(I) * 180 / PI, "F4.0") & Space(6) & PadText(DLPR(I, 1) * conv(unit, 22), "F9.4") & Space(1) & PadText(DLPT(I, 1) * conv(unit, 22), "F9.4") & Space(8) & PadText(SLPR(I, 1) * conv(unit, 22), "F9.4") & Space(1) & PadText(SLPT(I, 1) * conv(unit, 22), "F9.4"))
         Next I

         PrintLine(III, vbCrLf & " ")
         If unit = 1 Then
            PrintLine(III, RepString(3, vbCrLf) & Space(22) & "PRESSURES AT EACH JOINT, KIPS/IN./FT" & vbCrLf)
         Else
            PrintLine(III, RepString(3, vbCrLf) & Space(22) & "PRESSURES AT EACH JOINT, kN/mm./m" & vbCrLf)
         End If
         PrintLine(III, Space(25) & "FLUID" & Space(22) & "LIVE")
         PrintLine(III, Space(2) & "I" & Space(3) & "DEG FROM" & Space(4) & RepString(2, New String("-"c, 19) & Space(8)))
         PrintLine(III, " JT." & Space(2) & "VERTICAL" & Space(7) & "RADIAL" & Space(4) & "TANG" & Space(13) & "RADIAL" & Space(4) & "TANG")
         For I = 1 To 18
            PrintLine(III, PadText(I, 3) & Space(5) & PadText(A(I) * 180 / PI, "F4.0") & Space(6) & PadText(FLPR(I, 2) * conv(unit, 22), "F9.4") & Space(1) & PadText(FLPT(I, 2) * conv(unit, 22), "F9.4") & Space(8) & PadText(WLPR(I, 2) * conv(unit, 22), "F9.4") & Space(1) & PadText(WLPT(I, 2) * conv(unit, 22), "F9.4"))
         Next I
         I = 19
         PrintLine(III, PadText(I, 3) & Space(5) & PadText(A(I) * 180 / PI, "F4.0") & Space(6) & PadText((FLPR(I, 2) + FLPR(I, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(1) & PadText((FLPT(I, 2) + FLPT(I, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(8) & PadText((WLPR(I, 2) + WLPR(I, 1)) * conv(unit, 22) / 2.0#, "F9.4") & Space(1) & PadText((WLPT(I, 2) + WLPT(I, 1)) * conv(unit, 22) / 2.0#, "F9.4"))
         For I = 20 To 37
            PrintLine(III, PadText(I, 3) & Space(5) & PadText(A(I) * 180 / PI, "F4.0") & Space(6) & PadText(FLPR(I, 1) * conv(unit, 22), "F9.4") & Space(1) & PadText(FLPT(I, 1) * conv(unit, 22), "F9.4") & Space(8) & PadText(WLPR(I, 1) * conv(unit, 22), "F9.4") & Space(1) & PadText(WLPT(I, 1) * conv(unit, 22), "F9.4"))
         Next I
      End If
      'OPTION FOR PRINTING TOTAL LOADS ON PIPE
      If IDBUG >= 1 And IP = 1 Then
         ' Totals are printed from PW, w, -2*B7 and OPLC, each multiplied by conv(unit, 20).
         If unit = 1 Then
            CUNITS = " KIPS/FT"
         Else
            CUNITS = " kN/m"
         End If
         PrintLine(III, RepString(2, vbCrLf) & Space(15) & "*******TOTAL APPLIED SERVICE LOADS ON PIPE*******", RepString(2, vbCrLf) & Space(22) & "PIPE WEIGHT  =" & PadText(PW * conv(unit, 20), "F9.3") & CUNITS)
         PrintLine(III, vbCrLf & Space(22) & "SOIL WEIGHT  =" & PadText(w * conv(unit, 20), "F9.3") & CUNITS)
         FLWT = -2 * B7
         PrintLine(III, vbCrLf & Space(22) & "FLUID WEIGHT =" & PadText(FLWT * conv(unit, 20), "F9.3") & CUNITS)
         PrintLine(III, vbCrLf & Space(22) & "LIVE  LOAD   =" & PadText(OPLC * conv(unit, 20), "F9.3") & CUNITS)
      End If
   End Sub

   ''' <summary>
   ''' Heger counterpart of LiveLoads. It finds BLL and the top band start LLTOPI, and for some
   ''' LLTypes scales the lateral SAREA pieces by a fill ramp. It then builds WLPR/WLPT as a bottom
   ''' reaction in the SAREA(1)/SAREA(2) shape, plus lateral pressures and top pressures divided by
   ''' LDFQ, and prints tables scaled by L14 to L20.
   ''' </summary>
   Public Sub LiveLoads_Heger()
      '   CALCULATE THE JOINT LOADS FOR THE AASHTO LIVE LOAD
      '   PERFORM CALCULATIONS FOR THE MOVING LOADS ACTING ON BACKFILL

      Dim R17 As Double
      Dim R15 As Double
      Dim DB As Double
      Dim DA As Double
      Dim OPLC As Double
      Dim RQ7 As Double
      Dim DFCT As Double
      Dim R36 As Double
      Dim TLTE As Double
      Dim R71 As Double
      Dim R72 As Double
      Dim META As Double
      Dim PA1V As Double
      Dim PA2V As Double
      Dim PA4V As Double
      Dim PA5V As Double
      Dim SPCC As Double
      Dim L14 As Double
      Dim L16 As Double
      Dim L18 As Double
      Dim L20 As Double
      Dim IBOT As Integer
      Dim IFLAG As Integer
      Dim I As Integer

      ' Saves the factors only when IP is not 1; this routine has no restore branch.
      If IP = 1 Then GoTo 50
      'SaveLL
      XXX2 = LoadFactor_DLMV
      XXX3 = LoadFactor_LLT
      XXX4 = LoadFactor_DLT
      XXX5 = rLen
50:

      B2 = 0.0#
      AL1 = 0.0#
      AL2 = 0.0#
      XZR = 0.0#
      PL = 0.0#
      H1 = 0.0#
      H2 = 0.0#


      For I = 1 To 37
         WLPR(I, 1) = 0.0#
         WLPT(I, 1) = 0.0#
         WLPR(I, 2) = 0.0#
         WLPT(I, 2) = 0.0#
         TLTE = WallThickenss * 2.0# * SPRADI
      Next I
      ' SPANO and ROUT use SPRADI plus half of TLTE, where TLTE = 2*SPRADI*WallThickenss.
      SPANO = 2.0# * ((SPRADI) + TLTE / 2.0#) / 12.0#
      ROUT = SPRADI + TLTE / 2.0#

      If LLType < 0 Then Error 5
      Select Case LLType
         Case 1
            GoTo 380
         Case 2
            GoTo 30
         Case 3
      End Select
      Select Case LLType
         Case 4
         Case 5
            GoTo 20
      End Select
      If PipeSpec = Specification.LRFD7thEd Then
         LiveLoad.HWLL_LRFD_7thEd()
         GoTo 70
      End If
      If PipeSpec = Specification.LRFD8thEd Then
         LiveLoad.HWLL_LRFD_8thEd()
         GoTo 70
      End If
      LiveLoad.HWLL() 'calls truncated cone shape
      GoTo 70
20:   'SPECIAL 1 VEHICLE "UNIFORMLY DISTRIBUTED LIVE LOAD"
      '   LIVE LOAD PARAMETRIC DATA AVAILABLE
      PL = VMAG
      AL2 = 5.0#
      DFCT = 1.4 - 0.04 * Fill
      AL1 = (4.44 + 1.34 * Fill) * 12.0#
      If Fill < 10.0# Then GoTo 29
      DFCT = 1.0#
      AL1 = (-3.64 + 2.14 * Fill) * 12.0#
29:   PL = DFCT * PL / (AL1 * AL2)
      WL = PL
      BLL = PI
      GoTo 172


30:   ' NO LIVE LOAD PARAMETRIC DATA AVAILABLE
      LiveLoad.AOLL()

70:   ' DISTRIBUTE THE APPLIED MOVING LOAD
      PL = LiveLoad.TLL / AL1

      R36 = Fill * 12.0#
      ' Same H1/H2 guards and BLL interpolation as LiveLoads, with R36 as the depth.
      If H1 = 0.0# Then H1 = 0.000009
      If H2 = 0.0# Then H2 = 0.00001

      WL = PL
      BLL = PI
      If R36 < H2 Then
         BLL = (97.628 + 82.372 * (R36 - H1) / (H2 - H1))
         BLL = BLL * PI / 180.0#
      End If
      ' Below H1, XZR/ROUT is clamped to -1..1 before ASin, which is undefined outside that range.
      If R36 < H1 Then
         '   TRAPEZOIDAL LOADS ON HORIZONTAL PLANE, ASSUME NO LOAD IMPACT ANGLE (97.625 DEG)
         If XZR / ROUT > 1 Then
            R17 = ((ASin(1)))
         ElseIf XZR / ROUT < -1 Then
            R17 = ((ASin(-1)))
         Else
            R17 = (ASin(XZR / ROUT))
         End If
         BLL = (2.0# * ((0.85196 - R17) * R36 / H1 + R17))
      End If

172:  If BLL <> PI Then GoTo 174

      ' Full spread: DA spreads WL*R15 over SPRADI, and the top band starts at joint 19.
      R15 = AL1 / 2.0#
      DB = SPRADI
      DA = WL * R15 / DB
      OPLC = WL * R15 * 2.0#
      LLTOPI = 19
      GoTo 182

174:  IFLAG = 0
      ' Narrower spread: the first joint from 20 upward with 2*Atan(|X/Y|) <= BLL is used, and DB
      ' is X(I) scaled by 2*SPRADI. If no joint qualifies, DA and OPLC stay zero and LLTOPI keeps
      ' its prior value.
      For I = 20 To 37
         If IFLAG <= 0 AndAlso BLL >= 2.0# * System.Math.Atan(System.Math.Abs(X(I) / Y(I))) Then
            IFLAG = 1
            R15 = AL1 / 2.0#
            DB = X(I) * 2.0# * SPRADI
            DA = WL * R15 / DB
            OPLC = WL * R15 * 2.0#
            LLTOPI = I
            BLL = 2.0# * System.Math.Atan(System.Math.Abs(X(I) / Y(I)))
         End If
      Next I
182:  If ((LLType = 6) Or (LLType = 3) Or ((LLType = 4) And ((AL1 / 12.0#) >= (0.75 * SPANO - XZR / 12.0#) / 0.875))) Then
         ' For LLType 6, 3, or 4 with AL1/12 at least R71, META ramps from 0 at Fill = R71 to 1 at
         ' R72; for example, R71 2, R72 4 and Fill 3 give 0.5. It scales SAREA(4 to 6) in place,
         ' so a repeat call scales the already scaled values.
         R71 = (0.75 * SPANO - XZR / 12.0#) / 0.875
         R72 = (1.75 * SPANO - XZR / 12.0#) / 0.875
         META = (Fill - R71) / (R72 - R71)
         If Fill < R71 Then META = 0.0#
         If Fill > R72 Then META = 1.0#
         SAREA(4) = SAREA(4) * META
         SAREA(5) = SAREA(5) * META
         SAREA(6) = SAREA(6) * META
         If META = 0.0# Then SPD = 0.0#
      End If
      ' LDFQ = OPLC divides the top pressures below, so they describe a unit total.
      RQ7 = OPLC / 2.0#
      LDFQ = OPLC
      ' The bottom reaction uses AREA1X and AREA2X, which sum to 0.5, half of a unit load.
      AREA1X = 0.5 * SAREA(1) / (SAREA(1) + SAREA(2))
      AREA2X = 0.5 * SAREA(2) / (SAREA(1) + SAREA(2))

      PA1V = AREA1X * 3.0# / (SPK * (1.0# + SPU))
      PA2V = AREA2X / (SPM * (1.0# + SPV) / 3.0# + 2.0# * (0.5 - SPK - SPM) / 3.0#)
      ' The lateral coefficients are computed only under the same LLType rule. Otherwise PA4V,
      ' PA5V and SPCC stay zero and SPCE keeps its earlier module value.
      If ((LLType = 6) Or (LLType = 3) Or ((LLType = 4.0#) And ((AL1 / 12.0#) >= (0.75 * SPANO - XZR / 12.0#) / 0.875))) Then
         PA4V = SAREA(7) / 0.017
         PA5V = 1.5 / (0.5 - SPFB) * SAREA(4)
         SPCC = 4.0# * SAREA(5) - SPD
         SPCE = SAREA(6) * 4.0# - SPD
      End If
      ' Bottom half per joint as in DeadLoads_Heger, written into WLPR/WLPT. The lateral pieces
      ' are added only under the LLType rule.
      For I = 1 To 19
         If I <= 19 Then
            PA1A = PA1V * (1.0# - (X(I) / SPK) ^ 2.0# / SPU)
            PA1B = PA1V * ((SPK - X(I)) / SPK) ^ 2.0# / (1.0# - SPU)
            PA2A = PA2V * ((X(I) - SPK) / SPM) ^ 2.0# / (1.0# - SPV)
            PA2B = PA2V * (1.0# - ((SPK + SPM - X(I)) / SPM) ^ 2.0# / SPV)
            PA2C = PA2V * (1.0# - ((X(I) - SPK - SPM) / (0.5 - SPK - SPM)) ^ 2.0#)
            PA4 = PA4V
            PA5 = SPD - 2.0# * (SPCC - SPD) * Y(I)
            If 0.5 + Y(I) >= SPFB Then
               PA5 = SPD - 2.0# * (SPCC - SPD) * Y(I) + PA5V - 16.0# * PA5V * (Y(I) + (0.5 - SPFB) / 2.0#) ^ 2.0#
            End If
            If X(I) <= SPU * SPK Then
               WLPR(I, 2) = PA1A * System.Math.Cos(A(I)) * CO(I)
               WLPT(I, 2) = -PA1A * System.Math.Sin(A(I)) * CO(I)
               If I <> 1 Then
                  WLPR(I, 1) = PA1A * System.Math.Cos(A(I)) * CO(I - 1)
                  WLPT(I, 1) = -PA1A * System.Math.Sin(A(I)) * CO(I - 1)
               End If
            ElseIf X(I) <= SPK Then
               WLPR(I, 2) = PA1B * System.Math.Cos(A(I)) * CO(I)
               WLPT(I, 2) = -PA1B * System.Math.Sin(A(I)) * CO(I)
               WLPR(I, 1) = PA1B * System.Math.Cos(A(I)) * CO(I - 1)
               WLPT(I, 1) = -PA1B * System.Math.Sin(A(I)) * CO(I - 1)
            ElseIf X(I) <= SPK + SPM * (1.0# - SPV) Then
               WLPR(I, 2) = PA2A * System.Math.Cos(A(I)) * CO(I)
               WLPT(I, 2) = -PA2A * System.Math.Sin(A(I)) * CO(I)
               WLPR(I, 1) = PA2A * System.Math.Cos(A(I)) * CO(I - 1)
               WLPT(I, 1) = -PA2A * System.Math.Sin(A(I)) * CO(I - 1)
            ElseIf X(I) <= SPK + SPM Then
               WLPR(I, 2) = PA2B * System.Math.Cos(A(I)) * CO(I)
               WLPT(I, 2) = -PA2B * System.Math.Sin(A(I)) * CO(I)
               WLPR(I, 1) = PA2B * System.Math.Cos(A(I)) * CO(I - 1)
               WLPT(I, 1) = -PA2B * System.Math.Sin(A(I)) * CO(I - 1)
            Else
               WLPR(I, 2) = PA2C * System.Math.Cos(A(I)) * CO(I)
               WLPT(I, 2) = -PA2C * System.Math.Sin(A(I)) * CO(I)
               WLPR(I, 1) = PA2C * System.Math.Cos(A(I)) * CO(I - 1)
               WLPT(I, 1) = -PA2C * System.Math.Sin(A(I)) * CO(I - 1)
            End If

            If (((LLType = 6) Or (LLType = 3) Or ((LLType = 4) And ((AL1 / 12.0#) >= (0.75 * SPANO - XZR / 12.0#) / 0.875)))) Then
               If I < 4 Then
                  WLPR(I, 2) = WLPR(I, 2) + (PA4 + PA5) * System.Math.Sin(A(I)) * SI(I)
                  WLPT(I, 2) = WLPT(I, 2) + (PA4 + PA5) * System.Math.Cos(A(I)) * SI(I)
                  If I <> 1 Then
                     WLPR(I, 1) = WLPR(I, 1) + (PA4 + PA5) * System.Math.Sin(A(I)) * SI(I - 1)
                     WLPT(I, 1) = WLPT(I, 1) + (PA4 + PA5) * System.Math.Cos(A(I)) * SI(I - 1)
                  End If
               ElseIf I = 4 Then
                  WLPR(I, 2) = WLPR(I, 2) + PA5 * System.Math.Sin(A(I)) * SI(I)
                  WLPT(I, 2) = WLPT(I, 2) + PA5 * System.Math.Cos(A(I)) * SI(I)
                  WLPR(I, 1) = WLPR(I, 1) + (PA4 + PA5) * System.Math.Sin(A(I)) * SI(I - 1)
                  WLPT(I, 1) = WLPT(I, 1) + (PA4 + PA5) * System.Math.Cos(A(I)) * SI(I - 1)
               ElseIf I <> 19 Then
                  WLPR(I, 2) = WLPR(I, 2) + PA5 * System.Math.Sin(A(I)) * SI(I)
                  WLPT(I, 2) = WLPT(I, 2) + PA5 * System.Math.Cos(A(I)) * SI(I)
                  WLPR(I, 1) = WLPR(I, 1) + PA5 * System.Math.Sin(A(I)) * SI(I - 1)
                  WLPT(I, 1) = WLPT(I, 1) + PA5 * System.Math.Cos(A(I)) * SI(I - 1)
               Else
                  WLPR(I, 1) = WLPR(I, 1) + PA5 * System.Math.Sin(A(I)) * SI(I - 1)
                  WLPT(I, 1) = WLPT(I, 1) + PA5 * System.Math.Cos(A(I)) * SI(I - 1)
               End If
            End If
         End If
      Next I


      ' Upper half: PA6 lateral from joint 19 up.
      For I = 19 To 37
         If I >= 19 Then
            PA6 = SPD + 2.0# * (SPCE - SPD) * Y(I)
            If I = 19 Then
               WLPR(I, 2) = PA6 * System.Math.Sin(A(I)) * SI(I)
            Else
               WLPR(I, 2) = PA6 * System.Math.Sin(A(I)) * SI(I)
               WLPT(I, 2) = PA6 * System.Math.Cos(A(I)) * SI(I)
               WLPR(I, 1) = PA6 * System.Math.Sin(A(I)) * SI(I - 1)
               WLPT(I, 1) = PA6 * System.Math.Cos(A(I)) * SI(I - 1)
            End If
         End If
         ' From LLTOPI on, DA is added, scaled by 2*SPRADI/LDFQ. Joints before LLTOPI are zeroed
         ' in all four slots.
         If I >= LLTOPI Then
            WLPT(I, 1) = WLPT(I, 1) + DA * System.Math.Sin(A(I)) * System.Math.Abs(CO(I - 1)) / LDFQ * 2.0# * SPRADI
            WLPR(I, 1) = WLPR(I, 1) + DA * System.Math.Abs(System.Math.Cos(A(I))) * System.Math.Abs(CO(I - 1)) / LDFQ * 2.0# * SPRADI
            WLPT(I, 2) = WLPT(I, 2) + DA * System.Math.Sin(A(I)) * System.Math.Abs(CO(I)) / LDFQ * 2.0# * SPRADI
            WLPR(I, 2) = WLPR(I, 2) + DA * System.Math.Abs(System.Math.Cos(A(I))) * System.Math.Abs(CO(I)) / LDFQ * 2.0# * SPRADI
         Else
            WLPT(I, 1) = 0.0#
            WLPR(I, 1) = 0.0#
            WLPT(I, 2) = 0.0#
            WLPR(I, 2) = 0.0#
         End If
      Next I

380:  JTRANS(4, 1) = 19
      ' JTRANS row 4 marks joint 19 and LLTOPI for LoadVector.
      JTRANS(4, 4) = LLTOPI
      If IBOT = 19 And LLTOPI = 19 Then
         TRANSP(1, 4, 2) = DA * System.Math.Sin(A(19)) * System.Math.Abs(CO(19)) / LDFQ * 2.0# * SPRADI
         TRANSP(4, 4, 2) = -RQ7 * System.Math.Sin(A(19)) * System.Math.Abs(CO(19)) / LDFQ * 2.0# * SPRADI
      Else
         TRANSP(1, 4, 1) = 0.0#
         TRANSP(1, 4, 2) = 0.0#
         TRANSP(4, 4, 1) = 0.0#
         TRANSP(4, 4, 2) = 0.0#
      End If

      ' L14 to L20 turn the unit sets back into full values for printing: PW, LDF, FluidWeight and
      ' OPLC, each over 2*SPRADI.
      L14 = PW / 2.0# / SPRADI
      L16 = LDF / 2.0# / SPRADI
      L18 = FluidWeight / 2.0# / SPRADI
      L20 = OPLC / 2.0# / SPRADI
      ' Joint 19 is printed as the mean of its two slots, as in LiveLoads.
      If IDBUG >= 2 Then
         If IP = 1 Then
            PrintLine(III, " ")
            If unit = 1 Then
               PrintLine(III, RepString(3, vbCrLf) & RepString(22, " ") & "LOADS AT EACH JOINT, KIPS/IN./FT")
            Else
               PrintLine(III, RepString(3, vbCrLf) & RepString(22, " ") & "LOADS AT EACH JOINT, kN/mm/m")
            End If
            PrintLine(III, Space(25) & "DEAD" & Space(22) & "SOIL")
            PrintLine(III, Space(6) & "DEG FROM" & Space(4) & RepString(2, RepString(19, "-") & Space(8)))
            PrintLine(III, "  I   VERTICAL" & Space(7) & "RADIAL    TANG" & Space(13) & "RADIAL    TANG")
            For I = 1 To 18
               Print(III, " " & PadText(I, "2") & Space(5))
               Print(III, PadText(A(I) * 180 / PI, "F4.0") & Space(6))
               Print(III, PadText(DLPR(I, 2) * L14 * conv(unit, 22), "F9.4") & Space(1))
               Print(III, PadText(DLPT(I, 2) * L14 * conv(unit, 22), "F9.4") & Space(8))
               Print(III, PadText(SLPR(I, 2) * L16 * conv(unit, 22), "F9.4") & Space(1))
               PrintLine(III, PadText(SLPT(I, 2) * L16 * conv(unit, 22), "F9.4"))
            Next I
         End If
         I = 19
         If IP = 1 Then
            Print(III, " " & PadText(I, "2") & Space(5))
            Print(III, PadText(A(I) * 180 / PI, "F4.0") & Space(6))
            Print(III, PadText((DLPR(I, 2) + DLPR(I, 1)) * L14 / 2.0# * conv(unit, 22), "F9.4") & Space(1))
            Print(III, PadText((DLPT(I, 2) + DLPT(I, 1)) * L14 / 2.0# * conv(unit, 22), "F9.4") & Space(8))
            Print(III, PadText((SLPR(I, 2) + SLPR(I, 1)) * L16 / 2.0# * conv(unit, 22), "F9.4") & Space(1))
            PrintLine(III, PadText((SLPT(I, 2) + SLPT(I, 1)) * L16 / 2.0# * conv(unit, 22), "F9.4"))
            For I = 20 To 37
               Print(III, " " & PadText(I, "2") & Space(5))
               Print(III, PadText(A(I) * 180 / PI, "F4.0") & Space(6))
               Print(III, PadText(DLPR(I, 1) * L14 * conv(unit, 22), "F9.4") & Space(1))
               Print(III, PadText(DLPT(I, 1) * L14 * conv(unit, 22), "F9.4") & Space(8))
               Print(III, PadText(SLPR(I, 1) * L16 * conv(unit, 22), "F9.4") & Space(1))
               PrintLine(III, PadText(SLPT(I, 1) * L16 * conv(unit, 22), "F9.4"))
            Next I
            PrintLine(III, " ")
            If unit = 1 Then
               PrintLine(III, RepString(3, vbCrLf) & RepString(22, " ") & "LOADS AT EACH JOINT, KIPS/IN./FT")
            Else
               PrintLine(III, RepString(3, vbCrLf) & RepString(22, " ") & "LOADS AT EACH JOINT, kN/mm/m")
            End If
            PrintLine(III, Space(25) & "FLUID" & Space(22) & "LIVE")
            PrintLine(III, Space(6) & "DEG FROM" & Space(4) & RepString(2, RepString(19, "-") & Space(8)))
            PrintLine(III, "  I   VERTICAL" & Space(7) & "RADIAL" & Space(4) & "TANG" & Space(13) & "RADIAL" & Space(4) & "TANG")
            For I = 1 To 18
               Print(III, " " & PadText(I, "2") & Space(5))
               Print(III, PadText(A(I) * 180 / PI, "F4.0") & Space(6))
               Print(III, PadText(FLPR(I, 2) * L18 * conv(unit, 22), "F9.4") & Space(1))
               Print(III, PadText(FLPT(I, 2) * L18 * conv(unit, 22), "F9.4") & Space(8))
               Print(III, PadText(WLPR(I, 2) * L20 * conv(unit, 22), "F9.4") & Space(1))
               PrintLine(III, PadText(WLPT(I, 2) * L20 * conv(unit, 22), "F9.4"))
            Next I
         End If
         I = 19
         If IP = 1 Then
            Print(III, " " & PadText(I, "2") & Space(5))
            Print(III, PadText(A(I) * 180 / PI, "F4.0") & Space(6))
            Print(III, PadText((FLPR(I, 2) + FLPR(I, 1)) * L18 / 2.0# * conv(unit, 22), "F9.4") & Space(1))
            Print(III, PadText((FLPT(I, 2) + FLPT(I, 1)) * L18 / 2.0# * conv(unit, 22), "F9.4") & Space(8))
            Print(III, PadText((WLPR(I, 2) + WLPR(I, 1)) * L20 / 2.0# * conv(unit, 22), "F9.4") & Space(1))
            PrintLine(III, PadText((WLPT(I, 2) + WLPT(I, 1)) * L20 / 2.0# * conv(unit, 22), "F9.4"))
            For I = 20 To 37
               Print(III, " " & PadText(I, "2") & Space(5))
               Print(III, PadText(A(I) * 180 / PI, "F4.0") & Space(6))
               Print(III, PadText(FLPR(I, 1) * L18 * conv(unit, 22), "F9.4") & Space(1))
               Print(III, PadText(FLPT(I, 1) * L18 * conv(unit, 22), "F9.4") & Space(8))
               Print(III, PadText(WLPR(I, 1) * L20 * conv(unit, 22), "F9.4") & Space(1))
               PrintLine(III, PadText(WLPT(I, 1) * L20 * conv(unit, 22), "F9.4"))
            Next I
         End If
      End If
      'OPTION FOR PRINTING TOTAL LOADS ON PIPE
      If IDBUG >= 1 Then
         ' The soil total is printed as LDF*VAF; the others come from PW, FluidWeight and OPLC.
         If IP = 1 Then
            Print(III, RepString(2, vbCrLf) & Space(15))
            PrintLine(III, "*******TOTAL APPLIED SERVICE LOADS ON PIPE*******" & vbCrLf)
            If unit = 1 Then
               PrintLine(III, Space(20) & " PIPE UNIT WT= " & PadText(PW * conv(unit, 20), "F9.4") & " KIPS/FT   ")
            Else
               PrintLine(III, Space(20) & " PIPE UNIT WT= " & PadText(PW * conv(unit, 20), "F9.4") & " kN/m   ")
            End If
            If unit = 1 Then
               PrintLine(III, Space(20) & " SOIL UNIT WT= " & PadText(LDF * VAF * conv(unit, 20), "F9.4") & " KIPS/FT   ")
            Else
               PrintLine(III, Space(20) & " SOIL UNIT WT= " & PadText(LDF * VAF * conv(unit, 20), "F9.4") & " kN/m   ")
            End If
            If unit = 1 Then
               PrintLine(III, Space(20) & "FLUID UNIT WT= " & PadText(FluidWeight * conv(unit, 20), "F9.4") & " KIPS/FT   ")
            Else
               PrintLine(III, Space(20) & "FLUID UNIT WT= " & PadText(FluidWeight * conv(unit, 20), "F9.4") & " kN/m   ")
            End If
            If unit = 1 Then
               PrintLine(III, Space(17) & " WHEEL UNIT LOAD= " & PadText(OPLC * conv(unit, 20), "F9.4") & " KIPS/FT   ")
            Else
               PrintLine(III, Space(17) & " WHEEL UNIT LOAD= " & PadText(OPLC * conv(unit, 20), "F9.4") & " kN/m   ")
            End If
         End If
      End If
   End Sub

   ''' <summary>
   ''' For load set K, converts each member's end pressures into end forces. It reads slot 2 of
   ''' joint J and slot 1 of joint J+1, and swaps in TRANSP values at JTRANS joints when dist is not
   ''' 1. It rotates by the half joint step, scales live loads for the 7th edition, and writes
   ''' linear-load fixed-end forces into F1 (start) and F2 (end) at index (component, K, J).
   ''' </summary>
   Public Sub LoadVector(ByRef P(,) As Double, ByRef PT(,) As Double, ByRef K As Integer)
      Dim J As Integer
      Dim M As Integer
      Dim N As Integer
      Dim DX As Double
      Dim DY As Double
      Dim PR1 As Double
      Dim PT1 As Double
      Dim PR2 As Double
      Dim PT2 As Double
      Dim FX1 As Double
      Dim FY1 As Double
      Dim FX2 As Double
      Dim FY2 As Double
      Dim CA As Double
      Dim SA As Double

      'ROTATE THE JOINT PRESSURES BY 2.5 DEGREES INTO THE MEMBER DIRECTION
      CA = System.Math.Cos(0.04363323129985824)
      SA = System.Math.Sin(0.04363323129985824)
      ' There are 36 members. Member J joins joints J and J+1, and DX and DY are the projections
      ' of ALEN(J) through SI(J) and CO(J).
      For J = 1 To 36
         DX = SI(J) * ALEN(J)
         DY = CO(J) * ALEN(J)
         PR1 = P(J, 2)
         PT1 = PT(J, 2)
         PR2 = P(J + 1, 1)
         PT2 = PT(J + 1, 1)
         ' K 1 and 3 override only the start of member JTRANS(K,1). K 2 overrides starts at
         ' entries 1 and 3 and ends at entries 2 and 4. K 4 overrides the start at entry 1 and the
         ' end at entry 4.
         If dist <> 1.0# Then
            If (K = 1 Or K = 3) AndAlso J = JTRANS(K, 1) Then
               PR1 = TRANSP(1, K, 1)
               PT1 = TRANSP(1, K, 2)
            End If
            If K = 2 Then
               For M = 1 To 3 Step 2
                  If J = JTRANS(K, M) Then
                     PR1 = TRANSP(M, K, 1)
                     PT1 = TRANSP(M, K, 2)
                  End If
               Next M
               For N = 2 To 4 Step 2
                  If J + 1 = JTRANS(K, N) Then
                     PR2 = TRANSP(N, K, 1)
                     PT2 = TRANSP(N, K, 2)
                  End If
               Next N
            End If
            If K = 4 Then
               If J = JTRANS(K, 1) Then
                  PR1 = TRANSP(1, K, 1)
                  PT1 = TRANSP(1, K, 2)
               End If
               If J + 1 = JTRANS(K, 4) Then
                  PR2 = TRANSP(4, K, 1)
                  PT2 = TRANSP(4, K, 2)
               End If
            End If
         End If
         ' The two ends are rotated in opposite senses: PT1 enters FX1 with +SA and PT2 enters FX2
         ' with -SA. FX is the component that the moment terms below treat as transverse.
         FX1 = PR1 * CA + PT1 * SA
         FY1 = -PR1 * SA + PT1 * CA
         FX2 = PR2 * CA - PT2 * SA
         FY2 = PR2 * SA + PT2 * CA
         ' For 7th-edition live loads, LiveLoad.LoadMultiplicationFactor supplies a factor,
         ' starting from 1, that scales all four components.
         If K = 4 And PipeSpec = Specification.LRFD7thEd Then
            Dim FACTOR As Double = 1.0#
            LiveLoad.LoadMultiplicationFactor(BDATA(1) * 2.0#, FACTOR, BDATA(3))
            FX1 = FX1 * FACTOR
            FY1 = FY1 * FACTOR
            FX2 = FX2 * FACTOR
            FY2 = FY2 * FACTOR
         End If
         ' Fixed-end forces for a transverse load varying linearly from FX1 to FX2: shears
         ' L*(7FX1+3FX2)/20 and L*(3FX1+7FX2)/20, and moments L^2*(3FX1+2FX2)/60 and
         ' L^2*(2FX1+3FX2)/60, with the end moment negated. For a uniform load q this gives qL/2
         ' and qL^2/12 at each end. DX and DY split the shears into the two force components.
         F1(1, K, J) = DX / -20.0# * (7.0# * FX1 + 3.0# * FX2) - DY / 8.0# * (3.0# * FY1 + FY2)
         F1(2, K, J) = DY / 20.0# * (7.0# * FX1 + 3.0# * FX2) - DX / 8.0# * (3.0# * FY1 + FY2)
         F1(3, K, J) = ALEN(J) ^ 2.0# / 60.0# * (3.0# * FX1 + 2.0# * FX2)
         F2(1, K, J) = DX / -20.0# * (3.0# * FX1 + 7.0# * FX2) - DY / 8.0# * (FY1 + 3.0# * FY2)
         F2(2, K, J) = DY / 20.0# * (3.0# * FX1 + 7.0# * FX2) - DX / 8.0# * (FY1 + 3.0# * FY2)
         F2(3, K, J) = ALEN(J) ^ 2.0# / 60.0# * (2.0# * FX1 + 3.0# * FX2) * -1.0#
      Next J
   End Sub

   ''' <summary>
   ''' Sets up the 7th-edition uniform live load. It picks a factor and two spread angles from the
   ''' inside diameter and Fill, and turns the angles into TopLoadWidth and BotLoadWidth
   ''' percentages. It then derives PressureTop and the lateral band geometry, switches SYST to 3
   ''' and pType to 2, and runs SetLLPressures_LRFD7th to locate the band joints.
   ''' </summary>
   Public Sub SetValues_LRFD7th_UniformLLDistribution()
      Dim LLFactor As Object
      Dim Theta1 As Object
      Dim Theta2 As Object
      Dim IA As Double
      Dim THPL As Double

      ' IA is DiamIn times 12, and THPL is the thickness added to it below.
      IA = DiamIn * 12.0#
      THPL = THP

      'Computation USE 7th EDITION
      If (IA >= 30) Then
         ' IA of 30 or more takes 120/120 degrees. Otherwise Fill of 2 or more takes 150/120, and
         ' anything else takes 120/120 with the 3.2 factor.
         LLFactor = 2.2
         Theta1 = 120 * PI / 180
         Theta2 = 120 * PI / 180 'In radians
      ElseIf ((Fill >= 2)) Then
         LLFactor = 2.4
         Theta1 = 150 * PI / 180
         Theta2 = 120 * PI / 180 'Radians
      Else
         LLFactor = 3.2
         Theta1 = 120 * PI / 180 'In radians
         Theta2 = 120 * PI / 180 'Radians
      End If
      ' Now we obtain the live load distribution
      TopLoadWidth = System.Math.Sin(Theta1 / 2.0#) * 100.0#
      ' Each width is sin(theta/2)*100: 120 degrees gives 86.6 and 150 gives about 96.6.
      ' PressureTop then spreads WL over the top width fraction times (IA+THPL)/12.
      BotLoadWidth = System.Math.Sin(Theta2 / 2.0#) * 100.0#

      'Compute live load pressures
      PressureTop = (WL / (TopLoadWidth / 100.0# * ((IA + THPL) / 12.0#)))
      ' Aprime and HeightsideLoad split IA+THPL so that 2*Aprime + HeightsideLoad = IA+THPL. For
      ' example, 100 gives Aprime 6.7 and HeightsideLoad 86.6.
      Aprime = (IA + THPL - 0.866 * (IA + THPL)) / 2.0#
      HeightsideLoad = 0.866 * (IA + THPL)

      ' Only the 3.2 branch gets lateral pressure, at 0.235 times PressureTop.
      If LLFactor = 3.2 Then
         PressureLatBot = 0.235 * PressureTop
         PressureLatTop = 0.235 * PressureTop
      Else
         PressureLatBot = 0.0#
         PressureLatTop = 0.0#
      End If


      ' These switches persist in module state after the call and steer the later load routines.
      SYST = 3
      pType = 2.0#

      SetLLPressures_LRFD7th()

   End Sub

   ''' <summary>
   ''' Recomputes, for the SYST 3 band layout, the values that LiveLoads' pType 2 path reads: w, R3,
   ''' NBOTX/PBOTFAC, NTOPX/PTOPFAC and LATN/LATP. It uses the same searches as DeadLoads and also
   ''' zeroes B2, B7, PW and LTRANS. The three pressure inputs are put back unchanged at the end,
   ''' not divided by 12000.
   ''' </summary>
   Public Sub SetLLPressures_LRFD7th()

      Dim B6(37) As Double
      Dim SCON2(37) As Double
      Dim NTOPY As Double
      Dim NBOTY As Double
      Dim PTOP As Double
      Dim FACT As Double
      Dim PHTB As Double
      Dim GAM5S As Double
      Dim GAM5 As Double
      Dim DL1 As Double
      Dim U2 As Double
      Dim U4 As Double
      Dim TCOR As Double
      Dim COEFF As Double
      Dim XXJ2 As Double
      Dim Y1 As Double
      Dim Y0 As Double
      Dim J As Integer

      NTOPY = PressureLatTop
      NBOTY = PressureLatBot
      PTOP = PressureTop

      B2 = 0.0#
      B7 = 0.0#
      PW = 0.0#
      dist = pType

      LTRANS = 0

      ' w is computed as in DeadLoads for SYST 3, from PressureTop at its input value across the
      ' top width of both halves.
      w = (PressureTop / 1000.0#) * TopLoadWidth / 100.0# * 2.0# * (Radius1 + WallThickenss + U) / 12.0#


      R3 = RADM1
      If EQUID <> 0 Then R3 = (EQUID + WallThickenss) / 2.0#


      'DETERMINE LOCATION OF TOP HALF OF RECTANGULAR LOAD(TRAP)
      TCOR = Radius1 + WallThickenss
      COEFF = Radius2 + WallThickenss

      U4 = TopLoadWidth / 100.0# * (U + TCOR)
      U2 = BotLoadWidth / 100.0# * (U + TCOR)
      ' The bracket searches match DeadLoads: the joint behind U2 on 2 to 19 and the joint ahead
      ' of U4 on 19 to 36, with the same clamps.
      For J = 2 To 19
         If X(J) <= U2 Or X(J - 1) > U2 Then GoTo 20
         NBOTX = X(J - 1)
         PBOTFAC = CShort(J - 1)
         GoTo 30
20:      If X(J) <> U2 Then GoTo 30
         NBOTX = U2
         PBOTFAC = CShort(J)
30:   Next J
      If U2 < X(2) Then
         NBOTX = X(2)
         PBOTFAC = 2
      End If
      If U2 > X(19) Then
         NBOTX = X(19)
         PBOTFAC = 19
      End If
      For J = 19 To 36
         If X(J) <= U4 Or X(J + 1) > U4 Then GoTo 40
         NTOPX = X(J + 1)
         PTOPFAC = CShort(J + 1)
         GoTo 50
40:      If X(J) <> U4 Then GoTo 50
         NTOPX = U4
         PTOPFAC = CShort(J)
50:   Next J
      If U4 > X(19) Then
         NTOPX = X(19)
         PTOPFAC = 19
      End If
      ' Same lateral band as DeadLoads; GAM5-GAM5S works out to HeightsideLoad.
      If SYST = 2 Then HeightsideLoad = 2.0# * (COEFF - V)
      DL1 = 2.0# * (COEFF - V) - Aprime - HeightsideLoad
      GAM5 = COEFF - V - DL1
      GAM5S = -(COEFF - V - Aprime)


      If Y(1) < GAM5S Then GoTo 59
      Y1 = Y(1)
      LATN = 1
59:   For J = 2 To 37
         If Y(J) <= GAM5S Or Y(J - 1) > GAM5S Then GoTo 60
         Y1 = Y(J - 1)
         LATN = J - 1

         GoTo 70
60:      If Y(J) <> GAM5S Then GoTo 70
         LATN = J
         Y1 = GAM5S
70:   Next J
      If GAM5S >= Y(37) Then
         Y1 = Y(37)
         LATN = 37
      End If
      If Y(1) >= GAM5 Then
         Y0 = Y(1)
         LATP = 1
      End If


      If GAM5 >= Y(37) Then
         Y0 = Y(37)
         LATP = 37
      End If
      For J = 2 To 37
         If Y(J) < GAM5 Or Y(J - 1) >= GAM5 Then GoTo 90
         Y0 = Y(J)
         LATP = J
         GoTo 100
90:      If Y(J - 1) <> GAM5 Then GoTo 100
         Y0 = GAM5
         LATP = J - 1
100:  Next J
      If Y0 = Y1 Then Y1 = Y1 - 0.00001
      '   CONSIDER ARCHING AND ASSIGN CORRECT PRESSURE TO TOP BOTTOM AND LATP.
      PressureTop = (1.0# / 12000.0#) * PressureTop * U4 / NTOPX
      ' Pressures are scaled as in DeadLoads for SYST 3, including the area-preserving FACT shift.
      ' The resulting vectors are locals of this routine.
      PHTB = -PressureTop * NTOPX / NBOTX

      FACT = 0.5 * (PressureLatTop + PressureLatBot) * ((GAM5 - GAM5S) / (Y0 - Y1) - 1.0#)
      PressureLatTop = (PressureLatTop + FACT) / 12000.0#
      PressureLatBot = (PressureLatBot + FACT) / 12000.0#


      XXJ2 = (PressureLatBot - PressureLatTop) / (Y0 - Y1)
      ' DEFINE PRESSURE VECTOR. TOP AND BOTTOM HALF STILL CONSIDERED SEPARATELY FOR BACKFILL CONTRIBUTION.

      For J = 1 To 19
         If J > PBOTFAC Then
            B6(J) = 0.0#
         Else
            B6(J) = PHTB
         End If
         If J < LATN Or J > LATP Then SCON2(J) = 0.0# Else SCON2(J) = PressureLatBot - (XXJ2 * (Y(J) - Y(LATN)))
      Next J

      If PTOPFAC = 19 Then B6(19) = PressureTop + B6(19)
      For J = 20 To 37
         If J >= PTOPFAC Then
            B6(J) = PressureTop
         Else
            B6(J) = 0
         End If


         If J > LATP Or J < LATN Then SCON2(J) = 0.0# Else SCON2(J) = PressureLatBot - XXJ2 * (Y(J) - Y(LATN))
      Next J


      ' The three inputs go back to their entry values. The results that remain are module values
      ' such as NBOTX, PBOTFAC, NTOPX, PTOPFAC, LATN, LATP, w and R3.
      PressureLatTop = NTOPY
      PressureLatBot = NBOTY
      PressureTop = PTOP


   End Sub

End Module
