' Drives a Windows form that collects reinforced concrete pipe inputs for a three edge bearing
' calculation and copies them into the shared ThreeEdgeBearingCalc object. SetCoefficients is the
' hub: it reads the combo and text boxes, scales stress and length entries by conv(unit, …), picks
' a fixed set of shape coefficients, and writes Cs and Cx back to their boxes. The combo selection
' handlers call it, as do the Leave handlers of a few inputs, but the selection handlers do so
' only once the bStillLoading flag is False, and frm3EB_Load keeps that flag True until the lists
' are filled and SetUnits has run. The unit global selects between the two unit systems, and the
' option buttons change it only after a confirmation prompt, then relabel and reload the form
' through SetUnits.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class frm3EB
	Inherits System.Windows.Forms.Form

	' ********************************************************************
	' FORM:     frm3EB.FRM
	'
	' PURPOSE:  Interface for calculation of reinforced concrete pipe
	'           strength using the three edge bearing method. Calculates
	'           crack and ultimate strength.  This is a stripped-down
	'           version of the PIPECAR program which does Three Edge
	'           Bearing analysis only.
	' ********************************************************************


	Function SetCoefficients() As Boolean
		' Copies the form's inputs into ThreeEdgeBearingCalc and returns True. An unrecognised
		' pipe shape shows a message, moves focus to the shape box and leaves through Exit
		' Function, so the result is False, the Boolean default, and the Cs and Cx boxes are not
		' refreshed. The properties set before the shape check, such as reinforcement type and
		' strengths, are already written by then. The handlers in this form call it as a
		' statement, so the return value is not read here.
		Dim rPipeShape As String

        ' set the appropriate reinforcing coefficients
        Dim rDsgnCrit As String


        ' Stirrup values are refreshed from the geometry before any coefficient is set, so this
        ' runs even when the shape below turns out to be invalid.
        UpdateStirrupsUsingGeom()

        With ThreeEdgeBearingCalc
            ' Val reads the leading number of the text and yields 0 when there is none, so an
            ' empty type box gives 0 and "3" gives 3.
            .ReinforceType = Val(cboReinforcingType.Text)
            .ReinforceType3 = cboType3.Text
            ' Both stresses, and the concrete strength below, are divided by conv(unit, 13), the
            ' same index whose conver text SetUnits writes into the lblPSI labels. A typed 60 is
            ' stored as 60 / conv(unit, 13).
            .ReinforceYieldStress = Val(txtReinforcingYieldStress.Text) / _
                                conv(unit, 13)
            .ReinforceUltimateStress = Val(txtReinforcingUltimateStress.Text) / _
                                conv(unit, 13)

            rDsgnCrit = cboDesignCriteria.Text
            ' The padded "   YIELD" is eight characters long, like "ULTIMATE", so both criteria
            ' strings have the same width. Any other text, including an empty box before a choice
            ' is made, matches neither case and leaves DesignCriteria at its earlier value.
            Select Case rDsgnCrit
                Case "YIELD" : .DesignCriteria = "   YIELD"
                Case "ULTIMATE" : .DesignCriteria = "ULTIMATE"
            End Select

            .ConcreteStrength = Val(txtConcreteStrength.Text) / _
                                    conv(unit, 13)
            .NumberOfReinforceLayers = Val(txtNoOfReinforcingLayers.Text)
            ' Spacing is a length, so it is scaled with index 2, the index whose conver text goes
            ' into the lblInches labels.
            .CircumReinforceSpacing = Val(txtCircumReinforcingSpacing.Text) / conv(unit, 2)

            ' Trim lets a shape name with stray spaces still match; the design criteria text above
            ' is compared untrimmed.
            rPipeShape = Trim(cboPipeShape.Text)
            ' Each of the four shapes writes the same eight properties, so switching shapes never
            ' leaves a coefficient from the previous shape behind.
            Select Case rPipeShape
                Case "CIRCULAR"
                    .DesignCoefficientCM = 1
                    .DesignCoefficientCMO = 1
                    .CsProp = 0.6
                    .CxProp = 1
                    .DesignCoefficientCW = 1
                    .DesignCoeffForPipeWeight = 3.3
                    ' Only the circular case copies its label from the calc object's own PipeShape
                    ' property instead of a fixed string, so the text here depends on what that
                    ' property already holds.
                    .PipeShapeFormat = .PipeShape
                    ' ShiftString length differs per shape: five spaces here, one for vertical
                    ' elliptical, none for horizontal elliptical and nine for arch.
                    .ShiftString = "     "

                Case "VELLIPT"
                    .DesignCoefficientCM = 0.93
                    .DesignCoefficientCMO = 1.11
                    .CsProp = 0.6
                    .CxProp = 1
                    .DesignCoefficientCW = 1
                    .DesignCoeffForPipeWeight = 4.2
                    .PipeShapeFormat = "VERTICAL ELLIPTICAL"
                    .ShiftString = " "

                Case "HELLIPT"
                    .DesignCoefficientCM = 1.06
                    .DesignCoefficientCMO = 0.89
                    .CsProp = 1
                    .CxProp = 1
                    .DesignCoefficientCW = 1
                    .DesignCoeffForPipeWeight = 2.8
                    .PipeShapeFormat = "HORIZONTAL ELLIPTICAL"
                    .ShiftString = ""

                Case "ARCH"
                    .DesignCoefficientCM = 1
                    .DesignCoefficientCMO = 0.94
                    .CsProp = 0.75
                    .CxProp = 0.75
                    .DesignCoefficientCW = 1
                    .DesignCoeffForPipeWeight = 2.8
                    .PipeShapeFormat = "ARCH"
                    .ShiftString = "         "

                ' Reached when the combo text is not one of the four names added in frm3EB_Load,
                ' for example text typed straight into the box.
                Case Else
                    MsgBox("Invalid pipe shape.", MsgBoxStyle.OkOnly)
                    cboPipeShape.Focus()
                    Exit Function
            End Select
        End With

		' The boxes are written from the calc object, never read back here, so every call
		' overwrites a user's edit of Cs or Cx. With "#.##" the value 0.6 shows as ".6", and the
		' arch value 0.75 keeps both decimal places.
		txtCs.Text = VB6.Format(ThreeEdgeBearingCalc.CsProp, "#.##")
		txtCx.Text = VB6.Format(ThreeEdgeBearingCalc.CxProp, "#.##")

		Return True
    End Function
    ''' <summary>
    ''' Writes unit names into the two label arrays, reloads the inputs, then sets the crack and
    ''' D-load captions for the current unit. It runs from frm3EB_Load and after a confirmed unit
    ''' switch. The frmMain flag decides whether values come back through LoadFormVars or defaults
    ''' are written by SetFormDefaults. A unit other than 1 or 2 leaves the five captions as they
    ''' were.
    ''' </summary>
    Sub SetUnits()
        Dim i As Integer
        ' lblInches and lblPSI are control arrays from the VB6 compatibility library, so the loops
        ' run over their own LBound to UBound rather than assuming a start at 0.
        For i = lblInches.LBound To lblInches.UBound
            lblInches(i).Text = conver(unit, 2)
        Next i
        For i = lblPSI.LBound To lblPSI.UBound
            lblPSI(i).Text = conver(unit, 13)
        Next i

        If frmMain.m_bThreeEdgeDesignOpen = True Then
            LoadFormVars()
        Else
            SetFormDefaults()
        End If
        ' 0.254 mm equals 0.01 inch, so the captions of both branches describe the same crack
        ' width.
        If unit = 1 Then
            lbl0_01InchCrack.Text = "0.01 inch crack strength reduction factor (PhiC)"
            lblDLoadUltimate.Text = "Enter 0.01 inch D-load"
            lblInnerReinforcingAreaUnits.Text = "(sq.in./ft)"
            lblSpecDLoadUnits.Text = "(lbs/ft/ft)"
            lblDLoadUltimateUnits.Text = "(lbs/ft/ft)"
        ElseIf unit = 2 Then
            lbl0_01InchCrack.Text = "0.254 mm crack strength reduction factor (PhiC)"
            lblDLoadUltimate.Text = "Enter .254 mm D-load"
            lblInnerReinforcingAreaUnits.Text = "(mm²/m)"
            lblSpecDLoadUnits.Text = "(N/m/mm)"
            lblDLoadUltimateUnits.Text = "(N/m/mm)"
        End If
    End Sub
    ''' <summary>
    ''' Shown from frm3EB_KeyUp when F1 is released; it only displays text and changes no state.
    ''' </summary>
    Sub ShowHelpMessage()
        MsgBox("" & _
                "Input variables for the three edge bearing program have the same" & vbCrLf & _
                "definitions as the main version of PIPECAR.  Additional items pertinent" & vbCrLf & _
                "to this program are:" & vbCrLf & _
                "         D-loads are the three edge bearing load in units of lbs per" & vbCrLf & _
                "         linear foot of pipe per foot of inside diameter of pipe." & vbCrLf & _
                "         When the pipe shape is selected the program automatically" & vbCrLf & _
                "         selects coefficients for that shape of pipe reinforced with" & vbCrLf & _
                "         two concentric cages.  For other reinforcing configurations" & vbCrLf & _
                "         the user may need to modify the coefficients Cs or Cx.  See" & vbCrLf & _
                "         the PIPECAR User Manual Appendix C for more information." & vbCrLf & _
                "         The design coefficient Cs is the ratio of the area of outside" & vbCrLf & _
                "         to inside reinforcement.  The program automatically sets the" & vbCrLf & _
                "         value for the specified pipe shape reinforced according to" & vbCrLf & _
                "         typical values from ASTM Standards  C 76, C 506 and C 507." & vbCrLf _
        , MsgBoxStyle.Information, "THREE-EDGE BEARING PROGRAM")
    End Sub


	''' <summary>
	''' Each selection handler does nothing while bStillLoading is True, so filling and presetting
	''' the combos in frm3EB_Load cannot reach SetCoefficients early. Load calls the shape and
	''' reinforcement handlers itself once the flag is cleared.
	''' </summary>
	Private Sub cboDesignCriteria_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDesignCriteria.SelectedIndexChanged
        If bStillLoading = False Then
            SetCoefficients()
        End If
    End Sub
	Private Sub cboPipeShape_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPipeShape.SelectedIndexChanged
        If bStillLoading = False Then
            ' Only the arch shape uses the crown and invert radii, so their boxes and labels are
            ' enabled for ARCH and disabled for every other text, an invalid one included.
            If Not cboPipeShape.Text = "ARCH" Then
                txtArchCrownRadius.Enabled = False
                txtArchInvertRadius.Enabled = False
                lblArchCrownRadius.Enabled = False
                lblArchInvertRadius.Enabled = False
            Else
                txtArchCrownRadius.Enabled = True
                txtArchInvertRadius.Enabled = True
                lblArchCrownRadius.Enabled = True
                lblArchInvertRadius.Enabled = True
            End If
            ' UpdateStirrupsUsingGeom runs twice on this path, once at the top of SetCoefficients
            ' and again here after the coefficients are set.
            SetCoefficients()
            UpdateStirrupsUsingGeom()
        End If
    End Sub
	Private Sub cboReinforcingType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboReinforcingType.SelectedIndexChanged
        If bStillLoading = False Then
            ' The type 3 choice can be edited only when reinforcement type "3" is selected, yet
            ' SetCoefficients copies cboType3.Text to ReinforceType3 for every type.
            cboType3.Enabled = (cboReinforcingType.Text = "3")
            SetCoefficients()
        End If
    End Sub
	Private Sub cboType3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType3.SelectedIndexChanged
        If bStillLoading = False Then
            SetCoefficients()
        End If
    End Sub
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Closing needs an OK; Cancel keeps the form open with its inputs unchanged.
        If MsgBox("Exit 3EB calculation?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            Me.Close()
        End If
    End Sub
	Private Sub frm3EB_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' frmProjectSettings is used through its default instance and is hidden whenever this form
        ' is activated while it is visible.
        If frmProjectSettings.Visible = True Then
            frmProjectSettings.Hide()
        End If
    End Sub
	Private Sub frm3EB_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs after the form has closed, so a close from the title bar, which skips the cmdExit
        ' prompt, still notifies ThreeEdgeBearingCalc.
        ThreeEdgeBearingCalc.FormClosing()
    End Sub
	Private Sub frm3EB_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        If gbAppUnloading = False Then
        End If
        eventArgs.Cancel = Cancel
    End Sub
	Private Sub frm3EB_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' 112 is the value of Keys.F1, so releasing F1 opens the help text.
        If KeyCode = 112 Then
            ShowHelpMessage()
        End If

    End Sub

	Private Sub frm3EB_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Set first so that changes made while filling the form, including values loaded by
        ' SetUnits, do not reach the SetCoefficients calls in the selection handlers.
        bStillLoading = True

        initialize()
        ' A unit of 0, like any value other than 1 or 2 in the Case Else below, ends up as 1, so
        ' one of the two option buttons is always checked.
        If unit = 0 Then unit = 1

        ' unit is settled before the option buttons change, so their CheckedChanged handlers find
        ' it already matching and show no prompt. With unit 2, checking optSI runs
        ' optSI_CheckedChanged, whose unit <> 2 test fails.
        Select Case unit
            Case 1
                optSI.Checked = False
                optIP.Checked = True
            Case 2
                optSI.Checked = True
                optIP.Checked = False
            Case Else
                unit = 1
                optSI.Checked = False
                optIP.Checked = True
        End Select

        ' These names must match the Case labels in SetCoefficients and the "ARCH" test in
        ' cboPipeShape_SelectedIndexChanged, or the shape is reported as invalid.
        With cboPipeShape
            .Items.Clear()
            .Items.Add("CIRCULAR")
            .Items.Add("VELLIPT")
            .Items.Add("HELLIPT")
            .Items.Add("ARCH")
            .Text = "CIRCULAR"
        End With
        With cboDesignCriteria
            .Items.Clear()
            .Items.Add("YIELD")
            .Items.Add("ULTIMATE")
        End With
        ' The items are strings: cboReinforcingType_SelectedIndexChanged compares the text with
        ' "3", while SetCoefficients turns it into a number with Val.
        With cboReinforcingType
            .Items.Clear()
            .Items.Add("1")
            .Items.Add("2")
            .Items.Add("3")
        End With
        With cboType3
            .Items.Clear()
            .Items.Add("C")
            .Items.Add("D")
        End With


        ' SetUnits runs while the flag is still True, so loading saved values or defaults does not
        ' trigger a recalculation partway through.
        SetUnits()
        bStillLoading = False
        ' The two handlers are called by hand after the flag is cleared, so the arch fields, the
        ' type 3 box and the coefficients match the loaded values. SetCoefficients runs once from
        ' each handler.
        cboPipeShape_SelectedIndexChanged(cboPipeShape, New System.EventArgs())
        cboReinforcingType_SelectedIndexChanged(cboReinforcingType, New System.EventArgs())
        UpdateStirrupsUsingGeom()
    End Sub
    Private Sub optDLoadCap_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDLoadCap.CheckedChanged
        ' The two D-load entries can be edited only while optDLoadCap is unchecked.
        If optDLoadCap.Checked = True Then
            txtDL01.Enabled = False
            txtDLU.Enabled = False
        Else
            txtDL01.Enabled = True
            txtDLU.Enabled = True
        End If
    End Sub
    Private Sub optIP_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optIP.CheckedChanged
        ' eventSender is typed Object, so Checked is resolved at run time. The handler acts only
        ' for the button that became checked; the other button's uncheck raises its own event,
        ' which does nothing.
        If eventSender.Checked Then
            If unit <> 1 Then
                ' Answering No rechecks optSI. That raises optSI_CheckedChanged, which finds unit
                ' still 2 and so asks nothing, and unit stays unchanged.
                If MsgBoxResult.No = MsgBox("Are you sure you want your data formatted in Imperial Units?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Change Format") Then
                    optSI.Checked = True
                Else
                    unit = 1
                    ' SetUnits runs after unit changes, so the labels and the reloaded values
                    ' follow the new unit.
                    SetUnits()
                End If
            End If
        End If
    End Sub
    Private Sub optReqReinforcing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReqReinforcing.CheckedChanged
        ' The inner reinforcing area can be typed only while optReqReinforcing is unchecked.
        If optReqReinforcing.Checked = True Then
            txtInnerReinforcingArea.Enabled = False
        Else
            txtInnerReinforcingArea.Enabled = True
        End If
    End Sub
    Private Sub optSI_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSI.CheckedChanged
        If eventSender.Checked Then
            If unit <> 2 Then
                ' Mirrors optIP_CheckedChanged with 1 and 2 swapped; a No answer rechecks optIP
                ' without a second prompt.
                If MsgBoxResult.No = MsgBox("Are you sure you want your data formatted in SI Units?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Change Format") Then
                    optIP.Checked = True
                Else
                    unit = 2
                    SetUnits()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The text boxes from here on share one pattern. Enter calls HighlightText, and KeyPress
    ''' passes each key to EditPositiveReal along with the box's text and selected text. MouseUp
    ''' calls HighlightText again only while hasHighlight is False and then sets the flag, and Leave
    ''' clears it. Because one flag serves every box, only the first mouse release after a box is
    ''' entered highlights again.
    ''' </summary>
    Private Sub txtArchCrownRadius_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtArchCrownRadius.Enter
        HighlightText(txtArchCrownRadius)
    End Sub
    Private Sub txtArchCrownRadius_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArchCrownRadius.KeyPress
        EditPositiveReal(e, txtArchCrownRadius.Text, txtArchCrownRadius.SelectedText)
    End Sub
    ''' <summary>
    ''' Leaving either arch radius recomputes the stirrups from the geometry; typing alone does not.
    ''' </summary>
    Private Sub txtArchCrownRadius_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtArchCrownRadius.Leave
        UpdateStirrupsUsingGeom()
        hasHighlight = False
    End Sub
    Private Sub txtArchCrownRadius_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtArchCrownRadius.MouseUp
        If hasHighlight = False Then
            HighlightText(txtArchCrownRadius)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtArchInvertRadius_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtArchInvertRadius.Enter
        HighlightText(txtArchInvertRadius)
    End Sub
    Private Sub txtArchInvertRadius_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArchInvertRadius.KeyPress
        EditPositiveReal(e, txtArchInvertRadius.Text, txtArchInvertRadius.SelectedText)
    End Sub
    Private Sub txtArchInvertRadius_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtArchInvertRadius.Leave
        UpdateStirrupsUsingGeom()
        hasHighlight = False
    End Sub
    Private Sub txtArchInvertRadius_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtArchInvertRadius.MouseUp
        If hasHighlight = False Then
            HighlightText(txtArchInvertRadius)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtCircumReinforcingSpacing_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCircumReinforcingSpacing.Enter
        HighlightText(txtCircumReinforcingSpacing)
    End Sub
    Private Sub txtCircumReinforcingSpacing_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCircumReinforcingSpacing.KeyPress
        EditPositiveReal(e, txtCircumReinforcingSpacing.Text, txtCircumReinforcingSpacing.SelectedText)
    End Sub
    Private Sub txtCircumReinforcingSpacing_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCircumReinforcingSpacing.Leave
        ' Spacing and concrete strength feed SetCoefficients directly, so leaving either box
        ' rewrites the calc object and refreshes the Cs and Cx boxes.
        SetCoefficients()
        hasHighlight = False
    End Sub
    Private Sub txtCircumReinforcingSpacing_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCircumReinforcingSpacing.MouseUp
        If hasHighlight = False Then
            HighlightText(txtCircumReinforcingSpacing)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtConcreteStrength_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtConcreteStrength.Enter
        HighlightText(txtConcreteStrength)
    End Sub
    Private Sub txtConcreteStrength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConcreteStrength.KeyPress
        EditPositiveReal(e, txtConcreteStrength.Text, txtConcreteStrength.SelectedText)
    End Sub
    Private Sub txtConcreteStrength_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtConcreteStrength.Leave
        SetCoefficients()
        hasHighlight = False
    End Sub
    Private Sub txtConcreteStrength_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConcreteStrength.MouseUp
        If hasHighlight = False Then
            HighlightText(txtConcreteStrength)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtCs_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCs.Enter
        HighlightText(txtCs)
    End Sub
    Private Sub txtCs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCs.KeyPress
        EditPositiveReal(e, txtCs.Text, txtCs.SelectedText)
    End Sub
    Private Sub txtCs_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCs.Leave
        ' Leaving Cs or Cx does not call SetCoefficients, so an edited value stays in its box
        ' until another handler runs it.
        hasHighlight = False
    End Sub
    Private Sub txtCs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCs.MouseUp
        If hasHighlight = False Then
            HighlightText(txtCs)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtCx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCx.Enter
        HighlightText(txtCx)
    End Sub
    Private Sub txtCx_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCx.KeyPress
        EditPositiveReal(e, txtCx.Text, txtCx.SelectedText)
    End Sub
    Private Sub txtCx_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCx.Leave
        hasHighlight = False
    End Sub
    Private Sub txtCx_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCx.MouseUp
        If hasHighlight = False Then
            HighlightText(txtCx)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtDevelopableStirrupStrength_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDevelopableStirrupStrength.Enter
        HighlightText(txtDevelopableStirrupStrength)
    End Sub
    Private Sub txtDevelopableStirrupStrength_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDevelopableStirrupStrength.KeyPress
        EditPositiveReal(e, txtDevelopableStirrupStrength.Text, txtDevelopableStirrupStrength.SelectedText)
    End Sub
    Private Sub txtDevelopableStirrupStrength_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDevelopableStirrupStrength.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDevelopableStirrupStrength_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDevelopableStirrupStrength.MouseUp
        If hasHighlight = False Then
            HighlightText(txtDevelopableStirrupStrength)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtDL01_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDL01.KeyPress
        ' The D-load boxes get the same key filter, though they are disabled while optDLoadCap is
        ' checked.
        EditPositiveReal(e, txtDL01.Text, txtDL01.SelectedText)
    End Sub
    Private Sub txtDL01_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDL01.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDL01_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDL01.MouseUp
        If hasHighlight = False Then
            HighlightText(txtDL01)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtDLU_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLU.KeyPress
        EditPositiveReal(e, txtDLU.Text, txtDLU.SelectedText)
    End Sub
    Private Sub txtDLU_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDLU.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDLU_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLU.MouseUp
        If hasHighlight = False Then
            HighlightText(txtDLU)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtInnerDiameter_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInnerDiameter.Enter
        HighlightText(txtInnerDiameter)
    End Sub
    Private Sub txtInnerDiameter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInnerDiameter.KeyPress
        EditPositiveReal(e, txtInnerDiameter.Text, txtInnerDiameter.SelectedText)
    End Sub
    Private Sub txtInnerDiameter_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInnerDiameter.Leave
        UpdateStirrupsUsingGeom()
        hasHighlight = False
    End Sub
    Private Sub txtInnerDiameter_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtInnerDiameter.MouseUp
        If hasHighlight = False Then
            HighlightText(txtInnerDiameter)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtInnerDiameter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInnerDiameter.TextChanged
        ' Only numeric text updates the wall thickness; clearing the diameter leaves the last
        ' thickness, since IsNumeric("") is False. The text is converted implicitly, and
        ' multiplication binds before addition, so "48" gives 48 / 12 = 4 plus conv(unit, 2).
        ' Because this runs on each keystroke, typing 4 then 8 first writes 4 / 12 + conv(unit, 2)
        ' and then 4 + conv(unit, 2).
        If IsNumeric(txtInnerDiameter.Text) Then
            txtWallThickness.Text = txtInnerDiameter.Text / 12 + 1 * conv(unit, 2)
        End If
    End Sub
    Private Sub txtInnerReinforcingArea_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInnerReinforcingArea.KeyPress
        EditPositiveReal(e, txtInnerReinforcingArea.Text, txtInnerReinforcingArea.SelectedText)
    End Sub
    Private Sub txtInnerReinforcingArea_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInnerReinforcingArea.Leave
        hasHighlight = False
    End Sub
    Private Sub txtInnerReinforcingArea_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtInnerReinforcingArea.MouseUp
        If hasHighlight = False Then
            HighlightText(txtInnerReinforcingArea)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtInsideReinforcingCover_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInsideReinforcingCover.Enter
        HighlightText(txtInsideReinforcingCover)
    End Sub
    Private Sub txtInsideReinforcingCover_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInsideReinforcingCover.KeyPress
        EditPositiveReal(e, txtInsideReinforcingCover.Text, txtInsideReinforcingCover.SelectedText)
    End Sub
    Private Sub txtInsideReinforcingCover_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInsideReinforcingCover.Leave
        hasHighlight = False
    End Sub
    Private Sub txtInsideReinforcingCover_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtInsideReinforcingCover.MouseUp
        If hasHighlight = False Then
            HighlightText(txtInsideReinforcingCover)
            hasHighlight = True
        End If

    End Sub
    Private Sub txtInsideReinforcingCover_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInsideReinforcingCover.TextChanged
        ' Unlike most inputs, the inside cover recomputes stirrups on every text change rather
        ' than on Leave, so each keystroke runs UpdateStirrupsUsingGeom with the partly typed
        ' value.
        UpdateStirrupsUsingGeom()
    End Sub
    Private Sub txtJobDescription_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJobDescription.Enter

        ' The job description is free text, so it is highlighted on entry but its keys are not
        ' passed to EditPositiveReal.
        HighlightText(txtJobDescription)

    End Sub
    Private Sub txtMaxStirrupSpacing_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMaxStirrupSpacing.Enter
        HighlightText(txtMaxStirrupSpacing)
    End Sub
    Private Sub txtMaxStirrupSpacing_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxStirrupSpacing.KeyPress
        EditPositiveReal(e, txtMaxStirrupSpacing.Text, txtMaxStirrupSpacing.SelectedText)
    End Sub
    Private Sub txtMaxStirrupSpacing_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaxStirrupSpacing.Leave
        hasHighlight = False
    End Sub
    Private Sub txtMaxStirrupSpacing_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMaxStirrupSpacing.MouseUp
        If hasHighlight = False Then
            HighlightText(txtMaxStirrupSpacing)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtNoOfReinforcingLayers_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNoOfReinforcingLayers.Enter
        HighlightText(txtNoOfReinforcingLayers)
    End Sub
    Private Sub txtNoOfReinforcingLayers_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNoOfReinforcingLayers.Leave
        ' Leaving the layer count reruns SetCoefficients, which reads it with Val, so a
        ' non-numeric count becomes 0 layers.
        SetCoefficients()
    End Sub
    Private Sub txtOutsideReinforcingCover_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtOutsideReinforcingCover.Enter
        HighlightText(txtOutsideReinforcingCover)
    End Sub
    Private Sub txtOutsideReinforcingCover_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOutsideReinforcingCover.KeyPress
        EditPositiveReal(e, txtOutsideReinforcingCover.Text, txtOutsideReinforcingCover.SelectedText)
    End Sub
    Private Sub txtOutsideReinforcingCover_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOutsideReinforcingCover.Leave
        ' Leaving the outside cover starts no recalculation; only the shared highlight flag is
        ' reset.
        hasHighlight = False
    End Sub

End Class
