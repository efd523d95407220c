' Handles input events for a set of numeric text boxes and a pair of option buttons. Most boxes
' follow one pattern: Enter calls HighlightText, KeyPress passes each key to EditPositiveReal,
' Leave clears the shared hasHighlight flag, and MouseUp calls HighlightText again, but only once
' per visit. Load-factor boxes copy their text into per-design arrays, keyed by the item data of
' cbDesign's current entry, and then call CheckLoadFactors. Depth boxes blank frmLLP1.txtIPTF and
' set bFillDepthChanged. Option Strict Off is needed because the option handlers read Checked from
' an Object sender through late binding.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmInput2a
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index is 0 when the sender has just become checked and 1 when it has just been unchecked.
    ''' Only the 0 case acts, so unchecking optNo changes nothing. The controls are disabled only at
    ''' the moment optNo itself becomes checked.
    ''' </summary>
    Private Sub optNo_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optNo.CheckedChanged
        Dim Index As Integer
        ' eventSender is typed Object, so Checked is looked up at run time. This compiles only
        ' under Option Strict Off, and it raises a run-time error if the sender has no Checked
        ' member.
        If eventSender.Checked Then
            Index = 0
        Else
            Index = 1
        End If
        ' Disables both entry boxes and both captions in one step, so the captions always match
        ' the boxes afterwards. Text already typed in txtVAF and txtHAF is kept, not cleared.
        If Index = 0 Then
            txtVAF.Enabled = False
            txtHAF.Enabled = False
            lblVAF.Enabled = False
            lblHAF.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors optNo_CheckedChanged with the same Index test, so only the option that becomes
    ''' checked runs its branch. As a result, the enabled state of the four VAF/HAF controls follows
    ''' whichever of the two options was checked last.
    ''' </summary>
    Private Sub optYes_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optYes.CheckedChanged
        Dim Index As Integer
        If eventSender.Checked Then
            Index = 0
        Else
            Index = 1
        End If
        ' Re-enables the four controls that optNo's handler turned off. Values left in the boxes
        ' while they were disabled come back unchanged.
        If Index = 0 Then
            txtVAF.Enabled = True
            txtHAF.Enabled = True
            lblVAF.Enabled = True
            lblHAF.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' HighlightText runs on every arrival of focus, whether by Tab or by a click. On a click the
    ''' MouseUp handler below makes the same call a second time.
    ''' </summary>
    Private Sub txtBA_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBA.Enter
        Call HighlightText(txtBA)
    End Sub
    ''' <summary>
    ''' Passes every keystroke to EditPositiveReal together with the event args, the full current
    ''' text and the selected text. This handler adds no rule of its own, so what may be typed here
    ''' is decided entirely inside that routine. Every box in this file that calls it gets the same
    ''' rules.
    ''' </summary>
    Private Sub txtBA_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBA.KeyPress
        Call EditPositiveReal(e, txtBA.Text, txtBA.SelectedText)
    End Sub
    ''' <summary>
    ''' hasHighlight is a single flag shared by every box in this file, not one per box. Clearing it
    ''' when focus leaves means the next box to get a mouse-up will highlight once, whichever box
    ''' that is.
    ''' </summary>
    Private Sub txtBA_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBA.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' Trace of a click into txtBA: Enter calls HighlightText, then MouseUp finds hasHighlight
    ''' False, calls HighlightText again and sets the flag True. A second click in txtBA finds True
    ''' and does nothing, so that click places the caret normally. Tabbing away runs Leave, which
    ''' resets the flag for the next box.
    ''' </summary>
    Private Sub txtBA_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBA.MouseUp
        If hasHighlight Then

        Else

            ' This reselects the text after the click's own mouse-down, so the first click into
            ' the box ends with the text highlighted rather than with a bare caret.
            Call HighlightText(txtBA)
            hasHighlight = True

        End If

    End Sub
    ''' <summary>
    ''' Uses the same highlight-on-entry pattern as txtBA. Each box wires its own handlers instead
    ''' of sharing one, so any change to the pattern has to be repeated for every box.
    ''' </summary>
    Private Sub txtBAFPWR_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBAFPWR.Enter
        Call HighlightText(txtBAFPWR)
    End Sub
    Private Sub txtBAFPWR_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBAFPWR.KeyPress
        ' Passes the key to the same routine as the other boxes, with txtBAFPWR's own text and
        ' selection.
        Call EditPositiveReal(e, txtBAFPWR.Text, txtBAFPWR.SelectedText)
    End Sub
    Private Sub txtBAFPWR_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBAFPWR.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' Same once-per-visit check as txtBA. Because the flag is shared, it is the Leave of whichever
    ''' box had focus before that lets this box highlight on its first click.
    ''' </summary>
    Private Sub txtBAFPWR_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBAFPWR.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtBAFPWR)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtBRW1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBRW1.Enter
        Call HighlightText(txtBRW1)
    End Sub
    Private Sub txtBRW1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBRW1.KeyPress
        ' Key screening for txtBRW1 is identical to the other boxes. The routine sees only this
        ' box's text and selection, not any other field.
        Call EditPositiveReal(e, txtBRW1.Text, txtBRW1.SelectedText)
    End Sub
    Private Sub txtBRW1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBRW1.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' After the first click sets hasHighlight, further clicks in txtBRW1 leave the caret where the
    ''' user clicked until focus moves elsewhere.
    ''' </summary>
    Private Sub txtBRW1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBRW1.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtBRW1)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtBRW1_ULS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBRW1_ULS.Enter
        Call HighlightText(txtBRW1_ULS)
    End Sub
    Private Sub txtBRW1_ULS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBRW1_ULS.KeyPress
        ' Keys for txtBRW1_ULS pass through the same EditPositiveReal call. Nothing here ties this
        ' box's value to txtBRW1's.
        Call EditPositiveReal(e, txtBRW1_ULS.Text, txtBRW1_ULS.SelectedText)
    End Sub
    Private Sub txtBRW1_ULS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBRW1_ULS.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' Same single-highlight logic as the other boxes, driven by the shared hasHighlight flag.
    ''' </summary>
    Private Sub txtBRW1_ULS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBRW1_ULS.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtBRW1_ULS)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtBRW2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBRW2.Enter
        Call HighlightText(txtBRW2)
    End Sub
    Private Sub txtBRW2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBRW2.KeyPress
        ' Passes the key with txtBRW2's text and current selection.
        Call EditPositiveReal(e, txtBRW2.Text, txtBRW2.SelectedText)
    End Sub
    Private Sub txtBRW2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBRW2.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' The first mouse-up after entry highlights the text and sets the flag; later mouse-ups in
    ''' this visit do nothing.
    ''' </summary>
    Private Sub txtBRW2_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBRW2.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtBRW2)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtBRW2_ULS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBRW2_ULS.Enter
        Call HighlightText(txtBRW2_ULS)
    End Sub
    Private Sub txtBRW2_ULS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBRW2_ULS.KeyPress
        ' txtBRW2_ULS uses the same key routine as txtBRW2, so both accept the same characters.
        Call EditPositiveReal(e, txtBRW2_ULS.Text, txtBRW2_ULS.SelectedText)
    End Sub
    Private Sub txtBRW2_ULS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBRW2_ULS.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' Same shared-flag logic as the other boxes.
    ''' </summary>
    Private Sub txtBRW2_ULS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBRW2_ULS.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtBRW2_ULS)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtDF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDF.Enter
        Call HighlightText(txtDF)
    End Sub
    Private Sub txtDF_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDF.KeyPress
        ' Depth input; keys are screened like every other box. The TextChanged handler below
        ' reacts to whatever text gets through.
        Call EditPositiveReal(e, txtDF.Text, txtDF.SelectedText)
    End Sub
    Private Sub txtDF_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDF.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' Once-per-visit highlight, as for the other boxes.
    ''' </summary>
    Private Sub txtDF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDF.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtDF)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtDF_RLS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDF_RLS.Enter
        Call HighlightText(txtDF_RLS)
    End Sub
    Private Sub txtDF_RLS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDF_RLS.KeyPress
        ' Keys for txtDF_RLS go through the same check as txtDF.
        Call EditPositiveReal(e, txtDF_RLS.Text, txtDF_RLS.SelectedText)
    End Sub
    Private Sub txtDF_RLS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDF_RLS.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' Same highlight logic; the flag is reset only by a Leave handler.
    ''' </summary>
    Private Sub txtDF_RLS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDF_RLS.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtDF_RLS)
            hasHighlight = True

        End If

    End Sub
    ''' <summary>
    ''' TextChanged fires when Text is assigned in code as well as when the user types. So loading a
    ''' value into this box also blanks frmLLP1.txtIPTF and sets the flag.
    ''' </summary>
    Private Sub txtDF_RLS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDF_RLS.TextChanged
        ' Uses frmLLP1 by its form name, so this clears txtIPTF on that form's default instance.
        ' After any change to this depth the box stays empty until something fills it again.
        frmLLP1.txtIPTF.Text = ""
        ' The flag is set True here but never reset in this file. Clearing it is left to whatever
        ' code reads it.
        bFillDepthChanged = True
    End Sub
    ''' <summary>
    ''' txtDF, txtDF_RLS, txtDF_ULS and txtHEF all run these same two steps, so a change to any one
    ''' of the four marks the fill depth as changed.
    ''' </summary>
    Private Sub txtDF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDF.TextChanged
        frmLLP1.txtIPTF.Text = ""
        bFillDepthChanged = True
    End Sub
    Private Sub txtDF_ULS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDF_ULS.Enter
        Call HighlightText(txtDF_ULS)
    End Sub
    Private Sub txtDF_ULS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDF_ULS.KeyPress
        ' Same key screening as the other depth boxes.
        Call EditPositiveReal(e, txtDF_ULS.Text, txtDF_ULS.SelectedText)
    End Sub
    Private Sub txtDF_ULS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDF_ULS.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' Same shared-flag highlight logic.
    ''' </summary>
    Private Sub txtDF_ULS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDF_ULS.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtDF_ULS)
            hasHighlight = True

        End If

    End Sub
    ''' <summary>
    ''' Same invalidation as txtDF: frmLLP1.txtIPTF is cleared first, then the flag is raised.
    ''' </summary>
    Private Sub txtDF_ULS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDF_ULS.TextChanged
        frmLLP1.txtIPTF.Text = ""
        bFillDepthChanged = True
    End Sub
    Private Sub txtDLMS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLMS.Enter
        Call HighlightText(txtDLMS)
    End Sub
    Private Sub txtDLMS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLMS.KeyPress
        ' Load-factor input; keys go through EditPositiveReal before TextChanged stores the
        ' result.
        Call EditPositiveReal(e, txtDLMS.Text, txtDLMS.SelectedText)
    End Sub
    Private Sub txtDLMS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDLMS.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDLMS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLMS.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtDLMS)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtDLMS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLMS.TextChanged
        ' VB6.GetItemData returns the integer stored with the selected cbDesign entry, not the
        ' entry's position, so the array slot follows that stored value. Example: if the entry at
        ' SelectedIndex 2 carries item data 5, the text goes to aDLMS(5). This requires cbDesign
        ' to have a selection whose item data is a valid index into aDLMS.
        aDLMS(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtDLMS.Text
        ' The array is written before CheckLoadFactors is called, so that routine runs after the
        ' new value has been stored for the current design.
        Call CheckLoadFactors()
    End Sub
    Private Sub txtDLMSm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLMSm.KeyPress
        ' txtDLMSm has KeyPress, Leave and MouseUp handlers in this file but no Enter handler.
        ' Here its text is highlighted only on the first mouse-up, not when the user tabs in.
        Call EditPositiveReal(e, txtDLMSm.Text, txtDLMSm.SelectedText)
    End Sub
    Private Sub txtDLMSm_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDLMSm.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDLMSm_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLMSm.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtDLMSm)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtDLMSm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLMSm.TextChanged
        ' Stores into aDLMSm under the same design key as txtDLMS, so each design keeps the two
        ' values in separate arrays at the same index.
        aDLMSm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtDLMSm.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtDLT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLT.Enter
        Call HighlightText(txtDLT)
    End Sub
    Private Sub txtDLT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLT.KeyPress
        ' Keys for txtDLT are screened the same way as the other load-factor boxes.
        Call EditPositiveReal(e, txtDLT.Text, txtDLT.SelectedText)
    End Sub
    Private Sub txtDLT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDLT.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDLT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLT.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtDLT)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtDLT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLT.TextChanged
        ' The design key is read at the moment of the change. If the user switches cbDesign and
        ' then edits, the edit is stored under the newly selected design.
        aDLT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtDLT.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtDLTm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDLTm.KeyPress
        ' Like txtDLMSm, this box gets no highlight on keyboard entry from this file; only its
        ' MouseUp handler highlights.
        Call EditPositiveReal(e, txtDLTm.Text, txtDLTm.SelectedText)
    End Sub
    Private Sub txtDLTm_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDLTm.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDLTm_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDLTm.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtDLTm)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtDLTm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDLTm.TextChanged
        ' Stores the value per design in aDLTm and then calls CheckLoadFactors, the same sequence
        ' as txtDLT.
        aDLTm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtDLTm.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtDT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDT.Enter
        Call HighlightText(txtDT)
    End Sub
    Private Sub txtDT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDT.KeyPress
        ' Same key routine as the other load-factor boxes.
        Call EditPositiveReal(e, txtDT.Text, txtDT.SelectedText)
    End Sub
    Private Sub txtDT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDT.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDT.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtDT)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtDT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDT.TextChanged
        ' The raw Text string is what gets stored. Under Option Strict Off, any conversion to the
        ' array's element type happens implicitly at this assignment.
        aDT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtDT.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtFlexure_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlexure.Enter
        Call HighlightText(txtFlexure)
    End Sub
    Private Sub txtFlexure_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFlexure.KeyPress
        ' Keys for txtFlexure pass through EditPositiveReal like every other box.
        Call EditPositiveReal(e, txtFlexure.Text, txtFlexure.SelectedText)
    End Sub
    Private Sub txtFlexure_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFlexure.Leave
        hasHighlight = False
    End Sub
    Private Sub txtFlexure_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFlexure.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtFlexure)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtFlexure_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFlexure.TextChanged
        ' Stores the text per design in aFlexure, then calls CheckLoadFactors, the same sequence
        ' as the other load-factor boxes.
        aFlexure(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtFlexure.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtHAF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHAF.Enter
        ' txtHAF is one of the controls the option pair enables and disables. A disabled box
        ' cannot receive focus or keys, so these handlers run only while it is enabled.
        Call HighlightText(txtHAF)
    End Sub
    Private Sub txtHAF_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHAF.KeyPress
        ' Keys are screened only while the box is enabled, which the option handlers tie to optYes
        ' being the last option checked.
        Call EditPositiveReal(e, txtHAF.Text, txtHAF.SelectedText)
    End Sub
    Private Sub txtHAF_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHAF.Leave
        hasHighlight = False
    End Sub
    Private Sub txtHAF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtHAF.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtHAF)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtHEF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHEF.Enter
        Call HighlightText(txtHEF)
    End Sub
    Private Sub txtHEF_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHEF.KeyPress
        ' Same key routine as the depth boxes.
        Call EditPositiveReal(e, txtHEF.Text, txtHEF.SelectedText)
    End Sub
    Private Sub txtHEF_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHEF.Leave
        hasHighlight = False
    End Sub
    Private Sub txtHEF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtHEF.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtHEF)
            hasHighlight = True

        End If
    End Sub
    ''' <summary>
    ''' Editing txtHEF has the same effect as editing the txtDF boxes: frmLLP1.txtIPTF is blanked
    ''' and bFillDepthChanged is set.
    ''' </summary>
    Private Sub txtHEF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHEF.TextChanged
        frmLLP1.txtIPTF.Text = ""
        bFillDepthChanged = True
    End Sub
    Private Sub txtHSL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHSL.Enter
        Call HighlightText(txtHSL)
    End Sub
    Private Sub txtHSL_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHSL.KeyPress
        ' txtHSL's keys are screened, but this box has no TextChanged handler in this file, so its
        ' edits neither touch the per-design arrays nor set the fill-depth flag.
        Call EditPositiveReal(e, txtHSL.Text, txtHSL.SelectedText)
    End Sub
    Private Sub txtHSL_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHSL.Leave
        hasHighlight = False
    End Sub
    Private Sub txtHSL_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtHSL.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtHSL)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtIBSP_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIBSP.Enter
        Call HighlightText(txtIBSP)
    End Sub
    Private Sub txtIBSP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIBSP.KeyPress
        ' txtIBSP, like txtHSL, has only the focus, key and mouse handlers here; no change handler
        ' reacts to its text.
        Call EditPositiveReal(e, txtIBSP.Text, txtIBSP.SelectedText)
    End Sub
    Private Sub txtIBSP_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIBSP.Leave
        hasHighlight = False
    End Sub
    Private Sub txtIBSP_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIBSP.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtIBSP)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtInstType_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        hasHighlight = False
    End Sub
    Private Sub txtIPT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIPT.Enter
        Call HighlightText(txtIPT)
    End Sub
    Private Sub txtIPT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPT.KeyPress
        ' Load-factor input; keys are checked first, then TextChanged stores the text per design.
        Call EditPositiveReal(e, txtIPT.Text, txtIPT.SelectedText)
    End Sub
    Private Sub txtIPT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIPT.Leave
        hasHighlight = False
    End Sub
    Private Sub txtIPT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIPT.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtIPT)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtIPT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIPT.TextChanged
        ' Writes to aIPT at the slot given by the item data of the selected cbDesign entry. This
        ' assumes an entry is selected when the text changes.
        aIPT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtIPT.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtIPTm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPTm.KeyPress
        ' No Enter handler is wired to txtIPTm here, so highlighting comes only from its MouseUp
        ' handler.
        Call EditPositiveReal(e, txtIPTm.Text, txtIPTm.SelectedText)
    End Sub
    Private Sub txtIPTm_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIPTm.Leave
        hasHighlight = False
    End Sub
    Private Sub txtIPTm_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtIPTm.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtIPTm)
            hasHighlight = True

        End If

    End Sub
    Private Sub txtIPTm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIPTm.TextChanged
        ' Stores the value per design in aIPTm and then calls CheckLoadFactors, matching txtIPT's
        ' sequence.
        aIPTm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtIPTm.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtLA_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLA.Enter
        Call HighlightText(txtLA)
    End Sub
    Private Sub txtLA_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLA.KeyPress
        ' Same key screening as every other box.
        Call EditPositiveReal(e, txtLA.Text, txtLA.SelectedText)
    End Sub
    Private Sub txtLA_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLA.Leave
        hasHighlight = False
    End Sub
    Private Sub txtLA_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLA.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtLA)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtLCWF_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLCWF.Enter
        Call HighlightText(txtLCWF)
    End Sub
    Private Sub txtLCWF_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLCWF.KeyPress
        ' Keys for txtLCWF use the shared EditPositiveReal routine.
        Call EditPositiveReal(e, txtLCWF.Text, txtLCWF.SelectedText)
    End Sub
    Private Sub txtLCWF_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLCWF.Leave
        hasHighlight = False
    End Sub
    Private Sub txtLCWF_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLCWF.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtLCWF)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtLCWF_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLCWF.TextChanged
        ' Same store-then-check sequence as the other load-factor boxes, here into aLCWF.
        aLCWF(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtLCWF.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtLLMS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLMS.Enter
        Call HighlightText(txtLLMS)
    End Sub
    Private Sub txtLLMS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLMS.KeyPress
        ' Same key routine as the other load-factor boxes.
        Call EditPositiveReal(e, txtLLMS.Text, txtLLMS.SelectedText)
    End Sub
    Private Sub txtLLMS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLLMS.Leave
        hasHighlight = False
    End Sub
    Private Sub txtLLMS_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLMS.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtLLMS)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtLLMS_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLMS.TextChanged
        ' Stores the value per design in aLLMS, then calls CheckLoadFactors.
        aLLMS(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtLLMS.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtLLMSm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLMSm.KeyPress
        ' Again no Enter handler here; only MouseUp highlights this box.
        Call EditPositiveReal(e, txtLLMSm.Text, txtLLMSm.SelectedText)
    End Sub
    Private Sub txtLLMSm_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLLMSm.Leave
        hasHighlight = False
    End Sub
    Private Sub txtLLMSm_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLMSm.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtLLMSm)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtLLMSm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLMSm.TextChanged
        ' Uses the same design key as txtLLMS, so aLLMS and aLLMSm stay paired by index.
        aLLMSm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtLLMSm.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtLLT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLT.Enter
        Call HighlightText(txtLLT)
    End Sub
    Private Sub txtLLT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLT.KeyPress
        ' Same key screening as the other boxes.
        Call EditPositiveReal(e, txtLLT.Text, txtLLT.SelectedText)
    End Sub
    Private Sub txtLLT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLLT.Leave
        hasHighlight = False
    End Sub
    Private Sub txtLLT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLT.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtLLT)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtLLT_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLT.TextChanged
        ' Stores the value per design in aLLT, then calls CheckLoadFactors.
        aLLT(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtLLT.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtLLTm_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLLTm.KeyPress
        ' No Enter handler here either; only MouseUp highlights this box.
        Call EditPositiveReal(e, txtLLTm.Text, txtLLTm.SelectedText)
    End Sub
    Private Sub txtLLTm_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLLTm.Leave
        hasHighlight = False
    End Sub
    Private Sub txtLLTm_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLLTm.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtLLTm)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtLLTm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLLTm.TextChanged
        ' Writes aLLTm under the current design's item data, then calls CheckLoadFactors, like
        ' every other load-factor box.
        aLLTm(VB6.GetItemData(cbDesign, cbDesign.SelectedIndex)) = txtLLTm.Text
        Call CheckLoadFactors()
    End Sub
    Private Sub txtLPAB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLPAB.Enter
        Call HighlightText(txtLPAB)
    End Sub
    Private Sub txtLPAB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPAB.KeyPress
        ' txtLPAB has no TextChanged handler in this file, so its keys are screened but its value
        ' is not copied anywhere here.
        Call EditPositiveReal(e, txtLPAB.Text, txtLPAB.SelectedText)
    End Sub
    Private Sub txtLPAB_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLPAB.Leave
        hasHighlight = False
    End Sub
    Private Sub txtLPAB_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLPAB.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtLPAB)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtLPAT_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLPAT.Enter
        Call HighlightText(txtLPAT)
    End Sub
    Private Sub txtLPAT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPAT.KeyPress
        ' Same as txtLPAB: the key is screened, but no change handler in this file stores the
        ' value.
        Call EditPositiveReal(e, txtLPAT.Text, txtLPAT.SelectedText)
    End Sub
    Private Sub txtLPAT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLPAT.Leave
        hasHighlight = False
    End Sub
    Private Sub txtLPAT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLPAT.MouseUp
        If hasHighlight Then

        Else

            Call HighlightText(txtLPAT)
            hasHighlight = True

        End If
    End Sub
    Private Sub txtLPC_ULS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLPC_ULS.Enter
        Call HighlightText(txtLPC_ULS)
    End Sub
    Private Sub txtLPC_ULS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLPC_ULS.KeyPress
        ' Keys for txtLPC_ULS use the same EditPositiveReal call as the other boxes.
        Call EditPositiveReal(e, txtLPC_ULS.Text, txtLPC_ULS.SelectedText)
    End Sub
    Private Sub txtLPC_ULS_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLPC_ULS.Leave
        ' Resets the shared flag so the next box to be clicked highlights on its first mouse-up.
        hasHighlight = False
    End Sub
End Class
