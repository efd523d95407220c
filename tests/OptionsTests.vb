Imports System.Reflection
Imports PipeCar_Redux.My

''' <summary>Defaults, user options, report typeface, help, about, licensing, update check, crash report.</summary>
Public Class OptionsTests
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
    Private Shared Function Restart() As List(Of String)
        Forms.frmInput2a.cbDesign.Items.Clear() ' Load lists the design codes again
        Return UiThread.Answering(DialogResult.OK, Sub() Assert.Throws(Of ObjectDisposedException)(Sub() Call New frmMain().Show()))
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

    <Fact>
    Public Sub DefaultsOpenFilledAndSaveOnlyOnYes()
        Restoring(Sub()
                      Dim before As Byte() = File.ReadAllBytes(DefFile("PDCU.DEF"))
                      Dim menu As ToolStripMenuItem = Forms.frmMain.MaterialAndLoadFactorsToolStripMenuItem
                      ' A letter is refused; a changed value is dropped by Cancel.
                      OnShown(Of frmDef1)(Sub(f)
                                              Assert.Equal("65", f.txtSRYS.Text)
                                              Dim key As New KeyPressEventArgs("x"c)
                                              GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtSRYS, {key})
                                              Assert.True(key.Handled)
                                              f.txtSRYS.Text = "70"
                                              f.cmdMainMenu.PerformClick()
                                          End Sub, Sub() menu.PerformClick())
                      Assert.Equal(before, File.ReadAllBytes(DefFile("PDCU.DEF")))
                      ' Each open reads the file again; Yes writes the pages back.
                      Dim shown = UiThread.Answering(DialogResult.Yes, Sub() OnShown(Of frmDef1)(Sub(f)
                                                                                                     Assert.Equal("65", f.txtSRYS.Text)
                                                                                                     f.txtSRYS.Text = "70"
                                                                                                     f.cmdNextPage.PerformClick()
                                                                                                 End Sub, Sub() menu.PerformClick()))
                      Assert.Equal({"Save Defaults"}, shown)
                      Assert.Equal("70", DefLine("PDCU.DEF", 0))
                  End Sub)
    End Sub

    <Fact>
    Public Sub DefaultsKeepOneFilePerUnitAndStartTheNextProject()
        Restoring(Sub()
                      Dim si As Byte() = File.ReadAllBytes(DefFile("PDCU_SI.DEF"))
                      Dim shown = UiThread.Answering(DialogResult.Yes, Sub()
                                                                           OnShown(Of frmDef2)(Sub(f)
                                                                                                   Assert.Equal("120", f.txtSoilD.Text)
                                                                                                   f.txtSoilD.Text = "125"
                                                                                                   f.cmdNextPage.PerformClick()
                                                                                               End Sub, Sub() Forms.frmMain.LoadDataAndParameterDefaultsToolStripMenuItem.PerformClick())
                                                                           OnShown(Of frmDef3)(Sub(f)
                                                                                                   Assert.Equal("1", f.txtInside.Text)
                                                                                                   f.txtInside.Text = "1.5"
                                                                                                   f.cmdNextPage.PerformClick()
                                                                                               End Sub, Sub() Forms.frmMain.ReinforcingDefaultsToolStripMenuItem.PerformClick())
                                                                       End Sub)
                      Assert.Equal({"Save Defaults", "Save Defaults"}, shown)
                      Assert.Equal({"125", "1.5"}, {DefLine("PDCU.DEF", 14), DefLine("PDCU.DEF", 22)})
                      Assert.Equal(si, File.ReadAllBytes(DefFile("PDCU_SI.DEF")))

                      ' In metric the pages read and write the SI file, and the next start fills the project forms from it.
                      Settings.DefaultUnits = "Metric"
                      Restart()
                      UiThread.Answering(DialogResult.Yes, Sub() OnShown(Of frmDef1)(Sub(f)
                                                                                         Assert.Equal("416.2", f.txtSRYS.Text)
                                                                                         f.txtSRYS.Text = "420"
                                                                                         f.cmdNextPage.PerformClick()
                                                                                     End Sub, Sub() Forms.frmMain.MaterialAndLoadFactorsToolStripMenuItem.PerformClick()))
                      Assert.Equal({"420", "65"}, {DefLine("PDCU_SI.DEF", 0), DefLine("PDCU.DEF", 0)})
                      Restart()
                      Assert.Equal("420", Forms.frmInput1a.txtSRYS.Text)
                  End Sub)
    End Sub
End Class
