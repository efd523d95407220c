' Moves the three-edge-bearing pipe inputs between this form and a ThreeEdgeBearingCalc object and
' starts the calculation. A click on cmdCalc runs Run3EBCalc, which calls ProcessInput to check
' the geometry, material, coefficient and stirrup sections in that order, stopping at the first
' one that fails. It then calls FormToVars to rewrite every field, sets the task and D-loads, and
' calls Process3EB. Entered lengths and stresses are divided by conv factors on the way in.
' LoadFormVars multiplies by the same factors to show frmMain's calc object in the current units.
Partial Friend Class frm3EB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Run3EBCalc needs both D-load boxes to be nonzero only when required reinforcing is chosen,
    ''' and divides both by conv(unit, 9).
    ''' </summary>
    Public WithEvents txtDL01 As System.Windows.Forms.TextBox
    Public WithEvents lblUltimate As System.Windows.Forms.Label
    Public WithEvents lblDLoadUltimate As System.Windows.Forms.Label
    Public WithEvents txtDLU As System.Windows.Forms.TextBox

    '****************************************************************************
    '************************ CLASSES ****************************

    '****************************************************************************
    '******************************* FUNCTIONS **********************************
    Public Sub FormToVars()
        ' Run3EBCalc calls this only after ProcessInput returns True, so it rewrites already
        ' checked values without checking them again. The shape is padded to 8 characters, and
        ' LoadFormVars trims the padding off.
        ThreeEdgeBearingCalc.PipeShape = Me.cboPipeShape.Text.PadRight(8)
        ' Lengths are divided by conv(unit, 2) and stresses by conv(unit, 13). D-loads are
        ' divided by conv(unit, 9) in Run3EBCalc.
        ThreeEdgeBearingCalc.InnerDiameter = Val(Me.txtInnerDiameter.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.ArchInvertRadius = Val(Me.txtArchInvertRadius.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.ArchCrownRadius = Val(Me.txtArchCrownRadius.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.WallThickness = Val(Me.txtWallThickness.Text) / conv(unit, 2)

        ThreeEdgeBearingCalc.InsideReinforceCover = Val(Me.txtInsideReinforcingCover.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.OutsideRinforceCover = Val(Me.txtOutsideReinforcingCover.Text) / conv(unit, 2)

        ' CShort here would throw on non-numeric text, but ProcessInput_MATERIAL_PROPERTIES has
        ' already written a whole number back to this combo box.
        ThreeEdgeBearingCalc.ReinforceType = Val(CStr(CShort(Me.cboReinforcingType.Text)))
        ThreeEdgeBearingCalc.ReinforceType3 = Me.cboType3.Text

        ThreeEdgeBearingCalc.ReinforceYieldStress = Val(Me.txtReinforcingYieldStress.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.ReinforceUltimateStress = Val(Me.txtReinforcingUltimateStress.Text) / conv(unit, 13)

        Select Case Me.cboDesignCriteria.Text
            Case "YIELD"
                ' Three spaces bring "YIELD" to 8 characters, the same length as "ULTIMATE".
                ' LoadFormVars trims them again.
                ThreeEdgeBearingCalc.DesignCriteria = "   YIELD"
            Case "ULTIMATE"
                ThreeEdgeBearingCalc.DesignCriteria = "ULTIMATE"
            Case Else
                ThreeEdgeBearingCalc.DesignCriteria = ""
        End Select

        ThreeEdgeBearingCalc.ConcreteStrength = Val(Me.txtConcreteStrength.Text) / conv(unit, 13)
        ' This uses Val, while the material check uses CDbl. The check has already confirmed the
        ' text is numeric, so both give the same number for plain numeric text.
        ThreeEdgeBearingCalc.NumberOfReinforceLayers = Val(Me.txtNoOfReinforcingLayers.Text)
        ThreeEdgeBearingCalc.CircumReinforceSpacing = Val(Me.txtCircumReinforcingSpacing.Text) / conv(unit, 2)

        ' These Val reads repeat what ProcessInput_DESIGN_COEFFICIENTS stored with CDbl and CSng
        ' after its IsNumeric test.
        ThreeEdgeBearingCalc.PhiFProp = Val(Me.txtPhiF.Text)
        ThreeEdgeBearingCalc.PhiCProp = Val(Me.txtPhiC.Text)
        ThreeEdgeBearingCalc.PhiDProp = Val(Me.txtPhiD.Text)
        ThreeEdgeBearingCalc.PhiRProp = Val(Me.txtPhiR.Text)
        ThreeEdgeBearingCalc.CsProp = Val(Me.txtCs.Text)
        ThreeEdgeBearingCalc.CxProp = Val(Me.txtCx.Text)
        ThreeEdgeBearingCalc.DevelopableStirrupStrength = Val(Me.txtDevelopableStirrupStrength.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.MaxStirrupSpacing = Val(Me.txtMaxStirrupSpacing.Text) / conv(unit, 2)
    End Sub

    ''' <summary>
    ''' The job description is stored before any check, so it is kept even when validation fails.
    ''' Sections after a failing one are not run, so their fields keep earlier values.
    ''' </summary>
    Public Function ProcessInput() As Boolean
        ThreeEdgeBearingCalc.JobDescription = Me.txtJobDescription.Text
        Dim InputOK As Boolean = False

        ' Geometry runs first and coefficients third because the stirrup check reads
        ' WallThickness, InsideReinforceCover and PhiDProp, which those sections store.
        If Not ProcessInput_PIPE_GEOMETRY() Then GoTo 1
        If Not ProcessInput_MATERIAL_PROPERTIES() Then GoTo 1
        If Not ProcessInput_DESIGN_COEFFICIENTS() Then GoTo 1
        If Not ProcessInput_STIRRUP_DESIGN_CRITERIA() Then GoTo 1
        InputOK = True
1:      Return InputOK

    End Function

    ''' <summary>
    ''' All six boxes are tested before any is stored, so a single bad value leaves every
    ''' coefficient unchanged. Unlike the other sections, this one moves no focus.
    ''' </summary>
    Public Function ProcessInput_DESIGN_COEFFICIENTS() As Boolean
        Dim InputOK As Boolean = False
        ' CDbl and CSng throw on empty or non-numeric text, unlike Val, which returns 0. Such
        ' text is rejected first, so the function returns False.
        If Not (IsNumeric(Me.txtPhiF.Text) And IsNumeric(Me.txtPhiC.Text) And IsNumeric(Me.txtPhiD.Text) And IsNumeric(Me.txtPhiR.Text) And IsNumeric(Me.txtCs.Text) And IsNumeric(Me.txtCx.Text)) Then
            MsgBox("Invalid value for a design coefficient.")
            Return InputOK
        End If
        ThreeEdgeBearingCalc.PhiFProp = CDbl(Me.txtPhiF.Text)
        ThreeEdgeBearingCalc.PhiCProp = CDbl(Me.txtPhiC.Text)
        ThreeEdgeBearingCalc.PhiDProp = CDbl(Me.txtPhiD.Text)
        ThreeEdgeBearingCalc.PhiRProp = CDbl(Me.txtPhiR.Text)
        ThreeEdgeBearingCalc.CsProp = CSng(Me.txtCs.Text)
        ThreeEdgeBearingCalc.CxProp = CSng(Me.txtCx.Text)

        InputOK = True

        Return InputOK
    End Function

    Public Function ProcessInput_MATERIAL_PROPERTIES() As Boolean
        Dim InputOK As Boolean = False
        ' Val turns empty or non-numeric text into 0, and CShort rounds fractions to the nearest
        ' even whole number, so "2.5" becomes 2. The rounded value is written back to the combo box
        ' before the 1-to-3 check.
        ThreeEdgeBearingCalc.ReinforceType = Val(CStr(CShort(Val(Me.cboReinforcingType.Text))))
        Me.cboReinforcingType.Text = CStr(ThreeEdgeBearingCalc.ReinforceType)
        ' Example: "3.6" rounds to 4 and is rejected, while empty text becomes 0 and is rejected
        ' too.
        If Not (ThreeEdgeBearingCalc.ReinforceType = 1 Or ThreeEdgeBearingCalc.ReinforceType = 2 Or ThreeEdgeBearingCalc.ReinforceType = 3) Then
            MsgBox(" You must enter 1, 2, or 3 for the reinforcing type")
            Me.cboReinforcingType.Focus()
            GoTo 1
        End If
        ' The type-3 letter is taken as typed, with no check.
        ThreeEdgeBearingCalc.ReinforceType3 = Me.cboType3.Text
        ThreeEdgeBearingCalc.ReinforceYieldStress = Val(Me.txtReinforcingYieldStress.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.ReinforceUltimateStress = Val(Me.txtReinforcingUltimateStress.Text) / conv(unit, 13)
        ' Any text other than these two exact words fails and leaves DesignCriteria as it was.
        Select Case Me.cboDesignCriteria.Text
            Case "YIELD"
                ThreeEdgeBearingCalc.DesignCriteria = "   YIELD"
            Case "ULTIMATE"
                ThreeEdgeBearingCalc.DesignCriteria = "ULTIMATE"
            Case Else
                MsgBox("Invalid Design Criteria.  Please Enter 'YIELD' or 'ULTIMATE'")
                Me.cboDesignCriteria.Focus()
                GoTo 1
        End Select
        ThreeEdgeBearingCalc.ConcreteStrength = Val(Me.txtConcreteStrength.Text) / conv(unit, 13)
        ' Only the layer count is tested with IsNumeric. The stress and spacing boxes go through
        ' Val, which quietly turns bad text into 0.
        If Not IsNumeric(Me.txtNoOfReinforcingLayers.Text) Then
            MsgBox("Invalid value for number of reinforcing layers.")
            Me.txtNoOfReinforcingLayers.Focus()
            GoTo 1
        End If
        ThreeEdgeBearingCalc.NumberOfReinforceLayers = CDbl(Me.txtNoOfReinforcingLayers.Text)
        ThreeEdgeBearingCalc.CircumReinforceSpacing = Val(Me.txtCircumReinforcingSpacing.Text) / conv(unit, 2)

        InputOK = True
1:      Return InputOK
    End Function

    Public Function ProcessInput_STIRRUP_DESIGN_CRITERIA() As Boolean
        Dim InputOK As Boolean = False

        ThreeEdgeBearingCalc.DevelopableStirrupStrength = Val(Me.txtDevelopableStirrupStrength.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.MaxStirrupSpacing = Val(Me.txtMaxStirrupSpacing.Text) / conv(unit, 2)

        ' Example: with PhiD 0.9, wall 5 and cover 1, the limit is 0.75 × 0.9 × (4.8 − 1) = 2.565,
        ' so a spacing of 2.6 is rejected. Only an upper bound is tested, so zero passes. All
        ' three lengths are divided by the same factor, so the test gives the same result in
        ' either unit system.
        If Val(CStr(ThreeEdgeBearingCalc.MaxStirrupSpacing)) > 0.75 * (ThreeEdgeBearingCalc.PhiDProp) * (0.96 * ThreeEdgeBearingCalc.WallThickness - ThreeEdgeBearingCalc.InsideReinforceCover) Then
            MsgBox("Invalid value for Maximum stirrup spacing.")
            Me.txtMaxStirrupSpacing.Focus()
            GoTo 1
        Else
            InputOK = True
        End If
1:      Return InputOK
    End Function

    ''' <summary>
    ''' If neither option is checked, CalcTask keeps whatever value it held before.
    ''' </summary>
    Public Sub Run3EBCalc() Handles cmdCalc.Click
        If Not ProcessInput() Then GoTo 1
        FormToVars()
        If Me.optDLoadCap.Checked = True Then ThreeEdgeBearingCalc.CalcTask = "1"
        If Me.optReqReinforcing.Checked = True Then ThreeEdgeBearingCalc.CalcTask = "2"
        If Me.optReqReinforcing.Checked = True Then
            ' Val turns an empty box into 0, so a blank D-load stops the run here. Either button
            ' of the OkCancel box stops it, because the result is not read.
            If Val(Me.txtDL01.Text) = 0 Or Val(Me.txtDLU.Text) = 0 Then
                MsgBox("You must enter values for D-loads.", MsgBoxStyle.OkCancel)
                GoTo 1
            End If
        End If
        ' The area and D-loads are stored for both tasks, so for the capacity task zero or blank
        ' values pass through unchecked.
        ThreeEdgeBearingCalc.InnerReinforceArea = Val(Me.txtInnerReinforcingArea.Text) / conv(unit, 23)
        ThreeEdgeBearingCalc.DL01Prop = Val(Me.txtDL01.Text) / conv(unit, 9)
        ThreeEdgeBearingCalc.DLUProp = Val(Me.txtDLU.Text) / conv(unit, 9)

        ThreeEdgeBearingCalc.Process3EB()

1:      Exit Sub
    End Sub
    Private Function ProcessInput_PIPE_GEOMETRY() As Boolean
        Dim InputOK As Boolean = False
        ' A negative index means the shape text does not match any list entry, for example a typed
        ' value.
        If Me.cboPipeShape.SelectedIndex < 0 Then
            MsgBox("Invalid pipe shape.", MsgBoxStyle.OkOnly)
            Me.cboPipeShape.Focus()
            GoTo 1
        End If
        ' Calc3EB checks the invert and the crown of an arch at these radii.
        If Me.cboPipeShape.Text = "ARCH" And (Val(Me.txtArchInvertRadius.Text) = 0 Or Val(Me.txtArchCrownRadius.Text) = 0) Then
            ' Focus goes to the invert radius even when only the crown radius is zero.
            MsgBox("You must enter values for the arch radii.")
            Me.txtArchInvertRadius.Focus()
            GoTo 1
        End If
        ' The stirrup check reads these two; FormToVars sets the rest of the geometry.
        ThreeEdgeBearingCalc.WallThickness = Val(Me.txtWallThickness.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.InsideReinforceCover = Val(Me.txtInsideReinforcingCover.Text) / conv(unit, 2)
        InputOK = True
1:      Return InputOK
    End Function

    ''' <summary>
    ''' Fills the form from the main window's calc object, into which File>Open reads a
    ''' three-edge-bearing file. The diameter goes first: its TextChanged resets the wall thickness.
    ''' </summary>
    Private Sub LoadFormVars()
        ' Each multiplication undoes the division done when FormToVars stores the value, so the
        ' number shown matches what was entered in the same unit.
        With frmMain.ThreeEdgeBearingCalc
            Me.txtJobDescription.Text = .JobDescription
            Me.cboPipeShape.Text = Trim(.PipeShape)
            Me.txtInnerDiameter.Text = CStr(.InnerDiameter * conv(unit, 2))
            Me.txtArchInvertRadius.Text = CStr(.ArchInvertRadius * conv(unit, 2))
            Me.txtArchCrownRadius.Text = CStr(.ArchCrownRadius * conv(unit, 2))
            Me.txtWallThickness.Text = CStr(.WallThickness * conv(unit, 2))
            Me.txtInsideReinforcingCover.Text = CStr(.InsideReinforceCover * conv(unit, 2))
            Me.txtOutsideReinforcingCover.Text = CStr(.OutsideRinforceCover * conv(unit, 2))
            Me.cboReinforcingType.Text = CStr(.ReinforceType)
            Me.cboType3.Text = .ReinforceType3
            Me.txtReinforcingYieldStress.Text = CStr(.ReinforceYieldStress * conv(unit, 13))
            Me.txtReinforcingUltimateStress.Text = CStr(.ReinforceUltimateStress * conv(unit, 13))
            ' Trim turns the stored "   YIELD" back into the "YIELD" that the validation accepts.
            Me.cboDesignCriteria.Text = Trim(.DesignCriteria)
            Me.txtConcreteStrength.Text = CStr(.ConcreteStrength * conv(unit, 13))
            Me.txtNoOfReinforcingLayers.Text = CStr(.NumberOfReinforceLayers)
            Me.txtCircumReinforcingSpacing.Text = CStr(.CircumReinforceSpacing * conv(unit, 2))
            Me.txtPhiF.Text = CStr(.PhiFProp)
            Me.txtPhiC.Text = CStr(.PhiCProp)
            Me.txtPhiD.Text = CStr(.PhiDProp)
            Me.txtPhiR.Text = CStr(.PhiRProp)
            Me.txtCs.Text = CStr(.CsProp)
            Me.txtCx.Text = CStr(.CxProp)
            Me.txtDevelopableStirrupStrength.Text = CStr(.DevelopableStirrupStrength * conv(unit, 13))
            Me.txtMaxStirrupSpacing.Text = CStr(.MaxStirrupSpacing * conv(unit, 2))
            Me.txtInnerReinforcingArea.Text = CStr(.InnerReinforceArea * conv(unit, 23))
            Me.txtDL01.Text = CStr(.DL01Prop * conv(unit, 9))
            Me.txtDLU.Text = CStr(.DLUProp * conv(unit, 9))
            ' Process3EB turns CalcTask "1" into "ANALYSIS".
            Me.optReqReinforcing.Checked = Not (.CalcTask = "1" Or .CalcTask = "ANALYSIS")
            ' Exactly one of the two options ends up checked.
            Me.optDLoadCap.Checked = Not Me.optReqReinforcing.Checked
        End With
    End Sub

    ''' <summary>
    ''' A new circular pipe: covers, strengths and layers from the saved defaults (DEFDATA), the
    ''' rest typical values given in inches and psi, all shown in the current units. The diameter's
    ''' TextChanged gives the wall thickness; the reinforcing area and the D-loads are left for the
    ''' user.
    ''' </summary>
    Private Sub SetFormDefaults()
        Me.txtJobDescription.Text = ""
        Me.cboPipeShape.Text = "CIRCULAR"
        Me.txtArchInvertRadius.Text = ""
        Me.txtArchCrownRadius.Text = ""
        ' 48 inches, shown in the current length unit. The wall thickness box is left for this
        ' box's TextChanged to fill.
        Me.txtInnerDiameter.Text = CStr(48 * conv(unit, 2))
        Me.txtInsideReinforcingCover.Text = DEFDATA(22)
        Me.txtOutsideReinforcingCover.Text = DEFDATA(23)
        Me.cboReinforcingType.Text = "2"
        Me.cboType3.Text = "C"
        ' The saved defaults hold strengths in ksi or MPa; this form takes psi or MPa.
        Me.txtReinforcingYieldStress.Text = CStr(Val(DEFDATA(0)) * 1000 * conv(unit, 13) / conv(unit, 17))
        Me.txtReinforcingUltimateStress.Text = CStr(75000 * conv(unit, 13))
        Me.cboDesignCriteria.Text = "ULTIMATE"
        Me.txtConcreteStrength.Text = CStr(Val(DEFDATA(3)) * 1000 * conv(unit, 13) / conv(unit, 17))
        Me.txtNoOfReinforcingLayers.Text = DEFDATA(2)
        ' 2 inches, shown in the current length unit.
        Me.txtCircumReinforcingSpacing.Text = CStr(2 * conv(unit, 2))
        ' Cs and Cx are not set, so those boxes keep whatever text they already had.
        Me.txtPhiF.Text = "0.95"
        Me.txtPhiC.Text = "0.9"
        Me.txtPhiD.Text = "0.9"
        Me.txtPhiR.Text = "0.9"
        ' This copies the yield stress text, which is already converted to display units, so no
        ' second conversion is applied.
        Me.txtDevelopableStirrupStrength.Text = Me.txtReinforcingYieldStress.Text
        Me.txtInnerReinforcingArea.Text = ""
        Me.txtDL01.Text = ""
        Me.txtDLU.Text = ""
    End Sub

    ''' <summary>
    ''' Sets the maximum stirrup spacing to the limit ProcessInput_STIRRUP_DESIGN_CRITERIA allows,
    ''' 0.75 × PhiD × (0.96 × wall thickness − inside cover), cut down to two decimals.
    ''' </summary>
    Private Sub UpdateStirrupsUsingGeom()
        ' The limit is computed from the displayed text. Because all three lengths share one
        ' length factor, the result fits either unit system. Example: PhiD 0.9, wall 5, cover 1
        ' gives 256.5, which Int turns into 256, so the spacing is 2.56, just under the 2.565 that
        ' the check allows. Int rounds down, so a positive result never exceeds the check's limit.
        Me.txtMaxStirrupSpacing.Text = CStr(Int(75 * Val(Me.txtPhiD.Text) * (0.96 * Val(Me.txtWallThickness.Text) - Val(Me.txtInsideReinforcingCover.Text))) / 100)
    End Sub

End Class
