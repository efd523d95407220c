Imports System.Reflection
Imports PipeCar_Redux.My

''' <summary>Defaults, user options, report typeface, help, about, licensing, update check, crash report.</summary>
Public Class OptionsTests
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>Runs body; once a visible form of type T opens (a modal dialog blocks body), runs act on it.</summary>
    Private Shared Sub OnShown(Of T As Form)(ByVal act As Action(Of T), ByVal body As Action)
        Using tm As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler tm.Tick, Sub()
                Dim f As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                If f Is Nothing Then Exit Sub
                tm.Stop()
                act(f)
            End Sub
            tm.Start()
            body()
        End Using
    End Sub

    ''' <summary>Starts the program again in this process: a new main window runs Load behind the refused check.</summary>
    Private Shared Function Restart(Optional ByVal answer As DialogResult = DialogResult.OK) As List(Of String)
        Forms.frmInput2a.cbDesign.Items.Clear() ' Load lists the design codes again
        Return UiThread.Answering(answer, Sub() Assert.Throws(Of ObjectDisposedException)(Sub() Call New frmMain().Show()))
    End Function

    Private Shared Function DefFile(ByVal name As String) As String
        Return Path.Combine(UiThread.DataFolder.Replace("\", "/"), name)
    End Function

    Private Shared Function DefLine(ByVal name As String, ByVal i As Integer) As String
        Return File.ReadAllLines(DefFile(name))(i)
    End Function

    ''' <summary>Runs body on the UI thread behind the check, then puts back the default files and the settings and starts again.</summary>
    Private Shared Sub Restoring(ByVal body As Action)
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
            Dim files = {"PDCU.DEF", "PDCU_SI.DEF"}.ToDictionary(Function(n) n, Function(n) File.ReadAllBytes(DefFile(n)))
            Try
                body()
            Finally
                For Each kv In files
                    File.WriteAllBytes(DefFile(kv.Key), kv.Value)
                Next
                Settings.Reset()
                Restart()
            End Try
        End Sub)
    End Sub

    ''' <summary>Opens a defaults page from its menu item, checks and sets one box, and answers its Save prompt.</summary>
    Friend Shared Function EditDefault(Of T As Form)(ByVal item As ToolStripItem, ByVal box As Func(Of T, TextBox), ByVal was As String, ByVal value As String, ByVal answer As DialogResult) As List(Of String)
        Return UiThread.Answering(answer, Sub() OnShown(Of T)(Sub(f)
            Assert.Equal(was, box(f).Text)
            box(f).Text = value
            CObj(f).cmdNextPage.PerformClick()
        End Sub, Sub() item.PerformClick()))
    End Function

    <Fact>
    Public Sub DefaultsOpenFilledAndSaveOnlyOnYes()
        Restoring(Sub()
            Dim before As Byte() = File.ReadAllBytes(DefFile("PDCU.DEF"))
            Dim menu As ToolStripMenuItem = Forms.frmMain.MaterialAndLoadFactorsToolStripMenuItem
            ' A letter is refused; a changed value is dropped by Cancel.
            OnShown(Of frmDef1)(Sub(f)
                Dim key As New KeyPressEventArgs("x"c)
                GetType(Control).GetMethod("OnKeyPress", Hidden).Invoke(f.txtSRYS, {key})
                Assert.True(key.Handled)
                f.txtSRYS.Text = "70"
                f.cmdMainMenu.PerformClick()
            End Sub, Sub() menu.PerformClick())
            Assert.Equal(before, File.ReadAllBytes(DefFile("PDCU.DEF")))
            ' Each open reads the file again; No keeps it, Yes writes the pages back.
            Assert.Equal({"Save Defaults"}, EditDefault(Of frmDef1)(menu, Function(f) f.txtSRYS, "65", "70", DialogResult.No))
            Assert.Equal(before, File.ReadAllBytes(DefFile("PDCU.DEF")))
            Assert.Equal({"Save Defaults"}, EditDefault(Of frmDef1)(menu, Function(f) f.txtSRYS, "65", "70", DialogResult.Yes))
            Assert.Equal("70", DefLine("PDCU.DEF", 0))
        End Sub)
    End Sub

    <Fact>
    Public Sub DefaultsKeepOneFilePerUnitAndStartTheNextProject()
        Restoring(Sub()
            Dim si As Byte() = File.ReadAllBytes(DefFile("PDCU_SI.DEF"))
            With Forms.frmMain
                EditDefault(Of frmDef2)(.LoadDataAndParameterDefaultsToolStripMenuItem, Function(f) f.txtSoilD, "120", "125", DialogResult.Yes)
                EditDefault(Of frmDef3)(.ReinforcingDefaultsToolStripMenuItem, Function(f) f.txtInside, "1", "1.5", DialogResult.Yes)
                Assert.Equal({"125", "1.5"}, {DefLine("PDCU.DEF", 14), DefLine("PDCU.DEF", 22)})
                Assert.Equal(si, File.ReadAllBytes(DefFile("PDCU_SI.DEF")))
                ' In metric the pages read and write the SI file, and the next start fills the project forms from it.
                Settings.DefaultUnits = "Metric"
                Restart()
                EditDefault(Of frmDef1)(.MaterialAndLoadFactorsToolStripMenuItem, Function(f) f.txtSRYS, "416.2", "420", DialogResult.Yes)
            End With
            Assert.Equal({"420", "65"}, {DefLine("PDCU_SI.DEF", 0), DefLine("PDCU.DEF", 0)})
            Restart()
            Assert.Equal("420", Forms.frmInput1a.txtSRYS.Text)
        End Sub)
    End Sub

    <Fact>
    Public Sub UserOptionsAreKeptAndInForceAfterARestart()
        Restoring(Sub()
            OnShown(Of frmUserOptions)(Sub(f)
                Assert.True(f.rbStandardUnits.Checked And f.chkSummary.Checked)
                f.rbMetricUnits.Checked = True
                f.chkGeometry.Checked = True
                f.cboAgency.SelectedIndex = 1
                f.txtDefaultSaveFolder.Text = UiThread.Home
                f.btnOK.PerformClick()
            End Sub, Sub() Forms.frmMain.ToolStripMenuItem8.PerformClick())
            Settings.Reload() ' what the next start reads
            Assert.Equal({"Metric", "Computer Geometry", "PennDOT", UiThread.Home}, {Settings.DefaultUnits, Settings.DefaultReport, Settings.Agency, Settings.FileLocation})
            unit = 1
            Restart()
            Assert.Equal(2, unit)
            OnShown(Of frmUserOptions)(Sub(f)
                Assert.True(f.rbMetricUnits.Checked And f.chkGeometry.Checked And f.cboAgency.SelectedIndex = 1)
                f.btnCancel.PerformClick()
            End Sub, Sub() Forms.frmMain.ToolStripMenuItem8.PerformClick())
        End Sub)
    End Sub

    <Fact>
    Public Sub ReportTypefaceIsSavedOnYesAndZoomsWithCtrlWheel()
        Restoring(Sub()
            Dim view As TextBox = Forms.frmMain.rtfView
            Dim size As Single = view.Font.Size
            For Each answer In {DialogResult.No, DialogResult.Yes}
                Dim shown = UiThread.Answering(answer, Sub() OnShown(Of Form)(Sub(f)
                    CType(f.GetType().GetField("owner", Hidden).GetValue(f), FontDialog).Font = New Drawing.Font(Drawing.FontFamily.GenericMonospace, 14)
                    f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                End Sub, Sub() Forms.frmMain.ChangeReportTypeFaceToolStripMenuItem.PerformClick()))
                Assert.Equal({"Save type face and size as default?"}, shown)
                Assert.Equal(If(answer = DialogResult.Yes, 14, size), view.Font.Size)
            Next
            Settings.Reload()
            Assert.Equal({Drawing.FontFamily.GenericMonospace.Name, "14"}, {Settings.DefaultFontFamily, CStr(Settings.DefaultFontSize)})

            Dim raise = Sub(name As String, e As EventArgs) GetType(Control).GetMethod(name, Hidden).Invoke(view, {e})
            For Each delta In {120, 120, -120}
                raise("OnKeyDown", New KeyEventArgs(Keys.ControlKey))
                raise("OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, delta))
            Next
            raise("OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)) ' no key held: the text scrolls
            Assert.Equal(15, view.Font.Size)
        End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensItsDocumentsByPath()
        UiThread.StartBehindCheck()
        Dim log As String = Path.Combine(UiThread.Home, "opened.txt")
        ' Stand-ins for the documents beside the program (and for the help viewer Mono runs) note how they were opened.
        Dim standIns = {"Renledex_Pipe_Help.chm", "Renledex Pipe User Manual.pdf", "Renledex Pipe QC Document.pdf"}.Select(Function(n) Path.Combine(PipeCar_Redux.My.Application.Info.DirectoryPath, n)).Concat({Path.Combine(UiThread.Home, "viewer")}).ToArray()
        For Each f In standIns
            File.WriteAllText(f, "#!/bin/sh" & vbLf & "echo ""$0 $*"" >> '" & log & "'" & vbLf)
            Process.Start("chmod", "+x """ & f & """").WaitForExit()
        Next
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", standIns(3))
        Try
            UiThread.Run(Sub()
                With Forms.frmMain
                    For Each item As ToolStripItem In { .TopicsToolStripMenuItem, .ToolStripButton1, .UserManualToolStripMenuItem, .QCDocumentToolStripMenuItem}
                        item.PerformClick()
                    Next
                    ' F1 (WM_HELP) on a defaults page
                    OnShown(Of frmDef1)(Sub(f)
                        GetType(Form).GetMethod("WndProc", Hidden).Invoke(f, {Message.Create(f.Handle, &H53, IntPtr.Zero, IntPtr.Zero)})
                        f.cmdMainMenu.PerformClick()
                    End Sub, Sub() .MaterialAndLoadFactorsToolStripMenuItem.PerformClick())
                End With
            End Sub)
            Dim wait As Stopwatch = Stopwatch.StartNew()
            Do Until (File.Exists(log) AndAlso File.ReadAllLines(log).Length = 5) OrElse wait.ElapsedMilliseconds > 5000
                Threading.Thread.Sleep(50)
            Loop
            Dim expected = {standIns(0) & " ", standIns(0) & " ", standIns(1) & " ", standIns(2) & " ", standIns(3) & " " & standIns(0)}
            Assert.Equal(expected.OrderBy(Function(x) x), File.ReadAllLines(log).OrderBy(Function(x) x))
        Finally
            Array.ForEach(standIns, AddressOf File.Delete)
            Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub AboutAndLicensingShowTheProgramAndTheStoredLicenceState()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
            Forms.frmMain.AboutPipeCarToolStripMenuItem.PerformClick()
            With Forms.AboutBox1
                Assert.Equal({"Renledex Pipe", "Version 1.0.0.0", "Copyright © 2016-17 Renledex Software (RenledexSoftware.com)", "Structural design and analysis of buried concrete pipe."},
                             { .lblProductName.Text, .lblVersion.Text, .lblCopyright.Text, .txtDescription.Text})
                .btnOk.PerformClick()
            End With
            Dim state As String = Nothing
            OnShown(Of frmLicensing)(Sub(f)
                state = f.lblLicenseState.Text
                f.btnClose.PerformClick()
            End Sub, Sub() Forms.frmMain.LicensingToolStripMenuItem.PerformClick())
            Assert.Equal("Licensee: " & Settings.CompanyName & vbCrLf & "Licence ID: 0" & vbCrLf & "Demo mode: opening and saving projects are disabled.", state)
            Assert.True(Settings.DemoMode)
        End Sub)
    End Sub

    ''' <summary>
    ''' Serves the feed (Nothing: none, 404) on this machine while act runs, and returns the request lines. The
    ''' test process's proxy setting points the update host at it, as a hosts entry does for the program (README).
    ''' </summary>
    Private Shared Function Serving(ByVal feed As String, ByVal act As Action) As List(Of String)
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Dim requests As New List(Of String)
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        listener.Start()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
        Dim server = Threading.Tasks.Task.Run(Sub()
            Try
                Do
                    Using client = listener.AcceptTcpClient(), stream = client.GetStream()
                        Dim request As New StreamReader(stream)
                        requests.Add(request.ReadLine())
                        Do Until request.ReadLine() = "" : Loop
                        Dim body As Byte() = Text.Encoding.UTF8.GetBytes(If(feed, ""))
                        Dim head As Byte() = Text.Encoding.ASCII.GetBytes(If(feed Is Nothing, "HTTP/1.0 404 Not Found", "HTTP/1.0 200 OK") & vbCrLf & "Content-Length: " & body.Length & vbCrLf & vbCrLf)
                        stream.Write(head, 0, head.Length)
                        stream.Write(body, 0, body.Length)
                    End Using
                Loop
            Catch ex As Net.Sockets.SocketException ' stopped
            End Try
        End Sub)
        Try
            act()
        Finally
            listener.Stop()
            server.Wait()
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
        Return requests
    End Function

    Private Shared ReadOnly Feed As String = File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/update/SoftwareVersion.xml"))
    Private Shared ReadOnly NewerFeed As String = Feed.Replace("<version>1.0.0.0</version>", "<version>1.2.0.0</version>")

    <Fact>
    Public Sub CheckForUpdateAnswersFromTheFeedOrItsAbsence()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
            Dim shown As List(Of String) = Nothing
            For Each c In {Tuple.Create(Feed, "Software is up to date."), Tuple.Create(NewerFeed, "Update available, download the new version (1.2.0.0)?"), Tuple.Create(CStr(Nothing), "Could not access server.")}
                Assert.Equal({"GET http://updates.example/SoftwareVersion.xml HTTP/1.1"}, Serving(c.Item1, Sub() shown = UiThread.Answering(DialogResult.No, Sub() Forms.frmMain.CheckForUpdateToolStripMenuItem.PerformClick())))
                Assert.Equal({c.Item2}, shown)
            Next
        End Sub)
    End Sub

    <Fact>
    Public Sub DecliningAnUpdateAtStartSetsTheNextCheck()
        Restoring(Sub()
            Dim shown As List(Of String) = Nothing
            Settings.NextUpdateCheck = Date.Today
            Assert.Single(Serving(NewerFeed, Sub() OnShown(Of frmUpdateCheckAgain)(Sub(f)
                f.cboCheckAgain.SelectedIndex = 2
                f.btnOk.PerformClick()
            End Sub, Sub() shown = Restart(DialogResult.No))))
            Assert.Contains("Update available, download the new version (1.2.0.0)?", shown)
            Settings.Reload()
            Assert.Equal(Date.Today.AddDays(30), Settings.NextUpdateCheck)
            ' Not due: the next start does not ask the server.
            Assert.Empty(Serving(NewerFeed, Sub() Restart()))
        End Sub)
    End Sub

    <Fact>
    Public Sub CrashReportShowsWhatFailed()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
            ' The user manual is not installed beside the program, so opening it fails.
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Forms.frmMain.UserManualToolStripMenuItem.PerformClick())
            Dim app As New PipeCar_Redux.My.MyApplication()
            Dim caught As ExceptionCatcher = Nothing
            Dim shown = UiThread.Answering(DialogResult.Yes, Sub() OnShown(Of ExceptionCatcher)(Sub(f)
                caught = f
                f.btnClose.PerformClick()
            End Sub, Sub() GetType(PipeCar_Redux.My.MyApplication).GetMethod("MyApplication_UnhandledException", Hidden).Invoke(app, {app, New ApplicationServices.UnhandledExceptionEventArgs(True, ex)})))
            Assert.Equal({"PipeCar encounterd an error and will have to close." & vbCrLf & "Would you like to send a crash report to Renledex Software?"}, shown)
            Assert.Equal("Project File", caught.Text)
            Assert.Equal("System.ComponentModel.Win32Exception: " & ex.Message, caught.lblMessage.Text)
            Assert.Contains("UserManualToolStripMenuItem_Click", caught.txtDetails.Text)
        End Sub)
    End Sub
    <Fact>
    Public Sub ASaveOfTheDefaultsKeepsTheFactorsOfLRFD8thEd()
        Restoring(Sub()
            Dim menu As ToolStripMenuItem = Forms.frmMain.MaterialAndLoadFactorsToolStripMenuItem
            EditDefault(Of frmDef1)(menu, Function(f) f.txtSRYS, "65", "70", DialogResult.Yes)
            ' Flexure, radial tension, crack width and diagonal tension: the fourth entry is LRFD 8th Ed.'s.
            Assert.Equal({"1.00", "0.90", "0.90", "0.90"}, {10, 9, 11, 31}.Select(Function(i) DefLine("PDCU.DEF", i).Split(","c)(3).Trim()))
            Restart()
            OnShown(Of frmDef1)(Sub(f)
                f.cbDesign.SelectedIndex = 3
                Assert.Equal({"1.00", "0.90", "0.90", "0.90"}, {f.txtFlexure.Text, f.txtDiaTen.Text, f.txtRadTen.Text, f.txtLCWF.Text})
                f.cmdMainMenu.PerformClick()
            End Sub, Sub() menu.PerformClick())
        End Sub)
    End Sub
End Class
