' Provides the second defaults page, where a set of numeric defaults is entered in text boxes and
' their unit labels are filled in. On load, the form sets up its help wrapper and runs SetUnits,
' which forces the global unit to a known value before labelling. Each text box shares three kinds
' of handlers. Enter and the first MouseUp select its contents, KeyPress passes keys to
' EditPositiveReal, and Leave clears the one shared hasHighlight flag. The buttons either return
' to frmDef1 or offer to save the defaults before hiding, and a user close is cancelled unless
' gbAppUnloading is set, so the form is hidden rather than destroyed.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.io
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Imports System.ComponentModel.Container
''' <summary>
''' Instances are hidden rather than closed, so what is typed into the text boxes stays in this
''' instance between showings.
''' </summary>
Friend Class frmDef2
    Inherits System.Windows.Forms.Form
	
	''
	'' @brief	Define how this form handles help requests
	''
	Public mHTMLHelp As New HTMLHelp
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub
	
	''' <summary>
	''' Only hides the form, with no save prompt, so anything typed here is kept in the hidden form
	''' but SaveDefaults is not called.
	''' </summary>
	Private Sub cmdMainMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMainMenu.Click
		'This should hide the window and return control to the next most recent window
		Me.Hide()
	End Sub
	
	''' <summary>
	''' Control takes one of three paths depending on the MsgBox result.
	''' </summary>
	Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextPage.Click
		'This will mimic the maximized windows Ok event
		Dim retvalue As Short
		
		retvalue = MsgBox("Save Defaults", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.AbortRetryIgnore)
		' A Yes result saves first and then falls through to Hide. A Cancel result leaves the form
		' open. Any other result hides the form without saving.
		If retvalue = MsgBoxResult.Yes Then
			SaveDefaults()
		ElseIf retvalue = MsgBoxResult.Cancel Then 
			' Returning before Me.Hide keeps this page on screen, so the user can keep editing.
			Exit Sub
		End If
		
		
		Me.Hide()
	End Sub
	
	''' <summary>
	''' frmMain is passed as the owner when frmDef1 is shown. This form is then hidden, not closed,
	''' so going back and forth keeps the values typed on both pages.
	''' </summary>
	Private Sub cmdPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevious.Click
		'Return to the previous form
		frmDef1.Show(frmMain)
		Me.Hide()
	End Sub
	
	''
	'' @brief	Initialize the form
	''
	Private Sub frmDef2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The help wrapper is set up for this form before anything else happens on load.
		mHTMLHelp.InitHelpWrapper(Me)
		
		' The unit labels are refreshed on every load, so they reflect the unit value in effect at
		' that moment.
		Call SetUnits()
	End Sub
	
	''' <summary>
	''' This is public, so other code can relabel the form after changing unit without reloading it.
	''' </summary>
	Public Sub SetUnits()
		' Only 1 and 2 are kept. Any other value, such as 0 from an unset global, is overwritten
		' with 1 before it is passed to conver. This changes the shared unit for all code that
		' reads it, not just this form.
		Select Case unit
			Case 1, 2
			Case Else
				unit = 1
		End Select
		
		' The soil label and lblFLDUnit(0) both take their text from conver(unit, 15), so the two
		' always show the same unit text.
		lblSoilUnit.Text = conver(unit, 15)
		' The angle, percent-of-span and multiplier labels below are fixed text and do not change
		' with unit.
		lblRLSUnit(0).Text = "deg"
		lblRLSUnit(1).Text = "deg"
		lblRLSUnit(2).Text = "deg"
		lblULSUnit(5).Text = "%Span"
		lblULSUnit(4).Text = "%Span"
		lblFLDUnit(1).Text = " X  Inside Rise"
		lblFLDUnit(0).Text = conver(unit, 15)
	End Sub

    ''' <summary>
    ''' Only a close started by the user is blocked, and only while gbAppUnloading is False. Other
    ''' close reasons, and any close once the application is unloading, go through.
    ''' </summary>
    Private Sub frmDef2_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The incoming Cancel value is kept as the default, so a cancel already requested by other
        ' code is not undone here.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        If gbAppUnloading = False Then
            If UnloadMode = System.Windows.Forms.CloseReason.UserClosing Then
                Cancel = True
            End If
        End If
        ' The local copy has no effect until it is written back to eventArgs here.
        eventArgs.Cancel = Cancel
    End Sub
    ''' <summary>
    ''' Every Enter handler below selects the whole contents when the box gains focus, so typing
    ''' replaces the old value.
    ''' </summary>
    Private Sub txtFD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFD.Enter
        HighlightText(txtFD)
    End Sub

    Private Sub txtDoF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDoF.Enter

        HighlightText(txtDoF)

    End Sub

    Private Sub txtLPC_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLPC.Enter
        HighlightText(txtLPC)
    End Sub

    Private Sub txtBRWPW_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBRWPW.Enter
        HighlightText(txtBRWPW)
    End Sub

    Private Sub txtBRWSWL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBRWSWL.Enter
        HighlightText(txtBRWSWL)
    End Sub

    Private Sub txtLA_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLA.Enter
        HighlightText(txtLA)
    End Sub

    Private Sub txtBASWL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBASWL.Enter
        HighlightText(txtBASWL)
    End Sub

    Private Sub txtBAPW_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBAPW.Enter
        HighlightText(txtBAPW)
    End Sub

    Private Sub txtLS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLS.Enter
        HighlightText(txtLS)
    End Sub

    Private Sub txtSSIF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSSIF.Enter
        HighlightText(txtSSIF)
    End Sub

    Private Sub txtSoilD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSoilD.Enter
        HighlightText(txtSoilD)
    End Sub

    ''' <summary>
    ''' Each KeyPress handler sends the event args, the box's current text and its selected text to
    ''' EditPositiveReal. This lets the shared routine judge the key against what the box already
    ''' holds and what the key would replace.
    ''' </summary>
    Private Sub txtSoilD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSoilD.KeyPress
        EditPositiveReal(e, txtSoilD.Text, txtSoilD.SelectedText)
    End Sub

    Private Sub txtSSIF_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSSIF.KeyPress
        EditPositiveReal(e, txtSSIF.Text, txtSSIF.SelectedText)
    End Sub

    Private Sub txtLS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLS.KeyPress
        EditPositiveReal(e, txtLS.Text, txtLS.SelectedText)

    End Sub

    Private Sub txtBRWSWL_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBRWSWL.KeyPress
        EditPositiveReal(e, txtBRWSWL.Text, txtBRWSWL.SelectedText)
    End Sub

    Private Sub txtBRWPW_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBRWPW.KeyPress
        EditPositiveReal(e, txtBRWPW.Text, txtBRWPW.SelectedText)
    End Sub

    Private Sub txtLPC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPC.KeyPress
        EditPositiveReal(e, txtLPC.Text, txtLPC.SelectedText)
    End Sub

    Private Sub txtLA_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLA.KeyPress
        EditPositiveReal(e, txtLA.Text, txtLA.SelectedText)
    End Sub

    Private Sub txtBASWL_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBASWL.KeyPress
        EditPositiveReal(e, txtBASWL.Text, txtBASWL.SelectedText)
    End Sub

    Private Sub txtBAPW_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBAPW.KeyPress
        EditPositiveReal(e, txtBAPW.Text, txtBAPW.SelectedText)
    End Sub

    Private Sub txtDoF_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDoF.KeyPress
        EditPositiveReal(e, txtDoF.Text, txtDoF.SelectedText)
    End Sub
    ''' <summary>
    ''' txtFD follows the same pattern as the other boxes, so its value goes through the same
    ''' positive-real entry check.
    ''' </summary>
    Private Sub txtFD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFD.KeyPress
        EditPositiveReal(e, txtFD.Text, txtFD.SelectedText)
    End Sub

    ''' <summary>
    ''' There is one flag for all the text boxes. It is True once a mouse-up in the focused box has
    ''' selected its contents. It only works as a per-box flag because each Leave handler resets it
    ''' before another box can receive a MouseUp.
    ''' </summary>
    Private hasHighlight As Boolean = False


    ''' <summary>
    ''' Only the first mouse-up after the box gains focus selects everything. Later clicks leave the
    ''' caret or selection where the user put it, because the flag stays True until Leave.
    ''' </summary>
    Private Sub txtSoilD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSoilD.MouseUp
        If hasHighlight = False Then
            HighlightText(txtSoilD)
            hasHighlight = True
        End If
    End Sub

    ''' <summary>
    ''' Highlight text on mouse up
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtSSIF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
       Handles txtSSIF.MouseUp
        ' If the user has not yet selected something in the textbox,
        ' select the entire contents of the textbox.
        If hasHighlight = False Then
            ' Setting the flag right after highlighting stops the next click in this box from
            ' selecting everything again.
            HighlightText(txtSSIF)
            hasHighlight = True
        End If
    End Sub

    ''' <summary>
    ''' This follows the same one-time highlight pattern as the other boxes, and depends on the
    ''' shared flag having been cleared by the previous box's Leave.
    ''' </summary>
    Private Sub txtLS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLS.MouseUp
        If hasHighlight = False Then
            HighlightText(txtLS)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtBRWSWL_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBRWSWL.MouseUp
        If hasHighlight = False Then
            HighlightText(txtBRWSWL)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtBRWPW_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBRWPW.MouseUp
        If hasHighlight = False Then
            ' If the user has not yet selected something in the textbox,
            ' select the entire contents of the textbox.
            HighlightText(txtBRWPW)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLPC_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLPC.MouseUp
        If hasHighlight = False Then
            HighlightText(txtLPC)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtLA_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLA.MouseUp
        If hasHighlight = False Then
            HighlightText(txtLA)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtBASWL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBASWL.MouseUp
        If hasHighlight = False Then
            HighlightText(txtBASWL)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtBAPW_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBAPW.MouseUp
        If hasHighlight = False Then
            HighlightText(txtBAPW)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtDoF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDoF.MouseUp
        If hasHighlight = False Then
            HighlightText(txtDoF)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtFD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFD.MouseUp
        If hasHighlight = False Then
            HighlightText(txtFD)
            hasHighlight = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing the flag here lets the next box's first mouse-up select its contents. If this reset
    ''' were left out, after one click no other box would auto-select on click.
    ''' </summary>
    Private Sub txtSoilD_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSoilD.Leave
        ' When the textbox loses the focus, set hasHighlight to False
        hasHighlight = False

    End Sub

    Private Sub txtSSIF_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSSIF.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLS.Leave
        hasHighlight = False
    End Sub

    Private Sub txtBRWSWL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBRWSWL.Leave
        hasHighlight = False
    End Sub

    Private Sub txtBRWPW_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBRWPW.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLPC_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLPC.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLA_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLA.Leave
        hasHighlight = False
    End Sub

    Private Sub txtBASWL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBASWL.Leave
        hasHighlight = False
    End Sub

    Private Sub txtBAPW_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBAPW.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDoF_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDoF.Leave
        hasHighlight = False
    End Sub

    ''' <summary>
    ''' Every box that sets hasHighlight in MouseUp needs a matching Leave handler like this one. A
    ''' box added without one would leave the flag True for all the others.
    ''' </summary>
    Private Sub txtFD_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFD.Leave
        hasHighlight = False
    End Sub

End Class
