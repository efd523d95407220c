' Handles input events for the reinforcement and geometry text boxes of frm3EB. Each box filters
' keystrokes through EditPositiveReal, calls HighlightText on entry and on the first mouse-up, and
' clears the shared hasHighlight flag when focus leaves. Some boxes also pass their changes on.
' Outside cover calls UpdateStirrupsUsingGeom on every text change, wall thickness calls it only
' on leaving, and ultimate stress calls SetCoefficients on leaving. Yield stress can copy its text
' into ultimate stress.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frm3EB
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' hasHighlight is one flag for every box in this form. It lets only the first mouse-up after
	''' focus arrives call HighlightText, and later clicks during the same visit do not call it
	''' again until a Leave handler resets the flag.
	''' </summary>
	Private Sub txtOutsideReinforcingCover_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtOutsideReinforcingCover.MouseUp
		If Not hasHighlight Then
			HighlightText(txtOutsideReinforcingCover)
			hasHighlight = True
		End If
	End Sub
	
	''' <summary>
	''' This runs on every text change, including each keystroke, so UpdateStirrupsUsingGeom is
	''' called with each intermediate value while the user types, unlike wall thickness, which waits
	''' for Leave.
	''' </summary>
	Private Sub txtOutsideReinforcingCover_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOutsideReinforcingCover.TextChanged
		UpdateStirrupsUsingGeom()
	End Sub
	
	''' <summary>
	''' Enter highlights but does not set hasHighlight, so a click that gives the box focus still
	''' gets a second HighlightText call from the MouseUp handler.
	''' </summary>
	Private Sub txtPhiC_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhiC.Enter
		HighlightText(txtPhiC)
	End Sub
	
	Private Sub txtPhiC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhiC.KeyPress
		' The key event, the current text and the selected text go to EditPositiveReal, the same
		' call every numeric box in this form makes on KeyPress.
		EditPositiveReal(e, txtPhiC.Text, txtPhiC.SelectedText)
	End Sub
	
	Private Sub txtPhiC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhiC.Leave
		' Clearing the shared flag re-arms the mouse-up highlight for the next box or the next
		' visit to this one. Without it, only the first box clicked would ever highlight on
		' mouse-up.
		hasHighlight = False
	End Sub
	
	Private Sub txtPhiC_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPhiC.MouseUp
		If Not hasHighlight Then
			HighlightText(txtPhiC)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtPhiD_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhiD.Enter
		HighlightText(txtPhiD)
	End Sub
	
	Private Sub txtPhiD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhiD.KeyPress
		EditPositiveReal(e, txtPhiD.Text, txtPhiD.SelectedText)
	End Sub
	
	Private Sub txtPhiD_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhiD.Leave
		hasHighlight = False
	End Sub
	
	Private Sub txtPhiD_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPhiD.MouseUp
		If Not hasHighlight Then
			HighlightText(txtPhiD)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtPhiF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhiF.Enter
		HighlightText(txtPhiF)
	End Sub
	
	Private Sub txtPhiF_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhiF.KeyPress
		EditPositiveReal(e, txtPhiF.Text, txtPhiF.SelectedText)
	End Sub
	
	Private Sub txtPhiF_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhiF.Leave
		hasHighlight = False
	End Sub
	
	Private Sub txtPhiF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPhiF.MouseUp
		If Not hasHighlight Then
			HighlightText(txtPhiF)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtPhiR_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPhiR.Enter
		HighlightText(txtPhiR)
	End Sub
	
	Private Sub txtPhiR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPhiR.KeyPress
		EditPositiveReal(e, txtPhiR.Text, txtPhiR.SelectedText)
	End Sub
	
	Private Sub txtPhiR_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhiR.Leave
		hasHighlight = False
	End Sub
	
	Private Sub txtPhiR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPhiR.MouseUp
		If Not hasHighlight Then
			HighlightText(txtPhiR)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtReinforcingUltimateStress_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReinforcingUltimateStress.Enter
		HighlightText(txtReinforcingUltimateStress)
	End Sub
	
	Private Sub txtReinforcingUltimateStress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReinforcingUltimateStress.KeyPress
		EditPositiveReal(e, txtReinforcingUltimateStress.Text, txtReinforcingUltimateStress.SelectedText)
	End Sub
	
	Private Sub txtReinforcingUltimateStress_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReinforcingUltimateStress.Leave
		' SetCoefficients runs only when focus leaves this box, not on each keystroke. Text copied
		' in by txtReinforcingYieldStress_TextChanged does not reach it, because setting Text in
		' code raises no Leave event.
		SetCoefficients()
		hasHighlight = False
	End Sub
	
	Private Sub txtReinforcingUltimateStress_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtReinforcingUltimateStress.MouseUp
		If Not hasHighlight Then
			HighlightText(txtReinforcingUltimateStress)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtReinforcingYieldStress_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReinforcingYieldStress.Enter
		HighlightText(txtReinforcingYieldStress)
	End Sub
	
	Private Sub txtReinforcingYieldStress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReinforcingYieldStress.KeyPress
		EditPositiveReal(e, txtReinforcingYieldStress.Text, txtReinforcingYieldStress.SelectedText)
	End Sub
	
	Private Sub txtReinforcingYieldStress_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReinforcingYieldStress.Leave
		hasHighlight = False
	End Sub
	
	Private Sub txtReinforcingYieldStress_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtReinforcingYieldStress.MouseUp
		If Not hasHighlight Then
			HighlightText(txtReinforcingYieldStress)
			hasHighlight = True
		End If
	End Sub
	
	Private Sub txtReinforcingYieldStress_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReinforcingYieldStress.TextChanged
		' Ultimate stress follows yield stress only for reinforcing type "3" with type3 "D". For
		' example, typing 60 into yield makes ultimate read 60 as well. The copy sets Text
		' directly, so the ultimate box's KeyPress filter is not applied to it.
		If (cboReinforcingType.Text = "3") And (cboType3.Text = "D") Then
			txtReinforcingUltimateStress.Text = txtReinforcingYieldStress.Text
		End If
	End Sub
	
	Private Sub txtWallThickness_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWallThickness.Enter
		HighlightText(txtWallThickness)
	End Sub
	
	Private Sub txtWallThickness_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtWallThickness.KeyPress
		EditPositiveReal(e, txtWallThickness.Text, txtWallThickness.SelectedText)
	End Sub
	
	Private Sub txtWallThickness_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWallThickness.Leave
		' Wall thickness updates stirrups only on leaving, so the call runs once with the finished
		' value rather than on every keystroke as it does for the cover box.
		UpdateStirrupsUsingGeom()
		hasHighlight = False
	End Sub
	
	Private Sub txtWallThickness_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtWallThickness.MouseUp
		If Not hasHighlight Then
			HighlightText(txtWallThickness)
			hasHighlight = True
		End If
	End Sub
End Class
