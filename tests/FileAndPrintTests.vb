Imports System.Reflection
Imports PipeCar_Redux.My

''' <summary>Open, Save, recent files, Close Project, Print, Print Preview and the output viewer.</summary>
Public Class FileAndPrintTests
    Private Shared ReadOnly PdfFolder As String = "/var/spool/cups-pdf/" & Environment.UserName

    ''' <summary>Demo mode keeps Open and Save disabled for a user: their handlers are driven directly.</summary>
    Private Shared Sub Click(ByVal target As Object, ByVal handler As String)
        target.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {target, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs body while answering the dialogs it opens: a file dialog gets fileName typed and its
    ''' Open/Save button pressed, a print dialog OK; a print preview is closed once it has its pages,
    ''' whose number is returned.
    ''' </summary>
    Private Shared Function Dialogs(ByVal body As Action, Optional ByVal fileName As String = Nothing) As Integer
        Dim previewPages As Integer = -1
        Using t As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        Dim preview = TryCast(f, PrintPreviewDialog)
                        If preview IsNot Nothing Then
                            Dim pages = GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(preview.PrintPreviewControl)
                            If pages Is Nothing Then Continue For
                            previewPages = CType(pages, Array).Length
                            f.Close()
                        ElseIf f.GetType().Name = "DialogForm" Then
                            Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                            If name Is Nothing Then
                                f.DialogResult = DialogResult.OK
                            Else
                                name.Text = fileName
                                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
                            End If
                        End If
                    Next
                End Sub
            t.Start()
            body()
        End Using
        Return previewPages
    End Function

    ''' <summary>
    ''' Runs print on the UI thread and reads back the PDF the CUPS PDF queue makes of it: the text
    ''' of each page, the pages that hold an image (the translucent watermark becomes one) and the fonts.
    ''' </summary>
    Private Shared Function Printed(ByVal print As Action) As (Pages As String(), ImagePages As Integer(), Fonts As String)
        Dim before = If(Directory.Exists(PdfFolder), Directory.GetFiles(PdfFolder), {})
        UiThread.Run(print)
        For tries As Integer = 1 To 100
            Threading.Thread.Sleep(300)
            Dim pdf = If(Directory.Exists(PdfFolder), Directory.GetFiles(PdfFolder, "*.pdf"), {}).Except(before).SingleOrDefault()
            Dim text = If(pdf Is Nothing, Nothing, Tool("pdftotext", "-layout """ & pdf & """ -"))
            If text IsNot Nothing Then
                Dim images = Tool("pdfimages", "-list """ & pdf & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(2)
                Dim fonts = Tool("pdffonts", """" & pdf & """")
                File.Delete(pdf)
                Return (text.Split(ChrW(12)).Where(Function(pg) pg.Trim() <> "").ToArray(), images.Select(Function(l) CInt(l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(0))).Distinct().ToArray(), fonts)
            End If
        Next
        Throw New TimeoutException("No PDF came from the CUPS PDF queue.")
    End Function

    Private Shared Function Tool(ByVal exe As String, ByVal args As String) As String
        Using p = Process.Start(New ProcessStartInfo(exe, args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            Dim out = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return If(p.ExitCode = 0, out, Nothing)
        End Using
    End Function

    Private Shared Function Body(ByVal page As String) As String()
        Return page.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).ToArray()
    End Function

    ''' <summary>Writes a direct-design project (48 in. circular pipe, SIDD type 1, 10 ft fill) to name in the data folder.</summary>
    Private Shared Function Project(ByVal name As String) As String
        Dim pip = UiThread.DataFolder & "\" & name
        File.WriteAllLines(pip, {"Culvert", "1 GEOMETRY              48.000     0.000    10.000", "2 OFFSETS                0.000     0.000     0.000     0.000",
            "3 WALL/SYSTEM            5.000     4.000     0.000     1.000", "4 ANGLES                 0.000     0.000     0.000",
            "5 UNIT WEIGHTS         120.000   150.000    62.400     1.350", "6 FLUID                 48.000     0.000     0.450", "7 STRENGTHS             65.000     5.000",
            "8 COVERS                 1.000     1.000     0.000     0.000", "9 FACTORS                1.300     1.000     1.750     1.000     1.000     0.900     1.300     0.000",
            "10 REINFORCING           2.000     1.000     1.000", "11 SPACINGS              2.000     2.000     0.000     0.000     0.000     0.000",
            "12 STRENGTH FACTORS      0.900     1.000     1.000     0.900     1.000", "13 LIVE LOAD             1.000     0.000     0.000     0.000",
            "14 LOAD WIDTHS         100.000     0.000     0.000     0.000     0.000     0.000", "15 PRESSURES             0.000     0.000     0.000",
            "16 CAGE                  1.000    90.000", "17 WIRES                 0.250     0.250     0.000     0.000     0.000     0.000", "18 NONE", "19 CODE                  2.000",
            "20 MODIFIERS             1.000     1.000     1.000     1.000     1.000     1.000     0.000", "21 HIGHWAY               0.000     0.000     0.000     0.000     0.000     0.000     0.000     0.000",
            "22 RIGID                 0.000     0.000     0.000     0.000     0.000     0.000     0.000", "23 FLEXIBLE              0.000     0.000     0.000     0.000     0.000", "99"})
        Return pip
    End Function

    ''' <summary>Answers the file dialog of a menu handler of the main window with fileName.</summary>
    Private Shared Sub Choose(ByVal handler As String, ByVal fileName As String)
        Assert.Empty(UiThread.Answering(DialogResult.OK, Sub() Dialogs(Sub() Click(Forms.frmMain, handler), fileName)))
    End Sub

    <Fact>
    Public Sub CloseProjectLeavesAnEmptyWindowWithTheProjectCommandsOff()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Choose("OpenToolStripMenuItem_Click", Project("closed.pip"))
                         Forms.frmJobInformation.jobInfo.Designer = "JD"
                         With Forms.frmMain
                             Dim commands As ToolStripItem() = {.CloseProjectToolStripMenuItem, .PrintMenuItem, .PrintPreviewMenuItem, .PipePropertiesToolStripMenuItem, .tbPrintProject, .tbReinforcement}
                             Assert.All(commands, Sub(c) Assert.True(c.Enabled, c.Name))
                             UiThread.Raise(Forms.frmMain.CloseProjectToolStripMenuItem)
                             Assert.Equal({"", "Renledex Pipe", ""}, {.rtfView.Text, .Text, Forms.frmJobInformation.jobInfo.Designer})
                             Assert.All(commands, Sub(c) Assert.False(c.Enabled, c.Name))
                         End With
                     End Sub)
    End Sub

    ''' <summary>
    ''' A line holding one space ends a page; a longer run goes on to the next page. Every page gets
    ''' the header and the demo watermark, and Print Preview shows as many pages.
    ''' </summary>
    <Fact>
    Public Sub PrintAndPreviewLayOutTheReportInPagesWithHeaderAndWatermark()
        UiThread.StartBehindCheck()
        Dim report = Enumerable.Range(1, 10).Select(Function(n) "a" & n).Concat({" "}).Concat(Enumerable.Range(1, 100).Select(Function(n) "b" & n))
        Dim previewPages As Integer
        Dim pdf = Printed(Sub()
                              gInputFile = Path.Combine(UiThread.Home, "job.pip")
                              Forms.frmMain.rtfView.Text = String.Join(vbCrLf, report)
                              Forms.frmMain.PrintMenuItem.Enabled = True : Forms.frmMain.PrintPreviewMenuItem.Enabled = True ' as a report turns them on
                              previewPages = Dialogs(Sub() UiThread.Raise(Forms.frmMain.PrintPreviewMenuItem))
                              Dialogs(Sub() UiThread.Raise(Forms.frmMain.PrintMenuItem))
                              Assert.Equal(4, Forms.frmMain.m_iPagePrinting)
                          End Sub)
        Assert.Equal(3, pdf.Pages.Length)
        Assert.Equal(3, previewPages)
        Assert.Equal({1, 2, 3}, pdf.ImagePages)
        For Each page In pdf.Pages.Select(AddressOf Body)
            Assert.Equal({("Licensee: " & Settings.CompanyName).Trim(), "Renledex Pipe v.1.0", "Copyright © 2016-17 Renledex Software (RenledexSoftware.com)", "Filename: job.pip"}, page.Take(4))
        Next
        Assert.Equal({"a1", "a10"}, {Body(pdf.Pages(0))(4), Body(pdf.Pages(0)).Last()})
        Assert.Equal("b1", Body(pdf.Pages(1))(4))
        Dim firstOfLast As Integer = CInt(Body(pdf.Pages(2))(4).Substring(1))
        Assert.InRange(firstOfLast, 40, 99)
    End Sub

    ''' <summary>
    ''' A line holding only "1" starts a titled page and is not printed; after 60 lines a titled
    ''' page follows.
    ''' </summary>
    <Fact>
    Public Sub OutputViewerPrintsTheFileInTitledPages()
        UiThread.StartBehindCheck()
        Dim outFile = Path.Combine(UiThread.Home, "view.out")
        File.WriteAllLines(outFile, {"1"}.Concat(Enumerable.Range(1, 70).Select(Function(n) "L" & n)).Concat({"1", "M1", "M2"}))
        Dim pdf = Printed(Sub()
                              Using viewer As New frmPrint With {.FileToPrint = outFile}
                                  UiThread.Raise(viewer.cmdPrint)
                              End Using
                          End Sub)
        Dim pages = pdf.Pages.Select(AddressOf Body).ToArray()
        Assert.Equal(3, pages.Length)
        For n As Integer = 1 To 3
            Assert.Matches("^RENLEDEX PIPE - .* - Page " & n & "$", pages(n - 1)(0))
        Next
        Assert.Equal({"L1", "L58", "L59", "L70", "M1", "M2"}, {pages(0)(1), pages(0).Last(), pages(1)(1), pages(1).Last(), pages(2)(1), pages(2).Last()})
        ' In the fixed-width font that PrintManagerCommon sets (where the machine lacks it, the one it
        ' stands in with).
        Using f As New Drawing.Font("Lucida Console", 11)
            Assert.Matches("\+" & f.Name.Replace(" ", "") & " ", pdf.Fonts)
        End Using

        ' Printing the page shown prints its title and its own lines, each once.
        Dim current = Printed(Sub()
                                  Using viewer As New frmPrint With {.FileToPrint = outFile}
                                      viewer.DoPrint(False)
                                      UiThread.Raise(viewer.cmdNext)
                                      GetType(frmPrint).GetMethod("PrintCurrentPage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(viewer, Nothing)
                                  End Using
                              End Sub)
        Dim shown = Body(current.Pages.Single())
        Assert.Matches(" - Page 2$", shown(0))
        Assert.Equal(Enumerable.Range(59, 12).Select(Function(n) "L" & n), shown.Skip(1))

        ' An empty file, and a page mark on the last line, print what there is, here and in the
        ' three-edge-bearing layout.
        For Each c In {(New String() {}, False), ({"L1", "1"}, False), (New String() {}, True), ({"L1", ChrW(12)}, True)}
            File.WriteAllLines(outFile, c.Item1)
            Dim lines = Printed(Sub()
                                    Using viewer As New frmPrint With {.FileToPrint = outFile}
                                        viewer.DoPrint(c.Item2)
                                        UiThread.Raise(viewer.cmdLast)
                                        UiThread.Raise(viewer.cmdPrint)
                                    End Using
                                End Sub).Pages.SelectMany(AddressOf Body)
            Assert.Equal(c.Item1.Take(1), lines.Where(Function(l) Not l.StartsWith("RENLEDEX")))
        Next
    End Sub

    <Fact>
    Public Sub OpenRefusesAFileOfUnknownType()
        UiThread.StartBehindCheck()
        Dim notes = Path.Combine(UiThread.Home, "notes.txt")
        File.WriteAllText(notes, "x")
        UiThread.Run(Sub()
                         Dim shown = UiThread.Answering(DialogResult.OK, Sub() Dialogs(Sub() Click(Forms.frmMain, "OpenToolStripMenuItem_Click"), notes))
                         Assert.Equal({"Invalid Renledex Pipe File"}, shown)
                     End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheProjectAndOpenBringsBackItsReport()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Dim first = Project("first.pip")
                         Dim saved = UiThread.DataFolder & "\saved.pip"
                         With Forms.frmMain
                             Choose("OpenToolStripMenuItem_Click", first)
                             Assert.Contains("HEIGHT OF FILL ABOVE CROWN", .rtfView.Text)
                             Dim fill10 = .rtfView.Text
                             Forms.frmInput2a.txtHEF.Text = "20"
                             Choose("SaveAsToolStripMenuItem_Click", saved)
                             Assert.Equal({saved, "Renledex Pipe - " & saved}, { .FileName, .Text})
                             Assert.False(File.Exists(UiThread.DataFolder & "\tmp.pip"))
                             Dim fill20 = .rtfView.Text
                             Assert.NotEqual(fill10, fill20)
                             UiThread.Raise(Forms.frmMain.CloseProjectToolStripMenuItem)
                             Forms.frmInput2a.txtHEF.Text = "30"
                             Choose("OpenToolStripMenuItem_Click", saved)
                             Assert.Equal(fill20, .rtfView.Text)
                             Assert.True(.CloseProjectToolStripMenuItem.Enabled)
                             ' Save and the toolbar's Save write the named file again, without asking.
                             For Each save In {("SaveToolStripMenuItem_Click", "40"), ("tbSaveProject_Click", "50")}
                                 Forms.frmInput2a.txtHEF.Text = save.Item2
                                 Click(Forms.frmMain, save.Item1)
                                 Assert.EndsWith(save.Item2 & ".000", File.ReadAllLines(saved)(1))
                             Next
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub OpenOfAnOutputFileShowsItInTheReportView()
        UiThread.StartBehindCheck()
        Dim outFile = UiThread.DataFolder & "\shown.out"
        File.WriteAllLines(outFile, {"1", "     RENLEDEX PIPE", "     JOB: Shown"})
        UiThread.Run(Sub()
                         Choose("OpenToolStripMenuItem_Click", outFile)
                         Assert.Equal(File.ReadAllLines(outFile), Forms.frmMain.rtfView.Text.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
                     End Sub)
    End Sub

    ''' <summary>The list is kept in the settings store when the window closes and read at the next start.</summary>
    <Fact>
    Public Sub RecentFilesMenuReopensAFile()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Dim pip = Project("recent.pip")
                         Choose("OpenToolStripMenuItem_Click", pip)
                         Dim report = Forms.frmMain.rtfView.Text
                         UiThread.Raise(Forms.frmMain.CloseProjectToolStripMenuItem)
                         Forms.frmMain.mnuRecentFiles.DropDownItems.OfType(Of ToolStripMenuItem)().First(Function(i) pip.Equals(i.Tag)).PerformClick()
                         Assert.Equal({pip, report}, {Forms.frmMain.FileName, Forms.frmMain.rtfView.Text})

                         UiThread.Raise(Forms.frmMain, "FormClosing", New FormClosingEventArgs(CloseReason.UserClosing, False))
                         Using nextStart As New frmMain
                             For Each member In {"GetMRUFileList", "UpdateMRU"}
                                 GetType(frmMain).GetMethod(member, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(nextStart, Nothing)
                             Next
                             Assert.Equal(pip, nextStart.mnuRecentFiles.DropDownItems(0).Tag)
                         End Using
                     End Sub)
    End Sub
    <Fact>
    Public Sub TheRecentFilesItemItselfOnlyOpensItsList()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Choose("OpenToolStripMenuItem_Click", Project("listed.pip"))
                         Dim report = Forms.frmMain.rtfView.Text
                         UiThread.Raise(Forms.frmMain.mnuRecentFiles)
                         Assert.Equal(report, Forms.frmMain.rtfView.Text)
                     End Sub)
    End Sub

    ''' <summary>
    ''' A file holds the values in the units on screen, so a project saved in metric, direct design
    ''' or three-edge bearing, reopens in metric with the same report.
    ''' </summary>
    <Fact>
    Public Sub AMetricProjectReopensInItsUnits()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         ' The program set to metric, as the Metric default units set it at start; a new direct design is open.
                         unit = 2
                         Forms.frmMain.m_bDirectDesignOpen = True
                         Try
                             DirectDesignTests.FillCircular("3")
                             Forms.frmInput1a.cbInner.Text = "1219" : Forms.frmInput1a.txtEThick.Text = "127"
                             With Forms.frmInput2c
                                 .txtCC1.Text = "25" : .txtCC2.Text = "25" : .txtRD1.Text = "6" : .txtRD2.Text = "6" : .txtMRS1.Text = "50" : .txtMRS2.Text = "50"
                             End With
                             DirectDesignTests.Press(Forms.frmInput1a.cmdNextPage)
                             Dim report = Forms.frmMain.rtfView.Text
                             Assert.Contains("UNITS: SI", report)
                             Dim metric = UiThread.DataFolder & "\metric.pip"
                             Choose("SaveAsToolStripMenuItem_Click", metric)
                             UiThread.Raise(Forms.frmMain.CloseProjectToolStripMenuItem)
                             Choose("OpenToolStripMenuItem_Click", metric)
                             Assert.Equal(report, Forms.frmMain.rtfView.Text)

                             Forms.frmMain.m_bThreeEdgeDesignOpen = False
                             Using f As New frm3EB
                                 f.Show()
                                 f.optReqReinforcing.Checked = True
                                 f.txtDL01.Text = "65" : f.txtDLU.Text = "96"
                                 f.cmdCalc.PerformClick()
                                 report = Forms.frmMain.rtfView.Text
                                 f.Close()
                             End Using
                             Assert.Contains("SPECIFIED 0.254 MM D-LOAD", report)
                             Dim threeEdge = UiThread.DataFolder & "\metric3eb.pip"
                             Assert.True(Forms.frmMain.ThreeEdgeBearingCalc.SavePIPFile(threeEdge))
                             Choose("OpenToolStripMenuItem_Click", threeEdge)
                             Assert.Equal(report, Forms.frmMain.rtfView.Text)
                         Finally
                             unit = 1
                         End Try
                     End Sub)
    End Sub
End Class
