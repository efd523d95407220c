' Holds main-form code for clearing the 3D view, opening a saved project, keeping a recent-files
' list and checking for a newer release. OpenFile reads the file's first line to pick between the
' three-edge-bearing reader and the direct-design reader, then enables the matching menus and
' toolbar buttons and calls AddToMRU. The recent-files list m_clsMRU holds the oldest path at
' index 0 and the newest at the end. It is loaded by GetMRUFileList, rebuilt into the menu by
' UpdateMRU and written back by SaveMRUFileList when the form closes.
Option Strict Off
Option Explicit On

Imports devDept.Eyeshot.Entities
Imports devDept.Eyeshot
Imports devDept.Geometry
Imports devDept.Graphics
Imports devDept.Serialization

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public Sub Clear3DRendering()
        ' Entities and layers are both cleared before Refresh, so the viewport redraws with
        ' nothing left from the previous model.
        es3DRendering.Entities.Clear()
        es3DRendering.Layers.Clear()
        es3DRendering.Refresh()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The help file is resolved against the application's install directory, so HelpNamespace
        ' must hold a path relative to that folder.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\" & HelpProvider1.HelpNamespace)
    End Sub

    ''' <summary>
    ''' Moves Path to the newest end of the list. An existing entry is removed first so a path never
    ''' appears twice, and the oldest entries at index 0 are dropped until at most six remain. For
    ''' example, adding a seventh new path to six entries removes index 0, leaving six.
    ''' </summary>
    Private Sub AddToMRU(ByVal Path As String)
        ' Is already in list of MRUFiles           
        Select Case m_clsMRU.Contains(Path)
            Case True
                ' Already in list!, remove it 
                m_clsMRU.Remove(Path)
            Case False
                ' New File

        End Select
        ' Add to list
        m_clsMRU.Add(Path)
        ' Limit list to last 6
        Do While m_clsMRU.Count > 6
            m_clsMRU.RemoveAt(0)
        Loop
        ' Update menu item
        UpdateMRU()
    End Sub

    ''' <summary>
    ''' Only items with a non-Nothing Tag are treated as recent-file entries, so untagged items in
    ''' the dropdown survive the rebuild.
    ''' </summary>
    Private Sub UpdateMRU()
        ' Clean up
        Dim Junk As New List(Of ToolStripItem)
        For Each Itm As ToolStripItem In mnuRecentFiles.DropDownItems
            ' Dont remove non MRU buttons
            If Itm.Tag IsNot Nothing Then
                ' Removal waits until after enumeration because changing DropDownItems while
                ' looping over it would break the For Each.
                Junk.Add(Itm)
            End If
        Next
        ' Clean up tagged items
        For Each Itm As ToolStripItem In Junk
            mnuRecentFiles.DropDownItems.Remove(Itm)
        Next
        ' Add MRU files 
        For LoopItm As Integer = m_clsMRU.Count - 1 To 0 Step -1
            Dim MRUItm As String = m_clsMRU(LoopItm)
            Dim tsi As New ToolStripMenuItem(MRUItm)
            ' The Tag carries the full path for mnuRecentFiles_Click and also marks the item for
            ' removal on the next rebuild.
            tsi.Tag = MRUItm
            AddHandler tsi.Click, New System.EventHandler(AddressOf Me.mnuRecentFiles_Click)
            mnuRecentFiles.DropDownItems.Insert(mnuRecentFiles.DropDownItems.Count, tsi)
        Next
        ' Show Menu item
        MRUSeparator.Visible = True
        mnuRecentFiles.Visible = True
    End Sub

    ''' <summary>
    ''' The sender's Tag is the path set in UpdateMRU.
    ''' </summary>
    Private Sub mnuRecentFiles_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Open MRU in question
        OpenFile(CType(sender, ToolStripItem).Tag.ToString)
    End Sub

    Private Sub SaveMRUFileList()

        Dim LoopItm As Integer
        ' Entries are stored under keys "0", "1" and so on, in list order from oldest to newest,
        ' which is the order GetMRUFileList reads them back.
        For LoopItm = 0 To m_clsMRU.Count - 1
            ' Write Key
            SaveSetting(Application.ProductName, "MRUFiles", Trim(LoopItm), m_clsMRU(LoopItm))
        Next

    End Sub

    ''' <summary>
    ''' Reads keys "0", "1" and so on until a key is missing or empty. The first gap therefore ends
    ''' the list, and anything stored after it is ignored.
    ''' </summary>
    Private Sub GetMRUFileList()
        Dim LoopItm As Long = 0
        Dim MRUFileName As String
        Do
            MRUFileName = GetSetting(Application.ProductName, "MRUFiles", Trim(LoopItm), "")
            ' Save List
            If MRUFileName <> "" Then
                ' Add File to List
                m_clsMRU.Add(MRUFileName)
            End If
            ' Go to Next
            LoopItm = LoopItm + 1
        Loop Until MRUFileName = ""
    End Sub

    Private Sub OpenFile(ByVal Path As String)
        ' The wait cursor is set here and is not reset anywhere in this method.
        Cursor.Current = Cursors.WaitCursor

        Dim newSinglePanel As New frmInput2a()
        Dim newSingleInvertPanel As New frmInput2b()
        Dim newPairedPanels As New frmInput2c()
        Dim newPairedInvertPanels As New frmInput2d()

        ' INITIAL JOB INFORMATION
        frmJobInformation.jobInfo.Client = ""
        frmJobInformation.jobInfo.Designer = ""
        frmJobInformation.jobInfo.JobNumber = ""
        frmJobInformation.jobInfo.Project = ""
        frmJobInformation.jobInfo.Task = ""
        ' Every opened project sends its results to tmp.out in the data directory.
        gOutputFile = GetDataDir() & "\tmp.out"
        Dim fn As Short

        ' MY FILE FORMAT STARTS
        fn = FreeFile()
        FileOpen(fn, Path, OpenMode.Input)
        Dim strline As String = ""
        Try
            ' Only the first line is read. Its characters 15 to 34, trimmed, form the type marker,
            ' and the file is closed even if reading throws.
            strline = Trim(Mid(LineInput(fn), 15, 20))
        Finally
            FileClose(fn)
        End Try

        ' A "3EB" marker routes the file to the three-edge-bearing reader and processor. Any other
        ' value, including a short or blank first line, is read as a direct-design project.
        If strline = "3EB" Then
            ThreeEdgeBearingCalc.ReadPIPFile(Path)
            ThreeEdgeBearingCalc.Process3EB()
            ' Exactly one of the two open-design flags is set, and the menu-enabling blocks below
            ' depend on that.
            m_bDirectDesignOpen = False
            m_bThreeEdgeDesignOpen = True
        Else
            ReadPIPFile(Path)
            m_bDirectDesignOpen = True
            m_bThreeEdgeDesignOpen = False
        End If

        FileName = Path

        ' Unlock menu items
        Me.Text = "Renledex Pipe - " & FileName & " *"
        ' In demo mode, saving stays disabled while printing is still enabled.
        If m_bDemoMode = False Then
            SaveToolStripMenuItem.Enabled = True
            SaveAsToolStripMenuItem.Enabled = True
            tbSaveProject.Enabled = True
        End If
        PrintMenuItem.Enabled = True
        PrintPreviewMenuItem.Enabled = True
        tbPrintProject.Enabled = True
        tbPrintPreview.Enabled = True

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
            tslCalcType.Text = "Direct Design"
        End If

        If m_bThreeEdgeDesignOpen = True Then
            CloseProjectToolStripMenuItem.Enabled = True
            ThreeEdgeBearingToolStripMenuItem.Enabled = True
            tbThreeEdgeBearing.Enabled = True
            tslCalcType.Text = "Three Edge Bearing"
        End If

        ' Add file to MRU
        AddToMRU(Path)

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The list is persisted on every close, so paths added this session are available to
        ' GetMRUFileList next time.
        SaveMRUFileList()
    End Sub

    Private Sub ThreeEdgeBearingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThreeEdgeBearingToolStripMenuItem.Click
        frm3EB.ShowDialog(Me)
    End Sub

    Private Sub tbThreeEdgeBearing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbThreeEdgeBearing.Click
        frm3EB.ShowDialog(Me)
    End Sub

    Private Sub CheckForUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdateToolStripMenuItem.Click
        CheckForUpdate(True, True, False)
    End Sub

    ''' <summary>
    ''' The update feed is read in a try block. Any failure is swallowed and leaves NewestVersion as
    ''' Nothing, which later counts as "could not access server".
    ''' </summary>
    Private Sub CheckForUpdate(ByVal InformNoNew As Boolean, ByVal InformNoAccess As Boolean, ByVal AutoCheck As Boolean)
        Dim Reader As Xml.XmlTextReader
        Dim URLString As String = "http://updates.example/SoftwareVersion.xml"

        Dim AppName As String = "RenledexPipe"

        Dim NewestVersion As System.Version = Nothing
        Dim URL As String = ""

        Try
            'Open the XML file using its url
            Reader = New System.Xml.XmlTextReader(URLString)
            Reader.DtdProcessing = Xml.DtdProcessing.Ignore
            Dim xmlElement As String = ""

            Do While (Reader.Read())
                ' When the element named AppName starts, nodes are read until its end element. The
                ' last element name seen decides where each text value goes, so nested version and
                ' url text fill NewestVersion and URL.
                If (Reader.NodeType = Xml.XmlNodeType.Element And Reader.Name = AppName) Then
                    'Retrieve a new version!
                    Do Until (Reader.NodeType = Xml.XmlNodeType.EndElement And Reader.Name = AppName)
                        If (Reader.NodeType = Xml.XmlNodeType.Element) Then
                            xmlElement = Reader.Name
                        ElseIf (Reader.NodeType = Xml.XmlNodeType.Text And Reader.HasValue) Then
                            Select Case xmlElement
                                Case "version"
                                    NewestVersion = New System.Version(Reader.Value)
                                Case "url"
                                    URL = Reader.Value
                            End Select
                        End If
                        Reader.Read()
                    Loop
                End If
            Loop

        Catch Ex As Exception
        Finally
            'Since the Reader grabs a webstream on HTTP requests, close it out to dispose of the stream.
            Reader.Close()
        End Try

        'Check the newest version against the current version... then show notification.
        Dim CurrentVersion As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
        ' Version.CompareTo treats Nothing as smaller, so a failed check never prompts for an
        ' update.
        If CurrentVersion.CompareTo(NewestVersion) < 0 Then
            Dim s As String = "Renledex Pipe"
            If MessageBox.Show("Update available, download the new version (" & NewestVersion.ToString & ")?", s, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                Dim DownloadUri As System.Uri = Nothing
                ' The browser opens only for an absolute http or https URL, and any other url
                ' value is ignored without a message.
                If System.Uri.TryCreate(URL, System.UriKind.Absolute, DownloadUri) AndAlso (DownloadUri.Scheme = System.Uri.UriSchemeHttp OrElse DownloadUri.Scheme = System.Uri.UriSchemeHttps) Then
                    System.Diagnostics.Process.Start(DownloadUri.AbsoluteUri)
                End If
            Else
                ' Declining an automatic check shows the check-again form, while declining a
                ' manual check does nothing more.
                If AutoCheck = True Then
                    Dim frmCheck As New frmUpdateCheckAgain
                    frmCheck.ShowDialog()
                End If

            End If
        End If

        ' A failed check is reported only when InformNoNew is set, and the method exits here so
        ' the up-to-date message is not shown as well.
        If NewestVersion Is Nothing And InformNoNew = True Then
            MessageBox.Show("Could not access server.", "Renledex Pipe", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' If a newer version was offered, CompareTo is negative here, so this message only appears
        ' when the current version is equal or newer.
        If CurrentVersion.CompareTo(NewestVersion) >= 0 And InformNoNew = True Then
            MessageBox.Show("Software is up to date.", "Renledex Pipe", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub tbProjectSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbProjectSettings.Click
        ' eHow is set before the dialog opens, and the project-type group is disabled so the type
        ' cannot be changed when the dialog is opened from here.
        eHow = "InputMenu"
        frmProjectSettings.grpProjectType.Enabled = False
        frmProjectSettings.ShowDialog(Me)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
