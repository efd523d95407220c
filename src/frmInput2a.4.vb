' Handles the events of the form's numeric text boxes: each key press goes to EditPositiveReal,
' entering a box calls HighlightText, and leaving it clears the hasHighlight flag. The MouseUp
' handlers call HighlightText again, but only while the flag is False, and then set it. So one
' mouse release per focus visit re-highlights, and later clicks within the same box leave the
' caret where the user put it. The hasHighlight flag is one form-wide field shared by every box,
' so the Leave handlers must reset it before the next box's MouseUp can act. Edits to txtRT are
' also copied into the aRT array for the selected design, and then CheckLoadFactors runs.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmInput2a
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Resetting the shared flag on Leave lets the next box's first MouseUp highlight again;
	''' without it, clicks in later boxes would skip HighlightText.
	''' </summary>
	Private Sub txtRT_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtRT.Leave
		hasHighlight = False
	End Sub
	
	Private Sub txtSPF_TextChanged(sender As Object, e As EventArgs) Handles txtSPF.TextChanged
	End Sub
	
	''' <summary>
	''' The whole KeyPressEventArgs goes to EditPositiveReal along with the box's current text and
	''' selection, so that routine can set Handled to drop the keystroke; every KeyPress handler
	''' below uses the same pattern.
	''' </summary>
	Private Sub txtRT_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRT.KeyPress
		EditPositiveReal(eventArgs, txtRT.Text, txtRT.SelectedText)
	End Sub
	
	Private Sub txtRTPF_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtRTPF.KeyPress
		EditPositiveReal(eventArgs, txtRTPF.Text, txtRTPF.SelectedText)
	End Sub
	
	Private Sub txtSPF_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSPF.KeyPress
		EditPositiveReal(eventArgs, txtSPF.Text, txtSPF.SelectedText)
	End Sub
	
	Private Sub txtSSIC_RLS_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSSIC_RLS.KeyPress
		EditPositiveReal(eventArgs, txtSSIC_RLS.Text, txtSSIC_RLS.SelectedText)
	End Sub
	
	Private Sub txtSSIC_ULS_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSSIC_ULS.KeyPress
		EditPositiveReal(eventArgs, txtSSIC_ULS.Text, txtSSIC_ULS.SelectedText)
	End Sub
	
	Private Sub txtTLW_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTLW.KeyPress
		EditPositiveReal(eventArgs, txtTLW.Text, txtTLW.SelectedText)
	End Sub
	
	Private Sub txtVAF_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtVAF.KeyPress
		EditPositiveReal(eventArgs, txtVAF.Text, txtVAF.SelectedText)
	End Sub

	Private Sub txtVP_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtVP.KeyPress
		EditPositiveReal(eventArgs, txtVP.Text, txtVP.SelectedText)
	End Sub
	
	''' <summary>
	''' Tabbing into the box runs only this Enter handler, since no MouseUp follows.
	''' </summary>
	Private Sub txtVP_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtVP.Enter
		HighlightText(txtVP)
	End Sub

	Private Sub txtVP_Leave(sender As Object, e As EventArgs) Handles txtVP.Leave
		hasHighlight = False
	End Sub
	
	''' <summary>
	''' A click that gives focus fires Enter first and then MouseUp, and the mouse release can
	''' reposition the caret after Enter ran, so HighlightText is repeated here. Setting the flag
	''' keeps any second click in the same focus visit from reselecting the text.
	''' </summary>
	Private Sub txtVP_MouseUp(sender As Object, e As MouseEventArgs) Handles txtVP.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtVP)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtSSIC_ULS_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtSSIC_ULS.Enter
		HighlightText(txtSSIC_ULS)
	End Sub
	Private Sub txtSSIC_ULS_Leave(sender As Object, e As EventArgs) Handles txtSSIC_ULS.Leave
		hasHighlight = False
	End Sub
	Private Sub txtSSIC_ULS_MouseUp(sender As Object, e As MouseEventArgs) Handles txtSSIC_ULS.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtSSIC_ULS)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtSSIC_RLS_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtSSIC_RLS.Enter
		HighlightText(txtSSIC_RLS)
	End Sub
	Private Sub txtSSIC_RLS_Leave(sender As Object, e As EventArgs) Handles txtSSIC_RLS.Leave
		hasHighlight = False
	End Sub
	Private Sub txtSSIC_RLS_MouseUp(sender As Object, e As MouseEventArgs) Handles txtSSIC_RLS.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtSSIC_RLS)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtVAF_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtVAF.Enter
		HighlightText(txtVAF)
	End Sub
	Private Sub txtVAF_Leave(sender As Object, e As EventArgs) Handles txtVAF.Leave
		hasHighlight = False
	End Sub
	Private Sub txtVAF_MouseUp(sender As Object, e As MouseEventArgs) Handles txtVAF.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtVAF)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtRTPF_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtRTPF.Enter
		HighlightText(txtRTPF)
	End Sub
	Private Sub txtRTPF_Leave(sender As Object, e As EventArgs) Handles txtRTPF.Leave
		hasHighlight = False
	End Sub
	Private Sub txtRTPF_MouseUp(sender As Object, e As MouseEventArgs) Handles txtRTPF.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtRTPF)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtSPF_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtSPF.Enter
		HighlightText(txtSPF)
	End Sub
	Private Sub txtSPF_Leave(sender As Object, e As EventArgs) Handles txtSPF.Leave
		hasHighlight = False
	End Sub
	Private Sub txtSPF_MouseUp(sender As Object, e As MouseEventArgs) Handles txtSPF.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtSPF)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtTLW_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtTLW.Enter
		HighlightText(txtTLW)
	End Sub
	Private Sub txtTLW_Leave(sender As Object, e As EventArgs) Handles txtTLW.Leave
		hasHighlight = False
	End Sub
	Private Sub txtTLW_MouseUp(sender As Object, e As MouseEventArgs) Handles txtTLW.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtTLW)
			hasHighlight = True
		End If
	End Sub
	
	''' <summary>
	''' This MouseUp shares the same hasHighlight flag as the other boxes, so it only acts while
	''' that flag is False.
	''' </summary>
	Private Sub txtLPC_ULS_MouseUp(sender As Object, e As MouseEventArgs) Handles txtLPC_ULS.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtLPC_ULS)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtRT_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtRT.Enter
		HighlightText(txtRT)
	End Sub
	
	Private Sub txtRT_MouseUp(sender As Object, e As MouseEventArgs) Handles txtRT.MouseUp
		If Not(hasHighlight) Then
			HighlightText(txtRT)
			hasHighlight = True
		End If
	End Sub
	
	''' <summary>
	''' TextChanged fires on every keystroke and on any assignment to txtRT.Text, so aRT and the
	''' load-factor check stay in step with each edit.
	''' </summary>
	Private Sub txtRT_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtRT.TextChanged
		' The slot is the item data of the selected cbDesign entry, not its list position; for
		' example, if that entry's item data is 3, the text goes into aRT(3). With Option Strict
		' Off, the string is converted implicitly to the element type of aRT.
		aRT(Support.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtRT.Text 'Just copy it to the array
		' The check runs after the copy, so it sees the new value in aRT.
		CheckLoadFactors()
	End Sub
	
End Class
