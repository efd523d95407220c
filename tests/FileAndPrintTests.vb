Imports System.Reflection
Imports PipeCar_Redux.My

''' <summary>Open, Save, recent files, Close Project, Print, Print Preview and the output viewer.</summary>
Public Class FileAndPrintTests
    Private Shared ReadOnly PdfFolder As String = "/var/spool/cups-pdf/" & Environment.UserName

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
    ''' of each page, and the pages that hold an image (the translucent watermark becomes one).
    ''' </summary>
    Private Shared Function Printed(ByVal print As Action) As (Pages As String(), ImagePages As Integer())
        Dim before = If(Directory.Exists(PdfFolder), Directory.GetFiles(PdfFolder), {})
        UiThread.Run(print)
        For tries As Integer = 1 To 100
            Threading.Thread.Sleep(300)
            Dim pdf = If(Directory.Exists(PdfFolder), Directory.GetFiles(PdfFolder, "*.pdf"), {}).Except(before).SingleOrDefault()
            Dim text = If(pdf Is Nothing, Nothing, Tool("pdftotext", "-layout """ & pdf & """ -"))
            If text IsNot Nothing Then
                Dim images = Tool("pdfimages", "-list """ & pdf & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(2)
                File.Delete(pdf)
                Return (text.Split(ChrW(12)).Where(Function(pg) pg.Trim() <> "").ToArray(), images.Select(Function(l) CInt(l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(0))).Distinct().ToArray())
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

    <Fact>
    Public Sub CloseProjectLeavesAnEmptyWindowWithTheProjectCommandsOff()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         With Forms.frmMain
                             .rtfView.Text = "report"
                             .Text = "Renledex Pipe - job.pip"
                             .es3DRendering.Entities.Add(New devDept.Eyeshot.Entities.Line(New devDept.Geometry.Point3D(0, 0, 0), New devDept.Geometry.Point3D(1, 1, 1)))
                             Forms.frmJobInformation.jobInfo.Designer = "JD"
                             For Each item As ToolStripItem In {.CloseProjectToolStripMenuItem, .PrintMenuItem, .PipePropertiesToolStripMenuItem, .tbPrintProject, .tbReinforcement}
                                 item.Enabled = True
                             Next
                             .m_bDirectDesignOpen = True
                             Click(Forms.frmMain, "CloseProjectToolStripMenuItem_Click")
                             Assert.Equal("", .rtfView.Text)
                             Assert.Equal("Renledex Pipe", .Text)
                             Assert.Empty(.es3DRendering.Entities)
                             Assert.Equal("", Forms.frmJobInformation.jobInfo.Designer)
                             Assert.False(.m_bDirectDesignOpen)
                             For Each item As ToolStripItem In {.CloseProjectToolStripMenuItem, .PrintMenuItem, .PipePropertiesToolStripMenuItem, .tbPrintProject, .tbReinforcement}
                                 Assert.False(item.Enabled, item.Name)
                             Next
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
                              previewPages = Dialogs(Sub() Click(Forms.frmMain, "PrintPreviewMenuItem_Click"))
                              Dialogs(Sub() Click(Forms.frmMain, "PrintMenuItem_Click"))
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
                                  Click(viewer, "cmdPrint_Click")
                              End Using
                          End Sub)
        Dim pages = pdf.Pages.Select(AddressOf Body).ToArray()
        Assert.Equal(3, pages.Length)
        For n As Integer = 1 To 3
            Assert.Matches("^RENLEDEX PIPE - .* - Page " & n & "$", pages(n - 1)(0))
        Next
        Assert.Equal({"L1", "L58", "L59", "L70", "M1", "M2"}, {pages(0)(1), pages(0).Last(), pages(1)(1), pages(1).Last(), pages(2)(1), pages(2).Last()})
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
End Class
