Imports PipeCar_Redux.My

''' <summary>
''' Direct design: the input forms' OK write tmp.pip, Fortran_Main runs it and the report lands in
''' frmMain.rtfView. The forms are the program's default instances, filled here as a user fills them.
''' </summary>
Public Class DirectDesignTests
    Private Shared ReadOnly TmpPip As String = UiThread.DataFolder & "\tmp.pip"

    ''' <summary>The sections the stirrup dialog showed during the last Press.</summary>
    Private Shared ReadOnly Stirrups As New List(Of String)

    ''' <summary>
    ''' Clicks a button or menu item, answering any message with OK and leaving the stirrup dialog
    ''' with Continue. Returns the messages shown.
    ''' </summary>
    Friend Shared Function Press(ByVal button As Object) As List(Of String)
        Stirrups.Clear()
        Using t As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As frmStirrup In Application.OpenForms.OfType(Of frmStirrup)().Where(Function(s) s.Visible).ToList()
                                       Stirrups.Add(f.lblSectNo.Text & If(f.cmdNextPage.Visible, " of 2", ""))
                                       f.cmdOK.PerformClick()
                                   Next
                               End Sub
            t.Start()
            Return UiThread.Answering(DialogResult.OK, Sub() UiThread.Raise(button))
        End Using
    End Function

    Private Shared Function Report() As String
        Return Forms.frmMain.rtfView.Text
    End Function

    ''' <summary>The report line that holds label.</summary>
    Friend Shared Function LineOf(ByVal label As String) As String
        Return Report().Split({vbCrLf, vbLf}, StringSplitOptions.None).First(Function(l) l.Contains(label)).Trim()
    End Function

    ''' <summary>A double circular cage (type 1, covers 1 in.), the same for every pipe here.</summary>
    Private Shared Sub FillCage()
        With Forms.frmInput2c
            .cboCageType.SelectedIndex = 0
            .txtAngle.Text = "90" : .txtCC1.Text = "1" : .txtCC2.Text = "1"
            .txtRD1.Text = "0.25" : .txtRD2.Text = "0.25" : .txtMRS1.Text = "2" : .txtMRS2.Text = "2"
        End With
    End Sub

    ''' <summary>
    ''' A 48 in. circular pipe, 5 in. wall, SIDD type 1 installation under the given fill. The pipe
    ''' page starts as a new project starts it, its diameter list in the units the program is set to.
    ''' </summary>
    Friend Shared Sub FillCircular(ByVal fill As String)
        FillCage()
        With Forms.frmInput1a
            .LoadMyDefaults()
            .optCircular.Checked = True
            .cbInner.Text = "48"
            .txtEThick.Text = "5"
            .optSIDD.Checked = True
        End With
        Forms.frmInput2a.cmbInstType.SelectedIndex = 0
        Forms.frmInput2a.txtHEF.Text = fill
        Forms.frmInput2b.SetFormVals() ' as showing the live-load page does
    End Sub

    ''' <summary>The first standard elliptical size (14 x 23 in.) under the radial load system.</summary>
    Friend Shared Sub FillElliptical()
        FillCage()
        With Forms.frmInput1a
            .OptEllip.Checked = True
            .cbRise.SelectedIndex = -1
            .cbRise.SelectedIndex = 0
            .optRad.Checked = True
        End With
        With Forms.frmInput2a
            .txtDF_RLS.Text = "10" : .txtSSIC_RLS.Text = "1.2" : .txtBA.Text = "90" : .txtLA.Text = "270" : .txtBAFPWR.Text = "90"
        End With
        Forms.frmInput2b.SetFormVals()
    End Sub

    <Fact>
    Public Sub PipePropertiesOkWritesTheCardFileAndReportsTheJob()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Forms.frmJobInformation.txtProject.Text = "Bridge 12"
                         Press(Forms.frmJobInformation.btnOk)
                         FillCircular("10")
                         Forms.frmInput2a.txtDT.Text = "0.8"
                         Assert.Empty(Press(Forms.frmInput1a.cmdNextPage))
                         Assert.Equal(TmpPip, gInputFile)
                         Assert.StartsWith("Bridge 12" & vbCrLf & "1 GEOMETRY              48.000     0.000    10.000", File.ReadAllText(TmpPip).Replace(vbLf, vbCrLf).Replace(vbCr & vbCr, vbCr))
                         Assert.Contains("JOB: Bridge 12", Report())
                         Assert.Contains("48.0 INCH DIAMETER REINFORCED CONCRETE CIRCULAR PIPE", Report())
                         Assert.EndsWith("SIDD LOAD SYSTEM", LineOf("LOAD SYSTEM"))
                         Assert.EndsWith(" .80", LineOf("FACTOR-DIAGONAL TENSION"))
                         Assert.EndsWith(" .90", LineOf("FACTOR-RADIAL TENSION"))
                         Dim invert10 As String = LineOf("INVERT- INSIDE REINFORCING")

                         Forms.frmInput2a.txtHEF.Text = "20"
                         Press(Forms.frmInput1a.cmdNextPage)
                         Assert.EndsWith("20.00", LineOf("HEIGHT OF FILL ABOVE CROWN"))
                         Assert.NotEqual(invert10, LineOf("INVERT- INSIDE REINFORCING"))

                         ' The paging buttons of the output viewer show one titled page at a time.
                         Dim viewer As New frmPrint With {.FileToPrint = gOutputFile}
                         viewer.DoPrint(False)
                         Press(viewer.cmdLast)
                         Assert.Matches("^        RENLEDEX PIPE - TMP.* - Page [2-9]\r?\n\r?\n", Report())
                         Press(viewer.cmdFirst)
                         Assert.Matches("^        RENLEDEX PIPE - TMP.* - Page 1\r?\n\r?\n     RENLEDEX PIPE Version", Report())
                     End Sub)
    End Sub

    <Fact>
    Public Sub LiveLoadsOkRunsAnEllipticalPipeUnderTheRadialSystem()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         FillElliptical()
                         Assert.Empty(Press(Forms.frmInput2b.cmdOk))
                         Assert.Contains("23.0 INCH SPAN X  14.0 INCH RISE REINFORCED ELLIPTICAL CONCRETE PIPE", Report())
                         Assert.EndsWith("RADIAL LOAD SYSTEM", LineOf("LOAD SYSTEM"))
                         Assert.EndsWith(" 90", LineOf("BEDDING ANGLE, DEGREES"))
                         Assert.EndsWith(" 270", LineOf("LOAD ANGLE, DEGREES"))
                         Assert.EndsWith(" 14.00", LineOf("DEPTH OF FLUID"))
                         Assert.Matches("INVERT- INSIDE REINFORCING +[0-9.]+ +2\.000 +\.[0-9]+", Report())

                         ' LRFD 8th Ed. runs Geometry once more after the live loads; the angles stay as typed.
                         Forms.frmInput2a.cbDesign.SelectedIndex = 3
                         Try
                             Press(Forms.frmInput2b.cmdOk)
                             Assert.EndsWith(" 90", LineOf("BEDDING ANGLE, DEGREES"))
                             Assert.EndsWith(" 270", LineOf("LOAD ANGLE, DEGREES"))

                             ' Under a highway load a radial pipe's live-load moments take its own size, not
                             ' that of the SIDD pipe run before it.
                             FillCircular("3")
                             Forms.frmInput2b.cboLLT.SelectedIndex = Forms.frmInput2b.cboLLT.FindStringExact("HIGHWAY")
                             Forms.frmLLP1.LoadDefaults()
                             Forms.frmLLP1.rbtnUserInputDistFactor.Checked = True
                             Forms.frmLLP1.txtLLDF.Text = "1.15"
                             Press(Forms.frmInput2b.cmdOk)
                             Forms.frmInput1a.optRad.Checked = True
                             Forms.frmInput2a.txtDF_RLS.Text = "3"
                             Press(Forms.frmInput2b.cmdOk)
                             Assert.EndsWith("RADIAL LOAD SYSTEM", LineOf("LOAD SYSTEM"))
                             Assert.DoesNotContain("DESIGN NOT POSSIBLE", Report())
                         Finally
                             Forms.frmInput2b.cboLLT.Text = "NONE"
                             Forms.frmInput2a.cbDesign.SelectedIndex = CInt(DEFDATA(46))
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub BadGeometryIsRefusedWithTheFormsMessageAndNoRun()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         FillCircular("10")
                         ' The list offers only diameters from 12 in.; the check reads the box it fills.
                         Forms.frmInput1a.txtInner.Text = "10"
                         File.Delete(TmpPip)
                         Forms.frmMain.rtfView.Text = "previous report"
                         Assert.Equal({"DIAMETER MUST BE GREATER THAN 12 IN."}, Press(Forms.frmInput1a.cmdNextPage))

                         FillElliptical()
                         Forms.frmInput1a.txtSpring.Text = "20"
                         Assert.Equal({"SPRINGLINE RADIUS MUST BE < CROWN RADIUS."}, Press(Forms.frmInput1a.cmdNextPage))
                         ' A blank fill cannot be written to the card file.
                         FillCircular("")
                         Assert.Equal({"Conversion from string """" to type 'Double' is not valid."}, Press(Forms.frmInput1a.cmdNextPage))
                         Assert.False(File.Exists(TmpPip))
                         Assert.Equal("previous report", Report())
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheDefaultReportChoosesTheReportType()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Dim saved As String = Settings.DefaultReport
                         Try
                             FillCircular("10")
                             Press(Forms.frmInput1a.cmdNextPage)
                             Dim kinds = {"Summary", "Total Loads", "Applied Pressures", "Computer Geometry"}
                             Dim marks = {"CULVERT DESIGN SUMMARY", "TOTAL APPLIED SERVICE LOADS ON PIPE", "AT EACH JOINT, KIPS", "JOINT COORDINATES"}
                             For i As Integer = 0 To 3
                                 Settings.DefaultReport = kinds(i)
                                 Forms.frmMain.DisplayReport()
                                 Assert.Equal(i + 1, Forms.frmCalcOptions.SelectedOption)
                                 Assert.Contains("REPORT: " & UCase(kinds(i)), Report())
                                 For j As Integer = 1 To 3
                                     Assert.Equal(j <= i, Report().Contains(marks(j)))
                                 Next
                             Next
                         Finally
                             Settings.DefaultReport = saved
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheCardFileReadsBackIntoTheFormsAndTheRun()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         frmJobInformation.jobInfo.Project = "Culvert 7"
                         FillElliptical()
                         Press(Forms.frmInput2b.cmdOk)
                         Dim copy As String = UiThread.DataFolder & "\copy.pip"
                         File.Copy(TmpPip, copy, True)
                         FillCircular("30")
                         Press(Forms.frmInput1a.cmdNextPage)

                         frmJobInformation.jobInfo.Project = ""
                         Assert.Empty(UiThread.Answering(DialogResult.OK, Sub() ReadPIPFile(copy)))
                         Assert.Equal(copy, gInputFile)
                         Assert.Equal("Culvert 7", frmJobInformation.jobInfo.Project)
                         With Forms.frmInput1a
                             Assert.True(.OptEllip.Checked AndAlso .optRad.Checked)
                             Assert.Equal({"5.6", "18.73", "5.9", "11.73", "2.75"}, {.txtSpring.Text, .txtCrown.Text, .txtHOffset.Text, .txtVOffset.Text, .txtEThick.Text})
                         End With
                         Assert.Equal({"10", "90", "270"}, {Forms.frmInput2a.txtDF_RLS.Text, Forms.frmInput2a.txtBA.Text, Forms.frmInput2a.txtLA.Text})
                         Assert.EndsWith("RADIAL LOAD SYSTEM", LineOf("LOAD SYSTEM"))
                         Assert.True(SavePIPFile(TmpPip))
                         Assert.Equal(File.ReadAllText(copy), File.ReadAllText(TmpPip))
                     End Sub)
    End Sub

    ''' <summary>
    ''' Each cage type prints, in its spacing column, the spacing typed in each box it shows: the one
    ''' the run takes for that cage (Module1), not one an earlier type left behind.
    ''' </summary>
    <Fact>
    Public Sub EachCageTypeReportsTheSpacingsTypedInItsBoxes()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         For cage As Integer = 1 To 6
                             ' The elliptical cages in the elliptical pipe, the circular ones in a circular pipe.
                             If {3, 5, 6}.Contains(cage) Then FillElliptical() Else FillCircular("10")
                             With Forms.frmInput2c
                                 .SetCageType(cage)
                                 .txtAngle.Text = "0"
                                 .txtMRS1.Text = cage & ".25" : .txtMRS2.Text = cage & ".5"
                                 Press(.cmdOK)
                                 Dim typed = {.txtMRS1, .txtMRS2}.Where(Function(b) b.Enabled).Select(Function(b) Val(b.Text))
                                 Dim printed = Text.RegularExpressions.Regex.Matches(Report(), "REINFORCING +-?[0-9.]+ +([0-9.]+) +[0-9.]+").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) Val(m.Groups(1).Value))
                                 Assert.Equal(typed.OrderBy(Function(v) v), printed.Distinct().OrderBy(Function(v) v))
                             End With
                         Next
                     End Sub)
    End Sub

    <Fact>
    Public Sub TheStirrupDialogOpensOnlyWhenTheRunLeavesStirrupSections()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         FillCircular("10")
                         Press(Forms.frmInput1a.cmdNextPage)
                         Assert.False(DoPipeStir())
                         Assert.Empty(Stirrups)

                         Forms.frmInput2a.txtHEF.Text = "60"
                         Press(Forms.frmInput1a.cmdNextPage)
                         Assert.True(DoPipeStir())
                         Assert.Equal({"Section - 1 of 2"}, Stirrups)
                         Assert.Contains("STIRRUP REINFORCING IS REQUIRED", Report())
                     End Sub)
    End Sub

    ''' <summary>
    ''' The detailed table names what governs each area, a pressure head among them (Module4); the
    ''' single elliptical cage lists the d of the location whose area it takes (basFTPrint).
    ''' </summary>
    <Fact>
    Public Sub TheReportNamesWhatGovernsTheAreaItLists()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Dim saved As String = Settings.DefaultReport
                         Try
                             Settings.DefaultReport = "Total Loads"
                             ' The material boxes as a new project fills them.
                             RetrieveDefaultData() : LoadDefaults()
                             FillCircular("10")
                             Forms.frmInput2b.txtPH.Text = "100"
                             Press(Forms.frmInput2b.cmdOk)
                             Assert.Matches("ASI +[0-9.]+ .* PRESSURE HEAD", Report())
                             Forms.frmInput2b.txtPH.Text = "0"

                             ' Under 25 ft the diagonal-tension area (ASI*) is the largest.
                             FillElliptical()
                             Forms.frmInput2a.txtDF_RLS.Text = "25"
                             Forms.frmInput2c.SetCageType(3)
                             Forms.frmInput2c.txtAngle.Text = "0"
                             Press(Forms.frmInput2c.cmdOK)
                             Dim listed = Text.RegularExpressions.Regex.Match(Report(), "REINFORCING +([0-9.]+) +[0-9.]+ +([0-9.]+)")
                             Dim row = Text.RegularExpressions.Regex.Match(Report(), "AS[IOC]\*? +([0-9.]+) +" & listed.Groups(2).Value & " ")
                             Assert.InRange(Val(listed.Groups(1).Value), Val(row.Groups(1).Value) - 0.006, Val(row.Groups(1).Value) + 0.006)
                         Finally
                             Forms.frmInput2b.txtPH.Text = "0"
                             Settings.DefaultReport = saved
                         End Try
                     End Sub)
    End Sub
End Class
