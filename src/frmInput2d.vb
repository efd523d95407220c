''' <summary>
''' A dialog that collects three positive real values in text boxes and labels them with unit
''' strings from conver(unit, n). The labels are refreshed on Load and again on each Activated, so a
''' form that is hidden and shown again follows the current unit. Keystrokes in each box go through
''' EditPositiveReal. A box's text is selected when the box is entered, and again on the first mouse
''' release in that box; the shared hasHighlight flag limits this to once per visit. OK and user
''' closing only hide the form, so one instance and its values persist between uses.
''' </summary>
Friend Class frmInput2d
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Bound to this form in Load, unless gSKIPPROCESSING is set.
    ''' </summary>
    Public mHTMLHelp As New HTMLHelp

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Hides rather than closes, so the entered values stay readable after the dialog returns.
        Me.Hide()
    End Sub

    Sub SetUnits()
        ' The two DLAP labels share conversion argument 2, while LLM uses 5.
        lblLLM.Text = conver(unit, 5)
        lblDLAPD.Text = conver(unit, 2)
        lblDLAPA.Text = conver(unit, 2)
    End Sub

    ''' <summary>
    ''' One flag serves all three boxes. It is set after the first MouseUp highlight and cleared by
    ''' any box's Leave.
    ''' </summary>
    Private hasHighlight As Boolean = False

    Private Sub frmInput2d_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        SetUnits()
    End Sub

    Private Sub frmInput2d_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' When gSKIPPROCESSING is set, help setup is skipped, but Activated still sets the unit
        ' labels.
        If Not gSKIPPROCESSING Then
            Call SetUnits()
            Call mHTMLHelp.InitHelpWrapper(Me)
        End If
    End Sub

    Sub LoadMyDefaults()
        Call SetFormVals()
    End Sub

    Sub SetFormVals()
    End Sub

    Private Sub frmInput2d_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Starts from the incoming Cancel value, so this handler can add a cancellation but never
        ' clears one.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        If Not gbAppUnloading Then
            'prevent user unloading of the form (title bar X click, Alt-F4),
            'only allow form to be "hidden" (until needed again) vs. from re-creating and re-setting properties
            If UnloadMode = System.Windows.Forms.CloseReason.UserClosing Then
                Cancel = True
            End If
        End If
        eventArgs.Cancel = Cancel

    End Sub

    Private Sub txtDLAPD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLAPD.Enter
        Call HighlightText(txtDLAPD)
    End Sub

    Private Sub txtDLAPA_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLAPA.Enter
        Call HighlightText(txtDLAPA)
    End Sub

    Private Sub txtLLM_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLM.Enter
        Call HighlightText(txtLLM)
    End Sub


    Private Sub txtLLM_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLM.KeyPress
        Call EditPositiveReal(e, txtLLM.Text, txtLLM.SelectedText)
    End Sub

    Private Sub txtDLAPD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLAPD.KeyPress
        Call EditPositiveReal(e, txtDLAPD.Text, txtDLAPD.SelectedText)
    End Sub

    Private Sub txtDLAPA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLAPA.KeyPress
        Call EditPositiveReal(e, txtDLAPA.Text, txtDLAPA.SelectedText)
    End Sub

    Private Sub txtLLM_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLM.MouseUp
        ' A click that enters the box can drop the selection Enter made, so the highlight is
        ' repeated once. Later clicks in the same visit place the caret normally.
        If Not (hasHighlight) Then
            Call HighlightText(txtLLM)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDLAPD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLAPD.MouseUp
        If Not (hasHighlight) Then
            Call HighlightText(txtDLAPD)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDLAPA_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLAPA.MouseUp
        If Not (hasHighlight) Then
            Call HighlightText(txtDLAPA)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLLM_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLLM.Leave
        ' Clearing the flag lets the next visit highlight again on its first click.
        hasHighlight = False
    End Sub

    Private Sub txtDLAPD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLAPD.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDLAPA_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLAPA.Leave
        hasHighlight = False
    End Sub

End Class
