' Collects wheel-load and pavement parameters for a live-load calculation, with one group of boxes
' for rigid pavement and another for flexible pavement, switched by optRigid and optFlexible. For
' rigid pavement, Recalculate divides the entered values by conv to get working units. It then
' derives the modulus, the radius of stiffness and the load distance, and writes them back into
' TRigid4, TRigid7 and TRigid8 in display units. RecalculateIfComplete guards that step so it runs
' only when every box it reads holds a number. Opt1 and Opt2 choose one or two loads, which
' decides whether the spacing and distance boxes are usable. The form is hidden rather than
' closed, so its values stay on the instance between showings.
Option Strict Off
Option Explicit On
Friend Class frmLLP2
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set on the first mouse-up after a box gains focus and cleared when the box is left, so only
    ''' that first click selects the whole text and later clicks place the caret normally.
    ''' </summary>
    Dim hasHighlight As Boolean = False
    ''' <summary>
    ''' Recalculate assigns each of these fields before reading it, so they carry nothing between
    ''' runs; they hold the last values read or derived, in the working units that dividing by conv
    ''' gives.
    ''' </summary>
    Dim Rs As Double
    Dim PrP As Double
    Dim fc As Double
    Dim Space_Renamed As Double
    Dim Load_Renamed As Double
    Dim ht As Double
    Dim Ec As Double
    Dim k As Double
    Dim Distance As Double
    ''' <summary>
    ''' 1 for a single load (Opt1 checked), otherwise 2; it only decides whether Distance is
    ''' computed.
    ''' </summary>
    Dim Number As Integer
	
    ''' <summary>
    ''' Hiding keeps this instance, so the entered and computed values are still there when the form
    ''' is shown again.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Hide()
	End Sub
	
	''' <summary>
	''' Captions are rebuilt from conver for the current unit on every activation, so a unit change
	''' made elsewhere shows here the next time the form gets focus; the numbers already in the
	''' boxes are not converted by this.
	''' </summary>
	Private Sub frmLLP2_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		LRigid1.Text = "Wheel Load (" & conver(unit, 5) & ")"
		LRigid2.Text = "Spacing Between Loads (" & conver(unit, 3) & ")"
		LRigid3.Text = "Pavement Thickness (" & conver(unit, 2) & ")"
		LRigid4.Text = "Pavement Modulus of Elasticity (" & conver(unit, 13) & ")"
		LRigid6.Text = "Soil Modulus of Subgrade Reaction (" & conver(unit, 11) & ")"
		LRigid7.Text = "Radius of Stiffness (" & conver(unit, 2) & ")"
		LRigid9.Text = "Compressive Strength of Pavement (" & conver(unit, 13) & ")"
		
		LFlexi1.Text = "Load Magnitude (" & conver(unit, 5) & ")"
		LFlexi2.Text = "Load Width at Ground Surface in Direction of Flow (" & conver(unit, 12) & ")"
		LFlexi3.Text = "Load Length at Ground Surface Perpendicular to Flow (" & conver(unit, 12) & ")"
		
	End Sub
	
	''' <summary>
	''' The cancel flag is written back unchanged and the close reason is not used, so the close
	''' goes ahead as requested.
	''' </summary>
	Private Sub frmLLP2_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		
		eventArgs.Cancel = Cancel
		
	End Sub
	
	''' <summary>
	''' With one load there is no spacing or distance, so both boxes and their labels are disabled
	''' and the distance shows 0; TRigid2 keeps its text and nothing is recalculated.
	''' </summary>
	Private Sub Opt1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt1.CheckedChanged
		If eventSender.Checked Then
			
			TRigid2.Enabled = False
			TRigid8.Enabled = False
			LRigid2.Enabled = False
			LRigid8.Enabled = False
			TRigid8.Text = "0"
			
		End If
	End Sub
	
	Private Sub optFlexible_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFlexible.CheckedChanged
		' Only the option becoming checked acts; the unchecked event of the other option also
		' arrives and is ignored by this test.
		If eventSender.Checked Then
			
			'disable the rigid pavement parameters
			Frame1.Enabled = False
			Label1.Enabled = False
			Opt1.Enabled = False
			Opt2.Enabled = False
			LRigid1.Enabled = False
			LRigid2.Enabled = False
			LRigid3.Enabled = False
			LRigid4.Enabled = False
			LRigid5.Enabled = False
			LRigid6.Enabled = False
			LRigid7.Enabled = False
			LRigid8.Enabled = False
			LRigid9.Enabled = False
			TRigid1.Enabled = False
			TRigid2.Enabled = False
			TRigid3.Enabled = False
			TRigid4.Enabled = False
			TRigid5.Enabled = False
			TRigid6.Enabled = False
			TRigid7.Enabled = False
			TRigid8.Enabled = False
			TRigid9.Enabled = False
			
			'enable the flexible pavement parameters
			Frame2.Enabled = True
			LFlexi1.Enabled = True
			LFlexi2.Enabled = True
			LFlexi3.Enabled = True
			LFlexi4.Enabled = True
			TFlexi1.Enabled = True
			TFlexi2.Enabled = True
			TFlexi3.Enabled = True
			TFlexi4.Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' The two-load controls follow Opt2 instead of being enabled outright, so returning to rigid
	''' keeps spacing and distance disabled for a single load. IIf returns Object, which Option
	''' Strict Off lets convert back to Boolean.
	''' </summary>
	Private Sub optRigid_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRigid.CheckedChanged
		If eventSender.Checked Then
			
			'enable the rigid pavement parameters
			Frame1.Enabled = True
			Label1.Enabled = True
			Opt1.Enabled = True
			Opt2.Enabled = True
			LRigid1.Enabled = True
			LRigid2.Enabled = IIf(Opt2.Checked, True, False)
			LRigid3.Enabled = True
			LRigid4.Enabled = True
			LRigid5.Enabled = True
			LRigid6.Enabled = True
			LRigid7.Enabled = True
			LRigid8.Enabled = IIf(Opt2.Checked, True, False)
			LRigid9.Enabled = True
			TRigid1.Enabled = True
			TRigid2.Enabled = IIf(Opt2.Checked, True, False)
			TRigid3.Enabled = True
			TRigid4.Enabled = True
			TRigid5.Enabled = True
			TRigid6.Enabled = True
			TRigid7.Enabled = True
			TRigid8.Enabled = IIf(Opt2.Checked, True, False)
			TRigid9.Enabled = True
			
			'disable the flexible pavement parameters
			Frame2.Enabled = False
			LFlexi1.Enabled = False
			LFlexi2.Enabled = False
			LFlexi3.Enabled = False
			LFlexi4.Enabled = False
			TFlexi1.Enabled = False
			TFlexi2.Enabled = False
			TFlexi3.Enabled = False
			TFlexi4.Enabled = False
		End If
	End Sub
	
	''' <summary>
	''' Entering a box selects its whole text, so typing replaces the old value.
	''' </summary>
	Private Sub TRigid1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid1.Enter
		HighlightText(TRigid1)
	End Sub
	
	Private Sub TRigid2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid2.Enter
		HighlightText(TRigid2)
	End Sub
	
	Private Sub TRigid3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid3.Enter
		HighlightText(TRigid3)
	End Sub
	
	Private Sub TRigid4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid4.Enter
		HighlightText(TRigid4)
	End Sub
	
	Private Sub TRigid5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid5.Enter
		HighlightText(TRigid5)
	End Sub
	
	Private Sub TRigid6_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid6.Enter
		HighlightText(TRigid6)
	End Sub
	
	Private Sub TRigid7_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid7.Enter
		HighlightText(TRigid7)
	End Sub
	
	Private Sub TRigid8_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid8.Enter
		HighlightText(TRigid8)
	End Sub

    Private Sub TRigid9_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TRigid9.Enter
        HighlightText(TRigid9)
    End Sub

    ''' <summary>
    ''' Each Text divided by a number is converted to Double implicitly because Option Strict is
    ''' Off, and text that isn't numeric throws; that is why callers go through
    ''' RecalculateIfComplete. TRigid5 is used without any conv factor.
    ''' </summary>
    Private Sub Recalculate()
        Load_Renamed = TRigid1.Text / conv(unit, 5)
        Space_Renamed = TRigid2.Text / conv(unit, 3)
        ht = TRigid3.Text / conv(unit, 2)
        fc = TRigid9.Text / conv(unit, 13)
        PrP = TRigid5.Text
        k = TRigid6.Text / conv(unit, 11)
        ' Modulus from strength as 57000 times the square root of fc; for example fc 4000 gives
        ' 57000 × 63.246 ≈ 3,605,000.
        Ec = 57000 * fc ^ 0.5
        ' Fourth root of Ec·ht³ / (12·(1 − PrP²)·k). For example Ec 3,605,000, ht 10, PrP 0.15 and
        ' k 200 give 3.605e9 / 2346 ≈ 1,536,660, whose fourth root is about 35.21. A k of 0 or a
        ' PrP of 1 makes the divisor zero, so Rs becomes infinite and the distance 0.
        Rs = (Ec * ht ^ 3 / (12 * (1 - PrP ^ 2) * k)) ^ 0.25
        ' Opt1 checked gives 1; any other state, including neither option checked, gives 2.
        Number = IIf(Opt1.Checked, 1, 2)
        If Number = 2 Then
            ' Spacing times 12 over Rs; for example spacing 4 with Rs 35.21 gives 48 / 35.21 ≈
            ' 1.363. Unlike the other two outputs, Distance is shown without a conv factor.
            Distance = Space_Renamed * 12 / Rs
        Else
            Distance = 0
        End If
        ' The read-only boxes show the results in the units of their labels; LiveLoad.AOLL reads
        ' the radius of stiffness and the distance back from them.
        TRigid4.Text = Format(Ec * conv(unit, 13), "0")
        TRigid7.Text = Format(Rs * conv(unit, 2), "0.000")
        TRigid8.Text = Format(Distance, "0.000")
    End Sub

    ''' <summary>
    ''' Every box, including the computed TRigid4, TRigid7 and TRigid8, passes its key event with
    ''' its current text and selected text to EditPositiveReal.
    ''' </summary>
    Private Sub TRigid1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid1.KeyPress
        EditPositiveReal(e, TRigid1.Text, TRigid1.SelectedText)
    End Sub

    Private Sub TRigid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid2.KeyPress
        EditPositiveReal(e, TRigid2.Text, TRigid2.SelectedText)
    End Sub

    Private Sub TRigid3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid3.KeyPress
        EditPositiveReal(e, TRigid3.Text, TRigid3.SelectedText)
    End Sub

    Private Sub TRigid9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid9.KeyPress
        EditPositiveReal(e, TRigid9.Text, TRigid9.SelectedText)
    End Sub

    Private Sub TRigid4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid4.KeyPress
        EditPositiveReal(e, TRigid4.Text, TRigid4.SelectedText)
    End Sub

    Private Sub TRigid5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid5.KeyPress
        EditPositiveReal(e, TRigid5.Text, TRigid5.SelectedText)
    End Sub

    Private Sub TRigid6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid6.KeyPress
        EditPositiveReal(e, TRigid6.Text, TRigid6.SelectedText)
    End Sub

    Private Sub TRigid7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid7.KeyPress
        EditPositiveReal(e, TRigid7.Text, TRigid7.SelectedText)
    End Sub

    Private Sub TRigid8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRigid8.KeyPress
        EditPositiveReal(e, TRigid8.Text, TRigid8.SelectedText)
    End Sub

    Private Sub TFlexi1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TFlexi1.KeyPress
        EditPositiveReal(e, TFlexi1.Text, TFlexi1.SelectedText)
    End Sub

    Private Sub TFlexi2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TFlexi2.KeyPress
        EditPositiveReal(e, TFlexi2.Text, TFlexi2.SelectedText)
    End Sub

    Private Sub TFlexi3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TFlexi3.KeyPress
        EditPositiveReal(e, TFlexi3.Text, TFlexi3.SelectedText)
    End Sub

    Private Sub TFlexi4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TFlexi4.KeyPress
        EditPositiveReal(e, TFlexi4.Text, TFlexi4.SelectedText)
    End Sub

    ''' <summary>
    ''' The Boolean is compared with 0 and set to 1, which works only because Option Strict is Off,
    ''' where 1 becomes True. A click into the box can replace the selection made on Enter, so the
    ''' first mouse-up after focus selects again.
    ''' </summary>
    Private Sub TRigid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid1.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid1)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TRigid2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid2.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid2)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TRigid3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid3.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid3)
            hasHighlight = 1
        End If
    End Sub

    Private Sub TRigid9_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid9.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid9)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TRigid4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid4.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid4)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TRigid5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid5.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid5)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TRigid6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid6.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid6)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TRigid7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid7.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid7)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TRigid8_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TRigid8.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TRigid8)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TFlexi1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TFlexi1.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TFlexi1)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TFlexi2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TFlexi2.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TFlexi2)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TFlexi3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TFlexi3.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TFlexi3)
            hasHighlight = 1
        End If
    End Sub


    Private Sub TFlexi4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TFlexi4.MouseUp
        If hasHighlight = 0 Then
            HighlightText(TFlexi4)
            hasHighlight = 1
        End If
    End Sub

    ''' <summary>
    ''' None of the three outputs depends on the wheel load, so leaving this box only resets the
    ''' flag for the next focus.
    ''' </summary>
    Private Sub TRigid1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TRigid1.Leave
        hasHighlight = False

    End Sub

    ''' <summary>
    ''' TRigid4, TRigid7 and TRigid8 are written by Recalculate, so leaving them does not
    ''' recalculate.
    ''' </summary>
    Private Sub TRigid4_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TRigid4.Leave
        hasHighlight = False
    End Sub

    Private Sub TRigid7_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TRigid7.Leave
        hasHighlight = False
    End Sub
    Private Sub TRigid8_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TRigid8.Leave
        hasHighlight = False
    End Sub
    Private Sub TFlexi1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TFlexi1.Leave
        hasHighlight = False
    End Sub
    Private Sub TFlexi2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TFlexi2.Leave
        hasHighlight = False
    End Sub
    Private Sub TFlexi3_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TFlexi3.Leave
        hasHighlight = False
    End Sub
    Private Sub TFlexi4_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TFlexi4.Leave
        hasHighlight = False
    End Sub

    ''' <summary>
    ''' The boxes may have been filled from a project before the form first shows, so the computed
    ''' boxes are brought up to date.
    ''' </summary>
    Private Sub frmLLP2_Load(ByVal sender As Object, ByVal e As EventArgs)
        ' If any needed box is not yet numeric, the computed boxes keep whatever text they already
        ' hold.
        RecalculateIfComplete()
    End Sub

    ''' <summary>
    ''' The reverse of Opt1: two loads have a spacing and a distance between them.
    ''' </summary>
    Private Sub Opt2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If sender.Checked Then
            TRigid2.Enabled = True
            TRigid8.Enabled = True
            LRigid2.Enabled = True
            LRigid8.Enabled = True
            ' Replaces the 0 that Opt1 wrote into TRigid8 with the computed distance, as soon as
            ' all the inputs are numeric.
            RecalculateIfComplete()
        End If
    End Sub

    ''' <summary>
    ''' Recalculate reads every rigid-pavement entry, so it runs only once each holds a number.
    ''' </summary>
    Private Sub RecalculateIfComplete()
        ' TRigid4, TRigid7 and TRigid8 are left out because Recalculate writes them rather than
        ' reading them; TRigid2 is checked whichever load option is chosen.
        If {TRigid1, TRigid2, TRigid3, TRigid5, TRigid6, TRigid9}.All(Function(t) IsNumeric(t.Text)) Then Recalculate()
    End Sub

    ''' <summary>
    ''' Leaving an entry that the radius of stiffness or the distance depends on recalculates them.
    ''' </summary>
    Private Sub TRigid9_Leave(ByVal sender As Object, ByVal e As EventArgs)
        hasHighlight = False
        RecalculateIfComplete()
    End Sub

    Private Sub TRigid6_Leave(ByVal sender As Object, ByVal e As EventArgs)
        hasHighlight = False
        RecalculateIfComplete()
    End Sub

    Private Sub TRigid5_Leave(ByVal sender As Object, ByVal e As EventArgs)
        hasHighlight = False
        RecalculateIfComplete()
    End Sub

    Private Sub TRigid3_Leave(ByVal sender As Object, ByVal e As EventArgs)
        hasHighlight = False
        RecalculateIfComplete()
    End Sub

    ''' <summary>
    ''' The spacing changes only Distance, but the whole set of outputs is recomputed from all the
    ''' boxes.
    ''' </summary>
    Private Sub TRigid2_Leave(ByVal sender As Object, ByVal e As EventArgs)
        hasHighlight = False
        RecalculateIfComplete()
    End Sub

End Class
