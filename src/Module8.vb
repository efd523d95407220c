' Holds program-wide state as public module variables and arrays, converts values between English
' and SI units, and loads and saves the user's default design data. Conversion goes through the
' conv and conver tables, which initialize must fill before DoConv returns anything but zero.
' Default data travels as text: a per-unit file under My Documents is read line by line into
' DEFDATA, split into the per-code default arrays, and copied into the input or default forms.
' SaveDefaults writes the forms back to that file. The global unit picks both the conversion row
' and which default file is used.
Option Explicit On
Imports System.IO
Module Module8

	''' <summary>
	''' Members take values 0 to 4 in declaration order, so Standard is 0 and LRFD8thEd is 4.
	''' </summary>
	Public Enum Specification
		Standard
		CHBDC
		LRFD4thEd
		LRFD7thEd
		LRFD8thEd
	End Enum

	''' <summary>
	''' Module-level scalars keep their last assigned value across calls and start at zero, False or
	''' Nothing until something sets them.
	''' </summary>
	Public A1, AL1, AL2, Aprime, ARE012, AREA01, RADTEN, CIM, AREVRT, AsMax As Double
	Public B2, B7, BANGLE, BedAngle_DL, Beta, BetaS, BLL, BotLoadWidth, BotLoadWidth_Wt, BS As Double
	Public C0, C01, SPAN, FCPPSI, FYPSI, B1, SPMN, CASMN, FLAY, Q, B, CMPNU, CompStrength As Double
	Public ComputeDistributionFactor As Boolean
	Public Cover_Ext, Cover_Int, D, DEG, DiamIn, DiamOut, dist, DistributionFactor As Double
	Public DWI, DWO, DWOS, DWIC, DWII, TBEI, ECON, ELROT, EQUID, EST, FFN, Fill As Double
	Public FluidDepth, FluidWeight, FP, Fy, GammaC, GammaF, GammaS, H1, H2, HAF, HeightsideLoad, HH, HP As Double
	Public IDBG, IDBUG, IPATH As Integer
	Public III As Short
	Public IncludeLaneLoad As Boolean
	Public INSTAL As Double
	Public IP, ISTRP, IPRINT, ITMP, IType, IVLOCCR, IVLOCIN, IVLOCNM, LATN, LATP As Integer
	Public LatPressCoeff, LDF, LDFQ As Double
	Public LL As Integer
	Public LLT_def As String
	Public LLTOPI, LLType As Integer
	Public LoadFactor_DLMV, LoadFactor_DLT, LoadFactor_EVMV, LoadFactor_EVT As Double
	Public LoadFactor_IPT, LoadFactor_LLMV, LoadFactor_LLT As Double
	Public LoadModifier_DLMV, LoadModifier_DLT, LoadModifier_EVMV, LoadModifier_EVT As Double
	Public LoadModifier_IPT, LoadModifier_LLMV, LoadModifier_LLT As Double
	Public LTRANS As Integer
	Public NBOTX, WL, NumLayers As Double
	Public outfile, xfile, file, desc, infile, optfile As String
	Public PBOTFAC As Short
	Public PINT, UVRAT, SPDIAM As Double
	Public PipeSpec As Specification
	Public PL, PressureLatBot, PressureLatTop, PressureTop As Double
	Public ProcessFactor_DiagonalTension, ProcessFactor_RadialTension As Double
	Public PTOPFAC As Short
	Public pType, PW, R3, Radius1, Radius2, RADM1, RADM2, RADST, RATIO, DWE, TBEO, PHII, PHIC, PHIS As Double
	Public ReinfType As Short
	Public rLen, VMAG, RWID, ROUT, SGV, A53, AGCRN, AMPR, ASI, CRACK, ASO, AGINV, A13, ADIF, STIND As Double
	Public AREVDT, SIM, SPANO, SPIN, SPOUT, SPPW, SPFW, SPRADI, SPCE, SPA, SPV, SPK, SPU, SPM, SPFB, SPD As Double
	Public StrengthFactor_CrackWidth, StrengthFactor_DiagTension, StrengthFactor_Flexure, StrengthFactor_RadTension As Double
	Public SYST As Integer
	Public TBE, TBI, TBO, TensileStress, THP, TopLoadWidth, U As Double
	Public unit As Integer
	Public units As String
	Public V, VAF As Double
	Public verdate, ver, verno As String
	Public w, WallThickenss, WIRECR, WIREE, WIREI, WIREIR, WIRESR, WIREO As Double
	Public wrkdir, defdir, defdrive, datadir As String
	Public XXX4, XXX2, XXX1, XXX3, XXX5, XZR As Double

	''' <summary>
	''' Bounds here are upper indices, so A(37) holds 38 elements, 0 to 37. Each (5)-sized default
	''' array holds slots 0 to 5, of which SplitDefLine fills only 1 to 5.
	''' </summary>
	Public A(37) As Double
	Public aDLMS_def(5), aDLMSm_def(5), aDLT_def(5), aDLTm_def(5), aDT_def(5), aEV_def(5) As String
	Public aFlexure_def(5), aIPT_def(5), aIPTm_def(5), aLCWF_def(5) As String
	Public ALEN(37) As Double
	Public aLLMS_def(5), aLLMSm_def(5), aLLT_def(5), aLLTm_def(5) As String
	Public AREADT(7) As Double
	Public aRT_def(5) As String
	Public AsReq(7), BDATA(57) As Double
	Public CINCRD(20), CINCRMO(20), CINCRSH(20), CINCRTH(20) As Double
	Public CO(37), COMPNU(5) As Double
	Public DDES(6), DDIN(37), DDOUT(37), DE(73) As Double
	''' <summary>
	''' One string per line of the default file, indices 0 to 50. RetrieveDefaultData fills at most
	''' 0 to 48, while SaveDefaultData writes all 51.
	''' </summary>
	Public DEFDATA(50) As String
	Public DELO(37), DLPR(37, 2), DLPT(37, 2), DMMAT(37), DMMTS(37), DMS(5), DMU(6) As Double
	Public DPMAT(37), DPMTS(37), DPS(5), DPU(6), DUM2(12), DVMAT(37), DVU(6) As Double
	Public F1(3, 4, 36), F2(3, 4, 36), FLPR(37, 2), FLPT(37, 2) As Double
	Public IBDATA(52) As Integer
	Public IINCRD(20), IINCRMO(20), IINCRSH(20), IINCRTH(20) As Double
	Public JTRANS(4, 4) As Integer
	Public K1(3, 3, 36), K12(3, 3, 36), K2(3, 3, 36) As Double
	Public MOCOMB(4, 37), MPSI(73), MSCOMB(4, 37), PHI(37) As Double
	Public PVM1(3, 4, 36), PVM2(3, 4, 36), RDT(5), REAC(3, 4, 2) As Double
	Public SAREA(7), SGOV(7), SHCOMB(4, 37), SI(37) As Double
	Public SINCRD(20), SINCRMO(20), SINCRSH(20), SINCRTH(20) As Double
	Public SLPR(37, 2), SLPT(37, 2), SMPSI(73), SRATIO(7), SSCOMB(4, 37), STEXT(7), STPSI(73), STSPA(7) As Double
	''' <summary>
	''' A VB6-compatible fixed-length string: assigned text is padded with spaces or cut to 8
	''' characters.
	''' </summary>
	Public sTYPE As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(8)
	Public SVPSI(73), THCOMB(4, 37), TPSI(73), TRANSP(4, 4, 2), TSCOMB(4, 37), UN(3, 4, 37) As Double
	Public VLOC(6), VPSI(73), WLPR(37, 2), WLPT(37, 2), X(37), Y(37) As Double

    ''' <summary>
    ''' Returns vIn scaled into the current unit system by multiplying it by conv(unit, idx). Both
    ''' arguments are untyped and forced through Val, so "3 in" gives 3, and non-numeric text or
    ''' Nothing gives 0. Example: unit = 2, idx = 2 and vIn = "3" give 3 × 25.4 = 76.2. With unit =
    ''' 1 every filled factor is 1, so the value comes back unchanged.
    ''' </summary>
    Public Function DoConv(vIn, idx) As Double
        'This function does the conversion at the locations called:
        'if Type = 1 then
        'value = value * conv(unit, i)

        Dim result As Double

        vIn = Val(vIn & "")
        idx = CInt(Val(idx & ""))

        ' Unit 0 or an entry with no factor set, such as idx 18, gives 0. A unit or idx past the
        ' array bounds raises an IndexOutOfRangeException.
        result = vIn * conv(unit, idx)
        Return result


    End Function
    ''' <summary>
    ''' Conversion factors indexed by (unit, quantity). Row 1 is English and row 2 is SI; row 0 is
    ''' never assigned and stays 0.
    ''' </summary>
    Public conv(2, 25) As Double
	''' <summary>
	''' Unit labels for output, indexed the same way as conv, so conver(unit, idx) names the unit of
	''' a value scaled with conv(unit, idx).
	''' </summary>
	Public conver(2, 25) As String
	''' <summary>
	''' Must run before any conversion or label lookup. It also fills the version strings from the
	''' running assembly.
	''' </summary>
	Public Sub initialize()

		' Every row-1 factor is 1, so English input is kept as entered. Row 2 multiplies an
		' English value into the SI unit named in conver(2, idx).
		conv(1, 0) = 1
		conver(1, 0) = " "
		conv(2, 0) = 1
		conver(2, 0) = " "

		conv(1, 1) = 1
		conver(1, 1) = " "
		conv(2, 1) = 1
		conver(2, 1) = " "

		conv(1, 2) = 1
		conver(1, 2) = "in."
		' For example, 2 in. × 25.4 = 50.8 mm.
		conv(2, 2) = 25.4
		conver(2, 2) = "mm "

		conv(1, 3) = 1
		conver(1, 3) = "ft"
		conv(2, 3) = 0.3048
		conver(2, 3) = "m "

		conv(1, 4) = 1
		conver(1, 4) = "lb/cu. ft"
		conv(2, 4) = 16.01846
		conver(2, 4) = "kg/cu. m"

		conv(1, 5) = 1
		conver(1, 5) = "kips"
		conv(2, 5) = 4.448222
		conver(2, 5) = "kN"

		conv(1, 6) = 1
		conver(1, 6) = "tons"
		conv(2, 6) = 8.896444
		conver(2, 6) = "kN"

		conv(1, 7) = 1
		conver(1, 7) = "lb/sq. ft"
		conv(2, 7) = 0.04788
		conver(2, 7) = "kPa"

		conv(1, 8) = 1
		conver(1, 8) = "lb/ft"
		conv(2, 8) = 0.014593
		conver(2, 8) = "kN/m"

		conv(1, 9) = 1
		conver(1, 9) = "lb/ft/ft"
		conv(2, 9) = 0.04788
		conver(2, 9) = "N/m/mm"

		conv(1, 10) = 1
		conver(1, 10) = "psi"
		conv(2, 10) = 6894.757
		conver(2, 10) = "Pa"

		conv(1, 11) = 1
		conver(1, 11) = "pci"
		conv(2, 11) = 0.271447
		conver(2, 11) = "MN/cu. m"

		conv(1, 12) = 1
		conver(1, 12) = "in."
		conv(2, 12) = 0.0254
		conver(2, 12) = "m"

		conv(1, 13) = 1
		conver(1, 13) = "psi"
		conv(2, 13) = 0.006894757
		conver(2, 13) = "MPa"

		conv(1, 14) = 1
		conver(1, 14) = "English"
		conv(2, 14) = 1
		conver(2, 14) = "SI"

		conv(1, 15) = 1
		conver(1, 15) = "pcf  "
		conv(2, 15) = 0.157087
		conver(2, 15) = "kN/m" + CStr(Chr(179))

		conv(1, 16) = 1
		conver(1, 16) = "psf"
		conv(2, 16) = 0.04788
		conver(2, 16) = "kPa"

		conv(1, 17) = 1
		conver(1, 17) = "ksi"
		conv(2, 17) = 6.894757
		conver(2, 17) = "MPa"

		' Index 18 carries only heading labels; conv(1, 18) and conv(2, 18) stay 0.
		conver(1, 18) = "INCHES"
		conver(2, 18) = "MILLIMETERS"

		conv(1, 19) = 1
		conver(1, 19) = "(in.-kip/ft)"
		conv(2, 19) = 0.37061
		conver(2, 19) = "  (kN-m/m)  "

		conv(1, 20) = 1
		conver(1, 20) = "(kip/ft)"
		conv(2, 20) = 14.5939
		conver(2, 20) = " (kN/m) "

		conv(1, 21) = 1
		conver(1, 21) = "(in." + CStr(Chr(178)) + "/ft)"
		conv(2, 21) = 2116.667
		conver(2, 21) = "(mm" + CStr(Chr(178)) + "/m) "

		conv(1, 22) = 1
		conver(1, 22) = "(k/in./ft)"
		conv(2, 22) = 0.57456
		conver(2, 22) = "(kN/mm/m)"

		conv(1, 23) = 1
		conver(1, 23) = "(SQ.IN./FT)"
		conv(2, 23) = 2116.66667
		conver(2, 23) = "(mm²/m)"

		' A major version of 3 and a minor version of 1 give "Version 3.1 for Windows" and verno
		' "3.1".
		ver = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & " for Windows"
		' The last-write time of the program's .exe in the application folder, turned into text by
		' CStr in the current culture's format.
		verdate = CStr(FileDateTime(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"))
		verno = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor

	End Sub
	''' <summary>
	''' Fills DEFDATA from the default file for the current unit, first writing the built-in file if
	''' none exists. Entries past the last line read keep their previous contents.
	''' </summary>
	Public Sub RetrieveDefaultData()
		Dim i As Integer
		Dim fn As String
		Dim sLine As String
		Dim fNum As Int16

		' Read the default file that corresponds to the current unit system.
		If unit = 1 Then
			fn = DirMark(My.Computer.FileSystem.SpecialDirectories.MyDocuments) & "Renledex Software\Renledex Pipe\PDCU.DEF"
			If Not System.IO.File.Exists(fn) Then
				WritePDCUDefFile(fn)
			End If
		Else
			fn = DirMark(My.Computer.FileSystem.SpecialDirectories.MyDocuments) & "Renledex Software\Renledex Pipe\PDCU_SI.DEF"
			If Not System.IO.File.Exists(fn) Then
				WritePDCUSIDefFile(fn)
			End If
		End If

		' FreeFile gives an unused file number. Shared mode lets other handles open the file while
		' it is being read.
		fNum = CType(FreeFile(), Short)
		FileOpen(fNum, fn, OpenMode.Input, , OpenShare.Shared)

		i = 0 'index to first line.
		' Stops at end of file or after 49 lines (indices 0 to 48), whichever comes first. The
		' built-in files have 48 lines, so DEFDATA(48) keeps its prior value when one of them is
		' read.
		While (Not EOF(fNum)) And (i <= 48)
			'get data from the default para. file here. 

			sLine = LineInput(fNum)
			DEFDATA(i) = sLine


			i = i + 1
		End While
		FileClose(fNum)

	End Sub

	''' <summary>
	''' Writes every DEFDATA entry, 0 to 50, one per line, replacing the file for curUnit. A curUnit
	''' of 1 selects the English file and any other value the SI file. Entries never assigned print
	''' as empty lines, so a saved file can have more lines than RetrieveDefaultData reads back.
	''' </summary>
	Public Sub SaveDefaultData(ByRef curUnit As Int32)
		Dim fNum As Int32, fn As String
		Dim ind As Integer

		If curUnit = 1 Then
			fn = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe"
			fn = DirMark(fn) & "PDCU.DEF"
		Else
			fn = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe"
			fn = DirMark(fn) & "PDCU_SI.DEF"
		End If
		fNum = FreeFile()
		FileOpen(fNum, fn, OpenMode.Output)
		For ind = LBound(DEFDATA) To UBound(DEFDATA)
			PrintLine(fNum, DEFDATA(ind))
		Next
		FileClose(fNum)
	End Sub


	''' <summary>
	''' Gathers the three default pages and the per-code default arrays into DEFDATA, then saves it
	''' under the current unit. Indices 19, 28 to 30, 38, 45 and 47 to 50 are not set here, so they
	''' are saved with whatever DEFDATA already held; reading the file first preserves them. The
	''' function has no return type and returns Nothing.
	''' </summary>
	Public Function SaveDefaults()

		DEFDATA(0) = frmDef1.txtSRYS.Text
		DEFDATA(1) = frmDef1.txtRType.Text
		DEFDATA(2) = frmDef1.txtLayers.Text
		DEFDATA(3) = frmDef1.txtDCS.Text
		DEFDATA(4) = frmDef1.txtConDens.Text

		' Each per-code line joins slots 1 to 4 with ", ", the form SplitDefLine takes apart
		' again. Slot 5 is not written.
		DEFDATA(5) = String.Format("{0}, {1}, {2}, {3}", aDLMS_def(1), aDLMS_def(2), aDLMS_def(3), aDLMS_def(4))
		DEFDATA(6) = String.Format("{0}, {1}, {2}, {3}", aDLT_def(1), aDLT_def(2), aDLT_def(3), aDLT_def(4))
		DEFDATA(7) = String.Format("{0}, {1}, {2}, {3}", aLLMS_def(1), aLLMS_def(2), aLLMS_def(3), aLLMS_def(4))
		DEFDATA(8) = String.Format("{0}, {1}, {2}, {3}", aLLT_def(1), aLLT_def(2), aLLT_def(3), aLLT_def(4))

		DEFDATA(39) = String.Format("{0}, {1}, {2}, {3}", aIPT_def(1), aIPT_def(2), aIPT_def(3), aIPT_def(4))
		DEFDATA(40) = String.Format("{0}, {1}, {2}, {3}", aDLMSm_def(1), aDLMSm_def(2), aDLMSm_def(3), aDLMSm_def(4))
		DEFDATA(41) = String.Format("{0}, {1}, {2}, {3}", aDLTm_def(1), aDLTm_def(2), aDLTm_def(3), aDLTm_def(4))
		DEFDATA(42) = String.Format("{0}, {1}, {2}, {3}", aLLMSm_def(1), aLLMSm_def(2), aLLMSm_def(3), aLLMSm_def(4))
		DEFDATA(43) = String.Format("{0}, {1}, {2}, {3}", aLLTm_def(1), aLLTm_def(2), aLLTm_def(3), aLLTm_def(4))
		DEFDATA(44) = String.Format("{0}, {1}, {2}, {3}", aIPTm_def(1), aIPTm_def(2), aIPTm_def(3), aIPTm_def(4))

		DEFDATA(10) = String.Format("{0}, {1}, {2}, {3}", aFlexure_def(1), aFlexure_def(2), aFlexure_def(3), aFlexure_def(4))
		DEFDATA(31) = String.Format("{0}, {1}, {2}, {3}", aDT_def(1), aDT_def(2), aDT_def(3), aDT_def(4))
		DEFDATA(9) = String.Format("{0}, {1}, {2}, {3}", aRT_def(1), aRT_def(2), aRT_def(3), aRT_def(4))
		DEFDATA(11) = String.Format("{0}, {1}, {2}, {3}", aLCWF_def(1), aLCWF_def(2), aLCWF_def(3), aLCWF_def(4))

		DEFDATA(12) = frmDef1.txtRTPF.Text
		DEFDATA(13) = frmDef1.txtSPF.Text

		DEFDATA(14) = frmDef2.txtSoilD.Text
		DEFDATA(15) = frmDef2.txtSSIF.Text
		DEFDATA(32) = frmDef2.txtLS.Text
		DEFDATA(16) = frmDef2.txtLA.Text
		DEFDATA(17) = frmDef2.txtBASWL.Text
		DEFDATA(33) = frmDef2.txtBAPW.Text
		DEFDATA(34) = frmDef2.txtBRWSWL.Text
		DEFDATA(35) = frmDef2.txtBRWPW.Text
		DEFDATA(18) = frmDef2.txtLPC.Text
		DEFDATA(20) = frmDef2.txtDoF.Text
		DEFDATA(21) = frmDef2.txtFD.Text

		DEFDATA(22) = frmDef3.txtInside.Text
		DEFDATA(23) = frmDef3.txtOutside.Text
		DEFDATA(24) = frmDef3.txtIRDA.Text
		DEFDATA(36) = frmDef3.txtIRDAWT.Text
		DEFDATA(25) = frmDef3.txtORDA.Text
		DEFDATA(37) = frmDef3.txtORDAWT.Text
		DEFDATA(26) = frmDef3.txtIRSA.Text
		DEFDATA(27) = frmDef3.txtORSA.Text

		' Stores the selected design entry as its index, or -1 when nothing is selected.
		' LoadDefFrms restores it with Val.
		DEFDATA(46) = CStr(frmDef1.cbDesign.SelectedIndex)
		SaveDefaultData(unit)

		Exit Function

	End Function
	''' <summary>
	''' Writes the built-in English default file, one value per line. The nth line written becomes
	''' DEFDATA(n - 1) when read back, so the order must match the indices used by SaveDefaults,
	''' LoadDefaults and LoadDefFrms. For example, the first line fills DEFDATA(0) for txtSRYS. The
	''' last three fill DEFDATA(45) for LLT_def, DEFDATA(46) for the design list index and
	''' DEFDATA(47) for aEV_def.
	''' </summary>
	Public Sub WritePDCUDefFile(ByVal filename As String)
		Dim x As StreamWriter
		' Create makes or empties the file and releases its handle at once, so the StreamWriter
		' can open the same path.
		System.IO.File.Create(filename).Close()
		x = New StreamWriter(filename)

		x.WriteLine("65")
		x.WriteLine("2")
		x.WriteLine("1")
		x.WriteLine("5.000")
		x.WriteLine("150.000")
		' SplitDefLine later breaks comma lines like this into slots 1 to 5 of a per-code array;
		' this one goes to aDLMS_def.
		x.WriteLine("1.30, 1.25, 1.30, 1.25, 1.25")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("2.17, 1.70, 1.75, 1.75, 1.75")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("0.90, 0.90, 0.90, 0.90, 0.90")
		x.WriteLine("0.95, 0.90, 1.00, 1.00, 1.00")
		x.WriteLine("0.90, 0.90, 0.90, 0.90, 0.90")
		x.WriteLine("1.000")
		x.WriteLine("1.000")
		x.WriteLine("120")
		x.WriteLine("1.200")
		x.WriteLine("270.000")
		x.WriteLine("60.000")
		x.WriteLine("0.250")
		x.WriteLine("H")
		x.WriteLine("1.000")
		x.WriteLine("62.400")
		x.WriteLine("1")
		x.WriteLine("1")
		x.WriteLine("0.080")
		x.WriteLine("0.080")
		x.WriteLine("4.000")
		x.WriteLine("4.000")
		x.WriteLine("2")
		x.WriteLine("20")
		x.WriteLine("T")
		x.WriteLine("0.90, 0.80, 0.90, 0.90, 0.90")
		x.WriteLine("U")
		x.WriteLine("0.000")
		x.WriteLine("50.000")
		x.WriteLine("0.000")
		x.WriteLine("0.000")
		x.WriteLine("0.000")
		x.WriteLine("4")
		x.WriteLine("1.00, 1.10, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("3")
		x.WriteLine("2")
		x.WriteLine("1.30, 1.00, 1.00, 1.00")

		x.Close()

	End Sub
	''' <summary>
	''' Uses the same 48-line layout as the English file, with unit-dependent entries given as SI
	''' values. A line added to one writer needs the same position in the other, because both feed
	''' the same DEFDATA indices.
	''' </summary>
	Public Sub WritePDCUSIDefFile(ByVal filename As String)
		Dim x As StreamWriter
        System.IO.File.Create(filename).Close()
		x = New StreamWriter(filename)

		x.WriteLine("416.2")
		x.WriteLine("2")
		x.WriteLine("1")
		x.WriteLine("34.5")
		x.WriteLine("23.6")
		x.WriteLine("1.30, 1.25, 1.30, 1.25, 1.25")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("2.17, 1.70, 1.75, 1.75, 1.75")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("0.90, 0.90, 0.90, 0.90, 0.90")
		x.WriteLine("0.95, 0.90, 1.00, 1.00, 1.00")
		x.WriteLine("0.90, 0.90, 0.90, 0.90, 0.90")
		x.WriteLine("1.000")
		x.WriteLine("1.000")
		x.WriteLine("15.12")
		x.WriteLine("1.200")
		x.WriteLine("270.000")
		x.WriteLine("60.000")
		x.WriteLine("0.250")
		x.WriteLine("H")
		x.WriteLine("1.000")
		x.WriteLine("9.8")
		x.WriteLine("25.4")
		x.WriteLine("25.4")
		x.WriteLine("0.080")
		x.WriteLine("0.080")
		x.WriteLine("101.6")
		x.WriteLine("101.6")
		x.WriteLine("2")
		x.WriteLine("20")
		x.WriteLine("T")
		x.WriteLine("0.90, 0.80, 0.90, 0.90, 0.90")
		x.WriteLine("U")
		x.WriteLine("0.000")
		x.WriteLine("50.000")
		x.WriteLine("0.000")
		x.WriteLine("0.000")
		x.WriteLine("0.000")
		x.WriteLine("4")
		x.WriteLine("1.00, 1.10, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("1.00, 1.00, 1.00, 1.00, 1.00")
		x.WriteLine("3")
		x.WriteLine("2")
		x.WriteLine("1.30, 1.00, 1.00, 1.00")

		x.Close()

	End Sub
	''' <summary>
	''' Splits a ", "-joined line of DEFDATA into slots 1, 2, ... of a per-code array.
	''' </summary>
	Private Sub SplitDefLine(ByVal sLine As String, ByVal aDef() As String)
		' Appending "" turns a Nothing line into an empty string before it is split.
		Dim parts() As String = Split(sLine & "", ",")
		' The bound stops at the array's last slot, so extra parts are dropped, and with fewer
		' parts the remaining slots keep their old values. Slot 0 is never written. Example:
		' "1.30, 1.25, 1.30, 1.25, 1.25" against a (5) array gives parts 0 to 4, written to slots
		' 1 to 5 as "1.30", "1.25" and so on, with Trim removing the space after each comma.
		For i As Integer = 0 To Math.Min(UBound(parts), UBound(aDef) - 1)
			aDef(i + 1) = Trim(parts(i))
		Next
	End Sub

	''' <summary>
	''' Moves DEFDATA into the per-code default arrays and the arrays the input forms edit, and
	''' puts the material, process and soil defaults into the input forms.
	''' </summary>
	Public Sub LoadDefaults()
		' Does not read the file itself, so DEFDATA must already be filled, for instance by
		' RetrieveDefaultData.
		LoadDefArrays()
		' The default arrays use slots 1 to 4 while the edited arrays use 0 to 3, hence the i + 1
		' shift. Slot 5 and aEV_def are not copied.
		For i As Integer = 0 To 3
			aDLMS(i) = aDLMS_def(i + 1) : aDLT(i) = aDLT_def(i + 1) : aLLMS(i) = aLLMS_def(i + 1) : aLLT(i) = aLLT_def(i + 1)
			aIPT(i) = aIPT_def(i + 1) : aRT(i) = aRT_def(i + 1) : aFlexure(i) = aFlexure_def(i + 1) : aLCWF(i) = aLCWF_def(i + 1)
			aDT(i) = aDT_def(i + 1) : aDLMSm(i) = aDLMSm_def(i + 1) : aDLTm(i) = aDLTm_def(i + 1) : aLLMSm(i) = aLLMSm_def(i + 1)
			aLLTm(i) = aLLTm_def(i + 1) : aIPTm(i) = aIPTm_def(i + 1)
		Next
		LLT_def = DEFDATA(45)

		With frmInput1a
			.txtSRYS.Text = DEFDATA(0)
			.txtRType.Text = DEFDATA(1)
			.txtLayers.Text = DEFDATA(2)
			.txtDCS.Text = DEFDATA(3)
			.txtConDens.Text = DEFDATA(4)
		End With
		With frmInput2a
			.txtRTPF.Text = DEFDATA(12)
			.txtSPF.Text = DEFDATA(13)
			.txtLA.Text = DEFDATA(16)
			' A single stored value feeds both the RLS and ULS boxes here. The same holds for each
			' pair of boxes on the following lines.
			.txtSSIC_RLS.Text = DEFDATA(15) : .txtSSIC_ULS.Text = DEFDATA(15)
			.txtBA.Text = DEFDATA(17) : .txtBAFPWR.Text = DEFDATA(33)
			.txtBRW1_ULS.Text = DEFDATA(34) : .txtBRW1.Text = DEFDATA(34)
			.txtBRW2_ULS.Text = DEFDATA(35) : .txtBRW2.Text = DEFDATA(35)
			.txtLPC_ULS.Text = DEFDATA(18)
		End With
		With frmInput2b
			.txtSoilD.Text = DEFDATA(14)
			.txtFD.Text = DEFDATA(21)
		End With
	End Sub

	Private Sub LoadDefArrays()
		SplitDefLine(DEFDATA(5), aDLMS_def) : SplitDefLine(DEFDATA(6), aDLT_def)
		SplitDefLine(DEFDATA(7), aLLMS_def) : SplitDefLine(DEFDATA(8), aLLT_def)
		SplitDefLine(DEFDATA(9), aRT_def) : SplitDefLine(DEFDATA(10), aFlexure_def)
		SplitDefLine(DEFDATA(11), aLCWF_def) : SplitDefLine(DEFDATA(31), aDT_def)
		SplitDefLine(DEFDATA(39), aIPT_def) : SplitDefLine(DEFDATA(40), aDLMSm_def)
		SplitDefLine(DEFDATA(41), aDLTm_def) : SplitDefLine(DEFDATA(42), aLLMSm_def)
		SplitDefLine(DEFDATA(43), aLLTm_def) : SplitDefLine(DEFDATA(44), aIPTm_def)
		SplitDefLine(DEFDATA(47), aEV_def)
	End Sub

	''' <summary>
	''' Reads the default file of the current unit and fills the three default pages from it, the
	''' reverse of SaveDefaults.
	''' </summary>
	Public Sub LoadDefFrms()
		' The arrays must be filled before the design list is reset below, because that reset
		' reloads the per-code boxes from them.
		RetrieveDefaultData()
		LoadDefArrays()
		With frmDef1
			.txtSRYS.Text = DEFDATA(0)
			.txtRType.Text = DEFDATA(1)
			.txtLayers.Text = DEFDATA(2)
			.txtDCS.Text = DEFDATA(3)
			.txtConDens.Text = DEFDATA(4)
			.txtRTPF.Text = DEFDATA(12)
			.txtSPF.Text = DEFDATA(13)
			' Setting the index again reloads the per-code boxes from the arrays.
			.cbDesign.SelectedIndex = -1
			' Val turns the stored index text into a number; the "2" in the built-in files selects
			' the third entry.
			.cbDesign.SelectedIndex = Val(DEFDATA(46))
		End With
		With frmDef2
			.txtSoilD.Text = DEFDATA(14)
			.txtSSIF.Text = DEFDATA(15)
			.txtLS.Text = DEFDATA(32)
			.txtLA.Text = DEFDATA(16)
			.txtBASWL.Text = DEFDATA(17)
			.txtBAPW.Text = DEFDATA(33)
			.txtBRWSWL.Text = DEFDATA(34)
			.txtBRWPW.Text = DEFDATA(35)
			.txtLPC.Text = DEFDATA(18)
			.txtDoF.Text = DEFDATA(20)
			.txtFD.Text = DEFDATA(21)
		End With
		With frmDef3
			.txtInside.Text = DEFDATA(22)
			.txtOutside.Text = DEFDATA(23)
			.txtIRDA.Text = DEFDATA(24)
			.txtIRDAWT.Text = DEFDATA(36)
			.txtORDA.Text = DEFDATA(25)
			.txtORDAWT.Text = DEFDATA(37)
			.txtIRSA.Text = DEFDATA(26)
			.txtORSA.Text = DEFDATA(27)
		End With
	End Sub
End Module
