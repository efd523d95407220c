' Drives one input page: when the design code changes it fills load factors, modifiers and
' resistance factors from default arrays kept per design code, it shows the installation-condition
' frame that matches the option picked on frmInput1a, and it sets the unit labels. Picking a
' design code sets the shared PipeSpec and the status-bar text, and blanks several fields on
' frmLLP1. When eHow is "FileMenu" or "ToolBar", btnPrevious and btnNext step between frmInput1a
' and frmInput2b; otherwise cmdPrevious and cmdNextPage are shown and cmdPrevious saves a
' temporary file and shows the report. User closes are cancelled unless gbAppUnloading is set.
Option Strict Off
Option Explicit On
Imports System
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmInput2a
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Sets gDefLoadFactorChanged to False only when each of the 14 current arrays matches its _def
    ''' twin at the slot given by the selected design item's data; aEV is not among them. Comparison
    ''' goes through Val, so it is numeric: "1.3" and "1.30" count as equal, and a blank entry
    ''' equals "0". The And operators do not short-circuit, so every pair is read even after a
    ''' mismatch.
    ''' </summary>
    Sub CheckLoadFactors()
        ' CHECK FOR CHANGED LOAD FACTORS AND MODIFIERS

        If Val(aDLMS(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aDLMS_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aDLMSm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aDLMSm_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aDLT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aDLT_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aDLTm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aDLTm_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aDT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aDT_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aFlexure(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aFlexure_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aIPT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aIPT_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aIPTm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aIPTm_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aLCWF(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aLCWF_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aLLMS(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aLLMS_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aLLMSm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aLLMSm_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aLLT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aLLT_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aLLTm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aLLTm_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) And Val(aRT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) = Val(aRT_def(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex))) Then
            gDefLoadFactorChanged = False
        Else
            gDefLoadFactorChanged = True
        End If

    End Sub

    Sub LoadMyDefaults()


    End Sub
    Sub SetFormVals()

        ' The options are tested in this order and exactly one frame is made visible. If none of
        ' the four is checked, the frames keep whatever visibility they already had.
        If frmInput1a.optRad.Checked = True Then

            fraInstConRLS.Visible = True
            fraInstConSIDD.Visible = False
            fraInstConUMLS.Visible = False
            fraInstConULS.Visible = False

        ElseIf frmInput1a.optUniAuto.Checked = True Then

            fraInstConULS.Visible = True
            fraInstConSIDD.Visible = False
            fraInstConUMLS.Visible = False
            fraInstConRLS.Visible = False

        ElseIf frmInput1a.optUniMan.Checked = True Then

            fraInstConUMLS.Visible = True
            fraInstConSIDD.Visible = False
            fraInstConULS.Visible = False
            fraInstConRLS.Visible = False

        ElseIf frmInput1a.optSIDD.Checked = True Then

            fraInstConSIDD.Visible = True
            fraInstConUMLS.Visible = False
            fraInstConULS.Visible = False
            fraInstConRLS.Visible = False
        End If

    End Sub
    Sub SetUnits()
        ' Unit text comes from conver with the current unit and a numeric code. Labels 11, 12 and
        ' 18 always read degrees and 13 and 14 always read percent, whatever the unit.
        lblUMUnit(0).Text = conver(unit, 16)
        lblUMUnit(1).Text = conver(unit, 16)
        lblUMUnit(2).Text = conver(unit, 16)
        lblUMUnit(6).Text = conver(unit, 2)
        lblUMUnit(7).Text = conver(unit, 2)
        lblUMUnit(8).Text = conver(unit, 3)
        lblUMUnit(9).Text = conver(unit, 3)
        lblUMUnit(11).Text = "deg"
        lblUMUnit(12).Text = "deg"
        lblUMUnit(13).Text = "%"
        lblUMUnit(14).Text = "%"

        lblUMUnit(17).Text = conver(unit, 3)
        lblUMUnit(18).Text = "deg"
        lblUMUnit(20).Text = conver(unit, 3)

    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        Dim i As Double
        ' txtHEF must hold a number; otherwise the user is told and stays on this page.
        ' The factor falls by 0.05 per unit of HEF: 2 gives 1.30 and 4 gives 1.20. Above 6
        ' the result would drop below 1.1, so it is held at 1.1.
        Dim hef As Double
        ' Parsing follows the current culture, so the decimal separator must match it.
        If Not Double.TryParse(txtHEF.Text, hef) Then
            MessageBox.Show("Invalid HEF value", "PipeCar - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtHEF.Focus()
            Exit Sub
        End If
        i = 1 + 0.4 * (1 - 0.125 * hef)

        If i < 1.1 Then
            i = 1.1
        End If
        ' The result goes to frmLLP1 as text. It is blanked again whenever the design code
        ' changes, so a design change after this click clears it.
        frmLLP1.txtIPTF.Text = CStr(i)

        ' Modal call: this handler does not return until frmInput2b closes.
        frmInput2b.ShowDialog(frmMain)
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' Show the option screen again
        frmInput1a.Show(frmMain)
    End Sub

    Private Sub cbDesign_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbDesign.SelectedIndexChanged
        Dim Index As Short

        ' Index is still 0 here, so element 0 is tested whatever the selection. When it is
        ' Nothing, both RetrieveDefaultData and LoadDefaults run, because the colon keeps both
        ' calls inside the single-line If.
        If aDLMS(Index) Is Nothing Then RetrieveDefaultData() : LoadDefaults()

        ' The default arrays are read at Index + 1, so list position 0 uses element 1.
        ' CheckLoadFactors instead uses the item data as the slot.
        Index = cbDesign.SelectedIndex

        frmMain.tslDesignCode.Text = cbDesign.Text

        ' Positions 0, 1 and 2 map to Standard, CHBDC and LRFD4thEd. Any other position, including
        ' -1 when nothing is selected, gives LRFD7thEd.
        If (cbDesign.SelectedIndex = 0) Then
            PipeSpec = Specification.Standard
        ElseIf cbDesign.SelectedIndex = 1 Then
            PipeSpec = Specification.CHBDC
        ElseIf cbDesign.SelectedIndex = 2 Then
            PipeSpec = Specification.LRFD4thEd
        Else
            PipeSpec = Specification.LRFD7thEd
        End If

        Select Case PipeSpec
            Case Specification.Standard
                ' Standard and CHBDC take plain factors, so the modifier label and the five
                ' modifier boxes are hidden. The LRFD cases show them.
                fraLFM.Text = "LOAD FACTORS:"
                lblModifier.Visible = False
                txtDLMSm.Visible = False
                txtDLTm.Visible = False
                txtLLMSm.Visible = False
                txtLLTm.Visible = False
                txtIPTm.Visible = False

            Case Specification.CHBDC
                fraLFM.Text = "LOAD FACTORS:"
                lblModifier.Visible = False
                txtDLMSm.Visible = False
                txtDLTm.Visible = False
                txtLLMSm.Visible = False
                txtLLTm.Visible = False
                txtIPTm.Visible = False

            Case Specification.LRFD4thEd
                fraLFM.Text = "LOAD FACTORS AND MODIFIERS:"
                lblModifier.Visible = True
                txtDLMSm.Visible = True
                txtDLTm.Visible = True
                txtLLMSm.Visible = True
                txtLLTm.Visible = True
                txtIPTm.Visible = True

            Case Specification.LRFD7thEd
                fraLFM.Text = "LOAD FACTORS AND MODIFIERS:"
                lblModifier.Visible = True
                txtDLMSm.Visible = True
                txtDLTm.Visible = True
                txtLLMSm.Visible = True
                txtLLTm.Visible = True
                txtIPTm.Visible = True

            Case Specification.LRFD8thEd
                fraLFM.Text = "LOAD FACTORS AND MODIFIERS:"
                lblModifier.Visible = True
                txtDLMSm.Visible = True
                txtDLTm.Visible = True
                txtLLMSm.Visible = True
                txtLLTm.Visible = True
                txtIPTm.Visible = True
        End Select

        ' PRODUCE THE DEFAULT VALUES FOR THE DATA USED LATER
        txtDLMSm.Text = Trim(aDLMSm_def(Index + 1))
        txtDLTm.Text = Trim(aDLTm_def(Index + 1))
        txtLLMSm.Text = Trim(aLLMSm_def(Index + 1))
        txtLLTm.Text = Trim(aLLTm_def(Index + 1))
        txtIPTm.Text = Trim(aIPTm_def(Index + 1))

        ' EXTRACT THE DEFAULT DATA USED LATER
        txtDLMS.Text = Trim(aDLMS_def(Index + 1))
        txtDLT.Text = Trim(aDLT_def(Index + 1))
        txtLLMS.Text = Trim(aLLMS_def(Index + 1))
        txtLLT.Text = Trim(aLLT_def(Index + 1))
        txtIPT.Text = Trim(aIPT_def(Index + 1))
        ' FOR SOME DEFAULT DATA

        If Not (My.Settings.Agency = "PennDOT") Then

            ' For agencies other than PennDOT the resistance factors follow the design code. For
            ' PennDOT they follow only the service-life choice, using the same values that
            ' cmbServiceLife_SelectedIndexChanged writes, so the two sets must be kept alike.
            txtFlexure.Text = Trim(aFlexure_def(Index + 1))
            txtDT.Text = Trim(aDT_def(Index + 1))
            txtRT.Text = Trim(aRT_def(Index + 1))
            txtLCWF.Text = Trim(aLCWF_def(Index + 1))

        Else  'special for PaDOT standard bulletin 15 Jan 09

            ' default values based on PA Standards Bulletin 15 Design Number: DM-1B, and update to DM 1b 15 until further notice
            If cmbServiceLife.SelectedIndex = 0 Then
                txtFlexure.Text = "0.90"
                txtDT.Text = "0.85"
                txtRT.Text = "0.85"
                txtLCWF.Text = "0.70"
            Else
                txtFlexure.Text = "0.95"
                txtDT.Text = "0.90"
                txtRT.Text = "0.90"
                txtLCWF.Text = "0.70"
            End If

        End If

        ' EV and its modifier come from fixed slots 1 and 2 and do not depend on the design code.
        txtEV.Text = Trim(aEV_def(1))
        txtEVm.Text = Trim(aEV_def(2))

        ' TAKE CARE IN AVOIDING UNNECESSARY RESCALING
        frmLLP1.txtLLDF.Text = ""
        ' These frmLLP1 fields are emptied on every design change, including the one set from
        ' DEFDATA(46) in Load.
        frmLLP1.txtDAL.Text = ""
        frmLLP1.txtIPTF.Text = ""
        frmLLP1.txtLANE.Text = ""
        frmLLP1.txtSAL.Text = ""
        frmLLP1.txtTFL.Text = ""
        frmLLP1.txtTFW.Text = ""
        ' END AVOIDING LATER RESCALING

    End Sub

    Private Sub cmbInstType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInstType.SelectedIndexChanged

        ' Vertical and horizontal factors are filled only for load option "S". For other options
        ' both boxes keep their text.
        If frmInput1a.GetLoadOption() = "S" Then
            If cmbInstType.SelectedIndex = 3 Then
                ' FOR CORRUGATED METAL ARCHES (NYSDOT APPROVAL REQUIRED)
                txtVAF.Text = "1.45"
                txtHAF.Text = "0.30"
            ElseIf cmbInstType.SelectedIndex = 2 Then
                ' FOR CORRUGATED METAL (GROUTED OR UNGROUTED)
                txtVAF.Text = "1.40"
                txtHAF.Text = "0.37"
            ElseIf cmbInstType.SelectedIndex = 1 Then
                ' FOR SPIRAL RIBBED METAL OR HIGH PLASTIC METAL PIPE ARCH
                txtVAF.Text = "1.40"
                txtHAF.Text = "0.40"
            ElseIf cmbInstType.SelectedIndex = 0 Then
                'FOR CORRUGATED POLYETHYLENE (PE & PVC) PIPE
                txtVAF.Text = "1.35"
                txtHAF.Text = "0.45"
            Else
                ' Reached for any position outside 0 to 3, such as -1 when the list is cleared.
                MessageBox.Show("Invalid Input File", "PipeCar - Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cmbInstType.Focus()
            End If
        End If
    End Sub

    Private Sub cmbServiceLife_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbServiceLife.SelectedIndexChanged

        ' Position 0 gives 0.90 flexure and 0.85 for DT and RT; any other position gives 0.95 and
        ' 0.90. LCWF is 0.70 either way. This handler does not check the agency itself.
        If cmbServiceLife.SelectedIndex = 0 Then
            ' default values based on PA Standards Bulletin 15 Design Number: DM-1B, and update to DM 1b 15 until further notice
            txtFlexure.Text = "0.90"
            txtDT.Text = "0.85"
            txtRT.Text = "0.85"
            txtLCWF.Text = "0.70"
        Else
            txtFlexure.Text = "0.95"
            txtDT.Text = "0.90"
            txtRT.Text = "0.90"
            txtLCWF.Text = "0.70"
        End If

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextPage.Click
        frmMain.HideForm(Me)
    End Sub


    Private Sub cmdOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' mCallingForm is set before the modal ShowDialog so it already holds this form while the
        ' dialog runs.
        frmOptions.mCallingForm = Me
        frmOptions.ShowDialog()
    End Sub

    Private Sub cmdPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevious.Click

        ' frmLLP1 defaults are reloaded only if the fill-depth flag was set after this page last
        ' became active, because Activated clears it.
        If bFillDepthChanged = True Then frmLLP1.LoadDefaults()

        Dim tmpPIPFile As String
        tmpPIPFile = GetDataDir() & "\tmp.pip"
        ' If the save fails, FormClosing cancels this user close, so the page stays open and no
        ' report is shown.
        If Not SavePIPFile(tmpPIPFile) Then
            Me.Close()
            Exit Sub
        Else
            ' gOutputFile must be set before DisplayReport runs.
            gOutputFile = GetDataDir() & "\tmp.out"
            frmMain.DisplayReport()
            frmMain.HideForm(Me)
        End If


    End Sub

    Private Sub frmInput2a_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This repeats the button choice from Load so that it follows eHow each time the page
        ' becomes active, not only on first load.
        If frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar" Then
            cmdPrevious.Visible = False
            cmdNextPage.Visible = False
            btnPrevious.Visible = True
            btnNext.Visible = True
        Else
            cmdPrevious.Visible = True
            cmdNextPage.Visible = True
            btnPrevious.Visible = False
            btnNext.Visible = False
        End If

        ' The pages before and after are hidden so that only this page of the sequence stays on
        ' screen.
        If (frmInput1a.Visible = True) Then frmInput1a.Hide()
        If (frmInput2b.Visible = True) Then frmInput2b.Hide()

        bFillDepthChanged = False

    End Sub


    Private Sub frmInput2a_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        ' THIS STOPS MAIN FORM UNLOAD AS PART OF SHIT+F4
        ' USER HAS TO CLICK ON EXIT MENU, TOOL BAR BUTTON OR
        ' TOGGLE THE MAIN FORM MENU TO EXIT THE PROGRAM
        If gbAppUnloading = False Then
            ' Only UserClosing is cancelled. Any other close reason keeps the Cancel value it
            ' arrived with.
            If UnloadMode = System.Windows.Forms.CloseReason.UserClosing Then Cancel = True
        End If
        eventArgs.Cancel = Cancel
    End Sub


    Private Sub frmInput2a_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The status text is set before the gSKIPPROCESSING exit, so it is updated even when the
        ' rest of Load is skipped.
        frmMain.tslDesignCode.Text = cbDesign.Text

        If gSKIPPROCESSING = True Then Exit Sub

        If frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar" Then
            cmdPrevious.Visible = False
            cmdNextPage.Visible = False
            btnPrevious.Visible = True
            btnNext.Visible = True
            ' Assigning the index raises cbDesign_SelectedIndexChanged when it differs from the
            ' current one, which loads that design's defaults and blanks the frmLLP1 fields. In
            ' the other mode the current selection is left as it is.
            cbDesign.SelectedIndex = DEFDATA(46)
        Else
            cmdPrevious.Visible = True
            cmdNextPage.Visible = True
            btnPrevious.Visible = False
            btnNext.Visible = False
        End If

        ' Same mapping as the design handler, except that here position 3 is named explicitly; it
        ' and every other position still give LRFD7thEd.
        If (cbDesign.SelectedIndex = 0) Then
            PipeSpec = Specification.Standard
        ElseIf cbDesign.SelectedIndex = 1 Then
            PipeSpec = Specification.CHBDC
        ElseIf cbDesign.SelectedIndex = 2 Then
            PipeSpec = Specification.LRFD4thEd
        ElseIf cbDesign.SelectedIndex = 3 Then
            PipeSpec = Specification.LRFD7thEd
        Else
            PipeSpec = Specification.LRFD7thEd
        End If

        If My.Settings.Agency = "PennDOT" Then

            ' The service-life choice appears only for PennDOT, matching the hard-coded resistance
            ' factors used for that agency.
            lblServiceLife.Visible = True
            cmbServiceLife.Visible = True

        Else

            lblServiceLife.Visible = False
            cmbServiceLife.Visible = False

        End If

        ' note that the form needs to be shown in order for the parent to be passed.
        mHTMLHelp.InitHelpWrapper(Me)

        ' These run last, after the mode and design code are settled. They read the frmInput1a
        ' options and the current unit each time Load runs.
        Call SetFormVals()
        Call SetUnits()
    End Sub


    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click
    End Sub

End Class
