Partial Friend Class frm3EB
    Inherits System.Windows.Forms.Form

    Public WithEvents txtDL01 As System.Windows.Forms.TextBox
    Public WithEvents lblUltimate As System.Windows.Forms.Label
    Public WithEvents lblDLoadUltimate As System.Windows.Forms.Label
    Public WithEvents txtDLU As System.Windows.Forms.TextBox

    '****************************************************************************
    '************************ CLASSES ****************************

    '****************************************************************************
    '******************************* FUNCTIONS **********************************
    Public Sub FormToVars()
        ThreeEdgeBearingCalc.PipeShape = Me.cboPipeShape.Text
        ' Lengths are divided by conv(unit, 2) and stresses by conv(unit, 13). D-loads are
        ' multiplied by conv(unit, 9) in Run3EBCalc, so keep each direction when changing units.
        ThreeEdgeBearingCalc.InnerDiameter = Val(Me.txtInnerDiameter.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.ArchInvertRadius = Val(Me.txtArchInvertRadius.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.ArchCrownRadius = Val(Me.txtArchCrownRadius.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.WallThickness = Val(Me.txtWallThickness.Text) / conv(unit, 2)

        ThreeEdgeBearingCalc.InnerReinforceArea = Val(Me.txtInsideReinforcingCover.Text) / conv(unit, 2)
        ThreeEdgeBearingCalc.OutsideRinforceCover = Val(Me.txtOutsideReinforcingCover.Text) / conv(unit, 2)

        ThreeEdgeBearingCalc.ReinforceType = Val(CStr(CShort(Me.cboReinforcingType.Text)))
        ThreeEdgeBearingCalc.ReinforceType3 = Me.cboType3.Text

        ThreeEdgeBearingCalc.ReinforceYieldStress = Val(Me.txtReinforcingYieldStress.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.ReinforceUltimateStress = Val(Me.txtReinforcingUltimateStress.Text) / conv(unit, 13)

        Select Case Me.cboDesignCriteria.Text
            Case "YIELD"
                ' Padded to eight characters, the same width as "ULTIMATE".
                ThreeEdgeBearingCalc.DesignCriteria = "   YIELD"
            Case "ULTIMATE"
                ThreeEdgeBearingCalc.DesignCriteria = "ULTIMATE"
            Case Else
                ' Not reached after ProcessInput succeeds, because
                ' ProcessInput_MATERIAL_PROPERTIES rejects any other criteria text.
                ThreeEdgeBearingCalc.DesignCriteria = ""
        End Select

        ThreeEdgeBearingCalc.ConcreteStrength = Val(Me.txtConcreteStrength.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.NumberOfReinforceLayers = Val(Me.txtNoOfReinforcingLayers.Text)
        ThreeEdgeBearingCalc.CircumReinforceSpacing = Val(Me.txtCircumReinforcingSpacing.Text) / conv(unit, 2)

        ThreeEdgeBearingCalc.PhiFProp = Val(Me.txtPhiF.Text)
        ThreeEdgeBearingCalc.PhiCProp = Val(Me.txtPhiC.Text)
        ThreeEdgeBearingCalc.PhiDProp = Val(Me.txtPhiD.Text)
        ThreeEdgeBearingCalc.PhiRProp = Val(Me.txtPhiR.Text)
        ThreeEdgeBearingCalc.CsProp = Val(Me.txtCs.Text)
        ThreeEdgeBearingCalc.CxProp = Val(Me.txtCx.Text)
        ThreeEdgeBearingCalc.DevelopableStirrupStrength = Val(Me.txtDevelopableStirrupStrength.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.MaxStirrupSpacing = Val(Me.txtMaxStirrupSpacing.Text) / conv(unit, 2)
    End Sub

    Public Function ProcessInput() As Boolean
        ThreeEdgeBearingCalc.JobDescription = Me.txtJobDescription.Text
        Dim InputOK As Boolean = False

        If Not ProcessInput_PIPE_GEOMETRY() Then GoTo 1
        If Not ProcessInput_MATERIAL_PROPERTIES() Then GoTo 1
        ' Design coefficients must be read before the stirrup check, which uses PhiDProp. Each
        ' step stops the chain at its first failure.
        If Not ProcessInput_DESIGN_COEFFICIENTS() Then GoTo 1
        If Not ProcessInput_STIRRUP_DESIGN_CRITERIA() Then GoTo 1
        InputOK = True
1:      Return InputOK

    End Function

    Public Function ProcessInput_DESIGN_COEFFICIENTS() As Boolean
        Dim InputOK As Boolean = False
        ' CDbl and CSng throw on empty or non-numeric text, unlike Val, which returns 0. The
        ' exception leaves ProcessInput instead of returning False.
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
        ' CShort throws on empty or non-numeric text and rounds fractions to the nearest even
        ' whole number, so "2.5" becomes 2. The rounded value is written back to the combo box
        ' before the 1-to-3 check.
        ThreeEdgeBearingCalc.ReinforceType = Val(CStr(CShort(Me.cboReinforcingType.Text)))
        Me.cboReinforcingType.Text = CStr(ThreeEdgeBearingCalc.ReinforceType)
        If Not (ThreeEdgeBearingCalc.ReinforceType = 1 Or ThreeEdgeBearingCalc.ReinforceType = 2 Or ThreeEdgeBearingCalc.ReinforceType = 3) Then
            MsgBox(" You must enter 1, 2, or 3 for the reinforcing type")
            Me.cboReinforcingType.Focus()
            GoTo 1
        End If
        ThreeEdgeBearingCalc.ReinforceType3 = Me.cboType3.Text
        ThreeEdgeBearingCalc.ReinforceYieldStress = Val(Me.txtReinforcingYieldStress.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.ReinforceUltimateStress = Val(Me.txtReinforcingUltimateStress.Text) / conv(unit, 13)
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
        ThreeEdgeBearingCalc.NumberOfReinforceLayers = CDbl(Me.txtNoOfReinforcingLayers.Text)
        ThreeEdgeBearingCalc.CircumReinforceSpacing = Val(Me.txtCircumReinforcingSpacing.Text) / conv(unit, 2)

        InputOK = True
1:      Return InputOK
    End Function

    Public Function ProcessInput_STIRRUP_DESIGN_CRITERIA() As Boolean
        Dim InputOK As Boolean = False

        ThreeEdgeBearingCalc.DevelopableStirrupStrength = Val(Me.txtDevelopableStirrupStrength.Text) / conv(unit, 13)
        ThreeEdgeBearingCalc.MaxStirrupSpacing = Val(Me.txtMaxStirrupSpacing.Text) / conv(unit, 2)

        ' Rejects spacing above 0.75 × PhiD × (0.96 × wall thickness − inside cover). For example,
        ' PhiD = 1, wall 5 and cover 1 give 0.75 × 1 × 3.8 = 2.85, so 3 fails. It relies on
        ' PhiDProp and WallThickness already being set by the earlier steps of ProcessInput.
        If Val(CStr(ThreeEdgeBearingCalc.MaxStirrupSpacing)) > 0.75 * (ThreeEdgeBearingCalc.PhiDProp) * (0.96 * ThreeEdgeBearingCalc.WallThickness - ThreeEdgeBearingCalc.InsideReinforceCover) Then
            MsgBox("Invalid value for Maximum stirrup spacing.")
            Me.txtMaxStirrupSpacing.Focus()
            GoTo 1
        Else
            InputOK = True
        End If
1:      Return InputOK
    End Function

    Public Sub Run3EBCalc()
        ' Validation runs first. FormToVars then rewrites every property with the lenient Val
        ' parse, so a failed validation can leave some properties already updated.
        If Not ProcessInput() Then GoTo 1
        FormToVars()
        ' If neither option is checked, CalcTask keeps its previous value.
        If Me.optDLoadCap.Checked = True Then ThreeEdgeBearingCalc.CalcTask = "1"
        If Me.optReqReinforcing.Checked = True Then ThreeEdgeBearingCalc.CalcTask = "2"
        If Me.optReqReinforcing.Checked = True Then
            ' Val gives 0 for empty or non-numeric text, so a blank D-load is caught here. This
            ' check applies only to the required-reinforcing task.
            If Val(Me.txtDL01.Text) = 0 Or Val(Me.txtDLU.Text) = 0 Then
                ' The button pressed is not read, so OK and Cancel both stop the run.
                MsgBox("You must enter values for D-loads.", MsgBoxStyle.OkCancel)
                GoTo 1
            End If
        End If
        ' Set after FormToVars, so this area is the value Process3EB receives.
        ThreeEdgeBearingCalc.InnerReinforceArea = Val(Me.txtInnerReinforcingArea.Text) / conv(unit, 23)
        ThreeEdgeBearingCalc.DL01Prop = Val(Me.txtDL01.Text) * conv(unit, 9)
        ThreeEdgeBearingCalc.DLUProp = Val(Me.txtDLU.Text) * conv(unit, 9)

        ThreeEdgeBearingCalc.Process3EB()

1:      Exit Sub
    End Sub
    Private Function ProcessInput_PIPE_GEOMETRY() As Boolean
        Throw New NotImplementedException()
    End Function

    Private Sub LoadFormVars()
        Throw New NotImplementedException()
    End Sub

    Private Sub SetFormDefaults()
        Throw New NotImplementedException()
    End Sub

    Private Sub UpdateStirrupsUsingGeom()
        Throw New NotImplementedException()
    End Sub

End Class
