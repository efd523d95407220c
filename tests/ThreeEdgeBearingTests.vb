Imports System.Reflection
Imports PipeCar_Redux.My

Public Class ThreeEdgeBearingTests
    ''' <summary>Enters (box name, text) pairs on a shown frm3EB, presses Calculate and returns the report.</summary>
    Private Shared Function Calc(ByVal f As frm3EB, ByVal ParamArray entries() As String) As String
        For i As Integer = 0 To entries.Length - 1 Step 2
            f.Controls.Find(entries(i), True)(0).Text = entries(i + 1)
        Next
        Forms.frmMain.rtfView.Text = ""
        f.cmdCalc.PerformClick()
        Return Forms.frmMain.rtfView.Text
    End Function

    ''' <summary>The figure a report line with this caption shows.</summary>
    Private Shared Function Fig(ByVal report As String, ByVal caption As String) As Double
        Return Val(Mid(report.Split(CChar(vbLf)).First(Function(l) l.StartsWith(caption)), 51, 10))
    End Function

    ''' <summary>A new frm3EB as a new project shows it: Load fills it with defaults.</summary>
    Private Shared Function NewForm() As frm3EB
        unit = 1
        Forms.frmMain.m_bThreeEdgeDesignOpen = False
        Dim f As New frm3EB
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub CalculateReportsCapacityAndRequiredReinforcement()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Using f As frm3EB = NewForm()
                             Const flexure As String = "ULTIMATE D-LOAD FOR FLEXURE"
                             Dim a1 As String = Calc(f, "txtInnerReinforcingArea", "0.5")
                             Assert.StartsWith("THREE EDGE BEARING ANALYSIS", a1)
                             Assert.Equal(0.5, Fig(a1, "SPECIFIED INSIDE REINFORCING AREA"))
                             Dim a2 As String = Calc(f, "txtInnerReinforcingArea", "0.8")
                             Assert.True(Fig(a2, flexure) > Fig(a1, flexure))
                             Assert.True(Fig(Calc(f, "txtInsideReinforcingCover", "1.5"), flexure) < Fig(a2, flexure))

                             f.optReqReinforcing.Checked = True
                             Const inside As String = "INSIDE REINFORCEMENT FOR FLEXURE"
                             ' Designed for the crack D-load that 0.5 sq.in./ft gave, the crack needs about as much.
                             Dim d1 As String = Calc(f, "txtInsideReinforcingCover", "1", "txtDL01", CStr(Fig(a1, "0.01 INCH CRACK D-LOAD")), "txtDLU", "2000")
                             Assert.StartsWith("THREE EDGE BEARING DESIGN", d1)
                             Assert.InRange(Fig(d1, "INSIDE REINFORCEMENT FOR 0.01 INCH CRACK"), 0.49, 0.52)
                             Assert.True(Fig(Calc(f, "txtDLU", "3000"), inside) > Fig(d1, inside))
                             Dim shown As List(Of String) = UiThread.Answering(DialogResult.OK, Sub() Assert.Equal("", Calc(f, "txtDLU", "0")))
                             Assert.Equal({"You must enter values for D-loads."}, shown)

                             ' Under YIELD the same holds for the ultimate D-load: its flexure needs about the steel that gave it.
                             f.cboDesignCriteria.Text = "YIELD"
                             f.optDLoadCap.Checked = True
                             Dim y1 As String = Calc(f, "txtInnerReinforcingArea", "0.5")
                             f.optReqReinforcing.Checked = True
                             Assert.InRange(Fig(Calc(f, "txtDL01", CStr(Fig(y1, "0.01 INCH CRACK D-LOAD")), "txtDLU", CStr(Fig(y1, flexure))), inside), 0.49, 0.52)
                             f.cboDesignCriteria.Text = "ULTIMATE"

                             ' An arch is checked at its crown too: the crown radius reaches the figures.
                             f.cboPipeShape.Text = "ARCH"
                             Assert.Equal(".75", f.txtCs.Text)
                             Const radial As String = "ULTIMATE D-LOAD FOR RADIAL TENSION"
                             Dim r1 As String = Calc(f, "txtDLU", "2000", "txtArchInvertRadius", "60", "txtArchCrownRadius", "20")
                             Assert.True(Fig(Calc(f, "txtArchCrownRadius", "30"), radial) > Fig(r1, radial))
                         End Using
                         ' In SI units the D-loads entered come back in the report.
                         unit = 2
                         Using f As New frm3EB
                             f.Show()
                             f.optReqReinforcing.Checked = True
                             Assert.Equal(96, Fig(Calc(f, "txtDL01", "65", "txtDLU", "96"), "SPECIFIED ULTIMATE D-LOAD"))
                         End Using
                         unit = 1
                     End Sub)
    End Sub

    <Fact>
    Public Sub ProcessInputRefusesBadEntries()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Using f As frm3EB = NewForm()
                             Dim refused = Function(entry As Action) As String
                                               Dim ok As Boolean = True
                                               Dim shown = UiThread.Answering(DialogResult.OK, Sub()
                                                                                                   entry()
                                                                                                   ok = f.ProcessInput()
                                                                                               End Sub)
                                               Assert.False(ok)
                                               Return shown.Last()
                                           End Function
                             Assert.Equal("Invalid pipe shape.", refused(Sub() f.cboPipeShape.SelectedIndex = -1))
                             Assert.Equal("You must enter values for the arch radii.", refused(Sub() f.cboPipeShape.Text = "ARCH"))
                             f.cboPipeShape.Text = "CIRCULAR"
                             Assert.Equal("Invalid Design Criteria.  Please Enter 'YIELD' or 'ULTIMATE'", refused(Sub() f.cboDesignCriteria.SelectedIndex = -1))
                             f.cboDesignCriteria.Text = "YIELD"
                             Assert.Equal("Invalid value for Maximum stirrup spacing.", refused(Sub() f.txtMaxStirrupSpacing.Text = "3"))
                             Assert.Equal({"You must enter value for Inner Reinforcing Area."}, UiThread.Answering(DialogResult.OK, Sub() Calc(f, "txtMaxStirrupSpacing", "2")))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub SavedFileOpensIntoTheFormWithTheSameReport()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         Dim report As String
                         Using f As frm3EB = NewForm()
                             f.cboPipeShape.Text = "HELLIPT"
                             f.optReqReinforcing.Checked = True
                             report = Calc(f, "txtDL01", "1000", "txtDLU", "1500")
                             f.Close()
                         End Using
                         Assert.Contains("HELLIPT", report)
                         Dim pip As String = Path.Combine(UiThread.Home, "3eb.pip")
                         Assert.True(Forms.frmMain.ThreeEdgeBearingCalc.SavePIPFile(pip))
                         Assert.Equal("3EB", Trim(Mid(IO.File.ReadAllLines(pip)(0), 15, 20)))

                         Forms.frmMain.rtfView.Text = ""
                         GetType(frmMain).GetMethod("OpenFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.frmMain, {pip})
                         Assert.Equal(report, Forms.frmMain.rtfView.Text)
                         Using g As New frm3EB
                             g.Show()
                             Assert.Equal(report, Calc(g))
                         End Using

                         ' frmPrint pages a three-edge-bearing output file on a picture as tall as its lines.
                         Dim out As String = Path.Combine(UiThread.Home, "3eb.out")
                         IO.File.WriteAllText(out, report & report & report)
                         Using p As New frmPrint With {.FileToPrint = out}
                             p.DoPrint(True)
                             Assert.InRange(p.Print_Win.Height, IO.File.ReadAllLines(out).Length * 10, Integer.MaxValue)
                         End Using
                     End Sub)
    End Sub
End Class
