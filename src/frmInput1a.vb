' Runs the pipe-geometry input page, where the user picks a circular or elliptical shape and a
' load option, fills in sizes from CSV tables stored beside the executable, and sees a preview
' that is redrawn into picBox as values change. Choosing a shape runs its CheckedChanged handler,
' which enables the matching fields and loads that shape's table. For elliptical pipe, checking
' optHorizontal loads rise, span, offsets, radii and thickness as parallel combo lists that stay
' aligned on one row index. The global unit picks the US table and inch limits when it is 1, and
' the SI table and millimetre limits otherwise. cmdNextPage checks the geometry, saves a temporary
' job file and hands control to frmMain's report, while btnNext and btnPrevious step to
' neighbouring forms, and Activated decides which pair of buttons is visible.
Option Strict Off
Option Explicit On

Imports devDept.Eyeshot

Imports ZendeskApi_v2.Models.Tickets
Imports System.Windows.Forms.VisualStyles
Imports Microsoft.VisualBasic.Compatibility

Friend Class frmInput1a
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Bound to this form in Load through InitHelpWrapper.
    ''' </summary>
    Public mHTMLHelp As New HTMLHelp
    ''' <summary>
    ''' One flag is shared by every highlighting text box. Enter selects the text, MouseUp selects
    ''' it again only on the first click after entering, and Leave clears the flag. This keeps a
    ''' click into a box from dropping the selection, while later clicks can still place the caret.
    ''' </summary>
    Private hasHighlight As Boolean = False

    Dim hmaxprev As Double
    Dim hminprev As Double

    ''' <summary>
    ''' Returns one letter per load option: R, U, M or S. It returns an empty string when no option
    ''' is checked, and SetLoadOption turns that empty string back into S.
    ''' </summary>
    Public Function GetLoadOption() As String

        If optRad.Checked Then
            GetLoadOption = "R"
        ElseIf optUniAuto.Checked Then
            GetLoadOption = "U"
        ElseIf optUniMan.Checked Then
            GetLoadOption = "M"
        ElseIf optSIDD.Checked Then
            GetLoadOption = "S"
        Else
            GetLoadOption = ""
        End If


    End Function

	''' <summary>
	''' Returns "E" whenever optCircular is unchecked, including the case where neither shape option
	''' is checked.
	''' </summary>
	Public Function GetShapeOption() As String

        If optCircular.Checked Then
            GetShapeOption = "C"
        Else
            GetShapeOption = "E"
        End If

    End Function

	Public Sub LoadMyDefaults()

        ' An optCircular that is already checked (as the designer leaves it) raises no
        ' CheckedChanged, so the handler is called directly to fill cbInner before an index is chosen.
        optCircular.Checked = True
        optCircular_CheckedChanged(optCircular, New System.EventArgs())

        ' Set after the circular handler has run, because switching to elliptical disables
        ' optSIDD.
        optSIDD.Checked = True

        ' Raises cbInner_SelectedIndexChanged, which copies the first listed diameter into
        ' txtInner, derives the thickness and draws. The list must already be filled by the direct
        ' handler call above, or index 0 would not exist.
        cbInner.SelectedIndex = 0
        SetFormVals()

    End Sub

	Public Sub SetFormVals()


    End Sub

	''' <summary>
	''' Any code other than R, U or M, including an empty string, falls back to S. The handlers are
	''' called directly after setting Checked because setting an option that is already checked
	''' raises no CheckedChanged event.
	''' </summary>
	Public Sub SetLoadOption(ByVal LDSYS As String)


        If LDSYS = "R" Then
            optRad.Checked = True
            optRad_CheckedChanged(optRad, New System.EventArgs())
        ElseIf LDSYS = "U" Then
            optUniAuto.Checked = True
            optUniAuto_CheckedChanged(optUniAuto, New System.EventArgs())
        ElseIf LDSYS = "M" Then
            optUniMan.Checked = True
            optUniMan_CheckedChanged(optUniMan, New System.EventArgs())
        Else
            optSIDD.Checked = True
            optSIDD_CheckedChanged(optSIDD, New System.EventArgs())
        End If

    End Sub

	''' <summary>
	''' The test is a case-insensitive search for "c" anywhere in the text, so "C" and "c" select
	''' circular and "E" selects elliptical. tmpShape is only read, even though it is passed ByRef.
	''' </summary>
	Public Sub SetShapeOption(ByRef tmpShape As String)

        If InStr(1, tmpShape, "c", CompareMethod.Text) > 0 Then
            optCircular.Checked = True
            optCircular_CheckedChanged(optCircular, New System.EventArgs())
        Else
            OptEllip.Checked = True
            OptEllip_CheckedChanged(OptEllip, New System.EventArgs())
        End If

    End Sub

	Public Sub SetUnits()

        Dim i As Integer
        'check unit system and set the label unit fields in menu accordingly
        For i = 0 To 6
            ' All seven unit labels get the same length unit. The Draw calls later read their
            ' texts as unit arguments, so this must run before drawing, as Load does.
            lblUnit(i).Text = conver(unit, 2)
        Next i
        lblMatUnit(0).Text = conver(unit, 17)
        lblMatUnit(1).Text = conver(unit, 17)
        lblMatUnit(2).Text = conver(unit, 15)

        ' Restores the normal pointer after the label updates.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Lets the user set the default soil depth within the trench to the inner pipe diameter

        If (My.Settings.Agency = "PennDOT") Then
            ' The inner diameter becomes both the text on frmInput2b and element 20 of DEFDATA,
            ' and both are raw text.
            frmInput2b.txtDoF.Text = txtInner.Text
            DEFDATA(20) = txtInner.Text
        End If

        ' Modal and owned by frmMain, so this handler waits here until frmInput2a closes.
        frmInput2a.ShowDialog(frmMain)
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' Shown modeless. When this form is activated again, its Activated handler hides
        ' frmProjectSettings.
        frmProjectSettings.Show(frmMain)
    End Sub
    Private Sub cbInner_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbInner.SelectedIndexChanged
        ' The combo text is mirrored into txtInner, which every circular draw call reads.
        txtInner.Text = cbInner.Text

        If txtInner.Text <> "" Then
            ' The guard is needed because CDbl of an empty string throws. The thickness is the
            ' diameter divided by 12 plus conv(unit, 2); for example, 48 gives 4 plus that
            ' conversion value.
            txtEThick.Text = CStr(CDbl(txtInner.Text) / 12 + 1 * conv(unit, 2))
        End If
        DrawCircularPipe(picBox, txtInner.Text, lblUnit(6).Text, txtEThick.Text, lblUnit(5).Text)
    End Sub

    Private Sub cbInner_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbInner.TextChanged
        txtInner.Text = cbInner.Text

        ' Val is used as a Boolean under Option Strict Off. For example, "36" gives 36 and is
        ' true, so the thickness is recomputed, while "" or "abc" gives 0 and leaves the thickness
        ' untouched. Both branches redraw.
        If Val(txtInner.Text) Then
            txtEThick.Text = CStr(CDbl(txtInner.Text) / 12 + 1 * conv(unit, 2))
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(6).Text, txtEThick.Text, lblUnit(5).Text)
        Else
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(6).Text, txtEThick.Text, lblUnit(5).Text)
        End If


    End Sub

    Private Sub cbRise_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbRise.SelectedIndexChanged

        Dim i As Integer

        ' The elliptical table loads every combo from the same CSV row, so one index selects a
        ' full consistent row. Each txt assignment below raises that box's TextChanged handler and
        ' its own redraw, and the final draw runs once every field holds the new row.
        i = cbRise.SelectedIndex
        ' Setting cbSpan raises cbSpan_SelectedIndexChanged, which sets cbRise back to the same
        ' index. An unchanged SelectedIndex raises no event, so the two handlers do not loop.
        cbSpan.SelectedIndex = i
        cbHOffset.SelectedIndex = i
        txtHOffset.Text = cbHOffset.Text
        cbVOffset.SelectedIndex = i
        txtVOffset.Text = cbVOffset.Text
        cbSpring.SelectedIndex = i
        txtSpring.Text = cbSpring.Text
        cbCrown.SelectedIndex = i
        txtCrown.Text = cbCrown.Text
        cbEThick.SelectedIndex = i
        txtEThick.Text = cbEThick.Text


        DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)

    End Sub

    Private Sub cbRise_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbRise.TextChanged

        ' A typed rise or span only redraws; it does not move the other lists to a matching row.
        DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)

    End Sub

    Private Sub cbSpan_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbSpan.SelectedIndexChanged

        Dim i As Integer

        ' Mirrors cbRise_SelectedIndexChanged so that picking a span also aligns every other list
        ' on that row.
        i = cbSpan.SelectedIndex
        cbRise.SelectedIndex = i
        cbHOffset.SelectedIndex = i
        txtHOffset.Text = cbHOffset.Text
        cbVOffset.SelectedIndex = i
        txtVOffset.Text = cbVOffset.Text
        cbSpring.SelectedIndex = i
        txtSpring.Text = cbSpring.Text
        cbCrown.SelectedIndex = i
        txtCrown.Text = cbCrown.Text
        cbEThick.SelectedIndex = i
        txtEThick.Text = cbEThick.Text


        DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)

    End Sub

    Private Sub cbSpan_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbSpan.TextChanged

        DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)

    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)


    End Sub

    Private Sub cmdLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim fFileSpec As String
        fFileSpec = "{0}{1}.pip"
        ' The path is the data directory with DirMark applied, then the project name from
        ' frmMain.jobInfo, then ".pip".
        fFileSpec = String.Format(fFileSpec, DirMark(GetDataDir), frmMain.jobInfo.Project)
        ReadPIPFile(fFileSpec)

        'Loads the profile of the pipe and draws it to screen based on the file chosen
        If optCircular.Checked Then
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(0).Text, txtEThick.Text, lblUnit(5).Text)
        Else
            DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)
        End If

    End Sub

    Private Sub cmdNextPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNextPage.Click


        '------------------------------------------------------------------------------
        '
        'Check for Invalid Data from previous Page
        '
        If OptEllip.Checked Then
            ' Checks run in order, and the first one that fails shows a message and returns before
            ' anything is saved. Val reads the leading number and gives 0 for blank text, so an
            ' empty field counts as zero.
            If (Val(txtCrown.Text) = 0 Or Val(txtHOffset.Text) = 0 Or Val(txtVOffset.Text) = 0 Or Val(txtSpring.Text) = 0) Then
                'Invalid Geometery
                MsgBox("VALUES FOR RADII OR OFFSETS MUST NOT BE ZERO.")
                Exit Sub
            End If
            If Val(txtSpring.Text) >= Val(txtCrown.Text) Then
                'Invalid Geometery
                MsgBox("SPRINGLINE RADIUS MUST BE < CROWN RADIUS.")
                Exit Sub
            End If
            'check for valid pipe rise
            If unit = 1 Then
                ' The rise is taken as twice the springline radius plus the horizontal offset. For
                ' example, a radius of 10 and an offset of 3 give 26, which lies inside 12 to 144
                ' for inch units.
                If ((Val(txtSpring.Text) + Val(txtHOffset.Text)) * 2 < 12) Or ((Val(txtSpring.Text) + Val(txtHOffset.Text)) * 2 > 144) Then
                    'Invalid Geometery
                    MsgBox("DIAMETER MUST BE FROM 12 TO 144 IN.")
                    Exit Sub
                End If
            Else
                If ((Val(txtSpring.Text) + Val(txtHOffset.Text)) * 2 < 305) Or ((Val(txtSpring.Text) + Val(txtHOffset.Text)) * 2 > 3700) Then
                    'Invalid Geometery
                    MsgBox("DIAMETER MUST BE FROM 305 TO 3700 mm")
                    Exit Sub
                End If
            End If
            ' The crown radius must be within 0.5% of the offset length plus the springline
            ' radius. For example, offsets of 3 and 4 give a length of 5, which plus a radius of
            ' 10 makes 15. A crown of 15.05 gives a ratio of 1.0033 and passes, while 15.1 gives
            ' 1.0067 and fails.
            If Math.Abs(Val(txtCrown.Text) / (Math.Sqrt(Math.Pow(Val(txtHOffset.Text), 2) + Math.Pow(Val(txtVOffset.Text), 2)) + Val(txtSpring.Text)) - 1) > 0.005 Then
                'Invalid Geometery
                MsgBox("Failed Geometric test for Elliptical pipe.")
                Exit Sub
            End If
        End If

        If optCircular.Checked = True Then
            'check for valid pipe diameter
            If unit = 1 Then
                ' Only values below the minimum fail, so exactly 12 (or 305 in SI) passes. The
                ' circular list is filtered against these same minimums in
                ' optCircular_CheckedChanged.
                If Val(txtInner.Text) < 12 Then
                    'Invalid Geometery
                    MsgBox("DIAMETER MUST BE GREATER THAN 12 IN.")
                    Exit Sub
                End If
            Else
                If Val(txtInner.Text) < 305 Then
                    'Invalid Geometery
                    MsgBox("DIAMETER MUST BE AT LEAST FROM 305 mm")
                    Exit Sub
                End If
            End If
        Else
            ' Only elliptical pipe has its thickness checked here. Circular pipe is checked on
            ' diameter alone.
            If Val(txtEThick.Text) <= 0 Then
                'Invalid Geometery
                MsgBox("The wall thickness is to be greater than 0.", vbOKOnly, "PIPECAR")
                Exit Sub
            End If
        End If

        ' The title shows "*" after the file name when there is one, and "[New Job]" otherwise.
        If frmMain.FileName <> "" Then
            frmMain.Text = String.Format("Renledex Pipe - {0} *", frmMain.FileName)
        Else
            frmMain.Text = "Renledex Pipe - [New Job]"
        End If

        ' A failed save closes the form without showing a report. On success, tmp.out is named as
        ' the global output file before frmMain builds the report from it.
        If Not SavePIPFile(GetDataDir & "\" & "tmp.pip") Then
            Me.Close()
            Exit Sub
        Else
            'Form's OK so show report
            gOutputFile = GetDataDir & "\" & "tmp.out"
            frmMain.DisplayReport()
            frmMain.HideForm(Me)
        End If

    End Sub

    Private Sub cmdOptions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOptions.Click
        ' Leaves without any validation or saving.
        frmMain.HideForm(Me)
    End Sub

    Private Sub frmInput1a_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' Activated runs after Load, so this choice is the one that holds when the form is shown.
        ' It is the reverse of the choice Load makes: FileMenu or ToolBar entry shows btnNext and
        ' btnPrevious.
        If frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar" Then
            Me.cmdNextPage.Visible = False
            Me.cmdOptions.Visible = False
            Me.btnNext.Visible = True
            Me.btnPrevious.Visible = True
        Else
            Me.cmdNextPage.Visible = True
            Me.cmdOptions.Visible = True
            Me.btnNext.Visible = False
            Me.btnPrevious.Visible = False
        End If

        SetUnits()
        ' Refreshed on every activation so the labels follow a unit change made on another form.
        SetFormVals()

        ' Hide frmProjectSettings and frmInput2a if they are open
        If frmProjectSettings.Visible Then frmProjectSettings.Hide()
        If frmInput2a.Visible Then frmInput2a.Hide()

    End Sub

    Private Sub frmInput1a_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        ' A user close is cancelled unless gbAppUnloading is set, so the window stays open until
        ' the application itself unloads.
        If Not gbAppUnloading And UnloadMode = System.Windows.Forms.CloseReason.UserClosing Then Cancel = True
        eventArgs.Cancel = Cancel
    End Sub

	Private Sub frmInput1a_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 moves the modifier bits down, giving 1 for Shift, 2 for Ctrl
        ' and 4 for Alt, added together.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            ' Page Down acts as the Next Page button, running the full validation and save.
            Case System.Windows.Forms.Keys.PageDown
                Me.cmdNextPage.Focus()
                cmdNextPage_Click(cmdNextPage, New System.EventArgs())

        End Select
    End Sub

    Private Sub frmInput1a_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' When gSKIPPROCESSING is set, the help wrapper, unit labels and first drawing are all
        ' skipped.
        If gSKIPPROCESSING Then Exit Sub

        If frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar" Then
            Me.cmdNextPage.Visible = True
            Me.cmdOptions.Visible = True
            Me.btnNext.Visible = False
            Me.btnPrevious.Visible = False
        Else
            Me.cmdNextPage.Visible = False
            Me.cmdOptions.Visible = False
            Me.btnNext.Visible = True
            Me.btnPrevious.Visible = True
        End If

        mHTMLHelp.InitHelpWrapper(Me)

        ' Both fields start from the same value.
        hminprev = 99.3476
        hmaxprev = 99.3476

        SetUnits()
        ' The first preview follows whichever shape option the designer or earlier code left
        ' checked.
        If optCircular.Checked Then
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(6).Text, txtEThick.Text, lblUnit(5).Text)
        Else
            DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)
        End If


    End Sub

    Private Sub optCircular_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optCircular.CheckedChanged


        ' eventSender is typed Object, so reading Checked is late bound and relies on Option
        ' Strict Off. The code runs only for the option that became checked, not for the one being
        ' cleared.
        If eventSender.Checked Then

            txtCrown.Enabled = False
            txtSpring.Enabled = False
            txtHOffset.Enabled = False
            txtVOffset.Enabled = False
            lblCrown.Enabled = False
            lblSpring.Enabled = False
            lblHOffset.Enabled = False
            lblVOffset.Enabled = False

            lblInner.Enabled = True
            optSIDD.Enabled = True
            optHorizontal.Enabled = False
            cbRise.Enabled = False
            cbSpan.Enabled = False
            cbInner.Enabled = True
            Label1.Enabled = False
            Label2.Enabled = False
            If (True) Then
                ' This buffer holds indices 0 to 50. i counts the rows actually parsed.
                Dim tmpstr(50) As Double
                Dim i As Integer
                Dim j As Integer
                cbInner.Items.Clear()

                i = 0
                'open list box with inside diameter values

                Dim fileReader As String

                ' The diameter table comes from the executable's folder, chosen by unit system.
                ' Column 1 of each row holds the diameter value.
                If unit = 1 Then
                    fileReader = My.Application.Info.DirectoryPath & "\3EB_InnerDia_US.csv"
                Else
                    fileReader = My.Application.Info.DirectoryPath & "\3EB_InnerDia_SI.csv"
                End If

                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser( _
                    fileReader)

                    MyReader.TextFieldType = FileIO.FieldType.Delimited
                    MyReader.SetDelimiters(",")
                    Dim currentRow As String()

                    'skip the header line
                    currentRow = MyReader.ReadFields()
                    'Loop through all lines in the file. 
                    'If any lines are corrupt, report an error and continue parsing. 
                    While Not MyReader.EndOfData
                        ' A malformed line is reported and skipped without advancing i, so stored
                        ' rows stay contiguous.
                        Try
                            currentRow = MyReader.ReadFields()
                            tmpstr(i) = Convert.ToDouble(currentRow(1))
                            i = i + 1

                        Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                            MsgBox("Line " & ex.Message & "is not valid and will be skipped.", vbOKOnly)
                        End Try
                    End While

                End Using

                ' show the inside diameters from the table that are larger than or equal to 12 inches


                For j = 0 To i
                    If unit = 1 Then
                        ' The loop also reaches index i, one past the last stored row. That slot
                        ' is still 0, so it falls below the minimum and is not added. Diameters
                        ' under 12 inches or 305 mm are left out because the Next Page check would
                        ' reject them.
                        If tmpstr(j) >= 12 Then
                            cbInner.Items.Add(CStr(tmpstr(j)))
                        End If
                    Else
                        If tmpstr(j) >= 305 Then
                            cbInner.Items.Add(CStr(tmpstr(j)))
                        End If
                    End If

                Next j
            End If

            ' Any exception from the preview is swallowed, so the table still loads even when the
            ' current text cannot be drawn.
            Try
                DrawCircularPipe(picBox, txtInner.Text, lblUnit(0).Text, txtEThick.Text, lblUnit(4).Text)
            Catch
            End Try
        End If


    End Sub

	Private Sub OptEllip_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OptEllip.CheckedChanged


        If eventSender.Checked Then

            txtCrown.Enabled = True
            txtSpring.Enabled = True
            txtHOffset.Enabled = True
            txtVOffset.Enabled = True
            lblCrown.Enabled = True
            lblSpring.Enabled = True
            lblHOffset.Enabled = True
            lblVOffset.Enabled = True

            lblInner.Enabled = False
            ' The SIDD load option is not offered for elliptical pipe, so a checked SIDD is
            ' switched to the radial option.
            If optSIDD.Checked Then
                optSIDD.Checked = False
                optSIDD.Enabled = False
                optRad.Checked = True
            Else
                optSIDD.Enabled = False
            End If
            optHorizontal.Enabled = True
            ' Raises optHorizontal_CheckedChanged when this option was unchecked, which loads the
            ' elliptical table and selects its first row before the draw below.
            optHorizontal.Checked = True
            cbRise.Enabled = True
            cbSpan.Enabled = True
            cbInner.Enabled = False
            Label1.Enabled = True
            Label2.Enabled = True

            DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)

        End If


    End Sub

    Private Sub optHorizontal_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optHorizontal.CheckedChanged


        If eventSender.Checked Then

            ' Every list is emptied and the matching text boxes are reset to "0.000" so that no
            ' values from an earlier table remain.
            cbRise.Items.Clear()
            cbSpan.Items.Clear()

            cbHOffset.Items.Clear()
            txtHOffset.Text = "0.000"


            cbVOffset.Items.Clear()
            txtVOffset.Text = "0.000"

            cbSpring.Items.Clear()
            txtSpring.Text = "0.000"

            cbCrown.Items.Clear()
            txtCrown.Text = "0.000"

            cbEThick.Items.Clear()
            txtEThick.Text = "0.000"

            'read in list of standard elliptical pipe dimensions for span and rise


            If True Then
                Dim tmpstr(50) As Double
                Dim tmpstr1(50) As Double
                Dim tmpstr2(50) As Double
                Dim tmpstr3(50) As Double
                Dim tmpstr4(50) As Double
                Dim tmpstr5(50) As Double
                Dim tmpstr6(50) As Double
                Dim i As Integer
                Dim j As Integer
                i = 0

                Dim fileReader As String

                If unit = 1 Then
                    ' The elliptical table is picked by unit system from the executable's folder.
                    fileReader = My.Application.Info.DirectoryPath & "\3EB_Rise_US_HE.csv"
                Else
                    fileReader = My.Application.Info.DirectoryPath & "\3EB_Rise_SI_HE.csv"
                End If


                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser( _
                    fileReader)

                    MyReader.TextFieldType = FileIO.FieldType.Delimited
                    MyReader.SetDelimiters(",")
                    Dim currentRow As String()

                    'skip the header line
                    currentRow = MyReader.ReadFields()
                    'Loop through all lines in the file. 
                    'If any lines are corrupt, report an error and continue parsing. 
                    While Not MyReader.EndOfData
                        Try
                            currentRow = MyReader.ReadFields()
                            ' The column order is 1 rise, 2 span, 3 thickness, 4 horizontal
                            ' offset, 5 vertical offset, 6 springline radius, 7 crown radius. Each
                            ' array index matches one CSV row, so the combos built below share row
                            ' positions.
                            tmpstr(i) = Convert.ToDouble(currentRow(1))
                            tmpstr1(i) = Convert.ToDouble(currentRow(2))
                            tmpstr6(i) = Convert.ToDouble(currentRow(3))
                            tmpstr2(i) = Convert.ToDouble(currentRow(4))
                            tmpstr3(i) = Convert.ToDouble(currentRow(5))
                            tmpstr4(i) = Convert.ToDouble(currentRow(6))
                            tmpstr5(i) = Convert.ToDouble(currentRow(7))

                            i = i + 1

                        Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                            MsgBox("Line " & ex.Message & "is not valid and will be skipped.", vbOKOnly)

                        End Try
                    End While

                End Using

                ' i counted the rows parsed, so subtracting one makes the loop cover exactly the
                ' stored rows, 0 to i.
                i = i - 1
                For j = 0 To i
                    cbRise.Items.Add(CStr(tmpstr(j)))
                    cbSpan.Items.Add(CStr(tmpstr1(j)))

                    cbHOffset.Items.Add(CStr(tmpstr2(j)))
                    cbVOffset.Items.Add(CStr(tmpstr3(j)))
                    cbSpring.Items.Add(CStr(tmpstr4(j)))
                    cbCrown.Items.Add(CStr(tmpstr5(j)))
                    cbEThick.Items.Add(CStr(tmpstr6(j)))

                Next j
            End If
            ' Raises cbRise_SelectedIndexChanged, which moves every other list and text box to the
            ' first table row.
            cbRise.SelectedIndex = 0

            ' A drawing failure is ignored here as well.
            Try
                DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)
            Catch ex As Exception

            End Try
        End If

    End Sub

	Private Sub optRad_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRad.CheckedChanged
        If eventSender.Checked Then

        End If

	End Sub

	Private Sub optSIDD_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSIDD.CheckedChanged
        If eventSender.Checked Then

        End If

	End Sub

	Private Sub optUniAuto_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUniAuto.CheckedChanged
        If eventSender.Checked Then


        End If

	End Sub

	Private Sub optUniMan_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUniMan.CheckedChanged
        If eventSender.Checked Then

        End If

	End Sub

    Private Sub txtConDens_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtConDens.Enter
        ' Selects the whole text on entry, so typing replaces the value.
        HighlightText(txtConDens)
    End Sub
    Private Sub txtConDens_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConDens.KeyPress
        ' Each keystroke is passed, with the current text and selection, to EditPositiveReal,
        ' which decides whether the character is accepted.
        EditPositiveReal(e, txtConDens.Text, txtConDens.SelectedText)
    End Sub
    Private Sub txtConDens_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtConDens.Leave
        hasHighlight = False
    End Sub
    Private Sub txtConDens_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtConDens.MouseUp
        ' Only the first click after entering re-selects the text, because the caret placed by
        ' that click would otherwise clear the selection from Enter.
        If hasHighlight = False Then
            HighlightText(txtConDens)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtCrown_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrown.Enter
        HighlightText(txtCrown)
    End Sub
    Private Sub txtCrown_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCrown.KeyPress
        EditPositiveReal(e, txtCrown.Text, txtCrown.SelectedText)
    End Sub
    Private Sub txtCrown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCrown.Leave
        hasHighlight = False
    End Sub
    Private Sub txtCrown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCrown.MouseUp
        If hasHighlight = False Then
            HighlightText(txtCrown)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtCrown_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCrown.TextChanged


        ' Redraws the preview for whichever shape is active. The circular draw does not use this
        ' field, but it still repaints.
        If optCircular.Checked Then
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(0).Text, txtEThick.Text, lblUnit(5).Text)
        Else
            DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)
        End If


    End Sub


    Private Sub txtDCS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDCS.Enter
        HighlightText(txtDCS)
    End Sub
    Private Sub txtDCS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDCS.KeyPress
        EditPositiveReal(e, txtDCS.Text, txtDCS.SelectedText)
    End Sub
    Private Sub txtDCS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDCS.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDCS_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDCS.MouseUp
        If hasHighlight = False Then
            HighlightText(txtDCS)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtEThick_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEThick.Enter
        HighlightText(txtEThick)
    End Sub
    Private Sub txtEThick_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEThick.KeyPress
        EditPositiveReal(e, txtEThick.Text, txtEThick.SelectedText)
    End Sub
    Private Sub txtEThick_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEThick.Leave
        hasHighlight = False
    End Sub
    Private Sub txtEThick_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtEThick.MouseUp
        If hasHighlight = False Then
            HighlightText(txtEThick)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtEThick_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEThick.TextChanged


        If optCircular.Checked Then
            ' Editing the thickness redraws both shapes, since both previews include the wall.
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(0).Text, txtEThick.Text, lblUnit(5).Text)
        Else
            DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)
        End If


    End Sub

	Private Sub txtEThick_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtEThick.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
        ' Cancel is passed back unchanged, so leaving the thickness box is never blocked. The
        ' blank cage boxes on frmInput2c get their defaults each time.
        frmInput2c.LoadTHICKNESSDefaults()
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub txtFile_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

	End Sub

	Private Sub txtFile_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

	End Sub

	Private Sub txtFile_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		' Enter (13) is turned into character 0 and marked handled, so the key is swallowed rather
		' than typed into the box.
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		If KeyAscii = 13 Then KeyAscii = 0
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then eventArgs.Handled = True

	End Sub

	Private Sub txtFile_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

		If VB6.GetActiveControl.Name = cmdOptions.Name Then
		End If
	End Sub

    Private Sub txtHOffset_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHOffset.Enter
        HighlightText(txtHOffset)
    End Sub
    Private Sub txtHOffset_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHOffset.KeyPress
        EditPositiveReal(e, txtHOffset.Text, txtHOffset.SelectedText)
    End Sub
    Private Sub txtHOffset_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHOffset.Leave
        hasHighlight = False
    End Sub
    Private Sub txtHOffset_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtHOffset.MouseUp
        If hasHighlight = False Then
            HighlightText(txtHOffset)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtHOffset_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHOffset.TextChanged


        If optCircular.Checked Then
            ' Same redraw rule as the other geometry boxes: any offset change repaints the active
            ' shape.
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(0).Text, txtEThick.Text, lblUnit(5).Text)

        Else
            DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)
        End If


    End Sub

    Private Sub txtJob_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This box gets highlighting only, with no keystroke filter.
    ''' </summary>
    Private Sub txtLayers_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLayers.Enter
        HighlightText(txtLayers)
    End Sub
    Private Sub txtRType_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtRType.Enter
        HighlightText(txtRType)
    End Sub
    Private Sub txtRType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRType.KeyPress
        ' Same positive-number keystroke filter as the geometry boxes.
        EditPositiveReal(e, txtRType.Text, txtRType.SelectedText)
    End Sub
    Private Sub txtRType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRType.Leave
        hasHighlight = False
    End Sub
    Private Sub txtRType_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRType.MouseUp
        If hasHighlight = False Then
            HighlightText(txtRType)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtSpring_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpring.Enter
        HighlightText(txtSpring)
    End Sub
    Private Sub txtSpring_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpring.KeyPress
        EditPositiveReal(e, txtSpring.Text, txtSpring.SelectedText)
    End Sub
    Private Sub txtSpring_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpring.Leave
        hasHighlight = False
    End Sub
    Private Sub txtSpring_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSpring.MouseUp
        If hasHighlight = False Then
            HighlightText(txtSpring)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtSpring_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpring.TextChanged


        If optCircular.Checked Then
            ' Programmatic updates from the row-syncing handlers also land here, so one row change
            ' can repaint several times.
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(0).Text, txtEThick.Text, lblUnit(5).Text)
        Else
            DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)
        End If


    End Sub

    Private Sub txtSRYS_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSRYS.Enter
        HighlightText(txtSRYS)
    End Sub
    Private Sub txtSRYS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSRYS.KeyPress
        EditPositiveReal(e, txtSRYS.Text, txtSRYS.SelectedText)
    End Sub
    Private Sub txtSRYS_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSRYS.Leave
        hasHighlight = False
    End Sub
    Private Sub txtSRYS_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSRYS.MouseUp
        If hasHighlight = False Then
            HighlightText(txtSRYS)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtVOffset_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVOffset.Enter
        HighlightText(txtVOffset)
    End Sub
    Private Sub txtVOffset_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVOffset.KeyPress
        EditPositiveReal(e, txtVOffset.Text, txtVOffset.SelectedText)
    End Sub
    Private Sub txtVOffset_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVOffset.Leave
        hasHighlight = False
    End Sub
    Private Sub txtVOffset_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtVOffset.MouseUp
        If hasHighlight = False Then
            HighlightText(txtVOffset)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtVOffset_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVOffset.TextChanged


        If optCircular.Checked Then
            DrawCircularPipe(picBox, txtInner.Text, lblUnit(0).Text, txtEThick.Text, lblUnit(5).Text)
        Else
            ' Vertical offset edits redraw the elliptical outline with the current values of every
            ' field.
            DrawEllipticalPipe(picBox, cbRise.Text, cbSpan.Text, lblUnit(6).Text, txtSpring.Text, lblUnit(1).Text, txtCrown.Text, lblUnit(2).Text, txtHOffset.Text, lblUnit(3).Text, txtVOffset.Text, lblUnit(4).Text, txtEThick.Text, lblUnit(5).Text)
        End If


    End Sub


End Class
