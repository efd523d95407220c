' Plain stand-in for the devDept Eyeshot 3D control, a renderer that is not on this machine.
' It keeps the entities it is given and draws nothing. Written only from the program's calls
' (frmMain.Designer.vb, frmMain.2.vb, Draw3D in frmMain.4.vb, frmMain.5.vb): the geometry does
' the simple math those calls need, and Sweep, Extrude and the like keep what they were built
' from instead of making a mesh. The designer's settings types keep their arguments as given.
Imports System.ComponentModel
Imports devDept.Eyeshot.Entities
Imports devDept.Geometry

Namespace devDept.Geometry

    Public Class Point3D
        Public ReadOnly X, Y, Z As Double

        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub

        Friend Function Plus(v As Vector3D) As Point3D
            Return New Point3D(X + v.X, Y + v.Y, Z + v.Z)
        End Function
    End Class

    Public Class Vector3D
        Public ReadOnly X, Y, Z As Double

        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x : Me.Y = y : Me.Z = z
        End Sub

        Public Shared ReadOnly Property AxisZ As Vector3D
            Get
                Return New Vector3D(0, 0, 1)
            End Get
        End Property

        ''' <summary>The vector from a to b.</summary>
        Friend Shared Function Between(a As Point3D, b As Point3D) As Vector3D
            Return New Vector3D(b.X - a.X, b.Y - a.Y, b.Z - a.Z)
        End Function

        Friend Function Plus(v As Vector3D) As Vector3D
            Return New Vector3D(X + v.X, Y + v.Y, Z + v.Z)
        End Function

        Friend Function Times(s As Double) As Vector3D
            Return New Vector3D(X * s, Y * s, Z * s)
        End Function

        Friend Function Dot(v As Vector3D) As Double
            Return X * v.X + Y * v.Y + Z * v.Z
        End Function

        Friend Function Cross(v As Vector3D) As Vector3D
            Return New Vector3D(Y * v.Z - Z * v.Y, Z * v.X - X * v.Z, X * v.Y - Y * v.X)
        End Function

        Friend Function Length() As Double
            Return Math.Sqrt(Dot(Me))
        End Function

        Friend Function Unit() As Vector3D
            Return Times(1 / Length())
        End Function
    End Class

    ''' <summary>A plane through Origin, with unit axes; AxisZ is the normal.</summary>
    Public Class Plane
        Public ReadOnly Origin As Point3D
        Public ReadOnly AxisX, AxisY, AxisZ As Vector3D

        Public Sub New(normal As Vector3D)
            Me.New(New Point3D(0, 0, 0), normal)
        End Sub

        Public Sub New(origin As Point3D, normal As Vector3D)
            Me.New(origin, Perpendicular(normal), normal.Cross(Perpendicular(normal)))
        End Sub

        Friend Sub New(origin As Point3D, xAxis As Vector3D, yAxis As Vector3D)
            Me.Origin = origin
            AxisX = xAxis.Unit()
            AxisZ = xAxis.Cross(yAxis).Unit()
            AxisY = AxisZ.Cross(AxisX)
        End Sub

        ''' <summary>A unit X axis at right angles to the normal; for the Z normal it is the world X.</summary>
        Private Shared Function Perpendicular(normal As Vector3D) As Vector3D
            Dim n = normal.Unit()
            Dim seed = If(Math.Abs(n.X) < 0.9, New Vector3D(1, 0, 0), New Vector3D(0, 1, 0))
            Return seed.Plus(n.Times(-seed.Dot(n))).Unit()
        End Function

        Friend Function PointAt(u As Double, v As Double) As Point3D
            Return Origin.Plus(Along(u, v))
        End Function

        Friend Function Along(u As Double, v As Double) As Vector3D
            Return AxisX.Times(u).Plus(AxisY.Times(v))
        End Function

        Friend Function Moved(m As Motion) As Plane
            Return New Plane(m.Pt(Origin), m.Vec(AxisX), m.Vec(AxisY))
        End Function

        ''' <summary>The same plane with AxisY turned round, so angles in it run the other way.</summary>
        Friend Function Mirrored() As Plane
            Return New Plane(Origin, AxisX, AxisY.Times(-1))
        End Function
    End Class

    Public Class Quaternion
        Public ReadOnly X, Y, Z, W As Double

        Public Sub New(x As Double, y As Double, z As Double, w As Double)
            Me.X = x : Me.Y = y : Me.Z = z : Me.W = w
        End Sub
    End Class

    ''' <summary>A rigid motion: p becomes M·p + T, a vector v becomes M·v.</summary>
    Friend NotInheritable Class Motion
        Private ReadOnly m(,) As Double
        Private ReadOnly t As Vector3D

        Private Sub New(m(,) As Double, t As Vector3D)
            Me.m = m : Me.t = t
        End Sub

        Friend Shared Function Shift(dx As Double, dy As Double, dz As Double) As Motion
            Return New Motion({{1, 0, 0}, {0, 1, 0}, {0, 0, 1}}, New Vector3D(dx, dy, dz))
        End Function

        ''' <summary>A turn by angle (radians, right-hand rule) about an axis through the origin.</summary>
        Friend Shared Function Turn(angle As Double, axis As Vector3D) As Motion
            Dim u = axis.Unit(), c = Math.Cos(angle), s = Math.Sin(angle), k = 1 - c
            Return New Motion({{c + u.X * u.X * k, u.X * u.Y * k - u.Z * s, u.X * u.Z * k + u.Y * s},
                               {u.Y * u.X * k + u.Z * s, c + u.Y * u.Y * k, u.Y * u.Z * k - u.X * s},
                               {u.Z * u.X * k - u.Y * s, u.Z * u.Y * k + u.X * s, c + u.Z * u.Z * k}},
                              New Vector3D(0, 0, 0))
        End Function

        Friend Function Vec(v As Vector3D) As Vector3D
            Return New Vector3D(m(0, 0) * v.X + m(0, 1) * v.Y + m(0, 2) * v.Z,
                                m(1, 0) * v.X + m(1, 1) * v.Y + m(1, 2) * v.Z,
                                m(2, 0) * v.X + m(2, 1) * v.Y + m(2, 2) * v.Z)
        End Function

        Friend Function Pt(p As Point3D) As Point3D
            Dim v = Vec(New Vector3D(p.X, p.Y, p.Z)).Plus(t)
            Return New Point3D(v.X, v.Y, v.Z)
        End Function
    End Class

