' Computes and shows stirrup data for up to two pipe sections, invert as section 1 and crown as
' section 2, and lets the user change yield stress and spacing. On load, ProcessPipeStir reads
' PIPESHR.DAT twice: once to count lines and choose which sections to handle, then to read seven
' numbers per section into the form-level arrays. DisplayStirrup shows one section's array values
' converted through conv(unit, …). The Validating handlers write accepted edits back into the same
' arrays in base units, recompute the section, and redisplay it. The form refuses a user close
' unless the application is unloading, so it is dismissed by hiding.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Friend Class frmStirrup
	Inherits System.Windows.Forms.Form

    Public mHTMLHelp As New PipeCar_Redux.HTMLHelp
    Private hasHighlight As Boolean = False

    ''' <summary>
    ''' Shared loop counter; after ProcessPipeStir's first pass it holds the number of lines read,
    ''' from 0 to 4.
    ''' </summary>
    Private X As Integer

    ''' <summary>
    ''' Up to four lines from the first pass over the file; only TS(1) is read afterwards, when
    ''' exactly two lines were found.
    ''' </summary>
    Dim TS(4) As String
    Dim SV As String
	''' <summary>
	''' START and FINISH bound the section numbers loaded and the range the navigation buttons cycle
	''' through.
	''' </summary>
	Dim START As Integer
    Dim FINISH As Integer
	Dim Stirrup_START As String
	Dim Stirrup_Center(4) As String
    	
	''' <summary>
	''' Per-section arrays, indexed by section number; only START to FINISH are filled.
	''' </summary>
	Dim SECT(4) As Double
	Dim dist(4) As Double
	Dim DSGNFCTR(4) As Double
	Dim SPCNG(4) As Double
	Dim DUMM(4) As Double
	Dim STIRFLG(4) As Double
	Dim CIRCUM(4) As Double
	Dim NUMLIN(4) As Integer
	Dim AV(4) As Double
	Dim WallTooThin(4) As Boolean
	Dim SPMAX As Double
	Dim SPMAXM(4) As Double
	Dim THRU As Short
    ''' <summary>
    ''' Yield stress in base units, shared by every section; each AV divides by sFV * 1000.
    ''' </summary>
    Dim sFV As Double
    ''' <summary>
    ''' Section currently displayed, the index passed to DisplayStirrup.
    ''' </summary>
    Dim curM As Integer

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextPage.Click
        ' Wraps past FINISH back to 1, not to START.
        curM = curM + 1
        If (curM > FINISH) Then curM = 1
        DisplayStirrup(curM)
    End Sub

    Private Sub cmdPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevious.Click
        curM = curM - 1
        If (curM < 1) Then curM = FINISH
        DisplayStirrup(curM)
    End Sub


    Private Sub frmStirrup_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        SetUnits()
    End Sub

    Private Sub frmStirrup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' When gSKIPPROCESSING is set, nothing is computed or displayed.
        If (gSKIPPROCESSING) Then
            Exit Sub
        End If

        SetUnits()
        '   Set help window to this form name
        mHTMLHelp.InitHelpWrapper(Me)

        lblSectNo.Visible = False

        ' Must run before DisplayStirrup, which only reads the arrays this fills.
        ProcessPipeStir()

        curM = START
        DisplayStirrup(curM)

        ' With a single section, as when the file has exactly two lines, both navigation buttons
        ' are hidden.
        cmdNextPage.Visible = (START <> FINISH)
        cmdPrevious.Visible = (START <> FINISH)

    End Sub

    Public Sub SetUnits()

        ' Each label takes the same unit code that DisplayStirrup passes to conv for that
        ' quantity, so the captions match the displayed values.
        lblFV.Text = conver(unit, 17)
        lblSpacing.Text = conver(unit, 2)
        lblAV.Text = conver(unit, 21) + "/line"

    End Sub

    Public Sub LoadMyDefaults()

        SetFormVals()

    End Sub

   
    Public Sub SetFormVals()

    End Sub

    Private Sub frmStirrup_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        '   Cancel application termination
        If (Not gbAppUnloading And UnloadMode = CloseReason.UserClosing) Then
            Cancel = True
        End If

        eventArgs.Cancel = Cancel
    End Sub

	Public Sub ProcessPipeStir()

		Dim M As Integer

        ' Any failing statement, such as an open or a read, is skipped and the code carries on
        ' with whatever the arrays already hold.
        On Error GoTo ErrHandler

        FileOpen(1, GetDataDir() & "\PIPESHR.DAT", OpenMode.Input)

        For X = 1 To 4
            If (EOF(1)) Then Exit For
            TS(X) = LineInput(1)
        Next
        ' If the loop ran to the end, X is 5 and becomes 4; if it exited at EOF on pass k, X is k
        ' and becomes k - 1, so X is always the count read.
        X = X - 1
        FileClose(1)

        START = 1
        FINISH = 2

        ' Zero, one, three or four lines keep sections 1 and 2. Two lines select a single section,
        ' given by the first character of the first line, e.g. "2…" gives START = FINISH = 2.
        If (X = 1 Or X = 0) Then
        ElseIf (X = 2) Then
            START = Val(VB.Left(TS(1), 1))
            FINISH = START
        End If

        ' Reopened so the numeric reads start at the top of the file.
        FileOpen(1, GetDataDir() & "\PIPESHR.DAT", OpenMode.Input)
        For M = START To FINISH
            ' The stress resets to 40 base units each time the file is processed.
            If M = START Then sFV = 40
            If M = 1 Then
                Stirrup_START = "INVERT"
            Else
                Stirrup_START = " CROWN"
            End If

            ' This label, not Stirrup_START, is what DisplayStirrup puts into cboStart.
            Stirrup_Center(M) = IIf(M = 1, "INVERT", "CROWN")
            Input(1, SECT(M))
            Input(1, dist(M))
            Input(1, DSGNFCTR(M))
            Input(1, SPCNG(M))
            Input(1, DUMM(M))
            Input(1, STIRFLG(M))
            Input(1, CIRCUM(M))

            ' SPMAX keeps the unrounded spacing, kept per section in SPMAXM as the upper limit in
            ' txtSpacing_Validating. It is overwritten on each pass, so it holds the last
            ' section's value.
            SPMAX = SPCNG(M)
            SPMAXM(M) = SPMAX
            ' Rounds the spacing down to a half unit: 7.8 gives Int 7, and 0.8 >= 0.5 gives 7.5,
            ' while 7.3 gives 7.
            SPCNG(M) = Int(SPCNG(M))
            If (SPMAX - SPCNG(M)) >= 0.5 Then SPCNG(M) = SPCNG(M) + 0.5
            ' A rounded spacing below 1 shows lblWallTooThin for this section.
            If (SPCNG(M) < 1) Then
                WallTooThin(M) = True
            Else
                WallTooThin(M) = False
            End If
            ' Example: DSGNFCTR 2000, SPCNG 7.5 and sFV 40 give 15000 / 40000 = 0.375.
            AV(M) = DSGNFCTR(M) * SPCNG(M) / (sFV * 1000)

            ' Lines along the distance are dist / spacing + 1, plus one more unless the quotient
            ' is whole. dist 30 at 7.5 gives Int(5) + 1 = 6, but 5 = 6 - 1, so the result is 5.
            ' dist 32 gives 5.27, which stays at 6.
            NUMLIN(M) = Int((dist(M) / SPCNG(M)) + 1) + 1
            If ((dist(M) / SPCNG(M) + 1) = (NUMLIN(M) - 1)) Then NUMLIN(M) = NUMLIN(M) - 1

            ' When STIRFLG is 1, the count comes from the circumference instead: half of
            ' Int(CIRCUM / SPCNG) + 1, rounded down for the invert and up for the crown. CIRCUM 90
            ' at 7.5 gives 13 / 2 = 6.5, so 6 for the invert and 7 for the crown.
            If (STIRFLG(M) = 1.0#) Then
                If (M = 1) Then
                    NUMLIN(M) = Int((Int(CIRCUM(M) / SPCNG(M)) + 1) / 2)
                    If (NUMLIN(M) - Int(NUMLIN(M)) = 0.5) Then
                        NUMLIN(M) = NUMLIN(M) - 0.5
                    End If
                End If

                If (M = 2) Then
                    ' -Int(-x) is the ceiling of x.
                    NUMLIN(M) = -Int(-((Int(CIRCUM(M) / SPCNG(M)) + 1) / 2))
                    If (NUMLIN(M) - Int(NUMLIN(M)) = 0.5) Then
                        NUMLIN(M) = NUMLIN(M) + 0.5
                    End If
                End If
            End If

            ' Every section gets at least 6 lines, whichever formula was used.
            If (NUMLIN(M) < 6) Then NUMLIN(M) = 6
            THRU = 0
        Next
        FileClose(1)

        Exit Sub

ErrHandler:
        Resume Next


    End Sub

    ''' <summary>
    ''' Every value is stored in base units and multiplied by its conv factor only for display; tmpM
    ''' selects the section, and the caption uses curM.
    ''' </summary>
    Sub DisplayStirrup(ByRef tmpM As Integer)

        lblSectNo.Visible = True

        lblSectNo.Text = ("Section - ") & (curM)
        txtFV.Text = VB6.Format((sFV * conv(unit, 17)), "0.00")
        txtAV.Text = VB6.Format((AV(tmpM) * conv(unit, 21)), "0.000")
        txtNumLines.Text = VB6.Format(NUMLIN(tmpM), "0.0")
        txtSpacing.Text = VB6.Format((SPCNG(tmpM) * conv(unit, 2)), "0.00")
        cboStart.Text = Stirrup_Center(tmpM)
        lblWallTooThin.Visible = WallTooThin(tmpM)

    End Sub


    Private Sub txtFV_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFV.Leave
        hasHighlight = False

    End Sub

    Private Sub txtFV_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtFV.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim TOS As Integer
        Dim minfv As Single
        Dim maxfv As Single
        If unit = 1 Then
            If (Val(txtFV.Text) < 10#) Then
                MsgBox("Minimum yield stress value is 10.")
                Cancel = True
                ' Jumping past the maximum check means only one message is shown.
                If Cancel Then GoTo Hell
            End If
            If (Val(txtFV.Text) > 75#) Then
                MsgBox("Maximum yield stress value is 75.")
                Cancel = True
            End If
Hell:       If Cancel = False Then GoTo OK

            GoTo Done

        End If

        ' minfv holds the 75 limit converted to the current unit and is compared as the maximum,
        ' and maxfv holds the converted 10 and is compared as the minimum.
        minfv = RoundToNearest((75# * conv(unit, 17)), 1, 0)
        maxfv = RoundToNearest((10# * conv(unit, 17)), 1, 1)

        If (Val(txtFV.Text) < maxfv) Then
            MsgBox("Minimum yield stress value is " & maxfv & ".")
            Cancel = True
            If Cancel Then GoTo Help
        End If
        If (Val(txtFV.Text) > minfv) Then
            MsgBox("Maximum yield stress value is " & minfv & ".")
            Cancel = True
        End If
Help: If Cancel = False Then GoTo OK

        GoTo Done

OK:
        TOS = curM
        ' Converted back to base units. Every loaded section's AV is recomputed with the new
        ' stress.
        sFV = (Val(txtFV.Text) / conv(unit, 17))
        ' Stress is shared, so the AV of each loaded section is recomputed, not just the displayed
        ' one.
        For TOS = START To FINISH
            AV(TOS) = DSGNFCTR(TOS) * SPCNG(TOS) / (sFV * 1000)
        Next
        DisplayStirrup(curM)
Done:
        eventArgs.Cancel = Cancel

End Sub

Private Sub txtSpacing_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpacing.Leave
        hasHighlight = False
End Sub

Private Sub txtSpacing_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtSpacing.Validating
    Dim Cancel As Boolean = eventArgs.Cancel
        Dim TOS As Integer

        Dim minspace As Single

        If unit = 1 Then

            ' The upper limit is the unrounded spacing read from the file for this section; the
            ' lower limit is 1 base unit.
            minspace = SPMAXM(curM)
            If (Val(txtSpacing.Text) < 1#) Then
                MsgBox("Minimum spacing value is 1.")
                Cancel = True
                If Cancel Then GoTo HelpMe
            End If
            If (Val(txtSpacing.Text) > minspace) Then
                MsgBox("Maximum spacing value is " & minspace & ".")
                Cancel = True
            End If
            ' With unit 1 the converted checks below are skipped; the unit 1 result goes straight
            ' to the shared apply step.
            GoTo HelpMe
        End If

        minspace = SPMAXM(curM) * conv(unit, 2)

        If (Val(txtSpacing.Text) < 1# * conv(unit, 2)) Then
            MsgBox("Minimum spacing value is " & (1# * conv(unit, 2)) & ".")
            Cancel = True
            If Cancel Then GoTo HelpMe
        End If
        If (Val(txtSpacing.Text) > minspace) Then
            MsgBox("Maximum spacing value is " & minspace & ".")
            Cancel = True
        End If

HelpMe:
        If Cancel = False Then
            TOS = curM
            ' The entered spacing is stored in base units as typed, without the half-unit rounding
            ' applied at load.
            SPCNG(TOS) = Val(txtSpacing.Text) / conv(unit, 2)
            AV(TOS) = DSGNFCTR(TOS) * SPCNG(TOS) / (sFV * 1000)
            ' Same line-count rules as in ProcessPipeStir, applied to this section only.
            NUMLIN(TOS) = Int((dist(TOS) / SPCNG(TOS)) + 1) + 1
            If ((dist(TOS) / SPCNG(TOS) + 1) = (NUMLIN(TOS) - 1)) Then NUMLIN(TOS) = NUMLIN(TOS) - 1
            If (STIRFLG(TOS) = 1.0#) Then
                If (TOS = 1) Then
                    NUMLIN(TOS) = Int((Int(CIRCUM(TOS) / SPCNG(TOS)) + 1) / 2)
                    If (NUMLIN(TOS) - Int(NUMLIN(TOS)) = 0.5) Then
                        NUMLIN(TOS) = NUMLIN(TOS) - 0.5
                    End If
                End If

                If (TOS = 2) Then
                    NUMLIN(TOS) = -Int(-((Int(CIRCUM(TOS) / SPCNG(TOS)) + 1) / 2))
                    If (NUMLIN(TOS) - Int(NUMLIN(TOS)) = 0.5) Then
                        NUMLIN(TOS) = NUMLIN(TOS) + 0.5
                    End If
                End If
            End If
            If (NUMLIN(TOS) < 6) Then NUMLIN(TOS) = 6
            DisplayStirrup(curM)
        End If

        eventArgs.Cancel = Cancel
    End Sub

    Private Sub cboStart_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboStart.Enter
        HighlightText(cboStart)
    End Sub

    Private Sub txtNumLines_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNumLines.Enter
        HighlightText(txtNumLines)
    End Sub

    Private Sub txtSpacing_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpacing.Enter
        HighlightText(txtSpacing)
    End Sub

    Private Sub txtAV_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAV.Enter
        HighlightText(txtAV)
    End Sub

    Private Sub txtFV_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFV.Enter
        HighlightText(txtFV)
    End Sub

    Private Sub txtFV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFV.KeyPress
        EditPositiveReal(e, txtFV.Text, txtFV.SelectedText)
    End Sub

    Private Sub txtSpacing_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpacing.KeyPress
        EditPositiveReal(e, txtSpacing.Text, txtSpacing.SelectedText)
    End Sub

    Private Sub txtAV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAV.KeyPress
        EditPositiveReal(e, txtAV.Text, txtAV.SelectedText)
    End Sub

    Private Sub txtNumLines_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumLines.KeyPress
        EditPositiveReal(e, txtNumLines.Text, txtNumLines.SelectedText)
    End Sub

    Private Sub cboStart_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboStart.KeyPress
        EditPositiveReal(e, cboStart.Text, cboStart.SelectedText)
    End Sub

    Private Sub txtFV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFV.MouseUp
        ' hasHighlight lets HighlightText run only on the first mouse-up after entering a control;
        ' each Leave handler clears it for the next entry.
        If (Not hasHighlight) Then
            HighlightText(txtFV)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtSpacing_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSpacing.MouseUp
        If (Not hasHighlight) Then
            HighlightText(txtSpacing)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtAV_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAV.MouseUp
        If (Not hasHighlight) Then
            HighlightText(txtAV)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtNumLines_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNumLines.MouseUp
        If (Not hasHighlight) Then
            HighlightText(txtNumLines)
            hasHighlight = True
        End If
    End Sub

    Private Sub cboStart_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cboStart.MouseUp
        If (Not hasHighlight) Then
            HighlightText(cboStart)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtAV_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAV.Leave
        hasHighlight = False
    End Sub

    Private Sub txtNumLines_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumLines.Leave
        hasHighlight = False
    End Sub

    Private Sub cboStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboStart.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' Continue hides the dialog, which ends ShowDialog; a close is refused in FormClosing.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Hide()
    End Sub

End Class
