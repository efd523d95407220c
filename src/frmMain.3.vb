' Handles the main window's printing, report-view zoom and typeface, help and document launching,
' and project close and save commands. Print preview writes the report text to a temporary file in
' the data directory and opens the shared reader field on it. The page handler then reads that
' reader page by page, using the printFont field the preview command sets; on its first call it
' counts the pages and reopens the file. Zoom depends on the CtrlIsDown flag, which a key press
' sets and a zoom step clears. Closing a project clears the open-design flags that decide which
' save routine the save command calls.
Option Explicit On

Imports System.IO
Imports System.Drawing.Printing

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders one page per call, and the print system keeps calling while HasMorePages is True. A
    ''' zero m_iTotalPagesToPrint marks the first call of a job, so the whole file is read once to
    ''' count pages before the first page is drawn. The caller must set reader and printFont first.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim pageFont As System.Drawing.Font = New System.Drawing.Font("Lucida Console", 8, System.Drawing.FontStyle.Regular)
        Dim linesPerPage As Single = 61
        Dim yPos As Single = 0
        Dim count As Integer = 0
        Dim leftMargin As Single = e.MarginBounds.Left
        Dim topMargin As Single = e.MarginBounds.Top
        Dim line As String = Nothing
        Dim testAlign As StringFormat = New StringFormat()
        ' Number of rows that fit between the top and bottom margins at printFont's height. For
        ' example, a margin height of 900 and a line height of 15 gives 60 rows, numbered 0 to 59.
        linesPerPage = e.MarginBounds.Height / printFont.GetHeight(e.Graphics)
        Dim sFileNameEnd As String
        ' The right-hand header column starts 230 units (hundredths of an inch for page bounds)
        ' left of the page's right edge.
        Dim iRightMargin As Integer = e.PageBounds.Right - 230

        If m_iTotalPagesToPrint = 0 Then                        'First pass through - determine page count
            ' Starts at 5 because rows 0-3 hold the header and one blank row follows, so body text
            ' begins on row 5, where the drawing loop below also begins.
            Dim iTestCount As Integer = 5
            Do
                Do Until iTestCount >= linesPerPage             'count the lines on each page
                    ' A line made of a single space is the page-break marker and ends the page
                    ' early. At end of file ReadLine returns Nothing, which does not equal " ", so
                    ' counting runs on to linesPerPage and the last partial page is still counted
                    ' before the outer loop stops.
                    line = reader.ReadLine
                    If line = " " And iTestCount = 0 Then
                        Exit Do
                    ElseIf line = " " Then
                        Exit Do
                    Else
                        iTestCount = iTestCount + 1
                    End If
                Loop
                m_iTotalPagesToPrint += 1
                iTestCount = 5
            Loop While line IsNot Nothing
            ' Counting consumed the reader, so it is closed and a new one is opened on the same
            ' temporary file. The preview command must therefore leave that file in place until
            ' printing ends.
            reader.Dispose()
            reader = New StreamReader(GetDataDir() & "\tempPrint.txt")
            m_iPagePrinting = 1
        End If
        'insert header to print
        yPos = topMargin + (count * printFont.GetHeight(e.Graphics))
        line = "Licensee: " & My.Settings.CompanyName.ToString()
        e.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
        line = "Sht:___of___"
        e.Graphics.DrawString(line, printFont, Brushes.Black, iRightMargin, yPos, New StringFormat)

        count += 1
        yPos = topMargin + (count * printFont.GetHeight(e.Graphics))
        line = String.Format("Renledex Pipe v." & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor)
        e.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
        line = "By:" + frmJobInformation.jobInfo.Designer & " Chk:___"
        e.Graphics.DrawString(line, printFont, Brushes.Black, iRightMargin, yPos, New StringFormat)

        count += 1
        yPos = topMargin + (count * printFont.GetHeight(e.Graphics))
        line = "Copyright © 2016-17 Renledex Software (RenledexSoftware.com)"
        e.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
        ' Date.Now converts implicitly to a string in the current culture's format.
        line = Date.Now
        e.Graphics.DrawString(line, printFont, Brushes.Black, iRightMargin, yPos, New StringFormat)
        count += 1
        yPos = topMargin + (count * printFont.GetHeight(e.Graphics))
        sFileNameEnd = Path.GetFileName(gInputFile)
        line = "Filename: " & sFileNameEnd
        e.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
        line = "page " & m_iPagePrinting.ToString() & " of " & m_iTotalPagesToPrint.ToString()
        e.Graphics.DrawString(line, printFont, Brushes.Black, iRightMargin, yPos, New StringFormat)

        ' Advanced right after the header is drawn, so the next call labels the following page.
        m_iPagePrinting += 1

        ' Skips one blank row so body text starts on row 5, matching the count pass. With 60 rows,
        ' body rows run from 5 to 59, which gives at most 55 lines per page.
        count += 2
        While count < linesPerPage
            ' A marker line is read but not drawn, so the next page starts with the line after it.
            line = reader.ReadLine
            If line = " " And count = 0 Then
                Exit While
            ElseIf line = " " Then
                Exit While
            Else
                yPos = topMargin + (count * printFont.GetHeight(e.Graphics))
                e.Graphics.DrawString(line, printFont, Brushes.Black, leftMargin, yPos, New StringFormat)
            End If
            count += 1
        End While

        ' A Nothing line means the reader reached end of file. Resetting the total to zero makes
        ' the next print or preview recount its pages. Demo mode draws the watermark and then
        ' makes the same decision.
        If Not m_bDemoMode Then
            If Not line Is Nothing Then
                e.HasMorePages = True   'Prompt the user to print additional pages, if any
            Else
                e.HasMorePages = False  'Stop printing:  The last line has been printed
                m_iTotalPagesToPrint = 0
            End If
            Exit Sub
        End If

        ' Moves the origin to (200, 200) and turns it 60 degrees, so the translucent watermark
        ' runs diagonally across the page.
        e.Graphics.TranslateTransform(200, 200)
        e.Graphics.RotateTransform(60)
        e.Graphics.DrawString("DEMO VERSION", New Drawing.Font("Arial", 75, Drawing.FontStyle.Bold), New SolidBrush(Color.FromArgb(64, Drawing.Color.Black)), 0, 0)
        ' Mono hands every printed page the same Graphics, so the turn would carry on to the next page.
        e.Graphics.ResetTransform()

        If Not line Is Nothing Then
            e.HasMorePages = True   'Prompt the user to print additional pages, if any
        Else
            e.HasMorePages = False  'Stop printing:  The last line has been printed
            m_iTotalPagesToPrint = 0
        End If

    End Sub

    Private Sub rtfView_MouseWheel(sender As Object, e As MouseEventArgs) Handles rtfView.MouseWheel
        ' Any key down in the view sets CtrlIsDown, not only Ctrl, and a successful zoom step
        ' clears it, so one key press allows one wheel step.
        If Not CtrlIsDown Then Exit Sub
        Dim wheelDelta = Math.Sign(e.Delta)
        If wheelDelta < 0 Then
            Zoom(ZoomDirection.Down)
        ElseIf wheelDelta > 0 Then
            Zoom(ZoomDirection.Up)
        Else
            Zoom(ZoomDirection.None)
        End If
    End Sub

    Private Sub Zoom(ByVal direction As ZoomDirection)
        Dim font As System.Drawing.Font
        Select Case direction
            Case ZoomDirection.Up
                ' Sizes stay between 9 and 26. Growing is allowed only up to 25 (25 becomes 26),
                ' and shrinking only down from 10 (10 becomes 9). When a limit blocks the step,
                ' CtrlIsDown stays set.
                If rtfView.Font.Size <= 25 Then
                    font = New System.Drawing.Font(rtfView.Font.FontFamily, rtfView.Font.Size + 1, FontStyle.Regular)
                    rtfView.Font = font
                    CtrlIsDown = False
                End If
            Case ZoomDirection.Down
                If rtfView.Font.Size >= 10 Then
                    font = New System.Drawing.Font(rtfView.Font.FontFamily, rtfView.Font.Size - 1, FontStyle.Regular)
                    rtfView.Font = font
                    CtrlIsDown = False
                End If
            Case Else
                Exit Sub
        End Select
    End Sub

    Private Sub rtfView_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtfView.KeyPress
    End Sub

    Private Sub rtfView_KeyDown(sender As Object, e As KeyEventArgs) Handles rtfView.KeyDown
        CtrlIsDown = True
    End Sub

    Private Sub ChangeReportTypeFaceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeReportTypeFaceToolStripMenuItem.Click
        Dim ffDialog As New FontDialog
        Dim TempFont As Font

        ' Offers only monospaced faces, as the printed report also uses.
        ffDialog.FixedPitchOnly = True
        ffDialog.ShowEffects = False
        If ffDialog.ShowDialog = DialogResult.OK Then
            TempFont = New System.Drawing.Font(ffDialog.Font.FontFamily, ffDialog.Font.Size, FontStyle.Regular)
            Dim iResponse As Integer = MessageBox.Show("Save type face and size as default?", "Renledex Pipe - Question", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' The chosen face reaches the view only when it is saved as the default; answering No
            ' leaves the view unchanged.
            If iResponse = vbYes Then
                My.Settings.DefaultFontFamily = ffDialog.Font.FontFamily.Name
                My.Settings.DefaultFontSize = ffDialog.Font.Size
                My.Settings.Save()
                rtfView.Font = TempFont
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem8.Click
        frmUserOptions.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' The toolbar button and the menu item share this handler.
    ''' </summary>
    Private Sub PrintPreviewMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrintPreview.Click, PrintPreviewMenuItem.Click
        Dim ppvDialog As New PrintPreviewDialog
        Dim sFilePathAndName As String
        Dim iMsgBoxResult As Boolean
        Dim ppvDocument As PrintDocument
        Dim iResponse As Integer

        'write rtfView to disk
        sFilePathAndName = GetDataDir() & "\tempPrint.txt"
        ' An empty report gets a message and no file is written.
        iMsgBoxResult = rtfView.Text <> ""
        If Not iMsgBoxResult Then
            iResponse = MessageBox.Show("No data to preview!", "Renledex Pipe - Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        My.Computer.FileSystem.WriteAllText(sFilePathAndName, rtfView.Text, False)

        'read file from disk and prepare for error-free printing
        Try
            ' The inner Finally disposes the reader and the outer one deletes the temporary file,
            ' even when the preview throws. PrintPage replaces the reader field while counting
            ' pages, so the inner Finally disposes whichever reader the field holds when the
            ' dialog closes.
            reader = New StreamReader(sFilePathAndName)
            Try
                ' PrintPage measures rows with printFont, so it must be set before the dialog
                ' renders any page.
                Me.printFont = New System.Drawing.Font("Lucida Console", 10, System.Drawing.FontStyle.Regular)
                ppvDocument = New Printing.PrintDocument
                ' Each preview gets a new PrintDocument whose PrintPage event is wired to the
                ' shared page handler.
                AddHandler ppvDocument.PrintPage, AddressOf Me.PrintDocument1_PrintPage
                ppvDialog.Document = ppvDocument
                ppvDialog.ShowDialog()
            Finally
                reader.Dispose()
            End Try
        Finally
            My.Computer.FileSystem.DeleteFile(sFilePathAndName)
        End Try

    End Sub

    Private Sub TopicsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicsToolStripMenuItem.Click

        Dim psi As New System.Diagnostics.ProcessStartInfo()
        ' The help file path joins the application directory with HelpProvider1's HelpNamespace.
        psi.FileName = My.Application.Info.DirectoryPath & "\" & HelpProvider1.HelpNamespace

        Dim process As System.Diagnostics.Process = System.Diagnostics.Process.Start(psi)

    End Sub

    Private Sub UserManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserManualToolStripMenuItem.Click
        Dim psi As New System.Diagnostics.ProcessStartInfo()
        psi.FileName = My.Application.Info.DirectoryPath & "\" & "Renledex Pipe User Manual.pdf"
        Dim process As System.Diagnostics.Process = System.Diagnostics.Process.Start(psi)
    End Sub
    Private Sub AboutPipeCarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutPipeCarToolStripMenuItem.Click
        AboutBox1.Show(Me)
    End Sub

    Private Sub CloseProjectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseProjectToolStripMenuItem.Click
        eHow = "FileMenu"
        ' Clears the report and disables every command that needs an open project, in both the
        ' menu and the toolbar.
        rtfView.Text = String.Empty
        SaveToolStripMenuItem.Enabled = False
        SaveAsToolStripMenuItem.Enabled = False
        CloseProjectToolStripMenuItem.Enabled = False
        PrintMenuItem.Enabled = False
        PrintPreviewMenuItem.Enabled = False
        JobInformationToolStripMenuItem.Enabled = False
        ProjectSettingsToolStripMenuItem.Enabled = False
        PipePropertiesToolStripMenuItem.Enabled = False
        AnalysisOptionsToolStripMenuItem.Enabled = False
        LiveLoadsToolStripMenuItem.Enabled = False
        ReinforcementToolStripMenuItem.Enabled = False
        ThreeEdgeBearingToolStripMenuItem.Enabled = False
        tbSaveProject.Enabled = False
        tbPrintProject.Enabled = False
        tbPrintPreview.Enabled = False
        tbJobInformation.Enabled = False
        tbProjectSettings.Enabled = False
        tbPipeProps.Enabled = False
        tbDesignConditions.Enabled = False
        tbLiveLoads.Enabled = False
        tbReinforcement.Enabled = False
        tbThreeEdgeBearing.Enabled = False
        ' Job information is cleared, so the Designer value printed on the "By:" header line
        ' starts empty for the next project.
        frmJobInformation.jobInfo.Client = ""
        frmJobInformation.jobInfo.Designer = ""
        frmJobInformation.jobInfo.JobNumber = ""
        frmJobInformation.jobInfo.Project = ""
        frmJobInformation.jobInfo.Task = ""
        ' With both flags False, the save command writes nothing until a design is opened.
        m_bDirectDesignOpen = False
        m_bThreeEdgeDesignOpen = False
        Me.Text = "Renledex Pipe"
        Clear3DRendering()
    End Sub
    Private Sub tbSaveProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSaveProject.Click

        Dim SaveFileDialog1 As SaveFileDialog
        Dim sFileNameAndPath As String
        ' An empty FileName means the project has never been saved, so the user picks a path;
        ' otherwise the project is saved in place without a dialog.
        If FileName = "" Then

            SaveFileDialog1 = New SaveFileDialog()

            ' Initialize the SaveFileDialog to specify the Renledex Pipe Files (*.pip) 
            'directory and otherwise use default.
            SaveFileDialog1.Filter = "Renledex Pipe Files (*.pip)|*.pip"
            SaveFileDialog1.FilterIndex = 1
            SaveFileDialog1.RestoreDirectory = True

            ' Call ShowDialog and check for return value of DialogResult.OK, indicating 
            ' that the user clicked Save in the dialog.
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' Direct design is checked first. If neither design is open, or the dialog is
                ' cancelled, nothing is saved and FileName stays empty.
                If m_bDirectDesignOpen Then
                    sFileNameAndPath = SaveFileDialog1.FileName
                    SavePIPFile(sFileNameAndPath)
                    SaveFileDialog1.FileName = sFileNameAndPath
                    FileName = SaveFileDialog1.FileName
                    Me.Text = "Renledex Pipe - " & FileName

                    ' After the first save of a direct design, the tmp.pip working file in the
                    ' data directory is deleted if present and the report is redisplayed. Saving
                    ' in place below does neither.
                    sFileNameAndPath = GetDataDir() & "\tmp.pip"
                    If FileExists(sFileNameAndPath) Then
                        My.Computer.FileSystem.DeleteFile(GetDataDir() & "\tmp.pip")
                    End If
                    DisplayReport()

                ElseIf m_bThreeEdgeDesignOpen Then
                    ThreeEdgeBearingCalc.SavePIPFile(SaveFileDialog1.FileName)
                    FileName = SaveFileDialog1.FileName
                    Me.Text = "Renledex Pipe - " & FileName
                End If
            End If

        Else
            If m_bDirectDesignOpen Then
                sFileNameAndPath = FileName
                SavePIPFile(sFileNameAndPath)
                FileName = sFileNameAndPath

                Me.Text = "Renledex Pipe - " & FileName

            ElseIf m_bThreeEdgeDesignOpen Then
                ThreeEdgeBearingCalc.SavePIPFile(FileName)
                Me.Text = "Renledex Pipe - " & FileName

            End If
        End If

    End Sub

    Public Sub HideForm(ByVal FormToHide As Form)
        ' Hides only a visible form, so calling it on a hidden form does nothing.
        If FormToHide.Visible Then
            FormToHide.Hide()
        End If
    End Sub
    Private Sub LicensingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LicensingToolStripMenuItem.Click
        frmLicensing.ShowDialog(Me)
    End Sub

    Private Sub QCDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QCDocumentToolStripMenuItem.Click
        Dim psi As New System.Diagnostics.ProcessStartInfo()
        ' Opens a document with a fixed file name from the application directory, the same way as
        ' the user manual command.
        psi.FileName = My.Application.Info.DirectoryPath & "\" & "Renledex Pipe QC Document.pdf"
        Dim process As System.Diagnostics.Process = System.Diagnostics.Process.Start(psi)
    End Sub

End Class