End Namespace

Namespace devDept.Graphics

    Public Enum backgroundStyleType
        LinearGradient
    End Enum

    Public Enum projectionType
        Perspective
    End Enum

    Public Enum shadowType
        Realistic
    End Enum

    Public Enum realisticShadowQualityType
        High
    End Enum

    Public Class BackgroundSettings
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

End Namespace

Namespace devDept.Eyeshot

    ''' <summary>The 3D view. It keeps entities, layers and viewports and draws nothing.</summary>
    Public Class ViewportLayout
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property Entities As New EntityList()
        Public ReadOnly Property Layers As New List(Of String)
        Public ReadOnly Property Viewports As New List(Of Viewport)
        Public ReadOnly Property Grid As New Grid()
        Public Property DisplayMode As displayType
        Public Property Rendered As DisplayModeSettingsRendered

        ''' <summary>The stand-in needs no licence key.</summary>
        Public Sub Unlock(key As String)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class EntityList
        Inherits List(Of Entity)

        ''' <summary>Adds the entity on the given layer in the given colour; returns its index.</summary>
        Public Overloads Function Add(entity As Entity, layerIndex As Integer, color As Color) As Integer
            entity.LayerIndex = layerIndex
            entity.Color = color
            MyBase.Add(entity)
            Return Count - 1
        End Function
    End Class

    ' The designer's settings. Each keeps the arguments the designer gave it, in order.

    Public Class DisplayModeSettingsRendered
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class Camera
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub

        Public Enum perspectiveFitType
            Sphere
        End Enum

        Public Enum navigationType
            Examine
        End Enum
    End Class

    Public Class ToolBar
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class ToolBarButton
    End Class

    Public Class ZoomWindowToolBarButton
        Inherits ToolBarButton
    End Class

    Public Class ZoomToolBarButton
        Inherits ToolBarButton
    End Class

    Public Class PanToolBarButton
        Inherits ToolBarButton
    End Class

    Public Class RotateToolBarButton
        Inherits ToolBarButton
    End Class

    Public Class ZoomFitToolBarButton
        Inherits ToolBarButton
    End Class

    Public Class Grid
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub

        Public Property AutoSize As Boolean
        Public Property [Step] As Double
    End Class

    Public Class OriginSymbol
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class MouseButton
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class RotateSettings
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class ZoomSettings
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class PanSettings
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class NavigationSettings
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class CoordinateSystemIcon
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class ViewCubeIcon
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub
    End Class

    Public Class Legend
    End Class

    Public Class Viewport
        Public ReadOnly Args As Object()
        Public Sub New(ParamArray args() As Object)
            Me.Args = args
        End Sub

        Public Class SavedViewsManager
            Public ReadOnly Args As Object()
            Public Sub New(ParamArray args() As Object)
                Me.Args = args
            End Sub
        End Class
    End Class

    Public Enum displayType
        Rendered
    End Enum

    Public Enum viewType
        Trimetric
    End Enum

    Public Enum edgeColorMethodType
        SingleColor
    End Enum

    Public Enum silhouettesDrawingType
        Always
    End Enum

    Public Enum toolBarPositionType
        HorizontalTopCenter
    End Enum

    Public Enum originSymbolStyleType
        Ball
    End Enum

    Public Enum mouseButtonsZPR
        Left
        Middle
    End Enum

    Public Enum modifierKeys
        None
        Shift
        Control
    End Enum

    Public Enum rotationType
        Trackball
    End Enum

    Public Enum rotationCenterType
        Model
    End Enum

    Public Enum zoomStyleType
        [Default]
    End Enum

    Public Enum coordinateSystemPositionType
        BottomLeft
        TopRight
    End Enum

End Namespace

Namespace devDept.Eyeshot.Entities

    ''' <summary>
    ''' Anything the view can hold. Entities keep their defining data and never change a shared
    ''' point, list or part in place, so the shallow Clone is a safe copy.
    ''' </summary>
    Public MustInherit Class Entity
        Public LayerIndex As Integer
        Public Color As Color

        Public Function Clone() As Object
            Return MemberwiseClone()
        End Function

        Public Sub Translate(dx As Double, dy As Double, dz As Double)
            TransformBy(Motion.Shift(dx, dy, dz))
        End Sub

        ''' <summary>Turns by angle (radians) about an axis through the origin.</summary>
        Public Sub Rotate(angle As Double, axis As Vector3D)
            TransformBy(Motion.Turn(angle, axis))
        End Sub

        Friend MustOverride Sub TransformBy(m As Motion)

        ''' <summary>A moved copy of e (Nothing stays Nothing); e itself is left as it was.</summary>
        Friend Shared Function Moved(Of T)(e As T, m As Motion) As T
            If e Is Nothing Then Return e
            Dim copy = CType(CType(CObj(e), Entity).Clone(), Entity)
            copy.TransformBy(m)
            Return CType(CObj(copy), T)
        End Function
    End Class

    Public Interface ICurve
        Function PointAt(t As Double) As Point3D
        Function TangentAt(t As Double) As Vector3D
        Sub Reverse()
        Function Extrude(dx As Double, dy As Double, dz As Double, tol As Double, nature As Mesh.natureType) As Mesh
    End Interface

    ''' <summary>A curve with parameter t running from T0 to T1.</summary>
    Public MustInherit Class Curve
        Inherits Entity
        Implements ICurve

        Friend T0, T1 As Double

        Public MustOverride Function PointAt(t As Double) As Point3D Implements ICurve.PointAt
        ''' <summary>The unit tangent, pointing the way the parameter runs.</summary>
        Public MustOverride Function TangentAt(t As Double) As Vector3D Implements ICurve.TangentAt
        Public MustOverride Sub Reverse() Implements ICurve.Reverse

        ''' <summary>For curves that reverse by mirroring their plane: t runs from -T1 to -T0.</summary>
        Friend Sub ReverseRange()
            Dim first = T0
            T0 = -T1
            T1 = -first
        End Sub

        Public Function Extrude(dx As Double, dy As Double, dz As Double, tol As Double, nature As Mesh.natureType) As Mesh Implements ICurve.Extrude
            Return Mesh.Extrude(Me, tol, New Vector3D(dx, dy, dz), False, nature)
        End Function
    End Class

    Public Class Line
        Inherits Curve
        Public StartPoint, EndPoint As Point3D

        Public Sub New(startPoint As Point3D, endPoint As Point3D)
            Me.StartPoint = startPoint : Me.EndPoint = endPoint : T1 = 1
        End Sub

        Public Overrides Function PointAt(t As Double) As Point3D
            Return StartPoint.Plus(Vector3D.Between(StartPoint, EndPoint).Times(t))
        End Function

        Public Overrides Function TangentAt(t As Double) As Vector3D
            Return Vector3D.Between(StartPoint, EndPoint).Unit()
        End Function

        Public Overrides Sub Reverse()
            Dim p = StartPoint : StartPoint = EndPoint : EndPoint = p
        End Sub

        Friend Overrides Sub TransformBy(m As Motion)
            StartPoint = m.Pt(StartPoint) : EndPoint = m.Pt(EndPoint)
        End Sub
    End Class

    ''' <summary>Straight segments through the vertices; segment i has t from i to i + 1.</summary>
    Public Class LinearPath
        Inherits Curve
        Public Vertices As Point3D()

        Public Sub New(vertices As Point3D())
            Me.Vertices = CType(vertices.Clone(), Point3D())
            T1 = vertices.Length - 1
        End Sub

        Private Function Segment(t As Double) As Integer
            Return Math.Max(0, Math.Min(Vertices.Length - 2, CInt(Math.Floor(t))))
        End Function

        Public Overrides Function PointAt(t As Double) As Point3D
            Dim i = Segment(t)
            Return Vertices(i).Plus(Vector3D.Between(Vertices(i), Vertices(i + 1)).Times(t - i))
        End Function

        Public Overrides Function TangentAt(t As Double) As Vector3D
            Dim i = Segment(t)
            Return Vector3D.Between(Vertices(i), Vertices(i + 1)).Unit()
        End Function

        Public Overrides Sub Reverse()
            Dim v = CType(Vertices.Clone(), Point3D())
            Array.Reverse(v)
            Vertices = v
        End Sub

        Friend Overrides Sub TransformBy(m As Motion)
            Vertices = Array.ConvertAll(Vertices, Function(p) m.Pt(p))
        End Sub
    End Class

    ''' <summary>A circular arc in Plane, centred on its origin; t is the angle from AxisX.</summary>
    Public Class Arc
        Inherits Curve
        Public Plane As Plane
        Public Radius As Double

        ''' <summary>From angle 0 to angle, in the XY plane through center.</summary>
        Public Sub New(center As Point3D, radius As Double, angle As Double)
            Me.New(New Plane(center, Vector3D.AxisZ), radius, 0, angle)
        End Sub

        ''' <summary>
        ''' From startPoint round center to endPoint the short way (the radius is taken from
        ''' startPoint). When the three points are in a line, the arc is taken in the XY plane.
        ''' </summary>
        Public Sub New(center As Point3D, startPoint As Point3D, endPoint As Point3D)
            Dim a = Vector3D.Between(center, startPoint), b = Vector3D.Between(center, endPoint)
            Dim n = a.Cross(b)
            Dim sine = n.Length()
            If sine = 0 Then n = Vector3D.AxisZ
            Plane = New Plane(center, a, n.Unit().Cross(a))
            Radius = a.Length()
            T1 = Math.Atan2(sine, a.Dot(b))
        End Sub

        Friend Sub New(plane As Plane, radius As Double, t0 As Double, t1 As Double)
            Me.Plane = plane : Me.Radius = radius : Me.T0 = t0 : Me.T1 = t1
        End Sub

        Public Overrides Function PointAt(t As Double) As Point3D
            Return Plane.PointAt(Radius * Math.Cos(t), Radius * Math.Sin(t))
        End Function

        Public Overrides Function TangentAt(t As Double) As Vector3D
            Return Plane.Along(-Math.Sin(t), Math.Cos(t))
        End Function

        Public Overrides Sub Reverse()
            Plane = Plane.Mirrored()
            ReverseRange()
        End Sub

        Friend Overrides Sub TransformBy(m As Motion)
            Plane = Plane.Moved(m)
        End Sub
    End Class

    Public Class Circle
        Inherits Arc

        ''' <summary>A full circle about center, in a plane parallel to the one given.</summary>
        Public Sub New(plane As Plane, center As Point3D, radius As Double)
            MyBase.New(New Plane(center, plane.AxisX, plane.AxisY), radius, 0, 2 * Math.PI)
        End Sub
    End Class

    ''' <summary>A full ellipse in Plane, centred on its origin, with half-axes along AxisX and AxisY.</summary>
    Public Class Ellipse
        Inherits Curve
        Public Plane As Plane
        Public RadiusX, RadiusY As Double

        ''' <summary>About (x, y, z) in the XY plane.</summary>
        Public Sub New(x As Double, y As Double, z As Double, radiusX As Double, radiusY As Double)
            Plane = New Plane(New Point3D(x, y, z), Vector3D.AxisZ)
            Me.RadiusX = radiusX : Me.RadiusY = radiusY : T1 = 2 * Math.PI
        End Sub

        Public Overrides Function PointAt(t As Double) As Point3D
            Return Plane.PointAt(RadiusX * Math.Cos(t), RadiusY * Math.Sin(t))
        End Function

        Public Overrides Function TangentAt(t As Double) As Vector3D
            Return Plane.Along(-RadiusX * Math.Sin(t), RadiusY * Math.Cos(t)).Unit()
        End Function

        Public Overrides Sub Reverse()
            Plane = Plane.Mirrored()
            ReverseRange()
        End Sub

        Friend Overrides Sub TransformBy(m As Motion)
            Plane = Plane.Moved(m)
        End Sub
    End Class

    ''' <summary>Curves joined end to end; t runs through each curve's own range in turn.</summary>
    Public Class CompositeCurve
        Inherits Curve
        Public CurveList As List(Of ICurve)

        Public Sub New(curve As ICurve)
            Me.New(New ICurve() {curve})
        End Sub

        Public Sub New(curves As IEnumerable(Of ICurve))
            CurveList = New List(Of ICurve)(curves)
            For Each c As Curve In CurveList
                T1 += c.T1 - c.T0
            Next
        End Sub

        ''' <summary>The curve that t falls on, with t turned into that curve's own parameter.</summary>
        Private Function Part(ByRef t As Double) As Curve
            For Each c As Curve In CurveList
                If t <= c.T1 - c.T0 OrElse c Is CurveList(CurveList.Count - 1) Then
                    t += c.T0
                    Return c
                End If
                t -= c.T1 - c.T0
            Next
            Return Nothing
        End Function

        Public Overrides Function PointAt(t As Double) As Point3D
            Dim c = Part(t)
            Return c.PointAt(t)
        End Function

        Public Overrides Function TangentAt(t As Double) As Vector3D
            Dim c = Part(t)
            Return c.TangentAt(t)
        End Function

        Public Overrides Sub Reverse()
            Dim reversed As New List(Of ICurve)
            For Each c As Curve In CurveList
                Dim r = CType(c.Clone(), Curve)
                r.Reverse()
                reversed.Insert(0, r)
            Next
            CurveList = reversed
        End Sub

        Friend Overrides Sub TransformBy(m As Motion)
            CurveList = CurveList.ConvertAll(Function(c) Moved(c, m))
        End Sub
    End Class

    Public Class Text
        Inherits Entity
        Public InsertionPoint As Point3D
        Public TextString As String
        Public Height As Double

        Public Sub New(insertionPoint As Point3D, textString As String, height As Double)
            Me.InsertionPoint = insertionPoint : Me.TextString = textString : Me.Height = height
        End Sub

        Friend Overrides Sub TransformBy(m As Motion)
            InsertionPoint = m.Pt(InsertionPoint)
        End Sub
    End Class

    ''' <summary>
    ''' A mesh kept as what it was built from: nothing is tessellated. Flags whose meaning the
    ''' program's calls do not show are taken and ignored.
    ''' </summary>
    Public Class Mesh
        Inherits Entity

        Public Enum natureType
            RichSmooth
        End Enum

        Public Profile, Rail As ICurve
        Public Holes As ICurve()
        Public Direction As Vector3D
        Public Tolerance As Double
        Public Nature As natureType
        Public NormalsFlipped As Boolean
        Public MergedWith As New List(Of Mesh)

        ''' <summary>The flat region inside outline, less the holes.</summary>
        Public Shared Function CreatePlanar(outline As ICurve, holes As ICurve(), tol As Double, nature As natureType) As Mesh
            Return New Mesh With {.Profile = outline, .Holes = holes, .Tolerance = tol, .Nature = nature}
        End Function

        ''' <summary>The surface that profile sweeps out when moved by direction.</summary>
        Public Shared Function Extrude(profile As ICurve, tol As Double, direction As Vector3D, flag As Boolean, nature As natureType) As Mesh
            Return New Mesh With {.Profile = profile, .Direction = direction, .Tolerance = tol, .Nature = nature}
        End Function

        ''' <summary>The surface that section sweeps out when carried along rail.</summary>
        Public Shared Function Sweep(rail As ICurve, section As ICurve, tol As Double, flag As Boolean, nature As natureType) As Mesh
            Return New Mesh With {.Profile = section, .Rail = rail, .Tolerance = tol, .Nature = nature}
        End Function

        Public Sub FlipNormal()
            NormalsFlipped = Not NormalsFlipped
        End Sub

        Public Sub MergeWith(other As Mesh, flag As Boolean)
            MergedWith = New List(Of Mesh)(MergedWith) From {other}
        End Sub

        Friend Overrides Sub TransformBy(m As Motion)
            Profile = Moved(Profile, m)
            Rail = Moved(Rail, m)
            If Holes IsNot Nothing Then Holes = Array.ConvertAll(Holes, Function(h) Moved(h, m))
            If Direction IsNot Nothing Then Direction = m.Vec(Direction)
            MergedWith = MergedWith.ConvertAll(Function(e) Moved(e, m))
        End Sub
    End Class

    ''' <summary>A solid kept as what it was built from; nothing is tessellated.</summary>
    Public Class Solid
        Inherits Entity

        Public Profile, Rail As ICurve
        Public Tolerance As Double
        ' For a cylinder: its base circle lies in Base, centred on Base's origin, and it rises along Base.AxisZ.
        Public Base As Plane
        Public Radius, Height As Double
        Public Slices As Integer

        ''' <summary>The solid that profile sweeps out when carried along rail; flag is ignored.</summary>
        Public Shared Function Sweep(profile As ICurve, rail As ICurve, tol As Double, flag As Boolean) As Solid
            Return New Solid With {.Profile = profile, .Rail = rail, .Tolerance = tol}
        End Function

        ''' <summary>A cylinder standing on the XY plane, its axis the Z axis.</summary>
        Public Shared Function CreateCylinder(radius As Double, height As Double, slices As Integer) As Solid
            Return New Solid With {.Base = New Plane(Vector3D.AxisZ), .Radius = radius, .Height = height, .Slices = slices}
        End Function

        Friend Overrides Sub TransformBy(m As Motion)
            Profile = Moved(Profile, m)
            Rail = Moved(Rail, m)
            If Base IsNot Nothing Then Base = Base.Moved(m)
        End Sub
    End Class

End Namespace
