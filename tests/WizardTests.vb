Imports System.Reflection
Imports PipeCar_Redux.My

''' <summary>
''' File>New walks the wizard's dialogs, each shown with ShowDialog from the step before; the Input
''' menu opens each page of an open project. Xvfb has no window manager, so the walk raises
''' Activated for each dialog that shows, as a desktop does.
''' </summary>
Public Class WizardTests
    Private Shared ReadOnly TmpPip As String = UiThread.DataFolder & "\tmp.pip"

    ''' <summary>
    ''' Runs the frmMain handler start and plays each step once a form of its type shows, in order,
    ''' answering messages with OK. A failing or stalled step hides the open dialogs so that start
    ''' returns. Mono leaves the forms that a hidden modal dialog disabled as they are; a desktop
    ''' enables them again, and so does the walk. Returns the messages.
    ''' </summary>
    Private Shared Function Walk(ByVal start As ToolStripItem, ByVal ParamArray plays() As (t As Type, act As Action)) As List(Of String)
        Dim queue As New Queue(Of (t As Type, act As Action))(plays)
        Dim failure As Exception = Nothing
        Dim clock = Diagnostics.Stopwatch.StartNew()
        Dim shown = Function(t As Type) Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible And x.GetType() Is t)
        For Each f As Form In {Forms.frmMain, Forms.frmJobInformation, Forms.frmProjectSettings, Forms.frmInput1a, Forms.frmInput2a, Forms.frmInput2b, Forms.frmInput2c, Forms.frmLLP1, Forms.frmLLP2}
            f.Enabled = True
        Next
        Dim texts = UiThread.Answering(DialogResult.OK,
            Sub()
                Using timer As New Windows.Forms.Timer With {.Interval = 40}
                    AddHandler timer.Tick,
                        Sub()
                            If failure Is Nothing And queue.Count > 0 And clock.ElapsedMilliseconds > 60000 Then failure = New TimeoutException(queue.Peek().t.Name)
                            If failure IsNot Nothing Then
                                For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList() : f.Hide() : Next
                            ElseIf queue.Count > 0 AndAlso shown(queue.Peek().t) IsNot Nothing Then
                                Dim s = queue.Dequeue()
                                Dim f As Form = shown(s.t)
                                ' Posted, so that the tick ends before the step opens the next dialog.
                                f.BeginInvoke(Sub()
                                                  Try
                                                      f.Enabled = True
                                                      GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
                                                      s.act()
                                                  Catch ex As Exception
                                                      failure = ex
                                                  End Try
                                              End Sub)
                            End If
                        End Sub
                    timer.Start()
                    UiThread.Raise(start)
                End Using
            End Sub)
        If failure IsNot Nothing Then Throw New Exception("Step failed", failure)
        Assert.Empty(queue)
        Return texts
    End Function

    ''' <summary>The fields of card n of tmp.pip, 10 columns each from column 21.</summary>
    Private Shared Function Card(ByVal n As Integer) As Double()
        Dim line As String = File.ReadAllLines(TmpPip)(n)
        Assert.Equal(n, CInt(Val(line)))
        Return Enumerable.Range(0, 8).Select(Function(i) Val(Mid(line, 21 + 10 * i, 10))).ToArray()
    End Function

    ''' <summary>
    ''' File>New for a circular pipe of the inside diameter given under 3 ft of fill, SIDD type 1:
    ''' the steps up to the live-load page, the load chosen there and the steps of its dialog, then
    ''' Next to the cage page, whose OK runs the report. With back, Previous is taken once on the
    ''' settings page and once on the cage page.
    ''' </summary>
    Private Shared Function NewProject(ByVal project As String, ByVal back As Boolean, ByVal agency As Integer, ByVal inner As String, ByVal liveLoad As String, ByVal cage As Action, ByVal ParamArray dialog() As (Type, Action)) As List(Of String)
        Dim steps As New List(Of (Type, Action)) From {
            (GetType(frmJobInformation), Sub()
                                             Forms.frmJobInformation.txtProject.Text = project
                                             Forms.frmJobInformation.btnNext.PerformClick()
                                         End Sub)}
        If back Then steps.AddRange(GoingBack(GetType(frmProjectSettings), Function() Forms.frmProjectSettings.btnPrevious, GetType(frmJobInformation), Function() Forms.frmJobInformation.btnNext))
        steps.AddRange({
            (GetType(frmProjectSettings), Sub()
                                              With Forms.frmProjectSettings
                                                  Assert.True(.grpProjectType.Enabled And .btnNext.Visible)
                                                  .optDirectDesign.Checked = True
                                                  .cmbAgency.SelectedIndex = agency
                                                  .btnNext.PerformClick()
                                              End With
                                          End Sub),
            (GetType(frmInput1a), Sub()
                                      Forms.frmInput1a.optCircular.Checked = True
                                      Forms.frmInput1a.optSIDD.Checked = True
                                      Forms.frmInput1a.cbInner.SelectedIndex = Forms.frmInput1a.cbInner.FindStringExact(inner)
                                      Forms.frmInput1a.btnNext.PerformClick()
                                  End Sub),
            (GetType(frmInput2a), Sub()
                                      Forms.frmInput2a.txtHEF.Text = "3"
                                      Forms.frmInput2a.cmbInstType.SelectedIndex = 0
                                      Forms.frmInput2a.txtVAF.Text = "1.35" : Forms.frmInput2a.txtHAF.Text = "0.45"
                                      Forms.frmInput2a.btnNext.PerformClick()
                                  End Sub),
            (GetType(frmInput2b), Sub() Forms.frmInput2b.cboLLT.SelectedIndex = Forms.frmInput2b.cboLLT.FindStringExact(liveLoad))})
        steps.AddRange(dialog)
        steps.Add((GetType(frmInput2b), Sub() Forms.frmInput2b.btnNext.PerformClick()))
        If back Then steps.AddRange(GoingBack(GetType(frmInput2c), Function() Forms.frmInput2c.btnPrevious, GetType(frmInput2b), Function() Forms.frmInput2b.btnNext))
        steps.Add((GetType(frmInput2c), Sub()
                                            cage()
                                            Forms.frmInput2c.cmdOK.PerformClick()
                                        End Sub))
        Return Walk(Forms.frmMain.NewToolStripMenuItem, steps.ToArray())
    End Function

    ''' <summary>
    ''' Previous on page, then Next on the step before once that step is up again: the user's click
    ''' comes after the dialog closed.
    ''' </summary>
    Private Shared Function GoingBack(ByVal page As Type, ByVal previous As Func(Of Button), ByVal before As Type, ByVal [next] As Func(Of Button)) As (Type, Action)()
        Return {(page, Sub() previous().PerformClick()), (before, Sub() Exit Sub), (before, Sub() [next]().PerformClick())}
    End Function

    ''' <summary>What the tests here change in the shared forms and settings, put back for the others.</summary>
    Private Shared Sub Restore()
        Settings.Agency = "None"
        RetrieveDefaultData()
        Forms.frmInput2b.cboLLT.Text = "NONE"
        Forms.frmLLP1.txtLLDF.Text = ""
        Forms.frmInput2a.cbDesign.SelectedIndex = CInt(DEFDATA(46))
        UiThread.Raise(Forms.frmInput2a.cbDesign, "SelectedIndexChanged")
        Forms.frmMain.rtfView.Text = ""
        Forms.frmMain.m_bDirectDesignOpen = False
        Forms.frmMain.m_bThreeEdgeDesignOpen = False
    End Sub

    ''' <summary>Runs body behind the licence check, then puts back what the tests here change.</summary>
    Private Shared Sub Restoring(ByVal body As Action)
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Try
                             body()
                         Finally
                             Restore()
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub FileNewWalksTheWizardToAReportWithAHighwayLoadUnderPennDOT()
        Restoring(
            Sub()
                Dim cage = Sub()
                               With Forms.frmInput2c
                                   Assert.True(.btnPrevious.Visible)
                                   .SetCageType(2)
                                   .txtCC1.Text = "0.75" : .txtRD1.Text = "0.2" : .txtMRS1.Text = "3"
                               End With
                           End Sub
                Dim highway = Sub()
                                  With Forms.frmLLP1
                                      ' PennDOT's impact factor, 1 + 0.4 (1 - 0.125 x 3 ft), in place of the code's 1.206
                                      Assert.Equal({"32", "25", "1.25"}, {.txtSAL.Text, .txtDAL.Text, .txtIPTF.Text})
                                      .cmdClose.PerformClick()
                                  End With
                              End Sub
                Assert.Empty(NewProject("Wizard H", True, 1, "12", "HIGHWAY", cage, (GetType(frmLLP1), highway)))
                Assert.False(Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal))
                Assert.Equal("Wizard H", File.ReadAllLines(TmpPip)(0))
                Assert.Equal({12, 0, 3}, Card(1).Take(3))
                Assert.Equal(4, Card(3)(1))                           ' SIDD
                Assert.Equal(6, Card(13)(0))                          ' highway
                Assert.Equal({32, 25, 10, 20, 0, 1.15, 1.25}, Card(21).Take(7))
                Assert.Equal(2, Card(16)(0))
                Assert.Equal({0.75, 0.2, 3}, {Card(8)(1), Card(17)(0), Card(11)(0)})
                Assert.Equal("PennDOT", Settings.Agency)
                Assert.Equal("12", DEFDATA(20))                      ' PennDOT's fluid depth: the inside diameter
                With Forms.frmMain
                    Assert.True(.m_bDirectDesignOpen And Not .m_bThreeEdgeDesignOpen)
                    Assert.Equal("Direct Design", .tslCalcType.Text)
                    Assert.True(.CloseProjectToolStripMenuItem.Enabled And .ProjectSettingsToolStripMenuItem.Enabled And .ReinforcementToolStripMenuItem.Enabled)
                    Assert.Contains("JOB: Wizard H", .rtfView.Text)
                    Assert.Matches("LIVE LOAD TYPE +HIGHWAY", .rtfView.Text)
                    Assert.Matches("REINFORCING CAGE TYPE +SINGLE CIRCULAR", .rtfView.Text)
                End With

                ' The form's own check refuses a double axle heavier than the single axle.
                Forms.frmLLP1.txtDAL.Text = "40"
                Dim args As New ComponentModel.CancelEventArgs()
                Assert.Equal({"The axle load for the double axle" & vbCrLf & "can NOT be greater than the axle for " & vbCrLf & "the single axle."},
                             UiThread.Answering(DialogResult.OK, Sub() UiThread.Raise(Forms.frmLLP1.txtDAL, "Validating", args)))
                Assert.True(args.Cancel)
            End Sub)
    End Sub

    <Fact>
    Public Sub AircraftLoadsOnRigidAndFlexiblePavement()
        Restoring(
            Sub()
                Dim rigid = Sub()
                                With Forms.frmLLP2
                                    Assert.True(.optRigid.Checked And .Opt1.Checked)
                                    .TRigid1.Text = "50" : .TRigid3.Text = "12" : .TRigid5.Text = "0.15" : .TRigid6.Text = "200" : .TRigid9.Text = "4000"
                                    UiThread.Raise(Forms.frmLLP2.TRigid9, "Leave")
                                    ' Ec = 57000 sqrt(4000); radius of stiffness (Ec 12^3 / (12 (1 - 0.15^2) 200))^0.25
                                    Assert.Equal({"3604997", "40.367", "0.000"}, {.TRigid4.Text, .TRigid7.Text, .TRigid8.Text})
                                    .cmdClose.PerformClick()
                                End With
                            End Sub
                NewProject("Wizard A", False, 0, "48", "AIRCRAFT OR OTHER", Sub() Forms.frmInput2c.SetCageType(1), (GetType(frmLLP2), rigid))
                Assert.Equal(2, Card(13)(0))
                Assert.Equal({1, 50, 0, 12, 4000, 0.15, 200}, Card(22).Take(7))
                Assert.Equal(1, Card(23)(0))
                Assert.Matches("LIVE LOAD TYPE +AIRCRAFT OR OTHER", Forms.frmMain.rtfView.Text)
                Dim reports As New List(Of String) From {Forms.frmMain.rtfView.Text}

                ' Input>Live Loads shows the project's load; its dialog then takes two loads 5 ft apart
                ' (60 in. / 40.367 in.), then a flexible pavement. Each OK recomputes.
                Dim twoLoads = Sub()
                                   Forms.frmLLP2.Opt2.Checked = True
                                   Forms.frmLLP2.TRigid2.Text = "5"
                                   UiThread.Raise(Forms.frmLLP2.TRigid2, "Leave")
                                   Assert.Equal("1.486", Forms.frmLLP2.TRigid8.Text)
                               End Sub
                Dim flexible = Sub()
                                   Forms.frmLLP2.optFlexible.Checked = True
                                   Forms.frmLLP2.TFlexi1.Text = "50" : Forms.frmLLP2.TFlexi2.Text = "20" : Forms.frmLLP2.TFlexi3.Text = "20" : Forms.frmLLP2.TFlexi4.Text = "1.75"
                               End Sub
                For Each pavement As Action In {twoLoads, flexible}
                    Walk(Forms.frmMain.LiveLoadsToolStripMenuItem,
                         (GetType(frmInput2b), Sub()
                                                   Assert.True(Forms.frmInput2b.cmdOk.Visible)
                                                   Assert.Equal("AIRCRAFT OR OTHER", Forms.frmInput2b.cboLLT.Text)
                                                   Forms.frmInput2b.cmdLLP.PerformClick()
                                               End Sub),
                         (GetType(frmLLP2), Sub()
                                                Assert.Equal("50", Forms.frmLLP2.TRigid1.Text)
                                                pavement()
                                                Forms.frmLLP2.cmdClose.PerformClick()
                                            End Sub),
                         (GetType(frmInput2b), Sub() Forms.frmInput2b.cmdOk.PerformClick()))
                    Assert.DoesNotContain(Forms.frmMain.rtfView.Text, reports)
                    reports.Add(Forms.frmMain.rtfView.Text)
                Next
                Assert.Equal({0, 0, 0, 0, 0, 0, 0}, Card(22).Take(7))
                Assert.Equal({2, 50, 20, 20, 1.75}, Card(23).Take(5))
            End Sub)
    End Sub

    <Fact>
    Public Sub AThreeEdgeBearingProjectGoesOnToFrm3EB()
        Restoring(
            Sub()
                Dim threeEdge = Sub()
                                    ' Still no design open, so a new project's frm3EB starts from its defaults.
                                    Assert.False(Forms.frmMain.m_bThreeEdgeDesignOpen Or Forms.frmMain.m_bDirectDesignOpen)
                                    Forms.frm3EB.txtInnerReinforcingArea.Text = "0.5"
                                    Forms.frm3EB.cmdCalc.PerformClick()
                                    Forms.frm3EB.cmdExit.PerformClick()
                                End Sub
                Dim shown = Walk(Forms.frmMain.NewToolStripMenuItem,
                                 (GetType(frmJobInformation), Sub() Forms.frmJobInformation.btnNext.PerformClick()),
                                 (GetType(frmProjectSettings), Sub()
                                                                   Forms.frmProjectSettings.opt3EB.Checked = True
                                                                   Forms.frmProjectSettings.btnNext.PerformClick()
                                                               End Sub),
                                 (GetType(frm3EB), threeEdge))
                Assert.Equal({"Exit 3EB calculation?"}, shown)
                Assert.True(Forms.frmMain.m_bThreeEdgeDesignOpen And Not Forms.frmMain.m_bDirectDesignOpen)
                Assert.Equal("Three Edge Bearing", Forms.frmMain.tslCalcType.Text)
                ' The report turned on its project's commands; demo mode keeps Save off.
                With Forms.frmMain
                    Assert.StartsWith("THREE EDGE BEARING", .rtfView.Text)
                    Assert.True(.CloseProjectToolStripMenuItem.Enabled And .ThreeEdgeBearingToolStripMenuItem.Enabled And .PrintMenuItem.Enabled)
                    Assert.False(.SaveToolStripMenuItem.Enabled)
                End With
            End Sub)
    End Sub

    ''' <summary>A page step: box shows the project's value was, takes now, and ok is pressed.</summary>
    Private Shared Function Edit(ByVal box As TextBox, ByVal was As String, ByVal now As String, ByVal ok As Button) As Action
        Return Sub()
                   Assert.Equal(was, box.Text)
                   box.Text = now
                   ok.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub EachInputMenuItemOpensItsPageWithTheProjectAndItsOkRecomputes()
        Restoring(
            Sub()
                NewProject("Menu job", False, 0, "24", "NONE", Sub() Forms.frmInput2c.SetCageType(1))
                Dim items As (start As ToolStripItem, page As Type, act As Action)() = {
                    (Forms.frmMain.JobInformationToolStripMenuItem, GetType(frmJobInformation), Edit(Forms.frmJobInformation.txtProject, "Menu job", "Menu job 2", Forms.frmJobInformation.btnOk)),
                    (Forms.frmMain.ProjectSettingsToolStripMenuItem, GetType(frmProjectSettings),
                     Sub()
                         With Forms.frmProjectSettings
                             Assert.False(.grpProjectType.Enabled Or .btnNext.Visible)
                             Assert.True(.optDirectDesign.Checked)
                             Assert.Equal("None", .cmbAgency.Text)
                             .cmbAgency.SelectedIndex = 1
                             .btnOk.PerformClick()
                         End With
                     End Sub),
                    (Forms.frmMain.PipePropertiesToolStripMenuItem, GetType(frmInput1a), Edit(Forms.frmInput1a.txtEThick, "3", "3.5", Forms.frmInput1a.cmdNextPage)),
                    (Forms.frmMain.AnalysisOptionsToolStripMenuItem, GetType(frmInput2a), Edit(Forms.frmInput2a.txtHEF, "3", "5", Forms.frmInput2a.cmdPrevious)),
                    (Forms.frmMain.ReinforcementToolStripMenuItem, GetType(frmInput2c),
                     Sub()
                         Assert.False(Forms.frmInput2c.btnPrevious.Visible)
                         Assert.Equal(1, Forms.frmInput2c.GetCageType())
                         Forms.frmInput2c.SetCageType(2)
                         Forms.frmInput2c.cmdOK.PerformClick()
                     End Sub)}
                For Each item In items
                    Forms.frmMain.rtfView.Text = ""
                    Assert.Empty(Walk(item.start, (item.page, item.act)))
                    Assert.Contains("REINFORCING CAGE TYPE", Forms.frmMain.rtfView.Text)
                Next
                Assert.Equal("PennDOT", Settings.Agency)
                Assert.Equal("Menu job 2", File.ReadAllLines(TmpPip)(0))
                Assert.Equal({3.5, 4}, {Card(3)(0), Card(3)(1)})
                Assert.Equal({24, 0, 5}, Card(1).Take(3))
                Assert.Equal(2, Card(16)(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub EachCageTypeUsesTheBoxesItsCardsCarry()
        UiThread.StartBehindCheck()
        UiThread.Run(
            Sub()
                DirectDesignTests.FillCircular("10")
                With Forms.frmInput2c
                    Dim boxes = {.txtCC1, .txtCC2, .txtRD1, .txtRD2, .txtRD3, .txtRD4, .txtRD5, .txtMRS1, .txtMRS2}
                    ' Type 1 last, so the card file left behind runs as an ordinary project.
                    For cage As Integer = 6 To 1 Step -1
                        .SetCageType(cage)
                        For i As Integer = 0 To 8
                            boxes(i).Text = CStr(cage * 10 + i)
                        Next
                        Assert.True(SavePIPFile(TmpPip))
                        Assert.Equal(cage, Card(16)(0))
                        ' Covers, spacings and diameters: a box is open exactly when its value reaches the cards.
                        Dim carried = {8, 11, 17}.SelectMany(Function(n) Card(n)).ToList()
                        Assert.Equal(boxes.Select(Function(b) b.Enabled), boxes.Select(Function(b) carried.Contains(Val(b.Text))))
                        Assert.Equal(cage >= 3 And cage <> 4, .txtAngle.Enabled)
                    Next
                    ' frmDef3's defaults go where the type uses them: type 4's mats take the welded wire areas.
                    .SetCageType(4)
                    .LoadTHICKNESSDefaults(False)
                    Assert.Equal({"1", "1", "0.080", "0.000", "0.000", "0.080", "0.000", "4.000", "4.000"}, boxes.Select(Function(b) b.Text))
                    Assert.Equal("Inside mat diameter at invert (in.)", .lblRD2.Text)
                End With
            End Sub)
    End Sub
    ''' <summary>File>New to a report, pipe being the pipe page's step; the other steps keep what their pages hold.</summary>
    Private Shared Function NewDirectDesign(ByVal pipe As Action) As List(Of String)
        Return Walk(Forms.frmMain.NewToolStripMenuItem,
                    (GetType(frmJobInformation), Sub() Forms.frmJobInformation.btnNext.PerformClick()),
                    (GetType(frmProjectSettings), Sub()
                                                      Forms.frmProjectSettings.optDirectDesign.Checked = True
                                                      Forms.frmProjectSettings.btnNext.PerformClick()
                                                  End Sub),
                    (GetType(frmInput1a), pipe),
                    (GetType(frmInput2a), Sub()
                                              Forms.frmInput2a.txtHEF.Text = "10" : Forms.frmInput2a.txtDF_RLS.Text = "10"
                                              Forms.frmInput2a.btnNext.PerformClick()
                                          End Sub),
                    (GetType(frmInput2b), Sub() Forms.frmInput2b.btnNext.PerformClick()),
                    (GetType(frmInput2c), Sub() Forms.frmInput2c.cmdOK.PerformClick()))
    End Function

    ''' <summary>
    ''' Every new project starts from the defaults as they stand: an elliptical pipe under the radial
    ''' load system gets the load-data defaults, and the project after it is circular again and takes
    ''' a default saved on the defaults pages in between.
    ''' </summary>
    <Fact>
    Public Sub ANewProjectStartsFromTheDefaultsAsTheyStand()
        Restoring(
            Sub()
                Dim def = UiThread.DataFolder.Replace("\", "/") & "/PDCU.DEF", kept = File.ReadAllBytes(def)
                Try
                    NewDirectDesign(Sub()
                                        Forms.frmInput1a.OptEllip.Checked = True
                                        Forms.frmInput1a.cbRise.SelectedIndex = -1
                                        Forms.frmInput1a.cbRise.SelectedIndex = 0
                                        Forms.frmInput1a.btnNext.PerformClick()
                                    End Sub)
                    Dim report = Forms.frmMain.rtfView.Text
                    Assert.Matches("LOAD SYSTEM +RADIAL LOAD SYSTEM", report)
                    Assert.Matches("SOIL-STRUCTURE INTERACTION FACTOR +1.20", report)
                    Assert.Matches("BEDDING ANGLE, DEGREES +60", report)
                    Assert.DoesNotContain("NOT POSSIBLE", report)

                    OptionsTests.EditDefault(Of frmDef1)(Forms.frmMain.MaterialAndLoadFactorsToolStripMenuItem, Function(f) f.txtDCS, "5.000", "6", DialogResult.Yes)
                    NewDirectDesign(Sub()
                                        With Forms.frmInput1a
                                            Assert.True(.optCircular.Checked And .optSIDD.Checked And .cbInner.Enabled)
                                            .btnNext.PerformClick()
                                        End With
                                    End Sub)
                    Assert.Matches("CONCRETE - SPECIFIED COMPRESSIVE STRENGTH, KSI +6.0", Forms.frmMain.rtfView.Text)
                Finally
                    File.WriteAllBytes(def, kept)
                    LoadDefFrms()
                    LoadDefaults()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub JobInformationOkPutsTheNewNameInTheReport()
        Restoring(
            Sub()
                NewProject("Old name", False, 0, "24", "NONE", Sub() Forms.frmInput2c.SetCageType(1))
                Walk(Forms.frmMain.JobInformationToolStripMenuItem, (GetType(frmJobInformation), Edit(Forms.frmJobInformation.txtProject, "Old name", "New name", Forms.frmJobInformation.btnOk)))
                Assert.Contains("JOB: New name", Forms.frmMain.rtfView.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheToolbarsJobInformationHasOkAndKeepsTheProject()
        Restoring(
            Sub()
                NewProject("Toolbar job", False, 0, "24", "NONE", Sub() Forms.frmInput2c.SetCageType(1))
                Dim ok = Sub()
                             Assert.True(Forms.frmJobInformation.btnOk.Visible And Not Forms.frmJobInformation.btnNext.Visible)
                             Forms.frmJobInformation.btnOk.PerformClick()
                         End Sub
                Walk(Forms.frmMain.tbJobInformation, (GetType(frmJobInformation), ok))
                Assert.True(Forms.frmMain.m_bDirectDesignOpen)
                Assert.Contains("JOB: Toolbar job", Forms.frmMain.rtfView.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub LeavingTheWallBoxKeepsTheCageValues()
        Restoring(
            Sub()
                Dim cage = Sub()
                               Forms.frmInput2c.SetCageType(1)
                               Forms.frmInput2c.txtCC1.Text = "1.45" : Forms.frmInput2c.txtRD1.Text = ".29" : Forms.frmInput2c.txtMRS1.Text = "5.5"
                           End Sub
                NewProject("Wall", False, 0, "48", "NONE", cage)
                Dim leave = Sub()
                                UiThread.Raise(Forms.frmInput1a.txtEThick, "Validating", New ComponentModel.CancelEventArgs())
                                Forms.frmInput1a.cmdNextPage.PerformClick()
                            End Sub
                Walk(Forms.frmMain.PipePropertiesToolStripMenuItem, (GetType(frmInput1a), leave))
                Assert.Equal({"1.45", ".29", "5.5"}, {Forms.frmInput2c.txtCC1.Text, Forms.frmInput2c.txtRD1.Text, Forms.frmInput2c.txtMRS1.Text})
                Assert.Matches("INSIDE CONCRETE COVER OVER REINFORCING, IN. +1.45", Forms.frmMain.rtfView.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OkWithNothingChangedKeepsTheUsersDistributionFactor()
        Restoring(
            Sub()
                Dim factor = Sub()
                                 Forms.frmLLP1.rbtnUserInputDistFactor.Checked = True
                                 Forms.frmLLP1.txtLLDF.Text = "1.5"
                                 ' The user's impact factor outlasts the dialog's next activation.
                                 Forms.frmLLP1.cbIPTF.SelectedIndex = 1
                                 Forms.frmLLP1.txtIPTF.Text = "1.4"
                                 UiThread.Raise(Forms.frmLLP1, "Activated")
                                 Forms.frmLLP1.cmdClose.PerformClick()
                             End Sub
                NewProject("Factor", False, 0, "66", "HIGHWAY", Sub() Forms.frmInput2c.SetCageType(1), (GetType(frmLLP1), factor))
                Dim invert As String = DirectDesignTests.LineOf("INVERT- INSIDE REINFORCING")
                Walk(Forms.frmMain.PipePropertiesToolStripMenuItem, (GetType(frmInput1a), Sub() Forms.frmInput1a.cmdNextPage.PerformClick()))
                Assert.Equal(invert, DirectDesignTests.LineOf("INVERT- INSIDE REINFORCING"))
                Assert.Equal(1.5, Card(21)(5))
                Assert.Equal(1.4, Card(21)(6))
            End Sub)
    End Sub
End Class
