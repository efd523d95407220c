''' <summary>
''' Fills the live-load inputs (axle loads in txtSAL and txtDAL, txtTFL, txtTFW, the distribution
''' factor txtLLDF and txtLANE) with defaults for the design code chosen on frmInput2a, and derives
''' an impact factor into txtIPTF. LoadDefaults does the work and runs on Load, on every Activated
''' and from the default button. It replaces only boxes that read as zero or blank, so entered
''' values survive. The factor comes from a frmInput2a value picked by frmInput1a's load option,
''' with a separate formula when the agency setting is PennDOT. Closing only hides the form, and the
''' radio buttons share the ComputeDistributionFactor flag with other code.
''' </summary>
Friend Class frmLLP1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One flag for all six text boxes, set by each box's MouseUp handler and cleared by each box's
    ''' Leave handler.
    ''' </summary>
    Dim hasHighlight As Boolean = False


    Public Sub LoadDefaults()
        Dim hef, iptf As Single


        ' The load option picks which frmInput2a box supplies iptf through implicit
        ' String-to-Single conversion, so that box must hold a number or the assignment throws; an
        ' option other than R, U, M or S leaves iptf at 0.
        Select Case UCase$(frmInput1a.GetLoadOption)
            Case "R"
                iptf = frmInput2a.txtDF_RLS.Text
                ' loadoption= R
            Case "U"
                iptf = frmInput2a.txtDF_ULS.Text
                ' loadoption= U
            Case "M"
                iptf = frmInput2a.txtDF.Text
                'loadoption= M
            Case "S"
                iptf = frmInput2a.txtHEF.Text
                'loadoption= S
        End Select

        ' Divided by conv(unit, 3) before the comparisons below, so the thresholds and formulas
        ' see iptf in the scale their constants assume.
        iptf = iptf / conv(unit, 3)

        ' The captions use the same conv indexes that scale the defaults below: 5 for the axle
        ' loads, 2 for txtTFL and txtTFW, 16 for txtLANE.
        lblUnit(0).Text = conver(unit, 5)
        lblUnit(1).Text = conver(unit, 5)
        lblUnit(2).Text = conver(unit, 2)
        lblUnit(3).Text = conver(unit, 2)
        lblUnit(4).Text = conver(unit, 16)

        ' Val gives 0 for blank or non-numeric text, so an empty txtSAL, as on first load, also
        ' resets both combo boxes to their first entry; once txtSAL has a value the combo choices
        ' are kept.
        If Val(txtSAL.Text) = 0 Then
            cbDOT.SelectedIndex = 0
            cbIPTF.SelectedIndex = 0
        End If

        ' Each branch fills only boxes whose Val is 0, so entered values survive repeated calls,
        ' though a typed 0 is replaced too. For txtLLDF the Boolean (trimmed text <> "") is
        ' compared with 0, which holds only when the box is blank.
        Select Case frmInput2a.cbDesign.SelectedIndex
            Case 0
                'LRFD
                If Val(txtSAL.Text) = 0 Then txtSAL.Text = 32# * conv(unit, 5)
                If Val(txtDAL.Text) = 0 Then txtDAL.Text = 24# * conv(unit, 5)
                If Val(txtTFL.Text) = 0 Then txtTFL.Text = 1 * conv(unit, 2)
                If Val(txtTFW.Text) = 0 Then txtTFW.Text = 1 * conv(unit, 2)
                If (Trim(txtLLDF.Text) <> "") = 0 Then txtLLDF.Text = 1.75
                If Val(txtLANE.Text) = 0 Then txtLANE.Text = 0 * conv(unit, 16)

                ' Stepwise factor: iptf 0.5 gives 1.3, 1.5 gives 1.2, 2.5 gives 1.1, and anything
                ' above 2.9166666666666665 or below 0 gives 1.
                If (iptf >= 0 And iptf <= 1) Then
                    hef = 1.3
                ElseIf (iptf > 1 And iptf <= 2) Then
                    hef = 1.2
                ElseIf (iptf > 2 And iptf <= 2.9166666666666665#) Then
                    hef = 1.1
                Else
                    hef = 1
                End If
            Case 1
                'NCHRP
                If Val(txtSAL.Text) = 0 Then txtSAL.Text = 39.4 * conv(unit, 5)
                If Val(txtDAL.Text) = 0 Then txtDAL.Text = 31.5 * conv(unit, 5)
                If Val(txtTFL.Text) = 0 Then txtTFL.Text = 10 * conv(unit, 2)
                If Val(txtTFW.Text) = 0 Then txtTFW.Text = 24 * conv(unit, 2)
                If (Trim(txtLLDF.Text) <> "") = 0 Then txtLLDF.Text = 1.75
                If Val(txtLANE.Text) = 0 Then txtLANE.Text = 0 * conv(unit, 16)
                'change 8/27/96 get rid of INT function
                hef = 1 + 0.4 * (1 - 0.15225 * iptf)
                ' Linear factor floored at 1.1: iptf 2 gives 1 + 0.4 × (1 − 0.3045) ≈ 1.278, while
                ' iptf 5 gives about 1.095 and is raised to 1.1.
                If hef < 1.1 Then hef = 1.1
            Case 2
                'HIGHWAY 1: NYSDOT 1991
                If Val(txtSAL.Text) = 0 Then txtSAL.Text = 32 * conv(unit, 5)
                If Val(txtDAL.Text) = 0 Then txtDAL.Text = 25 * conv(unit, 5)
                If Val(txtTFL.Text) = 0 Then txtTFL.Text = 10 * conv(unit, 2)
                If Val(txtTFW.Text) = 0 Then txtTFW.Text = 20 * conv(unit, 2)
                If (Trim(txtLLDF.Text) <> "") = 0 Then txtLLDF.Text = 1.15
                If Val(txtLANE.Text) = 0 Then txtLANE.Text = 64 * conv(unit, 16)
                ' Cases 2, 3 and 4 share these defaults and this formula: iptf 2 gives 1 + 0.33 ×
                ' 0.75 = 1.2475, and from iptf 8 upward the floor holds the factor at 1.
                hef = 1 + 0.33 * (1 - 0.125 * iptf)
                If hef < 1 Then hef = 1
            Case 3
                'HIGHWAY 2: NYSDOT 1994
                If Val(txtSAL.Text) = 0 Then txtSAL.Text = 32 * conv(unit, 5)
                If Val(txtDAL.Text) = 0 Then txtDAL.Text = 25 * conv(unit, 5)
                If Val(txtTFL.Text) = 0 Then txtTFL.Text = 10 * conv(unit, 2)
                If Val(txtTFW.Text) = 0 Then txtTFW.Text = 20 * conv(unit, 2)
                If (Trim(txtLLDF.Text) <> "") = 0 Then txtLLDF.Text = 1.15
                If Val(txtLANE.Text) = 0 Then txtLANE.Text = 64 * conv(unit, 16)
                hef = 1 + 0.33 * (1 - 0.125 * iptf)
                If hef < 1 Then hef = 1
            Case 4
                'HIGHWAY 3: HIGHWAY1/FHWA TA-5
                If Val(txtSAL.Text) = 0 Then txtSAL.Text = 32 * conv(unit, 5)
                If Val(txtDAL.Text) = 0 Then txtDAL.Text = 25 * conv(unit, 5)
                If Val(txtTFL.Text) = 0 Then txtTFL.Text = 10 * conv(unit, 2)
                If Val(txtTFW.Text) = 0 Then txtTFW.Text = 20 * conv(unit, 2)
                If (Trim(txtLLDF.Text) <> "") = 0 Then txtLLDF.Text = 1.15
                If Val(txtLANE.Text) = 0 Then txtLANE.Text = 64 * conv(unit, 16)
                hef = 1 + 0.33 * (1 - 0.125 * iptf)
                If hef < 1 Then hef = 1
        End Select

        'FOR PENNDOT USE SEPARATE BULLETIN 15 REQUIREMENTS

        If (My.Settings.Agency <> "PennDOT") = 0 Then
            ' Reached only when the Agency setting equals "PennDOT", because the inequality is
            ' then False, which compares equal to 0. The formula reads txtHEF directly, without
            ' the conv(unit, 3) scaling applied to iptf: txtHEF 2 gives 1.3, txtHEF 4 gives 1.2,
            ' and txtHEF 8 gives 1, which the floor lifts to 1.1.
            Dim pennDotHef As Double = 1 + 0.4 * (1 - 0.125 * frmInput2a.txtHEF.Text)
            If pennDotHef < 1.1 Then pennDotHef = 1.1
            ' Replaces the design-code hef through a String round trip into Single, so the final
            ' txtIPTF assignment below writes the same PennDOT figure.
            hef = CSng(CStr(pennDotHef))
            txtIPTF.Text = pennDotHef
        End If

        If ComputeDistributionFactor = 0 Then
            ComputeDistributionFactor = False
        End If

        ' The radio pair mirrors the shared flag; when the compute button is not checked the
        ' user-input button is checked, so one of the two ends up selected, and
        ' rbtnUserInputDistFactor_CheckedChanged writes the choice back.
        rbtnComputeDistFactor.Checked = ComputeDistributionFactor

        If rbtnComputeDistFactor.Checked = 0 Then rbtnUserInputDistFactor.Checked = True

        ' txtIPTF is overwritten on every call unless cbIPTF shows user input, so a typed impact
        ' factor is kept across activations.
        If UCase$(cbIPTF.Text) <> "USER INPUT" Then txtIPTF.Text = hef

    End Sub

    ''' <summary>
    ''' Sets whether txtIPTF can be edited for the chosen source. The PennDOT choice also fills
    ''' txtIPTF with the same formula and 1.1 floor that LoadDefaults uses for the PennDOT agency;
    ''' unless the agency setting is PennDOT, the next LoadDefaults call replaces that value with
    ''' the design-code factor, since only "USER INPUT" is exempt there.
    ''' </summary>
    Private Sub cbIPTF_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbIPTF.SelectedIndexChanged
        Dim hef As Double

        Select Case UCase$(cbIPTF.Text)
            Case "DESIGN CODE"
                txtIPTF.ReadOnly = True
            Case "USER INPUT"
                txtIPTF.ReadOnly = False
            Case "PENNDOT"
                'PENNDOT PUB 15
                '1.1<=IF/100<=1.3
                '1.3=IF/100=1.4
                txtIPTF.ReadOnly = False
                hef = 1 + 0.4 * (1 - 0.125 * frmInput2a.txtHEF.Text)
                If hef < 1.1 Then hef = 1.1
                txtIPTF.Text = hef
        End Select

    End Sub


    ''' <summary>
    ''' Hides rather than closes, so the instance and its entries remain for the next Show.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Only zero or blank boxes are refilled, so the button restores defaults just in boxes the
    ''' user has cleared, while the unit captions are rewritten and txtIPTF is too unless cbIPTF
    ''' shows user input.
    ''' </summary>
    Private Sub cmdDefault_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefault.Click
        LoadDefaults()
    End Sub


    ''' <summary>
    ''' Runs each time the form becomes active, so captions and defaults follow unit or design-code
    ''' changes made on other forms while this one was hidden.
    ''' </summary>
    Private Sub frmLLP1_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        LoadDefaults()
    End Sub


    ''' <summary>
    ''' Closing by the user is cancelled. The form is only hidden, so the instance and its entries
    ''' persist between uses.
    ''' </summary>
    Private Sub frmLLP1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim cancel As Boolean = eventArgs.Cancel
        Dim unloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        ' Other close reasons, such as an application exit or Windows shutdown, keep the incoming
        ' Cancel value, so those closes go ahead.
        If unloadMode = System.Windows.Forms.CloseReason.UserClosing Then cancel = True
        eventArgs.Cancel = cancel
    End Sub


    Private Sub frmLLP1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        LoadDefaults()
    End Sub

    ''' <summary>
    ''' Handles only the user-input button's change but reads the compute button, so the flag and
    ''' the txtLLDF lock follow whichever button ends up checked; txtLLDF is disabled while the
    ''' factor is computed.
    ''' </summary>
    Private Sub rbtnUserInputDistFactor_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnUserInputDistFactor.CheckedChanged

        If rbtnComputeDistFactor.Checked Then
            txtLLDF.Enabled = False
            ComputeDistributionFactor = True
        Else
            txtLLDF.Enabled = True
            ComputeDistributionFactor = False
        End If

    End Sub

    Private Sub txtDAL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDAL.Enter
        basUTIL.HighlightText(txtDAL)
    End Sub

    Private Sub txtDAL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDAL.KeyPress
        ' Each keystroke goes to basUTIL.EditPositiveReal with the box's current text and
        ' selection; the other five boxes make the same call.
        basUTIL.EditPositiveReal(e, txtDAL.Text, txtDAL.SelectedText)
    End Sub

    Private Sub txtDAL_Leave(sender As Object, e As EventArgs) Handles txtDAL.Leave
        hasHighlight = False
    End Sub

    Private Sub txtDAL_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtDAL.MouseUp

        ' False after any Leave, so the first mouse-up in a newly entered box calls HighlightText
        ' again and later clicks in the same box do not.
        If hasHighlight = 0 Then
            basUTIL.HighlightText(txtDAL)
            hasHighlight = True
        End If

    End Sub

    ''' <summary>
    ''' Both boxes run this check so the rule holds whichever is edited last: with txtSAL 32 and
    ''' txtDAL 40 a message is shown and Cancel keeps focus in the box. It runs only when both boxes
    ''' are non-empty, and CDbl throws if either holds text that is not a number.
    ''' </summary>
    Private Sub txtDAL_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDAL.Validating
        Dim cancel As Boolean = eventArgs.Cancel

        If txtDAL.Text <> "" And txtSAL.Text <> "" Then
            If CDbl(txtDAL.Text) > CDbl(txtSAL.Text) Then
                MsgBox(("The axle load for the double axle" & Chr(13) & Chr(10) & "can NOT be greater than the axle for " & Chr(13) & Chr(10) & "the single axle."))
                cancel = True
            End If
        End If

        eventArgs.Cancel = cancel

    End Sub

    Private Sub txtIPTF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIPTF.Enter

        ' Highlights only while the box is editable, since ReadOnly False compares equal to 0.
        If txtIPTF.ReadOnly = 0 Then basUTIL.HighlightText(txtIPTF)

    End Sub

    Private Sub txtIPTF_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPTF.KeyPress
        basUTIL.EditPositiveReal(e, txtIPTF.Text, txtIPTF.SelectedText)
    End Sub

    Private Sub txtIPTF_Leave(sender As Object, e As EventArgs) Handles txtIPTF.Leave
        hasHighlight = False
    End Sub

    Private Sub txtIPTF_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtIPTF.MouseUp

        If hasHighlight = 0 Then
            basUTIL.HighlightText(txtIPTF)
            hasHighlight = True
        End If

    End Sub

    Private Sub txtLANE_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLANE.Enter
        basUTIL.HighlightText(txtLANE)
    End Sub

    Private Sub txtLANE_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLANE.KeyPress
        basUTIL.EditPositiveReal(e, txtLANE.Text, txtLANE.SelectedText)
    End Sub

    Private Sub txtLANE_Leave(sender As Object, e As EventArgs) Handles txtLANE.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLANE_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtLANE.MouseUp

        If hasHighlight = 0 Then
            basUTIL.HighlightText(txtLANE)
            hasHighlight = True
        End If

    End Sub

    Private Sub txtLLDF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLDF.Enter
        basUTIL.HighlightText(txtLLDF)
    End Sub

    Private Sub txtLLDF_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLDF.KeyPress
        basUTIL.EditPositiveReal(e, txtLLDF.Text, txtLLDF.SelectedText)
    End Sub

    Private Sub txtLLDF_Leave(sender As Object, e As EventArgs) Handles txtLLDF.Leave
        hasHighlight = False
    End Sub

    Private Sub txtLLDF_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtLLDF.MouseUp

        If hasHighlight = 0 Then
            basUTIL.HighlightText(txtLLDF)
            hasHighlight = True
        End If

    End Sub

    Private Sub txtSAL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSAL.Enter
        basUTIL.HighlightText(txtSAL)
    End Sub

    Private Sub txtSAL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSAL.KeyPress
        basUTIL.EditPositiveReal(e, txtSAL.Text, txtSAL.SelectedText)
    End Sub


    Private Sub txtSAL_Leave(sender As Object, e As EventArgs) Handles txtSAL.Leave
        hasHighlight = False
    End Sub

    Private Sub txtSAL_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSAL.MouseUp

        If hasHighlight = 0 Then
            basUTIL.HighlightText(txtSAL)
            hasHighlight = True
        End If

    End Sub

    ''' <summary>
    ''' Same rule as txtDAL_Validating, so lowering txtSAL below an existing txtDAL is caught too.
    ''' </summary>
    Private Sub txtSAL_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtSAL.Validating
        Dim cancel As Boolean = eventArgs.Cancel

        If txtDAL.Text <> "" And txtSAL.Text <> "" Then
            If CDbl(txtDAL.Text) > CDbl(txtSAL.Text) Then
                MsgBox(("The axle load for the double axle" & Chr(13) & Chr(10) & "can NOT be greater than the axle for " & Chr(13) & Chr(10) & "the single axle."))
                cancel = True
            End If
        End If

        eventArgs.Cancel = cancel

    End Sub

    Private Sub txtTFL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTFL.Enter
        basUTIL.HighlightText(txtTFL)
    End Sub


    Private Sub txtTFL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTFL.KeyPress
        basUTIL.EditPositiveReal(e, txtTFL.Text, txtTFL.SelectedText)
    End Sub


    Private Sub txtTFL_Leave(sender As Object, e As EventArgs) Handles txtTFL.Leave
        hasHighlight = False
    End Sub

    Private Sub txtTFL_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtTFL.MouseUp

        If hasHighlight = 0 Then
            basUTIL.HighlightText(txtTFL)
            hasHighlight = True
        End If

    End Sub

    Private Sub txtTFW_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTFW.Enter
        basUTIL.HighlightText(txtTFW)
    End Sub


    Private Sub txtTFW_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTFW.KeyPress
        basUTIL.EditPositiveReal(e, txtTFW.Text, txtTFW.SelectedText)
    End Sub


    ''' <summary>
    ''' Clearing the shared flag here lets the next box entered get its first-click highlight.
    ''' </summary>
    Private Sub txtTFW_Leave(sender As Object, e As EventArgs) Handles txtTFW.Leave
        hasHighlight = False
    End Sub

    Private Sub txtTFW_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtTFW.MouseUp

        If hasHighlight = 0 Then
            basUTIL.HighlightText(txtTFW)
            hasHighlight = True
        End If

    End Sub

End Class
