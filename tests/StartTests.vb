Imports PipeCar_Redux.My

Public Class StartTests
    <Fact>
    Public Sub StartRefusesTheLicenceAndLoadsBehindIt()
        Dim shown As List(Of String) = UiThread.StartProgram()
        Assert.Contains("Unable to run digital rights management. Please contact support.", shown)

        UiThread.Run(Sub()
                         Dim dataDir As String = Path.Combine(Computer.FileSystem.SpecialDirectories.MyDocuments, "Renledex Software", "Renledex Pipe")
                         Assert.StartsWith(UiThread.Home, dataDir)
                         For Each f In {"system.def", "PDCU.DEF", "PDCU_SI.DEF"}
                             Assert.True(File.Exists(Path.Combine(dataDir, f)), f)
                         Next
                         Assert.Equal("65", DEFDATA(0))
                         Assert.Equal("in.", conver(1, 2))
                         Assert.True(Settings.DemoMode)
                         With Forms.frmInput2a.cbDesign
                             Assert.Equal({"Standard", "CHBDC", "LRFD 4th Ed.", "LRFD 8th Ed."}, .Items.Cast(Of String)().ToArray())
                             Assert.Equal(CInt(DEFDATA(46)), .SelectedIndex)
                         End With
                     End Sub)
    End Sub
End Class
