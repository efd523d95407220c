' Edits the per-design default values. A design case is picked in cbDesign, and its position plus
' one is used as the slot number in a set of module-level arrays such as aDLMS_def. The selection
' handler copies that slot into the text boxes, and each box's LostFocus handler writes its text
' back into the same slot. Load sets the unit system from application settings, then calls
' RetrieveDefaultData, LoadDefFrms and SetUnits in that order. Key presses are passed to shared
' edit helpers, and focus and mouse handlers call HighlightText, guarded by one shared flag. A
' user close is cancelled unless gbAppUnloading is set, so the form is normally only hidden.
Option Strict Off
Option Explicit On

Friend Class frmDef1
    Inherits System.Windows.Forms.Form
    '-----------------------------------------------------------------------------------------
    ' Task:		Inputs Default values
    '
    '-----------------------------------------------------------------------------------------
    Public mHTMLHelp As HTMLHelp = New HTMLHelp()  'This is for HTML Help
    ''' <summary>
    ''' One flag for the whole form, not one per box. The first MouseUp in a box sets it so later
    ''' clicks in that box leave the caret where the user put it. Any box's Leave handler clears it,
    ''' and Leave on the old box runs before the next box's Enter and MouseUp.
    ''' </summary>
    Dim hasHighlight As Boolean = False
    ''' <summary>
    ''' Shows the defaults for the chosen design case. The branch picks the frame title and whether
    ''' the modifier column (txtDLMSm, txtDLTm, txtLLMSm, txtLLTm, txtIPTm) is shown. The common
    ''' tail then loads the factor and process boxes from slot i of each array.
    ''' </summary>
    Private Sub cbDesign_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbDesign.SelectedIndexChanged
        Dim i As Short

        ' Arrays are used 1-based against the 0-based combo. For example, picking the third entry
        ' gives SelectedIndex 2, so i is 3, and Case 3 loads aDLMSm_def(3) and the other slot-3
        ' values. With no selection SelectedIndex is -1, so i is 0: no branch matches, the
        ' modifier boxes keep their last visibility, and the tail still reads index 0.
        i = cbDesign.SelectedIndex + 1

        Select Case i
            Case 1, 2
                Frame2.Text = "LOAD FACTORS:"
                'columns titles
                lblModifier.Visible = False
                'column 2
                txtDLMSm.Visible = False
                ' Only the hidden box gets "1.0"; aDLMSm_def(i) itself is not changed here. A
                ' hidden box cannot take focus, so its LostFocus handler never copies this text
                ' into the array. The same holds for the other four modifier boxes in this branch.
                txtDLMSm.Text = "1.0"
                'column 3
                txtDLTm.Visible = False
                txtDLTm.Text = "1.0"
                'column 4
                txtLLMSm.Visible = False
                txtLLMSm.Text = "1.0"
                'column 5
                txtLLTm.Visible = False
                txtLLTm.Text = "1.0"
                'column 6
                txtIPTm.Visible = False
                txtIPTm.Text = "1.0"
                'row 5
                Label2.Visible = False
                Label2.Visible = True

            Case 3
                ' Only this case uses the longer frame title; the modifier boxes are shown and
                ' filled from the arrays.
                Frame2.Text = "LOAD FACTORS AND MODIFIERS:"
                'columns titles
                lblModifier.Visible = True
                'column 2
                txtDLMSm.Visible = True
                ' Trim strips spaces stored around the value before it is shown. The LostFocus
                ' handlers write the raw box text back without trimming.
                txtDLMSm.Text = Trim(aDLMSm_def(i))
                'column 3
                txtDLTm.Visible = True
                txtDLTm.Text = Trim(aDLTm_def(i))
                'column 4
                txtLLMSm.Visible = True
                txtLLMSm.Text = Trim(aLLMSm_def(i))
                'column 5
                txtLLTm.Visible = True
                txtLLTm.Text = Trim(aLLTm_def(i))
                'column 6
                txtIPTm.Visible = True
                txtIPTm.Text = Trim(aIPTm_def(i))
                'row 5
                Label2.Visible = True

            ' Behaves like Case 3 in every assignment except the frame title.
            Case 4, 5
                Frame2.Text = "LOAD FACTORS:"
                'columns titles
                lblModifier.Visible = True
                'column 2
                txtDLMSm.Visible = True
                txtDLMSm.Text = Trim(aDLMSm_def(i))
                'column 3
                txtDLTm.Visible = True
                txtDLTm.Text = Trim(aDLTm_def(i))
                'column 4
                txtLLMSm.Visible = True
                txtLLMSm.Text = Trim(aLLMSm_def(i))
                'column 5
                txtLLTm.Visible = True
                txtLLTm.Text = Trim(aLLTm_def(i))
                'column 6
                txtIPTm.Visible = True
                txtIPTm.Text = Trim(aIPTm_def(i))
                'row 5
                Label2.Visible = True

        End Select

        'column 2
        txtDLMS.Text = Trim(aDLMS_def(i))
        'column 3
        txtDLT.Text = Trim(aDLT_def(i))
        'column 4
        txtLLMS.Text = Trim(aLLMS_def(i))
        'column 5
        txtLLT.Text = Trim(aLLT_def(i))
        'column 6
        txtIPT.Text = Trim(aIPT_def(i))

        'Process Factors
        txtFlexure.Text = Trim(aFlexure_def(i))
        ' txtRTPF and txtSPF have key, focus and mouse handlers in this form but are not filled
        ' from any array here.
        txtDiaTen.Text = Trim(aDT_def(i))
        txtRadTen.Text = Trim(aRT_def(i))
        txtLCWF.Text = Trim(aLCWF_def(i))

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Hide keeps the form instance and its values for the next time it is shown. Hiding does not
    ''' raise FormClosing, so the close guard below is not involved.
    ''' </summary>
    Private Sub cmdMainMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMainMenu.Click
        Me.Hide()
    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextPage.Click
        Dim i As Integer

        ' MsgBox returns a MsgBoxResult, compared here by its numeric value. Yes is 6 and saves
        ' first; Cancel is 2 and leaves the form open. No is 7, matches neither test, and hides
        ' the form without saving.
        i = MsgBox("Save Defaults", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
        If i = 6 Then
            SaveDefaults()
        ElseIf i = 2 Then
            Exit Sub
        End If
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs once, when the form is first loaded. The unit is assigned before the three calls below,
    ''' so any of them that reads unit sees the value from settings.
    ''' </summary>
    Private Sub frmDef1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'This code sets the links to the help file
        mHTMLHelp.InitHelpWrapper(Me)

        ' Only the exact strings "Standard" and "Metric" are matched. Any other value leaves unit
        ' as it was, and SetUnits then forces anything outside 1 to 2 back to 1.
        Dim unitPref As String = My.Settings.DefaultUnits

        Select Case unitPref
            Case "Standard"
                unit = 1
            Case "Metric"
                unit = 2
        End Select

        ' RetrieveDefaultData runs only here. The unit option handlers call LoadDefFrms and
        ' SetUnits again without it.
        Call RetrieveDefaultData()

        Call LoadDefFrms()

        Call SetUnits()
    End Sub


    ''' <summary>
    ''' Stops the user from closing the form with the window's close box while the application runs.
    ''' Closes for any other CloseReason, or any close once gbAppUnloading is set, go ahead.
    ''' </summary>
    Private Sub frmDef1_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The flag is copied to a local, changed, and written back to eventArgs at the end.
        ' Nothing takes effect until that last assignment.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        ' Check for MDIForm object being unloaded.
        If Not gbAppUnloading Then
            If UnloadMode = CloseReason.UserClosing Then
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Keeps unit in the range 1 to 2, labels the unit captions on this form, then passes the call
    ''' on to frmDef2 and frmDef3. For example, if unit were 0 or 3, it becomes 1 (the first system)
    ''' before any label is set.
    ''' </summary>
    Public Sub SetUnits()
        'Set the labels to the proper units
        Select Case unit
            ' An empty Case: values 1 and 2 pass through unchanged, and only the Case Else branch
            ' corrects the value.
            Case 1 To 2
            Case Else
                unit = 1
        End Select

        ' lblMatUnit is indexed from 0. Labels 0 and 1 take conversion entry 17 and label 2 takes
        ' entry 15, each looked up by conver for the current unit.
        lblMatUnit(0).Text = conver(unit, 17)
        lblMatUnit(1).Text = conver(unit, 17)
        lblMatUnit(2).Text = conver(unit, 15)

        ' These use the VB default form instances, so the call reaches frmDef2 and frmDef3 even
        ' when they are not on screen. The unit value must already be clamped above, since they
        ' read the same setting.
        Call frmDef2.SetUnits()
        Call frmDef3.SetUnits()
    End Sub

    ''' <summary>
    ''' Writes into the slot of whatever design is selected when the box loses focus. Clicking
    ''' cbDesign moves focus there before its selection changes, so a pending edit lands in the slot
    ''' being left, not the one about to be shown. The text is stored as typed, not trimmed or
    ''' parsed.
    ''' </summary>
    Private Sub txtDiaTen_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDiaTen.LostFocus
        aDT_def(cbDesign.SelectedIndex + 1) = txtDiaTen.Text
    End Sub

    Private Sub txtDLMS_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLMS.LostFocus
        aDLMS_def(cbDesign.SelectedIndex + 1) = txtDLMS.Text
    End Sub

    Private Sub txtDLMSm_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLMSm.LostFocus
        ' Modifier boxes are visible only for design cases 3 to 5, so this handler updates only
        ' those slots.
        aDLMSm_def(cbDesign.SelectedIndex + 1) = txtDLMSm.Text
    End Sub

    Private Sub txtDLT_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLT.LostFocus
        aDLT_def(cbDesign.SelectedIndex + 1) = txtDLT.Text
    End Sub

    Private Sub txtDLTm_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLTm.LostFocus
        aDLTm_def(cbDesign.SelectedIndex + 1) = txtDLTm.Text
    End Sub

    Private Sub txtFlexure_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlexure.LostFocus
        aFlexure_def(cbDesign.SelectedIndex + 1) = txtFlexure.Text
    End Sub

    Private Sub txtIPT_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIPT.LostFocus
        aIPT_def(cbDesign.SelectedIndex + 1) = txtIPT.Text
    End Sub

    Private Sub txtIPTm_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIPTm.LostFocus
        aIPTm_def(cbDesign.SelectedIndex + 1) = txtIPTm.Text
    End Sub

    Private Sub txtLCWF_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLCWF.LostFocus
        aLCWF_def(cbDesign.SelectedIndex + 1) = txtLCWF.Text
    End Sub

    Private Sub txtLLMS_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLMS.LostFocus
        aLLMS_def(cbDesign.SelectedIndex + 1) = txtLLMS.Text
    End Sub

    Private Sub txtLLMSm_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLMSm.LostFocus
        aLLMSm_def(cbDesign.SelectedIndex + 1) = txtLLMSm.Text
    End Sub

    Private Sub txtLLT_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLT.LostFocus
        aLLT_def(cbDesign.SelectedIndex + 1) = txtLLT.Text
    End Sub

    Private Sub txtLLTm_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLTm.LostFocus
        aLLTm_def(cbDesign.SelectedIndex + 1) = txtLLTm.Text
    End Sub

    Private Sub txtRadTen_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRadTen.LostFocus
        aRT_def(cbDesign.SelectedIndex + 1) = txtRadTen.Text
    End Sub

    ''' <summary>
    ''' Enter runs on keyboard and mouse focus alike. The modifier boxes and txtIPT have no Enter
    ''' handler here, so tabbing into them does not call HighlightText; only their MouseUp handlers
    ''' do.
    ''' </summary>
    Private Sub txtLCWF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLCWF.Enter
        HighlightText(txtLCWF)
    End Sub

    Private Sub txtRTPF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRTPF.Enter
        HighlightText(txtRTPF)
    End Sub

    Private Sub txtSPF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSPF.Enter
        HighlightText(txtSPF)
    End Sub

    Private Sub txtFlexure_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlexure.Enter
        HighlightText(txtFlexure)
    End Sub

    Private Sub txtDiaTen_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDiaTen.Enter
        HighlightText(txtDiaTen)
    End Sub

    Private Sub txtRadTen_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRadTen.Enter
        HighlightText(txtRadTen)
    End Sub

    Private Sub txtDLMS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLMS.Enter
        HighlightText(txtDLMS)
    End Sub

    Private Sub txtDLT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLT.Enter
        HighlightText(txtDLT)
    End Sub

    Private Sub txtLLMS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLMS.Enter
        HighlightText(txtLLMS)
    End Sub

    Private Sub txtLLT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLT.Enter
        HighlightText(txtLLT)
    End Sub

    ''' <summary>
    ''' No LostFocus handler in this form copies txtDCS, txtSRYS, txtRType, txtLayers or txtConDens
    ''' into a defaults array.
    ''' </summary>
    Private Sub txtDCS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDCS.Enter
        HighlightText(txtDCS)
    End Sub

    Private Sub txtSRYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSRYS.Enter
        HighlightText(txtSRYS)
    End Sub

    Private Sub txtRType_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRType.Enter
        HighlightText(txtRType)
    End Sub

    Private Sub txtLayers_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLayers.Enter
        HighlightText(txtLayers)
    End Sub

    Private Sub txtConDens_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtConDens.Enter
        HighlightText(txtConDens)
    End Sub

    ''' <summary>
    ''' sender is an untyped Object, and reading Checked on it relies on late binding, which Option
    ''' Strict Off allows. Click also fires on an already checked option, so the forms are reloaded
    ''' and relabelled even when unit does not change.
    ''' </summary>
    Private Sub optSI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSI.Click
        If sender.Checked Then
            unit = 2
            ' LoadDefFrms runs before SetUnits, the same order as in Load, so both steps see the
            ' new unit.
            Call LoadDefFrms()
            Call SetUnits()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors optSI_Click with unit 1.
    ''' </summary>
    Private Sub optIP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optIP.Click
        If sender.Checked Then
            unit = 1
            Call LoadDefFrms()
            Call SetUnits()
        End If
    End Sub

    ''' <summary>
    ''' Passes the event, the box's current text and its selected text to the shared helper. The
    ''' helper gets e itself, so it can act on the key before the box does.
    ''' </summary>
    Private Sub txtSRYS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSRYS.KeyPress
        Call EditPositiveReal(e, txtSRYS.Text, txtSRYS.SelectedText)
    End Sub

    Private Sub txtRType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRType.KeyPress
        Call EditPositiveReal(e, txtRType.Text, txtRType.SelectedText)
    End Sub

    Private Sub txtLayers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLayers.KeyPress
        ' txtLayers is the only box passed to EditPositiveInteger; every other box here uses
        ' EditPositiveReal.
        Call EditPositiveInteger(e, txtLayers.Text, txtLayers.SelectedText)
    End Sub

    Private Sub txtDCS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDCS.KeyPress
        Call EditPositiveReal(e, txtDCS.Text, txtDCS.SelectedText)
    End Sub

    Private Sub txtConDens_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConDens.KeyPress
        Call EditPositiveReal(e, txtConDens.Text, txtConDens.SelectedText)
    End Sub

    Private Sub txtFlexure_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlexure.KeyPress
        Call EditPositiveReal(e, txtFlexure.Text, txtFlexure.SelectedText)
    End Sub

    Private Sub txtDiaTen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiaTen.KeyPress
        Call EditPositiveReal(e, txtDiaTen.Text, txtDiaTen.SelectedText)
    End Sub

    Private Sub txtRadTen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRadTen.KeyPress
        Call EditPositiveReal(e, txtRadTen.Text, txtRadTen.SelectedText)
    End Sub

    Private Sub txtDLMS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLMS.KeyPress
        Call EditPositiveReal(e, txtDLMS.Text, txtDLMS.SelectedText)
    End Sub

    Private Sub txtDLMSm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLMSm.KeyPress
        Call EditPositiveReal(e, txtDLMSm.Text, txtDLMSm.SelectedText)
    End Sub

    Private Sub txtDLT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLT.KeyPress
        Call EditPositiveReal(e, txtDLT.Text, txtDLT.SelectedText)
    End Sub

    Private Sub txtDLTm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLTm.KeyPress
        Call EditPositiveReal(e, txtDLTm.Text, txtDLTm.SelectedText)
    End Sub

    Private Sub txtLLMS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLMS.KeyPress
        Call EditPositiveReal(e, txtLLMS.Text, txtLLMS.SelectedText)
    End Sub

    Private Sub txtLLMSm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLMSm.KeyPress
        Call EditPositiveReal(e, txtLLMSm.Text, txtLLMSm.SelectedText)
    End Sub

    Private Sub txtLLT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLT.KeyPress
        Call EditPositiveReal(e, txtLLT.Text, txtLLT.SelectedText)
    End Sub

    Private Sub txtLLTm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLTm.KeyPress
        Call EditPositiveReal(e, txtLLTm.Text, txtLLTm.SelectedText)
    End Sub

    Private Sub txtIPT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPT.KeyPress
        Call EditPositiveReal(e, txtIPT.Text, txtIPT.SelectedText)
    End Sub

    Private Sub txtIPTm_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPTm.KeyPress
        Call EditPositiveReal(e, txtIPTm.Text, txtIPTm.SelectedText)
    End Sub

    Private Sub txtLCWF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLCWF.KeyPress
        Call EditPositiveReal(e, txtLCWF.Text, txtLCWF.SelectedText)
    End Sub

    Private Sub txtRTPF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRTPF.KeyPress
        Call EditPositiveReal(e, txtRTPF.Text, txtRTPF.SelectedText)
    End Sub

    Private Sub txtSPF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSPF.KeyPress
        Call EditPositiveReal(e, txtSPF.Text, txtSPF.SelectedText)
    End Sub

    ''' <summary>
    ''' Clicking into a box raises Enter and then MouseUp, and the click can move the caret after
    ''' Enter's HighlightText call. Repeating the call once on the first MouseUp, guarded by
    ''' hasHighlight, keeps that effect. Later clicks in the same box do nothing until a Leave
    ''' clears the flag.
    ''' </summary>
    Private Sub txtSRYS_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSRYS.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtSRYS)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtRType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRType.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtRType)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLayers_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLayers.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtLayers)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDCS_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDCS.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtDCS)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtConDens_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConDens.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtConDens)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtFlexure_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlexure.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtFlexure)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDiaTen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDiaTen.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtDiaTen)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtRadTen_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRadTen.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtRadTen)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDLMS_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLMS.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtDLMS)
            hasHighlight = True
        End If
    End Sub

    ''' <summary>
    ''' For the modifier boxes, which have no Enter handler, this first MouseUp is the only path to
    ''' HighlightText.
    ''' </summary>
    Private Sub txtDLMSm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLMSm.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtDLMSm)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDLT_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLT.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtDLT)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDLTm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLTm.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtDLTm)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLLMS_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLMS.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtLLMS)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLLMSm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLMSm.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtLLMSm)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLLT_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLT.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtLLT)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLLTm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLTm.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtLLTm)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtIPT_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIPT.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtIPT)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtIPTm_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIPTm.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtIPTm)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLCWF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLCWF.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtLCWF)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtRTPF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRTPF.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtRTPF)
            hasHighlight = True
        End If
    End Sub

    ''' <summary>
    ''' Same guarded pattern as every other MouseUp handler. txtSPF shares hasHighlight with all the
    ''' other boxes, so the flag must be cleared by Leave before the next box can highlight.
    ''' </summary>
    Private Sub txtSPF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSPF.MouseUp
        If hasHighlight = False Then
            Call HighlightText(txtSPF)
            hasHighlight = True
        End If
    End Sub

    ''' <summary>
    ''' Each box's Leave clears the shared flag, so the first click in whichever box is entered next
    ''' calls HighlightText again.
    ''' </summary>
    Private Sub txtSRYS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSRYS.Leave
        hasHighlight = False
    End Sub

    Private Sub txtRType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRType.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLayers_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLayers.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDCS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDCS.Leave
        hasHighlight = False
    End Sub

    Private Sub txtConDens_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConDens.Leave
        hasHighlight = False
    End Sub

    Private Sub txtFlexure_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFlexure.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDiaTen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiaTen.Leave
        hasHighlight = False
    End Sub

    Private Sub txtRadTen_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRadTen.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDLMS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLMS.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDLMSm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLMSm.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDLT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLT.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDLTm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLTm.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLLMS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLLMS.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLLMSm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLLMSm.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLLT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLLT.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLLTm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLLTm.Leave
        hasHighlight = False
    End Sub

    Private Sub txtIPT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPT.Leave
        hasHighlight = False
    End Sub

    Private Sub txtIPTm_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPTm.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLCWF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLCWF.Leave
        hasHighlight = False
    End Sub

    Private Sub txtRTPF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRTPF.Leave
        hasHighlight = False
    End Sub

    ''' <summary>
    ''' Clears the flag for the last box in the list. A box with a MouseUp handler but no matching
    ''' Leave handler would leave the flag set, blocking the first-click HighlightText call in the
    ''' next box.
    ''' </summary>
    Private Sub txtSPF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSPF.Leave
        hasHighlight = False
    End Sub

End Class
