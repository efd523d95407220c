' Runs the main window's startup and routes its File, Input and Print commands. Load checks the
' license, applies the saved settings to this form and the dialog forms, prepares the data folder
' under My Documents and fills the recent-files list. The New handlers reset the project and open
' the job dialog. DisplayReport then runs the calculation, fills the report view and turns the
' menus back on. The m_bDirectDesignOpen and m_bThreeEdgeDesignOpen flags decide which menus are
' enabled and which saver runs. FileName holds the current project path shared by the save
' handlers.
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'ends here

    'Code related to Digital Rights Management
    'Code to save recently used files

    'Code added for direct RC design
    'ends here

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Passed to RunDRM by reference; nothing later in this method reads it.
        Dim sOrigDMCtrl As String = String.Empty

        'Method added for digital rights management
        If RunDRM(m_bJustActivated, m_iLicenseID, m_sCompanyName, m_bDemoMode, m_iUpgrade, sOrigDMCtrl) = 0 Then
            ' A zero result from RunDRM means the license check did not run. Close is requested
            ' here, but the rest of Load still runs after this call.
            MessageBox.Show("Unable to run digital rights management. Please contact support.")
            Me.Close()
        Else
            ' Demo installs store a fixed warning as the company name and 0 as the license ID, so
            ' the licensee's details are never stored for them.
            My.Settings.DemoMode = m_bDemoMode
            If m_bDemoMode Then
                My.Settings.CompanyName = "DEMO LICENSE, NOT FOR ACTUAL USE!"
                My.Settings.LicenseID = 0
            Else
                My.Settings.CompanyName = m_sCompanyName
                My.Settings.LicenseID = m_iLicenseID
            End If
        End If
        ' Demo mode turns off saving and opening. DisplayReport re-enables the save items only
        ' when m_bDemoMode is false, so this limit stays in place.
        If m_bDemoMode = True Then
            SaveAsToolStripMenuItem.Enabled = False
            SaveToolStripMenuItem.Enabled = False
            OpenToolStripMenuItem.Enabled = False

            tbSaveProject.Enabled = False
            tbOpenProject.Enabled = False
        End If
        'ends here

        Me.Text = "Renledex Pipe"

        initialize()

        'Check if needed directories were created. If not, copy required files
        CheckAndCreateDirectories()

        'Check for program updates
        If Date.Today.CompareTo(My.Settings.NextUpdateCheck) >= 0 Then
            CheckForUpdate(False, False, True)
        End If

        ' Only the exact string "Standard" gives unit 1. Any other value, including an empty
        ' setting, gives unit 2 and shows as Metric further down.
        Dim sUnits As String = My.Settings.DefaultUnits
        If sUnits = "Standard" Then
            unit = 1
        Else
            unit = 2
        End If

        ' The defaults must be loaded first, because DEFDATA is read just below to pick the design
        ' code.
        RetrieveDefaultData()
        LoadDefaults()
        LoadDefFrms()

        With frmInput2a
            .cbDesign.Items.Add("Standard")
            .cbDesign.Items.Add("CHBDC")
            .cbDesign.Items.Add("LRFD 4th Ed.")
            .cbDesign.Items.Add("LRFD 8th Ed.")
            ' The items are added in a fixed order: 0 Standard, 1 CHBDC, 2 LRFD 4th, 3 LRFD 8th.
            ' DEFDATA(46) is stored as one of those indices, so it must be in the range -1 to 3,
            ' or setting SelectedIndex throws.
            .cbDesign.SelectedIndex = DEFDATA(46)
        End With

        frmUserOptions.txtDefaultSaveFolder.Text = My.Settings.FileLocation

        'End here

        'Read the default report from the settings
        Dim mydefaultrptstr As String = My.Settings.DefaultReport
        ' Applies the saved font family and size to the report view.
        rtfView.Font = New System.Drawing.Font(My.Settings.DefaultFontFamily, My.Settings.DefaultFontSize, FontStyle.Regular)
        If sUnits = "Standard" Then
            frmUserOptions.rbStandardUnits.Checked = True
            tslUnits.Text = "US Customary"
        Else
            frmUserOptions.rbMetricUnits.Checked = True
            tslUnits.Text = "Metric"
        End If

        'Show the default report option in the user options
        If (mydefaultrptstr = "Summary") Then
            frmUserOptions.chkSummary.Checked = True
            frmUserOptions.chkAppliedPressures.Checked = False
            frmUserOptions.chkTotalLoads.Checked = False
            frmUserOptions.chkGeometry.Checked = False
        ElseIf (mydefaultrptstr = "Total Loads") Then
            frmUserOptions.chkSummary.Checked = False
            frmUserOptions.chkAppliedPressures.Checked = False
            frmUserOptions.chkTotalLoads.Checked = True
            frmUserOptions.chkGeometry.Checked = False
        ElseIf (mydefaultrptstr = "Applied Pressures") Then
            frmUserOptions.chkSummary.Checked = False
            frmUserOptions.chkAppliedPressures.Checked = True
            frmUserOptions.chkTotalLoads.Checked = False
            frmUserOptions.chkGeometry.Checked = False
        ElseIf (mydefaultrptstr = "Computer Geometry") Then
            frmUserOptions.chkSummary.Checked = False
            frmUserOptions.chkAppliedPressures.Checked = False
            frmUserOptions.chkTotalLoads.Checked = False
            frmUserOptions.chkGeometry.Checked = True
        Else
            frmUserOptions.chkSummary.Checked = False
            frmUserOptions.chkAppliedPressures.Checked = False
            frmUserOptions.chkTotalLoads.Checked = False
            frmUserOptions.chkGeometry.Checked = False
        End If

        ' Unlocks the 3D view before its grid is configured below.
        es3DRendering.Unlock("EYESHOT-LICENSE-KEY-PLACEHOLDER")

        'Show the grid lines
        es3DRendering.Grid.AutoSize = True
        ' AutoSize lets the grid fit the model, with grid lines every 5 units.
        es3DRendering.Grid.Step = 5

        'Method added to retrieve list of most recently used (MRU) files
        GetMRUFileList()
        ' The menu list is rebuilt only when GetMRUFileList found at least one entry.
        If m_clsMRU.Count > 0 Then
            UpdateMRU()
        End If
    End Sub

    ''' <summary>
    ''' Sets DataDir in both branches, so callers always get the My Documents data folder, whether
    ''' it was just created or already there. Existing files are never overwritten, so user-edited
    ''' definition files survive a restart.
    ''' </summary>
    Private Sub CheckAndCreateDirectories()

        Dim sSrcFile As String
        Dim sDestFile As String

        'Copy system.def file
        sSrcFile = My.Application.Info.DirectoryPath & "\system.def"
        sDestFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe\system.def"

        ' A new folder has no files in it yet, so system.def is copied from the install folder
        ' without checking first.
        If Not Directory.Exists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe") Then
            'Main data directory doesn't exists, need to create it and copy required files
            Directory.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe")
            DataDir = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe"
            FileCopy(sSrcFile, sDestFile)

        Else
            DataDir = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe"
            ' The folder exists, but system.def may have been deleted, so it is copied again only
            ' when missing.
            If Not IO.File.Exists(sDestFile) Then
                FileCopy(sSrcFile, sDestFile)
            End If

        End If

        'Write PDCU.DEF file
        sSrcFile = My.Application.Info.DirectoryPath & "\PDCU.DEF"
        sDestFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe\PDCU.DEF"
        ' The PDCU definition files are generated by the writer methods, not copied from the
        ' install folder, and only when absent.
        If Not IO.File.Exists(sDestFile) Then
            WritePDCUDefFile(sDestFile)

        End If

        'Write PDCU_SI.DEF file
        sSrcFile = My.Application.Info.DirectoryPath & "\PDCU_SI.DEF"
        sDestFile = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe\PDCU_SI.DEF"
        If Not IO.File.Exists(sDestFile) Then
            WritePDCUSIDefFile(sDestFile)

        End If

    End Sub

    ''' <summary>
    ''' Each input handler sets eHow to "InputMenu" before opening its dialog modally over this
    ''' form, whether the menu item or its toolbar button was clicked.
    ''' </summary>
    Private Sub PipePropertiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PipePropertiesToolStripMenuItem.Click, tbPipeProps.Click
        eHow = "InputMenu"
        frmInput1a.ShowDialog(Me)
    End Sub

    Private Sub AnalysisOptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnalysisOptionsToolStripMenuItem.Click, tbDesignConditions.Click
        eHow = "InputMenu"
        frmInput2a.ShowDialog(Me)
    End Sub
    Private Sub ProjectSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProjectSettingsToolStripMenuItem.Click
        eHow = "InputMenu"
        ' The project type group is disabled when Project Settings is opened from this menu.
        frmProjectSettings.grpProjectType.Enabled = False
        frmProjectSettings.ShowDialog(Me)
    End Sub
    Private Sub LiveLoadsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LiveLoadsToolStripMenuItem.Click, tbLiveLoads.Click
        eHow = "InputMenu"
        frmInput2b.ShowDialog(Me)
    End Sub
    Private Sub ReinforcementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReinforcementToolStripMenuItem.Click, tbReinforcement.Click
        eHow = "InputMenu"
        frmInput2c.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' Resets the session for a new project: it clears the report and 3D view, forgets FileName,
    ''' turns on the wizard flag, disables every command that needs a project, blanks the job fields
    ''' and clears both design-open flags. It then opens the job information dialog. The reset comes
    ''' first so the dialog starts from blank data.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click
        rtfView.Text = String.Empty
        Clear3DRendering()
        Me.Text = "Renledex Pipe"
        eHow = "FileMenu"
        FileName = ""
        _Wizard = True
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
        frmJobInformation.jobInfo.Client = ""
        frmJobInformation.jobInfo.Designer = ""
        frmJobInformation.jobInfo.JobNumber = ""
        frmJobInformation.jobInfo.Project = ""
        frmJobInformation.jobInfo.Task = ""

        ' With both flags false, the save handlers do nothing and DisplayReport leaves the input
        ' menus disabled until a design is opened again.
        m_bDirectDesignOpen = False
        m_bThreeEdgeDesignOpen = False
        frmLLP1.Close()
        frmLLP2.Close()

        frmJobInformation.ShowDialog(Me)

    End Sub

    ''' <summary>
    ''' Does the same reset as the File &gt; New handler. The only difference is that eHow records
    ''' "ToolBar" as the route.
    ''' </summary>
    Private Sub tbNewProject_Click(sender As Object, e As EventArgs) Handles tbNewProject.Click
        rtfView.Text = String.Empty
        Clear3DRendering()
        Me.Text = "Renledex Pipe"
        eHow = "ToolBar"
        FileName = ""
        _Wizard = True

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
        frmJobInformation.jobInfo.Client = ""
        frmJobInformation.jobInfo.Designer = ""
        frmJobInformation.jobInfo.JobNumber = ""
        frmJobInformation.jobInfo.Project = ""
        frmJobInformation.jobInfo.Task = ""

        m_bDirectDesignOpen = False
        m_bThreeEdgeDesignOpen = False
        frmLLP1.Close()
        frmLLP2.Close()
        frmJobInformation.ShowDialog(Me)
    End Sub

    Private Sub MaterialAndLoadFactorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MaterialAndLoadFactorsToolStripMenuItem.Click
        frmDef1.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Runs the calculation for the current input and refreshes everything that depends on its
    ''' output. If gOutputFile is Nothing, the user is told there is no data and every project
    ''' command is disabled before returning.
    ''' </summary>
    Public Sub DisplayReport()

        If gOutputFile Is Nothing Then
            MessageBox.Show("No data to calculate!", "Renledex Pipe - Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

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
            Exit Sub
        End If

        ' Sets the matching calculation option from the saved default report. An unrecognised name
        ' leaves frmCalcOptions' current choice in place.
        Dim reportDisplayStr As String = My.Settings.DefaultReport
        If reportDisplayStr = "Summary" Then
            frmCalcOptions._Option1_0.Checked = True
        ElseIf reportDisplayStr = "Total Loads" Then
            frmCalcOptions._Option1_1.Checked = True
        ElseIf reportDisplayStr = "Applied Pressures" Then
            frmCalcOptions._Option1_2.Checked = True
        ElseIf reportDisplayStr = "Computer Geometry" Then
            frmCalcOptions._Option1_3.Checked = True
        End If
        ' Calls the OK handler directly, so the chosen option is applied without showing the
        ' dialog, before Fortran_Main runs.
        frmCalcOptions.cmdOkay_Click(Me, New System.EventArgs)
        'Finally run fortran calculation code
        Call Fortran_Main()

        '===========================================================
        Dim tmpPrintFileName As String = GetDataDir() & "\tempPrint.txt"
        ' Saves the report text to tempPrint.txt in the data folder only when there is text.
        ' PrintDocument1 is given that path as its name either way.
        If rtfView.Text <> "" Then
            LoadTextToPrint(tmpPrintFileName)
        End If

        PrintDocument1.DocumentName = tmpPrintFileName
        ' m_bDemoMode is compared with 0, which means false, so save stays disabled in demo mode.
        If m_bDemoMode = 0 Then
            SaveToolStripMenuItem.Enabled = True
            SaveAsToolStripMenuItem.Enabled = True
            tbSaveProject.Enabled = True
        End If
        PrintMenuItem.Enabled = True
        PrintPreviewMenuItem.Enabled = True
        tbPrintProject.Enabled = True
        tbPrintPreview.Enabled = True

        ' Which input commands come back depends on the open design. The direct-design inputs and
        ' the three-edge-bearing item are enabled separately, and neither is enabled when no
        ' design flag is set.
        If m_bDirectDesignOpen = True Then
            CloseProjectToolStripMenuItem.Enabled = True
            JobInformationToolStripMenuItem.Enabled = True
            ProjectSettingsToolStripMenuItem.Enabled = True
            PipePropertiesToolStripMenuItem.Enabled = True
            AnalysisOptionsToolStripMenuItem.Enabled = True
            LiveLoadsToolStripMenuItem.Enabled = True
            ReinforcementToolStripMenuItem.Enabled = True

            tbJobInformation.Enabled = True
            tbProjectSettings.Enabled = True
            tbPipeProps.Enabled = True
            tbDesignConditions.Enabled = True
            tbLiveLoads.Enabled = True
            tbReinforcement.Enabled = True
        End If

        If m_bThreeEdgeDesignOpen = True Then
            ThreeEdgeBearingToolStripMenuItem.Enabled = True
            tbThreeEdgeBearing.Enabled = True
        End If

        ' The 3D view is drawn last, after the calculation has run.
        Draw3D()

    End Sub

    ''' <summary>
    ''' Overwrites docName with the report text (append is False). Any write error is shown in a
    ''' message box and not passed to the caller.
    ''' </summary>
    Private Sub LoadTextToPrint(docName As String)
        Try
            My.Computer.FileSystem.WriteAllText(docName, rtfView.Text, False)
        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' The filter lists only .pip files, but a typed name can have another extension, so the type
    ''' is taken from the last three characters. The check is case-insensitive: "job.PIP" gives
    ''' "PIP" and matches "pip". A file ending in "out" is shown as a report through frmPrint. Files
    ''' ending in "pip" or "esc" are loaded by OpenFile.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tbOpenProject.Click, OpenToolStripMenuItem.Click

        Dim openDialog As New OpenFileDialog
        openDialog.InitialDirectory = GetDataDir()
        openDialog.Filter = "Input Files (*.pip)|*.pip"
        openDialog.Title = "Please select a File"

        If openDialog.ShowDialog() = DialogResult.OK Then
            With openDialog
                If .FileName <> "" Then
                    If InStr(Microsoft.VisualBasic.Right(.FileName, 3), "out", vbTextCompare) > 0 Then
                        'OK display the report
                        Dim printForm As New frmPrint
                        'set the selected filename to the file to print
                        printForm.FileToPrint = .FileName
                        ' Passes False to DoPrint, then closes the temporary print form once it
                        ' returns.
                        Call printForm.DoPrint(False)
                        printForm.Close()
                        Exit Sub
                    ElseIf InStr(Microsoft.VisualBasic.Right(.FileName, 3), "pip", vbTextCompare) > 0 Then
                        OpenFile(.FileName)
                        Exit Sub

                    ElseIf InStr(Microsoft.VisualBasic.Right(.FileName, 3), "esc", vbTextCompare) > 0 Then
                        OpenFile(.FileName)
                        Exit Sub
                    Else
                        MessageBox.Show("Invalid Renledex Pipe File", "Renledex Pipe - Invalid File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
            End With
        End If

    End Sub

    Private Sub LoadDataAndParameterDefaultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadDataAndParameterDefaultsToolStripMenuItem.Click
        frmDef2.ShowDialog(Me)
    End Sub

    Private Sub ReinforcingDefaultsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReinforcingDefaultsToolStripMenuItem.Click
        frmDef3.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Saves through the saver for whichever design is open. If neither flag is set, nothing is
    ''' written and FileName is unchanged.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click

        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "Renledex Pipe Files (*.pip)|*.pip"
        saveFileDialog1.FilterIndex = 1
        saveFileDialog1.RestoreDirectory = True

        If saveFileDialog1.ShowDialog() = DialogResult.OK Then

            If m_bDirectDesignOpen = True Then
                With saveFileDialog1
                    SavePIPFile(.FileName)
                    FileName = saveFileDialog1.FileName
                    Me.Text = "Renledex Pipe - " & FileName
                    ' After a direct-design save, the scratch tmp.pip in the data folder is
                    ' deleted. The report is then recalculated so the view matches the saved
                    ' input.
                    If FileExists(GetDataDir() & "\tmp.pip") Then
                        My.Computer.FileSystem.DeleteFile(GetDataDir() & "\tmp.pip")
                    End If
                    DisplayReport()
                End With
            ElseIf m_bThreeEdgeDesignOpen = True Then
                With saveFileDialog1
                    ' Three-edge-bearing projects save through their own class, and the report is
                    ' not rerun afterwards.
                    ThreeEdgeBearingCalc.SavePIPFile(.FileName)
                    FileName = saveFileDialog1.FileName
                    Me.Text = "Renledex Pipe - " & FileName

                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' With a known FileName, the project is saved in place with no dialog and no recalculation. A
    ''' new project (empty FileName) follows the same path as Save As, including deleting tmp.pip
    ''' and rerunning the report for direct design.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        'check if new file
        If FileName <> "" Then
            If m_bDirectDesignOpen = True Then
                SavePIPFile(FileName)
                Me.Text = "Renledex Pipe - " & FileName
            ElseIf m_bThreeEdgeDesignOpen = True Then
                With ThreeEdgeBearingCalc
                    .SavePIPFile(FileName)
                    Me.Text = "Renledex Pipe - " & FileName

                End With
            End If
        Else
            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.Filter = "Renledex Pipe Files (*.pip)|*.pip"
            saveFileDialog1.FilterIndex = 1
            saveFileDialog1.RestoreDirectory = True

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then

                If m_bDirectDesignOpen = True Then
                    With saveFileDialog1
                        SavePIPFile(.FileName)
                        FileName = saveFileDialog1.FileName
                        Me.Text = "Renledex Pipe - " & FileName
                        If FileExists(GetDataDir() & "\tmp.pip") Then
                            My.Computer.FileSystem.DeleteFile(GetDataDir() & "\tmp.pip")
                        End If
                        DisplayReport()
                    End With
                ElseIf m_bThreeEdgeDesignOpen = True Then
                    With saveFileDialog1
                        ThreeEdgeBearingCalc.SavePIPFile(.FileName)
                        FileName = saveFileDialog1.FileName
                        Me.Text = "Renledex Pipe - " & FileName

                    End With
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prints the current report text. An empty view only shows a message, and nothing is printed
    ''' unless the print dialog returns OK.
    ''' </summary>
    Private Sub PrintMenuItem_Click(sender As Object, e As EventArgs) Handles tbPrintProject.Click, PrintMenuItem.Click

        Dim printDialog As New PrintDialog
        Dim tmpPrintFileName As String = GetDataDir() & "\tempPrint.txt"

        If (rtfView.Text = "") Then
            MessageBox.Show("No data to print!", "Renledex Pipe - Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            printDialog.Document = PrintDocument1

            If printDialog.ShowDialog() = DialogResult.OK Then
                ' The text is copied to tempPrint.txt so it can be read back through a
                ' StreamReader for printing.
                My.Computer.FileSystem.WriteAllText(tmpPrintFileName, rtfView.Text, False)

                Try
                    'Open the file for reading
                    reader = New StreamReader(tmpPrintFileName)
                    Try
                        ' Lucida Console is monospaced, so the report's columns stay lined up on
                        ' paper.
                        printFont = New System.Drawing.Font("Lucida Console", 10, FontStyle.Regular)

                        'Create the print document
                        Dim pd As New PrintDocument()
                        ' A fresh PrintDocument is printed, not PrintDocument1. It takes the
                        ' printer chosen in the dialog, and its pages are produced by the existing
                        ' page handler. reader and printFont are form-level fields, set before
                        ' Print is called.
                        AddHandler pd.PrintPage, AddressOf Me.PrintDocument1_PrintPage
                        'Assign the printer settings for pd based on the printer settings from printDialog
                        pd.PrinterSettings = printDialog.PrinterSettings
                        'Print the document
                        pd.Print()
                    Finally
                        ' The inner Finally closes the reader before the outer Finally deletes the
                        ' file it was reading. The temp file is removed even if printing throws.
                        reader.Dispose()
                    End Try
                Finally
                    My.Computer.FileSystem.DeleteFile(tmpPrintFileName)

                End Try
            End If
        End If
    End Sub

End Class
