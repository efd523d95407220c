' Moves a pipe design between the input screens, a set of module-level variables and a
' fixed-column card file. SetSaveVars copies the screens into the variables and derives run codes
' from them. SavePIPFile calls SetSaveVars and writes the variables as numbered cards. ReadPIPFile
' parses those cards back into the same variables, turns the codes into screen letters and calls
' LoadFormValues to fill the screens and show the report. The shared variables are the only link
' between these steps, so each value must sit on the same card and in the same field position in
' both SavePIPFile and ReadPIPFile. GetDataDir and SetDataDir keep a folder-pointer file under My
' Documents, and GetTitleForOutput builds a window title from an output file and its matching card
' file.
Imports Microsoft.VisualBasic.Compatibility

Module basCreateInputFile
    ''' <summary>
    ''' These hold either the text typed on the screens or, after ReadPIPFile, the text of the
    ''' number Val found in the file. SavePIPFile writes each one through Val, so text that is not a
    ''' number is saved as 0.
    ''' </summary>
    Dim POR As String, FRP As String, FCR As String, FVP As String, FPF As String, RAD2 As String
    Dim RAD1 As String, RISE As String
    Dim TH As String
    Dim rLen As String
    Dim LLMAGT As String
    Dim LLoad As String
    Dim LLMAG As String
    Dim RWID As String
    Dim SPANstr As String
    Dim TBEO As String
    Dim TBEI As String
    Dim DLBED As String
    Dim U As String
    Dim V As String
    ''' <summary>
    ''' Read with Val, so a blank or non-numeric box stores 0. Only load system S sets it.
    ''' </summary>
    Dim VAF As Double
    Dim WIRECR As String, WIREE As String, WIREI As String, WIREO As String, WIREIR As String, WIRESR As String

    Dim Level As Integer

    ''' <summary>
    ''' SetSaveVars always sets this to 1. It is written on card 10 and read back from there.
    ''' </summary>
    Private FN As Integer
    ''' <summary>
    ''' Live-load code for card 13: N gives 1, O or A gives 2, C gives 5, H or T gives 6, and
    ''' anything else gives 1. ReadPIPFile maps the code back to a letter.
    ''' </summary>
    Private LTYPE As Integer
    Private RTYPE As Integer
    Private NLAY As Integer

    Private NF As String
    Private LLMAGC As String
    Private PLAT1 As String
    Private PTOP As String
    Private PLAT2 As String
    Private POF As String

    ''' <summary>
    ''' Highway live-load values for card 21. They are taken from frmLLP1 only when the live load is
    ''' H and are reset to "0" otherwise.
    ''' </summary>
    Public IPTF As String
    Public DOT As String
    Public TFL As String

    Public SAL As String
    Public DAL As String
    Public TFW As String
    Public aRT(3) As String
    Public LLDF As String
    Public LAN As String
    Public aIPT(3) As String
    Public aLLT(3) As String
    Public aDLT(3) As String
    Public aLLMS(3) As String
    Public aDLMS(3) As String

    Public aFlexure(3) As String

    Public aDLTm(3) As String
    Public aLLTm(3) As String
    Public aIPTm(3) As String
    Public aDLMSm(3) As String
    Public aLLMSm(3) As String

    Public aDT(3) As String
    Public aLCWF(3) As String

    ''' <summary>
    ''' Aircraft pavement values for cards 22 and 23. PVMT is 1 for rigid pavement, 2 for flexible
    ''' pavement and 0 when the live load is not A.
    ''' </summary>
    Public LDLN As String
    Public LDMG As String
    Public PVMT As String
    Public LDWD As String
    Public SPREAD As String
    Public PVPR As String
    Public PVTH As String
    Public MAG As String
    Public NOL As String
    Public DBC As String
    Public CSP As String
    Public SBGRD As String

    Private BETAS As String
    Private BETA As String
    Private HH As String
    Private DF As String
    Private HP As String
    Private DWIC As String, DWE As String, DWII As String, DWOS As String
    ''' <summary>
    ''' SetSaveVars sets this to INSTTYPE for load system S, and ReadPIPFile always sets it. It is
    ''' not written to the card file.
    ''' </summary>
    Private FLAGG As Integer
    Private FLLMVm As String
    Private FLMVm As String
    Private FLNM As String
    Private FLLNm As String
    Private EVMVm As String
    Private EVTm As String
    Private FPFm As String
    Private FY As String
    Private FCP As String


    '-----------SOIL PARAMETERS Variables ------------------
    Private GAMMAC As String
    Private GAMMAS As String
    Private GAMMAF As String
    '-------------------------------------------------------
    Private HAF As Double
    ''' <summary>
    ''' One-based: SetSaveVars stores the combo's SelectedIndex plus 1 and LoadFormValues subtracts
    ''' 1 again. A value of 0 therefore clears the combo selection.
    ''' </summary>
    Private INSTTYPE As Integer
    Private IType As String
    Private ELROT As String
    Private JOB As String
    ''' <summary>
    ''' "C" means circular. ReadPIPFile infers it from a zero crown radius and otherwise sets "E".
    ''' </summary>
    Private Shape As String
    Private UnitConvMode As String
    Private DIAMETER As String
    Private DESCRB As String
    Private LATPC As String
    Private BPRIME As String
    Private TWIDTH As String
    Private BWIDTH As String
    Private APRIME_loc As String
    Private DLUBED As String
    ''' <summary>
    ''' Load-system letter R, U, M or S. Card 3 holds its numeric form SYST rather than the letter.
    ''' </summary>
    Private LDSYS As String

    ''' <summary>
    ''' The design combo's SelectedIndex as text, saved on card 19.
    ''' </summary>
    Public DC As String
    ''' <summary>
    ''' Text copy of Fill after each save or read, matching what card 1 carries.
    ''' </summary>
    Public gFILL As String
    Public gShowLLPDialog As Boolean

    Private FLLMV As String
    Private FLMV As String
    Private FLN As String
    Private FLLN As String
    Private POV As String
    Private EVMV As String
    Private EVT As String

    ''' <summary>
    ''' Returns frmMain.DataDir after making sure the pointer file under My Documents exists. If
    ''' that file cannot be opened or read, the error is shown and the function returns Nothing, so
    ''' callers must allow for a Nothing result.
    ''' </summary>
    Public Function GetDataDir() As String

        Try
            'If the system.def file does not exist then default to this value.
            Dim strConfigFile As String
            strConfigFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe\system.def"
            ' When the pointer file is missing, SetDataDir creates it, naming the default folder.
            If Not FileExists(strConfigFile) Then
                strConfigFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe\"
                SetDataDir(strConfigFile)
            End If

            'Get the path from the user specified file.
            Dim intFn As Short
            intFn = FreeFile()
            ' The line is read from the system.def under frmMain.DataDir, not from strConfigFile.
            ' The value read is used only to test whether its directory exists.
            FileOpen(intFn, frmMain.DataDir & "\system.def", OpenMode.Input)
            Dim strDataDir As String
            strDataDir = LineInput(intFn)
            FileClose(intFn)

            ' Dir returns an empty string when the directory is missing, and then the pointer file
            ' is rewritten with frmMain.DataDir. Both branches return the same value.
            If Dir(strDataDir, FileAttribute.Directory) = "" Then
                'set default Data directory-
                SetDataDir(frmMain.DataDir)
                GetDataDir = frmMain.DataDir
            Else
                GetDataDir = frmMain.DataDir
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "Renledex Pipe - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' For a path ending in .OUT in any case, the first line of the .PIP file with the same stem
    ''' supplies the job. The title then reads "RENLEDEX PIPE - &lt;name&gt; - &lt;job&gt;", with
    ''' the job cut to 50 characters and trimmed. Any other path, or a missing .PIP file, gives just
    ''' the name part.
    ''' </summary>
    Public Function GetTitleForOutput(ByRef strOutFile As String) As String
        Dim Title As String, strJob As String
        Dim outTitle As String
        Dim strPIPfile As String
        Dim intFn As Short

        Title = UCase(basename(GetFileFromFullPath(strOutFile)))

        If StrConv(Right(strOutFile, 4), VbStrConv.Uppercase) = ".OUT" Then
            ' Len minus 4 drops the four-character extension, so "x.out" becomes "x.PIP".
            strPIPfile = Left(strOutFile, Len(strOutFile) - 4) & ".PIP"
            If Dir(strPIPfile) <> "" Then
                intFn = FreeFile()
                FileOpen(intFn, strPIPfile, OpenMode.Input)
                strJob = LineInput(intFn)
                FileClose(intFn)
                strJob = Trim(Mid(strJob, 1, 50))
                outTitle = String.Format("RENLEDEX PIPE - {0} - {1}", Title, strJob)
                Return outTitle
            End If
        End If

        outTitle = "RENLEDEX PIPE - " & Title
        Return outTitle

    End Function
    ''' <summary>
    ''' Fills every input screen from the module variables, the reverse of SetSaveVars. It then has
    ''' each form copy its boxes into its own properties and shows the report. ReadPIPFile calls it
    ''' after parsing a file.
    ''' </summary>
    Sub LoadFormValues()

        'frmInput1a section-
        With frmInput1a
            .SetShapeOption(Shape)
            ' A circular pipe shows only the diameter, and the arch boxes keep what they held.
            If Shape = "C" Then
                .cbInner.Text = DIAMETER
            Else
                .txtSpring.Text = RAD1
                'add radius offset
                .txtCrown.Text = RAD2
                .txtHOffset.Text = U
                .txtVOffset.Text = V
                .cbRise.Text = RISE
                .cbSpan.Text = SPANstr
                ' CDbl throws if RISE is not a number, but after ReadPIPFile it always holds the
                ' text of a number. The horizontal option is only ever set here, never cleared.
                If SPAN > CDbl(RISE) Then
                    .optHorizontal.Checked = True
                End If

            End If
            ' A zero or blank thickness leaves the box as it was.
            If Val(TH) <> 0 Then
                .txtEThick.Text = TH
            End If
            .SetLoadOption(LDSYS)
            .txtSRYS.Text = FY
            .txtRType.Text = CStr(Val(RTYPE))
            .txtLayers.Text = CStr(Val(NLAY))
            .txtDCS.Text = FCP
            .txtConDens.Text = GAMMAC
        End With
        'frmInput2a section-
        With frmInput2a
            ' A stored design code of 4 is shown as list index 3. DC itself becomes "3", so the
            ' next save writes 3.
            If CDbl(DC) = 4 Then DC = CStr(3)
            .cbDesign.SelectedIndex = CInt(DC)
            .txtDLMSm.Text = FLMVm
            .txtDLTm.Text = FLNM
            .txtLLMSm.Text = FLLMVm
            .txtLLTm.Text = FLLNm
            .txtIPTm.Text = FPFm
            .txtEVm.Text = EVMVm
            .txtEVTm.Text = EVTm
            .txtDLMS.Text = FLMV
            .txtDLT.Text = FLN
            .txtLLMS.Text = FLLMV
            .txtLLT.Text = FLLN
            .txtIPT.Text = FPF
            .txtEV.Text = EVMV
            .txtEVT.Text = EVT
            .txtFlexure.Text = POF
            .txtDT.Text = POV
            .txtRT.Text = POR
            .txtLCWF.Text = FCR
            .txtRTPF.Text = FRP
            .txtSPF.Text = FVP
            .cmbInstType.SelectedIndex = CInt(Val(INSTTYPE) - 1)
            ' Fill goes into the fill box of every load system, because SetSaveVars reads back
            ' only the one for the chosen system.
            .txtHEF.Text = CStr(Fill)
            .txtVAF.Text = CStr(VAF)
            .txtHAF.Text = CStr(HAF)


            'Rigid Laod Section-
            .txtDF_RLS.Text = CStr(Fill)
            .txtSSIC_RLS.Text = HH
            .txtLA.Text = BETAS
            .txtBA.Text = BETA
            .txtBAFPWR.Text = DLBED

            'Uniform load-
            .txtDF_ULS.Text = CStr(Fill)
            .txtSSIC_ULS.Text = HH
            .txtLPC_ULS.Text = LATPC
            .txtBRW1_ULS.Text = BWIDTH
            .txtBRW2_ULS.Text = DLUBED

            'Mixed Load-
            .txtVP.Text = PTOP
            .txtLPAT.Text = PLAT1
            .txtLPAB.Text = PLAT2
            .txtTLW.Text = TWIDTH
            .txtBRW1.Text = BWIDTH
            .txtBRW2.Text = DLUBED
            .txtIBSP.Text = APRIME_loc
            .txtHSL.Text = BPRIME
            .txtDF.Text = CStr(Fill)
        End With

        'frmInput2b section-
        With frmInput2b
            .txtSoilD.Text = GAMMAS
            .txtFD.Text = GAMMAF
            .txtPH.Text = HP
            .txtDoF.Text = DF

            ' Cleared before cboLLT is set. This method never sets it back to True.
            gShowLLPDialog = False
            ' O and A both show as aircraft, and SetSaveVars saves that choice as A. An unknown
            ' letter clears the selection.
            Select Case UCase(LLoad)
                Case "N"
                    .cboLLT.Text = "NONE"
                Case "O"
                    .cboLLT.Text = "AIRCRAFT OR OTHER"
                Case "A"
                    .cboLLT.Text = "AIRCRAFT OR OTHER"
                Case "C"
                    .cboLLT.Text = "COOPER SERIES"
                Case "H"
                    .cboLLT.Text = "HIGHWAY"
                Case Else
                    .cboLLT.SelectedIndex = -1
            End Select

            .txtType.Text = LLMAG

            .chkLaneLoad.Checked = IncludeLaneLoad
        End With

        'frmLLP1 section-
        With frmLLP1
            .txtSAL.Text = SAL
            .txtDAL.Text = DAL
            .txtTFL.Text = TFL
            .txtTFW.Text = TFW
            .cbDOT.SelectedIndex = CInt(DOT)
            .txtLLDF.Text = LLDF
            .txtIPTF.Text = IPTF

            .txtLANE.Text = LAN

            If ComputeDistributionFactor Then
                .rbtnComputeDistFactor.Checked = True
            Else
                .rbtnUserInputDistFactor.Checked = True
            End If

        End With
        'frmLLP2 section-
        With frmLLP2
            ' PVMT 2 selects flexible. Both 1 and the 0 stored when the live load is not A select
            ' rigid. CShort throws on non-numeric text.
            If CShort(PVMT) = 2 Then
                .optFlexible.Checked = True
            Else
                .optRigid.Checked = True
            End If
            ' Zero values are skipped, so the "0" that SetSaveVars stores for an unused pavement
            ' type never overwrites a box.
            If Val(LDMG) <> 0 Then .TFlexi1.Text = LDMG
            If Val(LDWD) <> 0 Then .TFlexi2.Text = LDWD
            If Val(LDLN) <> 0 Then .TFlexi3.Text = LDLN
            If Val(SPREAD) <> 0 Then .TFlexi4.Text = SPREAD

            If CShort(NOL) = 2 Then
                .Opt2.Checked = True
            Else
                .Opt1.Checked = True
            End If
            If Val(MAG) <> 0 Then .TRigid1.Text = MAG
            If Val(DBC) <> 0 Then .TRigid2.Text = DBC
            If Val(PVTH) <> 0 Then .TRigid3.Text = PVTH
            If Val(PVPR) <> 0 Then .TRigid5.Text = PVPR
            If Val(SBGRD) <> 0 Then .TRigid6.Text = SBGRD
            If Val(CSP) <> 0 Then .TRigid9.Text = CSP
        End With

        'frmCage section-
        With frmInput2c
            .txtAngle.Text = ELROT
            .SetCageType(IType)

            ' Each case must fill the same boxes that the matching case in SetSaveVars reads, with
            ' the spacings the run takes (Module1). An IType outside 1 to 6 fills nothing.
            Select Case Val(IType)
                Case 1
                    .txtCC1.Text = CStr(TBI)
                    .txtCC2.Text = CStr(TBO)
                    .txtRD1.Text = CStr(DWI)
                    .txtRD2.Text = CStr(DWO)
                    .txtMRS1.Text = WIREI
                    .txtMRS2.Text = WIREO
                Case 2
                    .txtCC1.Text = CStr(TBI)
                    .txtRD1.Text = CStr(DWI)
                    .txtMRS1.Text = WIREI
                Case 3
                    .txtCC1.Text = TBEI
                    .txtCC2.Text = TBEO
                    .txtRD1.Text = DWE
                    .txtMRS1.Text = WIREE
                Case 4
                    .txtCC1.Text = CStr(TBI)
                    .txtCC2.Text = CStr(TBO)
                    .txtRD1.Text = CStr(DWI)
                    .txtRD2.Text = DWII
                    .txtRD3.Text = DWIC
                    .txtRD4.Text = CStr(DWO)
                    .txtRD5.Text = DWOS
                    .txtMRS1.Text = WIREI
                    .txtMRS2.Text = WIREO
                Case 5
                    .txtCC1.Text = CStr(TBI)
                    .txtCC2.Text = TBEO
                    .txtRD1.Text = CStr(DWI)
                    .txtRD2.Text = DWE
                    .txtMRS1.Text = WIREI
                    .txtMRS2.Text = WIREE
                Case 6
                    .txtCC1.Text = CStr(TBI)
                    .txtCC2.Text = CStr(TBO)
                    .txtRD1.Text = CStr(DWI)
                    .txtRD2.Text = CStr(DWO)
                    .txtRD3.Text = DWE
                    .txtMRS1.Text = WIREI
                    .txtMRS2.Text = WIREO

            End Select
        End With

        'frmInput2d section-
        With frmInput2d
            ' LLMAG is shown both here and in frmInput2b.txtType. On save, this box wins only for
            ' the aircraft live load.
            .txtLLM.Text = LLMAG
            .txtDLAPD.Text = rLen
            .txtDLAPA.Text = RWID

        End With

        'Ensure that Class properties updated before report is displayed
        frmInput1a.SetFormVals()
        frmInput2a.SetFormVals()
        frmInput2b.SetFormVals()
        frmInput2c.SetFormVals()
        frmInput2d.SetFormVals()

        frmMain.DisplayReport()
    End Sub

    ''' <summary>
    ''' Overwrites the fixed pointer file under My Documents with one line: the given folder
    ''' followed by \system.def. EnsureLocalPathExists is called on the folder first. Errors are
    ''' shown together with the path and are not passed on to the caller.
    ''' </summary>
    Public Sub SetDataDir(ByRef strPath As String)
        Try
            Call EnsureLocalPathExists(strPath)

            Dim intFn As Short
            intFn = FreeFile()
            'Open the classic system-definition-
            FileOpen(intFn, My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe\system.def", OpenMode.Output)
            PrintLine(intFn, strPath & "\system.def")
            FileClose(intFn)
        Catch ex As Exception
            MessageBox.Show(strPath & ControlChars.NewLine & ControlChars.NewLine & ex.Message & ControlChars.NewLine & ControlChars.NewLine & ex.StackTrace, "Renledex Pipe - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the screens into the module variables and derives the run codes SYST, LTYPE, FLAGG
    ''' and FN; SavePIPFile calls it before building its cards. Only the boxes of the chosen load
    ''' system and cage type are read. Variables belonging to the other systems and types keep what
    ''' they held and are still written to the file.
    ''' </summary>
    Public Sub SetSaveVars()
        'frmInput1a section-
        With frmInput1a
            JOB = CStr(frmMain.jobInfo.Project)
            Shape = .GetShapeOption()
            ' A circular pipe zeroes the arch values, so card 2 carries only zeros for it.
            If Shape = "C" Then
                DIAMETER = .txtInner.Text
                RAD1 = CStr(0)
                RAD2 = CStr(0)
                U = CStr(0)
                V = CStr(0)
                SPANstr = CStr(0)
                RISE = CStr(0)
            Else
                RAD1 = .txtSpring.Text
                RAD2 = .txtCrown.Text
                U = .txtHOffset.Text
                V = .txtVOffset.Text
                SPANstr = .cbSpan.Text
                RISE = .cbRise.Text
            End If
            TH = .txtEThick.Text

            LDSYS = .GetLoadOption

            FY = .txtSRYS.Text
            ' Val then CInt: a blank or non-numeric box gives 0. A fraction is rounded to even, so
            ' 2.5 gives 2.
            RTYPE = CInt(Val(.txtRType.Text))
            NLAY = CInt(Val(.txtLayers.Text))
            FCP = .txtDCS.Text
            GAMMAC = .txtConDens.Text
        End With

        'frmInput2a section-
        With frmInput2a
            FLMV = .txtDLMS.Text
            FLN = .txtDLT.Text
            FLLMV = .txtLLMS.Text
            FLLN = .txtLLT.Text
            FPF = .txtIPT.Text
            EVMV = .txtEV.Text
            EVT = .txtEVT.Text
            ' SelectedIndex is -1 when nothing is chosen. It is saved as -1 and LoadFormValues
            ' hands it back to the combo unchanged.
            DC = CStr(.cbDesign.SelectedIndex)

            FLMVm = .txtDLMSm.Text
            FLNM = .txtDLTm.Text
            FLLMVm = .txtLLMSm.Text
            FLLNm = .txtLLTm.Text
            FPFm = .txtIPTm.Text
            EVMVm = .txtEVm.Text
            EVTm = .txtEVTm.Text

            POF = .txtFlexure.Text
            POR = .txtRT.Text
            POV = .txtDT.Text
            FCR = .txtLCWF.Text
            FRP = .txtRTPF.Text
            FVP = .txtSPF.Text


            ' CDbl throws on a blank or non-numeric fill, and SavePIPFile reports that error
            ' before it opens the file. A letter other than R, U, M or S leaves Fill as it was.
            Select Case UCase(LDSYS)
                Case "R"
                    'Rigid Laod Section-
                    Fill = CDbl(.txtDF_RLS.Text)
                    HH = .txtSSIC_RLS.Text
                    BETAS = .txtLA.Text
                    BETA = .txtBA.Text
                    DLBED = .txtBAFPWR.Text
                Case "U"
                    'Uniform load-
                    Fill = CDbl(.txtDF_ULS.Text)
                    HH = .txtSSIC_ULS.Text
                    LATPC = .txtLPC_ULS.Text
                    BWIDTH = .txtBRW1_ULS.Text
                    DLUBED = .txtBRW2_ULS.Text
                Case "M"
                    'Mixed Load-
                    PTOP = .txtVP.Text
                    PLAT1 = .txtLPAT.Text
                    PLAT2 = .txtLPAB.Text
                    TWIDTH = .txtTLW.Text
                    BWIDTH = .txtBRW1.Text
                    DLUBED = .txtBRW2.Text
                    APRIME_loc = .txtIBSP.Text
                    BPRIME = .txtHSL.Text
                    Fill = CDbl(.txtDF.Text)
                Case "S"
                    ' Stored one-based. Only this case sets INSTTYPE, so the other load systems
                    ' keep its last value.
                    INSTTYPE = CInt(Val(.cmbInstType.SelectedIndex) + 1)
                    Fill = CDbl(.txtHEF.Text)
                    VAF = Val(.txtVAF.Text)
                    HAF = Val(.txtHAF.Text)
            End Select
            ' Taken after the Select, so it holds the new fill or, for an unknown system, the
            ' previous one.
            gFILL = CStr(Fill)

        End With

        'frmInput2b section-
        With frmInput2b
            GAMMAS = .txtSoilD.Text
            GAMMAF = .txtFD.Text
            HP = .txtPH.Text
            DF = .txtDoF.Text

            ' The reverse of the mapping in LoadFormValues. Text matching no entry gives an empty
            ' code, which becomes live-load type 1 below.
            Select Case UCase(Trim(.cboLLT.Text))
                Case "NONE"
                    LLoad = "N"
                Case "AIRCRAFT OR OTHER"
                    LLoad = "A"
                Case "COOPER SERIES"
                    LLoad = "C"
                Case "HIGHWAY"
                    LLoad = "H"
                Case Else
                    LLoad = ""
            End Select

            LLMAG = .txtType.Text
            IncludeLaneLoad = .chkLaneLoad.Checked
        End With

        'frmLLP1 section-
        'frmLLP1 data --------------------------
        If LLoad = "H" Then
            With frmLLP1
                ' A blank box keeps the value already held, such as one that ReadPIPFile loaded.
                If .txtSAL.Text <> "" Then SAL = .txtSAL.Text
                If .txtDAL.Text <> "" Then DAL = .txtDAL.Text
                If .txtTFL.Text <> "" Then TFL = .txtTFL.Text
                If .txtTFW.Text <> "" Then TFW = .txtTFW.Text
                If .cbDOT.SelectedIndex <> -1 Then DOT = CStr(.cbDOT.SelectedIndex)
                If .txtLLDF.Text <> "" Then LLDF = .txtLLDF.Text
                If .txtIPTF.Text <> "" Then IPTF = .txtIPTF.Text
                If .txtLANE.Text <> "" Then LAN = .txtLANE.Text
                If .rbtnComputeDistFactor.Checked Then
                    ComputeDistributionFactor = True
                Else
                    '#### I wonder what happens here if the distribution factor control
                    '#### is disabled? Does it hold its value?
                    ComputeDistributionFactor = False
                End If
                ' Only a factor computed from the diameter is shown here; the run does not read the
                ' box then. A factor of the user or the design code stays in the box for the next OK.
                If ComputeDistributionFactor Then .txtLLDF.Text = CStr(DistributionFactor)
            End With
        Else
            ' Any other live load stores "0" in every card-21 field.
            SAL = "0"
            DAL = "0"
            TFL = "0"
            TFW = "0"
            DOT = "0"
            LLDF = "0"
            IPTF = "0"
            LAN = "0"
        End If

        'frmLLP2 section-
        If LLoad = "A" Then
            With frmLLP2
                ' Rigid pavement takes the lane count and the rigid values and zeroes the flexible
                ' ones; flexible pavement does the reverse. PVMT records which of the two was
                ' chosen.
                If .optRigid.Checked Then
                    If .Opt1.Checked Then
                        NOL = "1"
                    Else
                        NOL = "2"
                    End If
                    If .TRigid1.Text <> "" Then MAG = .TRigid1.Text
                    If .TRigid2.Text <> "" Then DBC = .TRigid2.Text
                    If .TRigid3.Text <> "" Then PVTH = .TRigid3.Text
                    If .TRigid5.Text <> "" Then PVPR = .TRigid5.Text
                    If .TRigid6.Text <> "" Then SBGRD = .TRigid6.Text
                    If .TRigid9.Text <> "" Then CSP = .TRigid9.Text
                    PVMT = "1"
                    LDMG = "0"
                    LDWD = "0"
                    LDLN = "0"
                    SPREAD = "0"
                Else
                    NOL = "0"
                    MAG = "0"
                    DBC = "0"
                    PVTH = "0"
                    PVPR = "0"
                    SBGRD = "0"
                    CSP = "0"

                    PVMT = "2"
                    If .TFlexi1.Text <> "" Then LDMG = .TFlexi1.Text
                    If .TFlexi2.Text <> "" Then LDWD = .TFlexi2.Text
                    If .TFlexi3.Text <> "" Then LDLN = .TFlexi3.Text
                    If .TFlexi4.Text <> "" Then SPREAD = .TFlexi4.Text
                End If
            End With
        Else
            ' Any live load other than A zeroes cards 22 and 23, PVMT included.
            NOL = "0"
            MAG = "0"
            DBC = "0"
            PVTH = "0"
            PVPR = "0"
            SBGRD = "0"
            CSP = "0"
            PVMT = "0"
            LDMG = "0"
            LDWD = "0"
            LDLN = "0"
            SPREAD = "0"
        End If

        'frmCage section-
        With frmInput2c
            ELROT = .txtAngle.Text
            IType = .GetCageType()
            ' CDbl throws on a blank box for the numeric spacings and diameters, and SavePIPFile
            ' reports that error before it opens the file.
            Select Case Val(IType)
                Case 1
                    TBI = CDbl(.txtCC1.Text)
                    TBO = CDbl(.txtCC2.Text)
                    DWI = CDbl(.txtRD1.Text)
                    DWO = CDbl(.txtRD2.Text)
                    WIREI = .txtMRS1.Text
                    WIREO = .txtMRS2.Text
                Case 2
                    TBI = CDbl(.txtCC1.Text)
                    DWI = CDbl(.txtRD1.Text)
                    WIREI = .txtMRS1.Text
                Case 3
                    TBEI = .txtCC1.Text
                    TBEO = .txtCC2.Text
                    DWE = .txtRD1.Text
                    WIREE = .txtMRS1.Text
                Case 4
                    TBI = CDbl(.txtCC1.Text)
                    TBO = CDbl(.txtCC2.Text)
                    DWI = CDbl(.txtRD1.Text)
                    DWII = .txtRD2.Text
                    DWIC = .txtRD3.Text
                    DWO = CDbl(.txtRD4.Text)
                    DWOS = .txtRD5.Text
                    WIREI = .txtMRS1.Text
                    WIREO = .txtMRS2.Text
                Case 5
                    TBI = CDbl(.txtCC1.Text)
                    TBEO = .txtCC2.Text
                    DWI = CDbl(.txtRD1.Text)
                    DWE = .txtRD2.Text
                    WIREI = .txtMRS1.Text
                    WIREE = .txtMRS2.Text
                Case 6
                    TBI = CDbl(.txtCC1.Text)
                    TBO = CDbl(.txtCC2.Text)
                    DWI = CDbl(.txtRD1.Text)
                    DWO = CDbl(.txtRD2.Text)
                    DWE = .txtRD3.Text
                    WIREI = .txtMRS1.Text
                    WIREE = .txtMRS1.Text
                    WIREO = .txtMRS2.Text
            End Select
        End With

        'frmInput2d section-
        With frmInput2d
            ' This tests frmInput2b's combo directly rather than LLoad. For any other live load,
            ' LLMAG keeps the frmInput2b.txtType value read above.
            If UCase(Trim(frmInput2b.cboLLT.Text)) = "AIRCRAFT OR OTHER" Then LLMAG = .txtLLM.Text
            rLen = .txtDLAPD.Text
            RWID = .txtDLAPA.Text
        End With

        '********************************************************
        'Next, get ready to run the program:

        Select Case UCase(LDSYS)
            ' Run codes are R 1, U 2, M 3 and S 4, and anything else gives 1. ReadPIPFile turns
            ' them back into letters.
            Case "R"
                SYST = 1
            Case "U"
                SYST = 2
            Case "M"
                SYST = 3
            Case "S"
                SYST = 4
            Case Else
                SYST = 1
        End Select

        ' O and A both give 2, and H and T both give 6, so ReadPIPFile turns 2 back into A and 6
        ' into H.
        Select Case UCase(LLoad)
            Case "N"
                LTYPE = 1
            Case "O"
                LTYPE = 2
            Case "A"
                LTYPE = 2
            Case "C"
                LTYPE = 5
            Case "H"
                LTYPE = 6
            Case "T"
                LTYPE = 6
            Case Else
                LTYPE = 1
        End Select

        ' Card 1 then carries the diameter as RAD1 with a RAD2 of 0, which is how ReadPIPFile
        ' recognises a circular pipe.
        If Shape = "C" Then

            RAD1 = DIAMETER
            RAD2 = CStr(0)

        End If

        'Special condition-
        If SYST = 4 Then
            FLAGG = INSTTYPE
        End If

        ' Val of a blank or zero width is 0, so the width is saved as 100.
        If Val(TWIDTH) = 0 Then TWIDTH = CStr(100)

        FN = 1

    End Sub
    ''' <summary>
    ''' Formats one card field: takes Val of the value's text, formats it to three decimals and
    ''' right-justifies it in 10 columns. For example, "12.5" gives four spaces and "12.500", and
    ''' blank or non-numeric text gives "0.000". A result longer than 10 characters makes the space
    ''' count negative, so New String throws and SavePIPFile reports the error.
    ''' </summary>
    Private Function sPadText(ByVal strVal As Object, Optional ByVal FormatCode As Object = "", Optional ByRef bLeftJustify As Boolean = False) As String

        Dim strOutVal As String
        strOutVal = VB6.Format(Val(strVal & ""), "0.000")
        Dim nSpaces As Integer


        nSpaces = 10 - Len(strOutVal)
        sPadText = New String(" "c, nSpaces) & strOutVal

    End Function


    ''' <summary>
    ''' Writes the card file that READ1 (through initCVTMatrix) and Draw3D read: the job title in
    ''' columns 1-50 of the first line, then cards 1 to 23, each with its number and name in columns
    ''' 1-20 and up to 8 fields of 10 columns from column 21, in the units shown on screen, and a
    ''' closing card 99. The analysis then reads this file through gInputFile. A value the screens
    ''' cannot give (for example a blank fill height) is reported and the file is not written.
    ''' </summary>
    Public Function SavePIPFile(ByVal sFileName As String) As Boolean
        Dim intFn As Short = FreeFile()
        Dim iCard As Integer
        Dim strLine As String
        Try
            ' SetSaveVars and the card table both run before FileOpen, so a conversion error in
            ' either leaves any existing file untouched. An error after FileOpen leaves a partly
            ' written file.
            SetSaveVars()
            ' Entry n-1 holds the fields of card n in their order on the card. Entry 17 is empty,
            ' so card 18 has only its number and name. ReadPIPFile must use the same card numbers
            ' and positions, and no card may hold more than 8 fields.
            Dim cards()() As Object = {New Object() {RAD1, RAD2, gFILL}, New Object() {U, V, SPANstr, RISE},
                New Object() {TH, SYST, DLBED, INSTTYPE}, New Object() {BETA, BETAS, HH},
                New Object() {GAMMAS, GAMMAC, GAMMAF, VAF}, New Object() {DF, HP, HAF}, New Object() {FY, FCP},
                New Object() {TBO, TBI, TBEO, TBEI}, New Object() {FLMV, FLN, FLLMV, FLLN, POF, POV, EVMV, EVT},
                New Object() {RTYPE, NLAY, FN}, New Object() {WIREI, WIREO, WIREE, WIREIR, WIRECR, WIRESR},
                New Object() {FCR, FRP, FVP, POR, FPF}, New Object() {LTYPE, LLMAG, rLen, RWID},
                New Object() {TWIDTH, BWIDTH, BPRIME, APRIME_loc, LATPC, DLUBED}, New Object() {PTOP, PLAT1, PLAT2},
                New Object() {IType, ELROT}, New Object() {DWI, DWO, DWE, DWII, DWIC, DWOS}, New Object() {},
                New Object() {DC}, New Object() {FLMVm, FLNM, FLLMVm, FLLNm, FPFm, EVMVm, EVTm},
                New Object() {SAL, DAL, TFL, TFW, DOT, LLDF, IPTF, LAN},
                New Object() {NOL, MAG, DBC, PVTH, CSP, PVPR, SBGRD}, New Object() {PVMT, LDMG, LDWD, LDLN, SPREAD}}

            FileOpen(intFn, sFileName, OpenMode.Output)
            PrintLine(intFn, Left(JOB, 50))
            For iCard = 1 To 23
                ' The name ends the card number for Val, which would otherwise run on into the
                ' fields across the blanks.
                strLine = Left(iCard & " " & GetToken("GEOMETRY,OFFSETS,WALL/SYSTEM,ANGLES,UNIT WEIGHTS,FLUID,STRENGTHS,COVERS,FACTORS,REINFORCING,SPACINGS,STRENGTH FACTORS,LIVE LOAD,LOAD WIDTHS,PRESSURES,CAGE,WIRES,NONE,CODE,MODIFIERS,HIGHWAY,RIGID,FLEXIBLE", iCard, ","), 20).PadRight(20)
                For Each fld As Object In cards(iCard - 1)
                    strLine = strLine & sPadText(fld)
                Next
                PrintLine(intFn, strLine)
            Next iCard
            ' ReadPIPFile stops at any card number above 23, so card 99 ends its reading loop.
            PrintLine(intFn, "99")
            FileClose(intFn)
            ' Set only after the file is closed, so a failed save does not change the file the
            ' analysis reads.
            gInputFile = sFileName
            Return True
        Catch ex As Exception
            FileClose(intFn)
            MessageBox.Show(ex.Message, "Renledex Pipe - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads a card file written by SavePIPFile back into the stored values, as typed numbers, and
    ''' onto the screens through LoadFormValues, which also runs the report from this file.
    ''' </summary>
    Public Sub ReadPIPFile(ByVal sFileName As String)
        Dim intFn As Short
        Dim strLine As String
        ' Index 0 is not used. f(1) to f(8) are the fields in columns 21-30, 31-40 and so on up to
        ' 91-100.
        Dim f(8) As String
        Dim iCard, iField As Integer

        ' There is no error handler here, so a failure to open or read the file reaches the caller
        ' with gInputFile already set.
        gInputFile = sFileName
        intFn = FreeFile()
        FileOpen(intFn, sFileName, OpenMode.Input)
        JOB = Trim(Mid(LineInput(intFn), 1, 50))
        frmMain.jobInfo.Project = JOB
        Do While Not EOF(intFn)
            strLine = LineInput(intFn)
            ' Val reads only the leading number. A blank line gives 0, which matches no case and
            ' is skipped.
            iCard = CInt(Val(strLine))
            ' Card 99, or any number above 23, ends reading, and lines after it are ignored.
            If iCard > 23 Then Exit Do
            For iField = 1 To 8
                ' Each field is stored as the text of its Val, so "12.500" comes back as "12.5"
                ' and a blank field as "0".
                f(iField) = CStr(Val(Mid(strLine, 21 + 10 * (iField - 1), 10)))
            Next iField
            ' Card 18 has no fields and no case. A card missing from the file leaves its variables
            ' as they were.
            Select Case iCard
                Case 1
                    RAD1 = f(1) : RAD2 = f(2) : Fill = Val(f(3))
                Case 2
                    U = f(1) : V = f(2) : SPANstr = f(3) : RISE = f(4)
                Case 3
                    TH = f(1) : SYST = Val(f(2)) : DLBED = f(3) : INSTTYPE = Val(f(4))
                Case 4
                    BETA = f(1) : BETAS = f(2) : HH = f(3)
                Case 5
                    GAMMAS = f(1) : GAMMAC = f(2) : GAMMAF = f(3) : VAF = Val(f(4))
                Case 6
                    DF = f(1) : HP = f(2) : HAF = Val(f(3))
                Case 7
                    FY = f(1) : FCP = f(2)
                Case 8
                    TBO = Val(f(1)) : TBI = Val(f(2)) : TBEO = f(3) : TBEI = f(4)
                Case 9
                    FLMV = f(1) : FLN = f(2) : FLLMV = f(3) : FLLN = f(4) : POF = f(5) : POV = f(6) : EVMV = f(7) : EVT = f(8)
                Case 10
                    RTYPE = Val(f(1)) : NLAY = Val(f(2)) : FN = Val(f(3))
                Case 11
                    WIREI = f(1) : WIREO = f(2) : WIREE = f(3) : WIREIR = f(4) : WIRECR = f(5) : WIRESR = f(6)
                Case 12
                    FCR = f(1) : FRP = f(2) : FVP = f(3) : POR = f(4) : FPF = f(5)
                Case 13
                    LTYPE = Val(f(1)) : LLMAG = f(2) : rLen = f(3) : RWID = f(4)
                Case 14
                    TWIDTH = f(1) : BWIDTH = f(2) : BPRIME = f(3) : APRIME_loc = f(4) : LATPC = f(5) : DLUBED = f(6)
                Case 15
                    PTOP = f(1) : PLAT1 = f(2) : PLAT2 = f(3)
                Case 16
                    IType = f(1) : ELROT = f(2)
                Case 17
                    DWI = Val(f(1)) : DWO = Val(f(2)) : DWE = f(3) : DWII = f(4) : DWIC = f(5) : DWOS = f(6)
                Case 19
                    DC = f(1)
                Case 20
                    FLMVm = f(1) : FLNM = f(2) : FLLMVm = f(3) : FLLNm = f(4) : FPFm = f(5) : EVMVm = f(6) : EVTm = f(7)
                Case 21
                    SAL = f(1) : DAL = f(2) : TFL = f(3) : TFW = f(4) : DOT = f(5) : LLDF = f(6) : IPTF = f(7) : LAN = f(8)
                Case 22
                    NOL = f(1) : MAG = f(2) : DBC = f(3) : PVTH = f(4) : CSP = f(5) : PVPR = f(6) : SBGRD = f(7)
                Case 23
                    PVMT = f(1) : LDMG = f(2) : LDWD = f(3) : LDLN = f(4) : SPREAD = f(5)
            End Select
        Loop
        FileClose(intFn)

        ' The codes SetSaveVars derived are turned back: a circular pipe is saved as its diameter
        ' with no crown radius, SYST 1-4 is R, U, M, S and LTYPE 1, 2, 5, 6 is N, A, C, H.
        If Val(RAD2) = 0 Then Shape = "C" Else Shape = "E"
        DIAMETER = RAD1
        gFILL = CStr(Fill)
        ' Mid picks one letter by code: SYST 1 gives "R", 2 "U", 3 "M" and 4 "S". SYST 0 also
        ' gives "R", and any code above 4 gives an empty string.
        LDSYS = Mid("RRUMS", SYST + 1, 1)
        ' LTYPE 2 gives "A", 5 gives "C" and 6 gives "H". LTYPE 0 and 1 give "N", and 3 or 4 give
        ' a blank.
        LLoad = Mid("NNA  CH", LTYPE + 1, 1)
        FLAGG = INSTTYPE

        ' LoadFormValues also refreshes the form properties and shows the report for this file.
        LoadFormValues()
    End Sub

End Module
