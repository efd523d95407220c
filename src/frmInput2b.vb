' Collects the second page of pipe input: soil values, depth of fluid, pressure head, live load
' type and truck or Cooper load magnitude. Each time the form is activated it sets which
' navigation buttons show, refills its values from frmInput1a and the defaults in SetFormVals, and
' hides the sibling pages frmInput2a and frmInput2c. SetFormVals replays the load-type handler
' with gShowLLPDialog off, so the load-parameter dialogs frmLLP1 and frmLLP2 open only on later
' user changes. OK writes tmp.pip and shows the report through frmMain. The numeric text boxes
' share a key filter and a select-all-on-entry behaviour.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmInput2b
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Bound to this form by InitHelpWrapper during Load.
    ''' </summary>
    Public mHTMLHelp As New HTMLHelp

    ''' <summary>
    ''' Set True at the start of SetFormVals and back to False at its end, so it is True only while
    ''' that routine is refilling the controls.
    ''' </summary>
    Dim mbInSetFormVals As Boolean

    ''' <summary>
    ''' Shared by the MouseUp and Leave handlers of four text boxes. It is False after leaving a
    ''' box, so only the first click in a box selects all its text; later clicks place the caret
    ''' normally. txtType has no MouseUp or Leave handler.
    ''' </summary>
    Dim hasHighlight As Boolean = False
	
    ''' <summary>
    ''' Hides both type inputs and their labels first; Apply_cboLLT_Click shows them again only for
    ''' the Cooper case.
    ''' </summary>
    Private Sub cboLLT_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLLT.SelectedIndexChanged
        txtType.Visible = False
        CmbType.Visible = False

        lblType.Visible = False
        lblTypeUnit.Visible = False

        Apply_cboLLT_Click()
    End Sub

    ''' <summary>
    ''' Indexes follow the items inserted in Load: 0 HIGHWAY, 1 COOPER SERIES, 2 AIRCRAFT OR OTHER,
    ''' 3 NONE. cmdLLP stays enabled only for the two cases that have a parameter dialog.
    ''' </summary>
    Sub Apply_cboLLT_Click()
        Select Case cboLLT.SelectedIndex
            Case 0  'Highway
                cmdLLP.Enabled = True
                ' gShowLLPDialog is False while SetFormVals replays this handler, so activation
                ' alone never pops the dialog.
                If gShowLLPDialog Then
                    frmLLP1.ShowDialog()
                End If
            Case 1  'Cooper
                'Code Inserted to handle SI units    12/7/2011
                If unit = 1 Then
                    ' unit 1 is the setting for which SetUnits speaks of kips; any other value
                    ' gets the kN wording.
                    lblType.Text = "You have chosen a Cooper E-Series load condition.  Enter the series magnitude (ie. 72, 80, etc.)"
                Else
                    lblType.Text = "You have chosen a Cooper E-Series load condition.  Enter the load in kN (ie. 320, 356, etc.)"
                End If

                txtType.Visible = True
                CmbType.Visible = False

                lblTypeUnit.Text = conver(unit, 5)
                lblType.Visible = True
                lblTypeUnit.Visible = True
                cmdLLP.Enabled = False
            Case 2  'Aircraft or Other
                cmdLLP.Enabled = True
                If gShowLLPDialog Then
                    frmLLP2.ShowDialog()
                End If
            Case 3  'None
                cmdLLP.Enabled = False
        End Select
    End Sub

    Private Sub CmbType_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbType.TextChanged
        ' SelectedIndex is -1 when the text was typed rather than picked from the list.
        If CmbType.SelectedIndex = -1 Then               'User has entered a truck number - 03/26/03
            ' Writing Text here raises TextChanged again, but the second pass sees three
            ' characters and stops. For example, "1234" becomes "123".
            If Len(CmbType.Text) > 3 Then             'If user entered more than 3 characters, crop to 3 characters
                CmbType.Text = VB.Left(CmbType.Text, 3)
            End If

            If Val(CmbType.Text) > 0 Then             'If the text translates to a legitimate number, display moment in the txtType box
                ' Scales the typed number by 20/16 = 1.25 and rounds to a Short. "20" gives 25,
                ' and "123" gives 153.75, which becomes 154. Zero or non-numeric text leaves
                ' txtType unchanged.
                txtType.Text = CStr(CShort((((Val(CmbType.Text)) * (20 / 16)))))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each list item maps to a fixed load, with one value for unit 1 and another for other units.
    ''' Option Strict Off lets the integers be assigned to Text.
    ''' </summary>
    Private Sub CmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmbType.SelectedIndexChanged
        If CmbType.SelectedIndex <> -1 Then
            Select Case CmbType.SelectedIndex
                Case 0
                    If unit = 1 Then
                        Me.txtType.Text = 20
                    Else
                        Me.txtType.Text = 89
                    End If
                Case 1
                    If unit = 1 Then
                        Me.txtType.Text = 25
                    Else
                        Me.txtType.Text = 109
                    End If
                Case 2
                    If unit = 1 Then
                        Me.txtType.Text = 32
                    Else
                        Me.txtType.Text = 141
                    End If
            End Select
        End If ' a selection has been chosen
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Indexes 1 and 3 do nothing; cmdLLP is disabled for them by Apply_cboLLT_Click.
    ''' </summary>
    Private Sub cmdLLP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLLP.Click
        Select Case cboLLT.SelectedIndex
            Case 0  'highway
                frmLLP1.ShowDialog(Me)
            Case 2  ' other
                frmLLP2.ShowDialog(Me)
        End Select
    End Sub

    ''' <summary>
    ''' Handles cmdCancel: hides this page through frmMain without writing any file.
    ''' </summary>
    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        frmMain.HideForm(Me)
    End Sub

    Private Sub cmdOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Set before the modal ShowDialog, so the property holds this form while the options
        ' dialog runs.
        frmOptions.mCallingForm = Me
        frmOptions.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles cmdOk: saves the current input to tmp.pip in the data directory.
    ''' </summary>
    Private Sub cmdPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim lFileName As String
        'Set pip file so it can be reloaded in output window
        lFileName = basCreateInputFile.GetDataDir() & "\tmp.pip"   '1/29/06

        ' On success, the output path is pointed at tmp.out before the report is displayed; if the
        ' save fails the form is closed instead.
        If basCreateInputFile.SavePIPFile(lFileName) Then
            gOutputFile = GetDataDir() & "\tmp.out"
            frmMain.DisplayReport()
            frmMain.HideForm(Me)
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every activation, so the button set follows the current frmMain.eHow. From the file
    ''' menu or toolbar, Previous and Next show; otherwise OK and Cancel show.
    ''' </summary>
    Private Sub frmInput2b_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        '8/16/05 - Disable Next Button in Report
        If frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar" Then
            cmdCancel.Visible = False
            cmdOk.Visible = False
            btnPrevious.Visible = True
            btnNext.Visible = True
        Else
            cmdCancel.Visible = True
            cmdOk.Visible = True
            btnPrevious.Visible = False
            btnNext.Visible = False
        End If


        ' Refreshes the page from frmInput1a each time, so a pipe shape changed on page 1 is
        ' reflected here.
        Call SetFormVals()


        If frmInput2a.Visible = True Then Call frmInput2a.Hide()
        If frmInput2c.Visible = True Then Call frmInput2c.Hide()
        ' Set after SetFormVals has cleared it, so later user changes to cboLLT may open the load
        ' dialogs.
        gShowLLPDialog = True
    End Sub

    Private Sub frmInput2b_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' While the application is not unloading, a user close from the window's X is cancelled.
        ' Closes for other reasons keep the incoming Cancel value.
        If gbAppUnloading = False Then
            If UnloadMode = System.Windows.Forms.CloseReason.UserClosing Then
                ' Disable X to close, user needs to click Cancel
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub

    Sub LoadMyDefaults()
        Call SetFormVals()

    End Sub

    ''' <summary>
    ''' Refreshes the unit captions, the depth of fluid and the load type. The replay at its end
    ''' needs cboLLT already populated by Load.
    ''' </summary>
    Sub SetFormVals()
        'Code inserted to handle SI units 12/07/2011
        lblSoilUnit.Text = conver(unit, 15)
        lblFLD(0).Text = conver(unit, 2)
        lblFLD(1).Text = conver(unit, 15)
        lblFLD(2).Text = conver(unit, 3)

        mbInSetFormVals = True
        ' A circular pipe takes the depth of fluid straight from the inner diameter on page 1, and
        ' only circular pipes allow a pressure head.
        If frmInput1a.optCircular.Checked Then
            txtDoF.Text = frmInput1a.txtInner.Text
            txtPH.Enabled = True
            lblPH.Enabled = True
        Else
            ' For non-circular pipe the depth is the default depth of fluid DEFDATA(20) × (crown −
            ' vertical offset) × 2, the rise. With 0.5, 10 and 2 this gives 0.5 × 8 × 2 = 8.
            ' Non-numeric text counts as 0.
            txtDoF.Text = CStr(Val(CStr(Val(DEFDATA(20)) * (Val(frmInput1a.txtCrown.Text) - Val(frmInput1a.txtVOffset.Text)))) * 2)
            txtPH.Enabled = False
            lblPH.Enabled = False
        End If

        ' The stored default is applied only when nothing is selected yet, so a user's choice
        ' survives later activations.
        If Trim(LLT_def) <> "" And cboLLT.SelectedIndex = -1 Then
            cboLLT.SelectedIndex = CInt(LLT_def)
        End If

        ' If there is still no selection and the four items exist, NONE is chosen so the handler
        ' always has a defined case.
        If cboLLT.SelectedIndex = -1 And cboLLT.Items.Count > 3 Then
            cboLLT.SelectedIndex = 3 'Sets Truck Type to "NONE"
        End If

        ' The handler is called directly because SelectedIndexChanged does not fire when the index
        ' is unchanged. Dialogs are suppressed for this replay.
        gShowLLPDialog = False
        cboLLT_SelectedIndexChanged(cboLLT, New System.EventArgs())
        mbInSetFormVals = False
    End Sub

    ''' <summary>
    ''' Sets the unit captions and the truck-load note for the current unit. Apply_cboLLT_Click
    ''' overwrites lblType with the Cooper prompt when that case is chosen.
    ''' </summary>
    Sub SetUnits()
        'code modified for SI units 12/7/2011

        lblSoilUnit.Text = conver(unit, 15)
        lblFLD(0).Text = conver(unit, 2)
        lblFLD(1).Text = conver(unit, 15)
        lblFLD(2).Text = conver(unit, 3)

        If unit = 1 Then
            lblType.Text = "Note: This load condition evalutates both the HS Series and Interstate truck load.  If other than the standard axle weight (24 kips) is input then both truck loads are scaled proportionately."
        Else
            lblType.Text = "Note: This load condition evalutates both the HS Series and Interstate truck load.  If other than the standard axle weight (107 kN) is input then both truck loads are scaled proportionately."
        End If
    End Sub

    'UPGRADE_WARNING: Event frmInput2b.Load may fire when form is initialized.
    Private Sub frmInput2b_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Skips all setup while gSKIPPROCESSING is set.
        If gSKIPPROCESSING Then Exit Sub
        ' Centres the form inside frmMain's client area.
        Top = (frmMain.ClientRectangle.Height - Height) / 2
        Left = (frmMain.ClientRectangle.Width - Width) / 2

        '8/16/05 - Disable Next Button in Report
        If frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar" Then
            cmdCancel.Visible = False
            cmdOk.Visible = False
            btnPrevious.Visible = True
            btnNext.Visible = True
        Else
            cmdCancel.Visible = True
            cmdOk.Visible = True
            btnPrevious.Visible = False
            btnNext.Visible = False
        End If


        With mHTMLHelp
            .InitHelpWrapper(Me)

            SetUnits()
            ' Unit 1 uses the free-entry box; other units use the combo, whose choices fill
            ' txtType with fixed kN values.
            If unit = 1 Then '1/6/12
                CmbType.Visible = False
                txtType.Visible = True
            Else
                CmbType.Visible = True
                txtType.Visible = False
            End If
            ' Items are inserted only when the list is empty, so reloading does not duplicate
            ' them.
            If (cboLLT.Items.Count = 0) Then
                cboLLT.Items.Insert(0, "HIGHWAY")
                cboLLT.Items.Insert(1, "COOPER SERIES")
                cboLLT.Items.Insert(2, "AIRCRAFT OR OTHER")
                cboLLT.Items.Insert(3, "NONE")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Tabbing or clicking into a field selects its contents so typing replaces the value.
    ''' </summary>
    Private Sub txtSoilD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSoilD.Enter
        HighlightText(Me.txtSoilD)
    End Sub

    Private Sub txtDoF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDoF.Enter
        HighlightText(Me.txtDoF)
    End Sub

    Private Sub txtFD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFD.Enter
        HighlightText(Me.txtFD)
    End Sub

    Private Sub txtPH_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPH.Enter
        HighlightText(Me.txtPH)
    End Sub

    Private Sub txtType_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtType.Enter
        HighlightText(Me.txtType)
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        frmInput2c.ShowDialog(frmMain)
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        frmInput2a.Show(frmMain)
    End Sub

    Private Sub txtSoilD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoilD.KeyPress
        ' Every numeric box passes the key event with its current text and selection to the same
        ' EditPositiveReal filter.
        EditPositiveReal(e, txtSoilD.Text, txtSoilD.SelectedText)
    End Sub

    Private Sub txtDoF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoF.KeyPress
        EditPositiveReal(e, txtDoF.Text, txtDoF.SelectedText)
    End Sub

    Private Sub txtFD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFD.KeyPress
        EditPositiveReal(e, txtFD.Text, txtFD.SelectedText)
    End Sub

    Private Sub txtPH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPH.KeyPress
        EditPositiveReal(e, txtPH.Text, txtPH.SelectedText)
    End Sub

    Private Sub txtType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtType.KeyPress
        EditPositiveReal(e, txtType.Text, txtType.SelectedText)
    End Sub


    ''' <summary>
    ''' A mouse click after Enter moves the caret and drops the selection, so the first MouseUp
    ''' selects the text again.
    ''' </summary>
    Private Sub txtSoilD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSoilD.MouseUp
        If Not hasHighlight Then
            HighlightText(Me.txtSoilD)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDoF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDoF.MouseUp
        If Not hasHighlight Then
            HighlightText(Me.txtDoF)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtFD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFD.MouseUp
        If Not hasHighlight Then
            HighlightText(Me.txtFD)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtPH_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPH.MouseUp
        If Not hasHighlight Then
            HighlightText(Me.txtPH)
            hasHighlight = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing the flag lets the next entry into any of the four boxes reselect on the first
    ''' click.
    ''' </summary>
    Private Sub txtSoilD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSoilD.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDoF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDoF.Leave
        hasHighlight = False
    End Sub

    Private Sub txtFD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFD.Leave
        hasHighlight = False
    End Sub

    Private Sub txtPH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPH.Leave
        hasHighlight = False
    End Sub

    ''' <summary>
    ''' Mirrors the check box into the IncludeLaneLoad global as soon as it changes.
    ''' </summary>
    Private Sub chkLaneLoad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLaneLoad.CheckedChanged
        IncludeLaneLoad = chkLaneLoad.Checked
    End Sub
End Class
