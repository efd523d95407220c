' Asks for two D-load values, the 0.01 inch (0.254 mm) crack load and the ultimate load, with
' labels chosen by the global unit setting. Okay, Cancel and the window's close box each hide the
' form instead of closing it, and they record the outcome in bCancelled. Both text boxes use the
' same highlight-on-entry and EditPositiveReal key filtering as the other forms.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frm3EBDLPrompt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Every path that hides the form sets this flag. It is set True by Cancel, by the close box,
	''' or by choosing Cancel in the empty-field message, and False only when both values are
	''' nonzero. Load resets it only once per instance, because Load does not fire again when a
	''' hidden form is shown.
	''' </summary>
	Public bCancelled As Boolean ' used to show if cancel button clicked
	
	Private hasHighlight As Boolean = False
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		bCancelled = True
		Me.Hide()
	End Sub
	
	Private Sub cmdOkay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOkay.Click
		
		' Val returns 0 for blank or non-numeric text, so an empty box and an entry of 0 are both
		' rejected. Choosing OK in the message keeps the form open for correction, while Cancel
		' hides it as cancelled.
		If (Val(txtDL01.Text) = 0) Or (Val(txtDLU.Text) = 0) Then
			If MsgBox("You must enter a value for all fields.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
				bCancelled = True
				Me.Hide()
				Exit Sub
			End If
		Else
			bCancelled = False
			Me.Hide()
		End If
		
	End Sub
	
	Private Sub frm3EBDLPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' This runs on each activation, so a change to unit between showings is picked up. Values
		' other than 1 or 2 leave the labels as they were.
		If unit = 1 Then
			' Unit: 1 =  standard, 2 =  S.I.
			lbl0_01InchCrack.Text = "Enter 0.01 inch D-load (lbs/ft/ft)"
			lblUltimate.Text = "Enter ultimate D-load (lbs/ft/ft)"
		ElseIf unit = 2 Then 
			lbl0_01InchCrack.Text = "Enter .254 mm D-load (N/m/mm)"
			lblUltimate.Text = "Enter ultimate D-load (N/m/mm)"
		End If
	End Sub
	
	Private Sub frm3EBDLPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		bCancelled = False
	End Sub
	
	Private Sub frm3EBDLPrompt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		' Only a user close while gbAppUnloading is False becomes a hidden cancel. Closes for
		' other reasons, or during application unload, proceed with Cancel left as it arrived.
		If (gbAppUnloading = False) AndAlso (UnloadMode = System.Windows.Forms.CloseReason.UserClosing) Then
			Cancel = True
			bCancelled = True
			Me.Hide()
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub txtDLU_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLU.Enter
		HighlightText(txtDLU)
	End Sub
	
	Private Sub txtDL01_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDL01.Enter
		HighlightText(txtDL01)
	End Sub
	
	Private Sub txtDL01_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDL01.KeyPress
		EditPositiveReal(e, txtDL01.Text, txtDL01.SelectedText)
	End Sub
	
	Private Sub txtDLU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLU.KeyPress
		EditPositiveReal(e, txtDLU.Text, txtDLU.SelectedText)
	End Sub
	
	Private Sub txtDL01_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDL01.MouseUp
		If Not hasHighlight Then
			HighlightText(txtDL01)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtDLU_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLU.MouseUp
		If Not hasHighlight Then
			HighlightText(txtDLU)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtDL01_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDL01.Leave
		' Both boxes share one hasHighlight flag, so leaving either one re-arms the mouse-up
		' highlight for the other.
		hasHighlight = False
	End Sub
	
	Private Sub txtDLU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLU.Leave
		hasHighlight = False
	End Sub
End Class
