Imports PipeCar_Redux.My
Imports devDept.Eyeshot.Entities

''' <summary>The 3D view: the report's last step, Draw3D, builds the pipe from gInputFile.</summary>
Public Class RenderingTests
    Private Shared Function Model() As List(Of Entity)
        Return Forms.frmMain.es3DRendering.Entities
    End Function

    ''' <summary>The reinforcing rings by colour and radius, with how many stand along the pipe.</summary>
    Private Shared Function Rings() As String()
        Return Model().OfType(Of Mesh)().Where(Function(m) m.Rail IsNot Nothing).GroupBy(Function(m) m.Color.Name & " " & CType(CType(m.Rail, CompositeCurve).CurveList(0), Arc).Radius).Select(Function(g) g.Key & " x" & g.Count()).ToArray()
    End Function

    <Fact>
    Public Sub AReportBuildsThePipeModelAndCloseProjectClearsIt()
        UiThread.StartBehindCheck()
        UiThread.Run(Sub()
                         ' A direct design is open, as after File>New: 48 in. bore, 5 in. wall, double circular cage with 1 in. covers.
                         Forms.frmMain.m_bDirectDesignOpen = True
                         DirectDesignTests.FillCircular("10")
                         DirectDesignTests.Press(Forms.frmInput1a.cmdNextPage)
                         Dim shell As Solid = Model().OfType(Of Solid)().First()
                         Assert.Equal(24, CType(shell.Profile, Arc).Radius)
                         Assert.Equal(29, CType(shell.Rail, LinearPath).Vertices(1).X)
                         Assert.Equal(11, Model().OfType(Of Solid)().Count())
                         Assert.Equal({"Blue 25 x10", "Green 28 x10"}, Rings())

                         ' 14 x 23 in. elliptical pipe, 2.75 in. wall, the same cage.
                         DirectDesignTests.FillElliptical()
                         DirectDesignTests.Press(Forms.frmInput2b.cmdOk)
                         Assert.Empty(Model().OfType(Of Solid)())
                         Dim wall As Mesh = Model().OfType(Of Mesh)().First()
                         Dim outline As Ellipse = CType(CType(wall.Profile, CompositeCurve).CurveList(0), Ellipse), bore As Ellipse = CType(wall.Holes(0), Ellipse)
                         Assert.Equal({11.5, 7, 8.75, 4.25}, {outline.RadiusX, outline.RadiusY, bore.RadiusX, bore.RadiusY})
                         Assert.Equal({"Blue 9.75 x10", "Green 10.5 x10"}, Rings())

                         DirectDesignTests.Press(Forms.frmMain.CloseProjectToolStripMenuItem)
                         Assert.Empty(Model())
                     End Sub)
    End Sub
End Class
