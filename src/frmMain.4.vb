' Builds a 3D view of a pipe and its guide rings from a fixed-width input file, and draws it into
' the es3DRendering viewport. Draw3D reads 25 lines and parses numbers from 9-character columns.
' It then takes one of two body branches: a swept round pipe with ten small rotated cylinders, or
' an elliptical tube built from end caps and extruded skins. Each branch sets springlineY, crownY
' and length, and the guide-ring section that follows depends on all three, so the body branch
' must run first. The guide section picks one of six ring layouts from a code in inputdata(16) and
' repeats each ring up to ten times along Z before the viewport is refreshed.
Imports System.Drawing.Drawing2D
Imports devDept
Imports devDept.Eyeshot
Imports devDept.Graphics
Imports devDept.Geometry
Imports devDept.Eyeshot.Labels
Imports devDept.Eyeshot.Entities

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the whole scene on every call. The viewport is cleared first, so calling it again
    ''' after the input file changes replaces the geometry instead of adding to it. All shapes share
    ''' one frame: the pipe runs along Z, the springline reference lies along X, and the crown and
    ''' invert labels lie along Y.
    ''' </summary>
    Sub Draw3D()

        ' Holds one string per input line. Only indexes 0 to 24 are filled, and the code reads
        ' from indexes 1, 2, 3, 8 and 16.
        Dim inputdata(25) As String
        Dim inFile As Short, i As Integer
        Dim span, rise, springlineY, heightY, heightZ, crownY, t1, t2, t3 As Double
        Dim pin, base, width, length, area As Double
        ' toler is the tolerance for the planar cap and the skin extrude. thickness is passed as
        ' the third argument of every Mesh.Sweep call for the guide rings.
        Dim toler As Double = 0.01
        Dim thickness As Double = 0.01

        ' FreeFile returns an unused file number, and that same number is used for every later
        ' FileOpen, LineInput and FileClose.
        inFile = FreeFile()
        Try
            FileOpen(inFile, gInputFile, OpenMode.Input)
        Catch exc As Exception
            ' If the first open throws, the number is closed and the file is reopened with
            ' OpenShare.Shared. A failure on this second open is not caught and leaves Draw3D.
            FileClose(inFile)
            FileOpen(inFile, gInputFile, OpenMode.Input, , OpenShare.Shared)
        End Try

        Try
            ' Reads exactly 25 lines. A shorter file makes LineInput throw at end of file, and the
            ' Finally still closes the file before the exception leaves Draw3D.
            For i = 0 To 24
                inputdata(i) = LineInput(inFile)
            Next
        Finally
            FileClose(inFile)
        End Try

        es3DRendering.DisplayMode = Eyeshot.displayType.Rendered
        ' Entities and layers are cleared before any Add, so a redraw does not stack new geometry
        ' on top of the previous scene.
        es3DRendering.Entities.Clear()
        es3DRendering.Layers.Clear()

        ' Fields are fixed-width: Mid takes 9 characters from the given 1-based column, and Val
        ' turns blank or non-numeric text into 0. A missing field in inputdata(1) therefore makes
        ' t1 zero and selects the round branch.
        t1 = Val(Mid(inputdata(1), 32, 9))
        span = Val(Mid(inputdata(1), 22, 9))
        rise = Val(Mid(inputdata(3), 22, 9))

        Dim vector As Vector3D = New Vector3D(0, 1, 0)
        ' radius is the tube radius of every guide-ring sweep. Doubled, it is also the z at which
        ' every ring profile is built before it is copied.
        Dim radius As Double = 0.1

        If t1 = 0 Then ' round

            ' Worked example: span 60 and rise 6 give springlineY 30, crownY 36 and length 360, so
            ' pin later becomes 36.
            springlineY = span / 2
            crownY = springlineY + rise
            length = crownY * 10

            ' A full 2π arc of radius springlineY centred on the origin in the XY plane; this is
            ' the circular cross-section swept below.
            Dim pipeProfile As New Arc(New Point3D(0, 0, 0), springlineY, 2 * Math.PI)

            ' Create Delta Points
            Dim dpoints() As Point3D

            ' Eleven points, indexes 0 to 10, and the last repeats the first so the LinearPath
            ' closes. From the origin the path steps out in X by rise, dips to z = -rise, steps
            ' out again, returns to z = 0, and comes back to x = rise at z = 2·rise. It then runs
            ' along Z to length - rise, steps in to rise/2 and to 0 at z = length, and drops back
            ' to the start.
            ReDim dpoints(10)

            dpoints(0) = New Point3D(0, 0, 0)
            dpoints(1) = New Point3D(rise, 0, 0)
            dpoints(2) = New Point3D(rise, 0, -rise)
            dpoints(3) = New Point3D(2 * rise, 0, -rise)
            dpoints(4) = New Point3D(2 * rise, 0, 0)
            dpoints(5) = New Point3D(rise, 0, 2 * rise)
            dpoints(6) = New Point3D(rise, 0, length - rise)
            dpoints(7) = New Point3D(rise / 2, 0, length - rise)
            dpoints(8) = New Point3D(rise / 2, 0, length)
            dpoints(9) = New Point3D(0, 0, length)
            dpoints(10) = New Point3D(0, 0, 0)

            Dim myPath As New LinearPath(dpoints)
            ' Shifting by springlineY in X moves the whole path off the Z axis by the profile
            ' radius; with span 60 the path starts at (30, 0, 0).
            myPath.Translate(springlineY, 0, 0)

            ' Solid.Sweep with a 0.001 tolerance turns the circle and the closed path into one
            ' solid.
            Dim pipeSweep As devDept.Eyeshot.Entities.Solid = Solid.Sweep(pipeProfile, myPath, 0.001, True)
            ' Alpha 125 of 255 draws the pipe wall partly transparent, so the blue cylinders added
            ' next can be seen through it.
            es3DRendering.Entities.Add(pipeSweep, 0, System.Drawing.Color.FromArgb(125, Color.LightGray))

            ' Add cylinder to represent pipe car
            Dim cyl As devDept.Eyeshot.Entities.Solid = Solid.CreateCylinder(0.1, length - rise * 2, 16)

            ' The cylinder has radius 0.1 and height length - 2·rise, which is 348 in the example.
            ' This moves it up by rise/2 in Z and out to springlineY + rise/2 along Y, which is 33
            ' units from the Z axis for span 60 and rise 6.
            cyl.Translate(0, springlineY + rise / 2, rise / 2)
            Dim count As Integer
            count = 10
            ' Each pass adds a clone first and then rotates the original by 2π/10 (36°) about Z.
            ' The ten copies sit at 0°, 36°, … 324°, and the tenth rotation brings cyl back to its
            ' start without adding it again.
            For i = 1 To count
                Dim ent As Entity = cyl.Clone()
                es3DRendering.Entities.Add(ent, 0, Color.Blue)
                cyl.Rotate((System.Math.PI / count) * 2, Vector3D.AxisZ)
            Next


            'Add line of Springline through the center
            Dim lnCentre As New Line(New Point3D(crownY + 10, 0, 0), New Point3D(-crownY - 10, 0, 0))
            ' The springline reference runs along X from crownY + 10 to its negative. Its label
            ' sits 5 units beyond the left end, with text height 2.
            Dim indexCentre As Integer = es3DRendering.Entities.Add(lnCentre, 0, Color.Black)

            ' Text for Springline
            Dim txtCentre As New Text(New Point3D(-crownY - 15, 0, 0), "Springline", 2)
            Dim indextxtCentre As Integer = es3DRendering.Entities.Add(txtCentre, 0, Color.Black)

            'Add line to represent crown
            Dim lnCrownY As New Line(New Point3D(0, crownY + 10, 0), New Point3D(0, -crownY - 10, 0))
            ' The vertical reference through the origin spans ±(crownY + 10) in Y. The Crown and
            ' Invert labels sit 5 units inside its ends, offset 3 units to the left.
            Dim indexCrownY As Integer = es3DRendering.Entities.Add(lnCrownY, 0, Color.Black)

            ' Crown text
            Dim txtCrownY As New Text(New Point3D(-3, crownY + 5, 0), "Crown", 2)
            Dim indextxtCrownY As Integer = es3DRendering.Entities.Add(txtCrownY, 0, Color.Black)

            'Invert text
            Dim txtInvert As New Text(New Point3D(-3, -crownY - 5, 0), "Invert", 2)
            Dim indextxtInvert As Integer = es3DRendering.Entities.Add(txtInvert, 0, Color.Black)

            heightY = springlineY

        Else ' elliptical

            ' The elliptical branch reads full axis lengths from columns 42 and 52 of inputdata(2)
            ' and halves them below to get semi-axes. rise, read from inputdata(3), is subtracted
            ' from each semi-axis to size the bore.
            Dim axisyMinor As Double = Val(Mid(inputdata(2), 42, 9)) ' rise
            Dim axiszMajor As Double = Val(Mid(inputdata(2), 52, 9))
            heightY = Val(Mid(inputdata(2), 22, 9))
            heightZ = Val(Mid(inputdata(2), 32, 9))

            ' Example: axes 40 and 60 with rise 4 give length 400, a 20 by 30 skin ellipse and a
            ' 16 by 26 bore ellipse.
            length = 10 * axisyMinor

            ' Create actual profile, Outer profile
            Dim outer As ICurve = New Ellipse(0, 0, 0, axisyMinor / 2 - rise, axiszMajor / 2 - rise)
            ' Reversing gives the smaller ellipse the opposite winding to the larger one when it
            ' is passed as the hole of the planar cap.
            outer.Reverse()

            ' Create orignal profile
            Dim inner As ICurve = New Ellipse(0, 0, 0, axisyMinor / 2, axiszMajor / 2)
            ' Wrapping the larger ellipse in a CompositeCurve gives CreatePlanar its outer
            ' boundary, and the later extrude takes it back out through CurveList(0).
            Dim outline As CompositeCurve = New CompositeCurve(inner)

            ' Planar mesh for ends
            Dim capMesh As Mesh = Mesh.CreatePlanar(outline, New ICurve() {outer}, toler, Mesh.natureType.RichSmooth)

            ' The cap is a flat ring between the two ellipses at z = 0. FlipNormal reverses the
            ' ring's facing, and the far cap below is flipped back the other way.
            capMesh.FlipNormal()

            ' Far end cap at z = length, facing the other way
            Dim farCap As Mesh = capMesh.Clone()
            ' The clone is taken before any MergeWith call, so farCap contains only the ring and
            ' none of the skins. Flipping it again makes it face opposite the near cap, and the
            ' translate moves it to z = length.
            farCap.FlipNormal()
            farCap.Translate(0, 0, length)

            ' Extrude inner curve along entire length
            Dim outerMesh As Mesh = outline.CurveList(0).Extrude(0, 0, length, toler, Mesh.natureType.RichSmooth)

            ' Extruding the larger ellipse by length gives the outside skin, and its normals are
            ' flipped before it is merged into the cap.
            outerMesh.FlipNormal()

            ' Combine the end cap and outer mesh together
            capMesh.MergeWith(outerMesh, True)

            ' Create the inner tube
            outerMesh = Mesh.Extrude(outer, 0.1, New Vector3D(0, 0, length), False, Mesh.natureType.RichSmooth)

            ' The bore skin comes from the smaller, reversed ellipse extruded by length with 0.1
            ' tolerance, and it is flipped as well. outerMesh can be reassigned here because the
            ' first skin is already merged into capMesh.
            outerMesh.FlipNormal()

            ' Combine everything as one mesh
            capMesh.MergeWith(outerMesh, True)

            ' The far cap is merged last, leaving one mesh: near cap, outer skin, bore and far
            ' cap.
            capMesh.MergeWith(farCap, True)

            es3DRendering.Entities.Add(capMesh, 0, Color.FromArgb(120, Color.Gray))

            'Add line of Springline through the center
            Dim lnCentre As New Line(New Point3D(axisyMinor / 2 + 10, 0, 0), New Point3D(-(axisyMinor / 2) - 10, 0, 0))
            ' Reference lines and labels follow the round branch's layout but are sized from the
            ' semi-axes: axisyMinor/2 + 10 along X and axiszMajor/2 + 10 along Y.
            Dim indexCentre As Integer = es3DRendering.Entities.Add(lnCentre, 0, Color.Black)

            ' Text for Springline
            Dim txtCentre As New Text(New Point3D(-(axisyMinor / 2) - 15, 0, 0), "Springline", 2)
            Dim indextxtCentre As Integer = es3DRendering.Entities.Add(txtCentre, 0, Color.Black)

            'Add line to represent crown
            Dim lnCrownY As New Line(New Point3D(0, axiszMajor / 2 + 10, 0), New Point3D(0, -(axiszMajor / 2) - 10, 0))
            Dim indexCrownY As Integer = es3DRendering.Entities.Add(lnCrownY, 0, Color.Black)

            ' Text for crown
            Dim txtCrownY As New Text(New Point3D(-3, axiszMajor / 2 + 5, 0), "Crown", 2)
            Dim indextxtCrownY As Integer = es3DRendering.Entities.Add(txtCrownY, 0, Color.Black)

            'Text for invert
            Dim txtInvert As New Text(New Point3D(-3, -(axiszMajor / 2) - 5, 0), "Invert", 2)
            Dim indextxtInvert As Integer = es3DRendering.Entities.Add(txtInvert, 0, Color.Black)

            ' These two values feed the guide rings: springlineY is the bore semi-axis taken from
            ' axisyMinor and crownY is the skin semi-axis. With axes 40 and rise 4 they are 16 and
            ' 20.
            springlineY = (axisyMinor / 2) - rise
            crownY = axisyMinor / 2

        End If

        Dim guideprofile As Integer, legangle As Double, legoffset As Double, leglen As Double, legwidth As Double
        ' The layout code is read from inputdata(16) and rounded by CInt. Any value other than 1
        ' to 6, including 0 from a blank field, draws no guide rings.
        guideprofile = CInt(Val(Mid(inputdata(16), 22, 9)))

        ' All four leg values come from inputdata(8). legangle and legoffset set the ring radii,
        ' while leglen and legwidth set the half-widths of the four-arc loop.
        legangle = Val(Mid(inputdata(8), 32, 9))
        legoffset = Val(Mid(inputdata(8), 22, 9))
        leglen = Val(Mid(inputdata(8), 42, 9))
        legwidth = Val(Mid(inputdata(8), 52, 9))

        ' Ring spacing is a tenth of the pipe length. Each ring loop starts at stepsize 0.2 and
        ' adds pin while stepsize < length, so the round example (length 360, pin 36) places
        ' copies at offsets 0.2, 36.2, … 324.2: ten rings. Any length above 2 gives ten rings;
        ' zero or negative length gives none.
        pin = length / 10

        If guideprofile = 1 Then ' round whole

            ' The first ring radius is springlineY + legangle; with springlineY 30 and legangle 2
            ' it is 32.
            Dim hp As Double = springlineY + legangle

            Dim deltapoints As New List(Of ICurve)
            Dim stepsize As Double = radius * 2
            ' The ring path is four arcs centred on the origin in the plane z = 0.2, each with one
            ' endpoint on the X axis and one on the Y axis at distance hp.
            Dim pipeProfile As New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            Dim myPath As New CompositeCurve(deltapoints)

            ' The tube section is a circle of radius 0.1 centred on the path's first point, in the
            ' plane normal to the path there, so Mesh.Sweep draws a thin tube along the ring.
            Dim pname As New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            Dim pipeSweep As Mesh = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            ' Each pass adds a clone shifted by stepsize along Z. Because the profile was built at
            ' z = 0.2, the first ring lands at z = 0.4 and each later ring one pin further along.
            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Blue)
                stepsize = stepsize + pin
            End While

            ' The second ring uses radius crownY - legoffset, which is 33 for crownY 36 and
            ' legoffset 3. stepsize must be reset to 0.2 first, because the arcs take their z from
            ' it and the copies take their offsets from it.
            hp = crownY - legoffset
            deltapoints = New List(Of ICurve)
            stepsize = radius * 2
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            myPath = New CompositeCurve(deltapoints)

            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Green)
                stepsize = stepsize + pin
            End While


        ElseIf guideprofile = 2 Then 'elliptical whole

            ' Same construction as the first ring of layout 1, drawn in blue only, with no second
            ' ring.
            Dim hp As Double = springlineY + legangle

            Dim deltapoints As New List(Of ICurve)
            Dim stepsize As Double = radius * 2
            Dim pipeProfile As New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            Dim myPath As New CompositeCurve(deltapoints)

            Dim pname As New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            Dim pipeSweep As Mesh = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Blue)
                stepsize = stepsize + pin
            End While


        ElseIf guideprofile = 3 Then

            Dim deltapoints As New List(Of ICurve)
            Dim stepsize As Double = radius * 2

            Dim a, b, c, d, f, a2, b2, theta, hh, side, shp, f1, f2 As Double
            ' a starts as crownY - leglen and b as springlineY + legwidth. The swap keeps a as the
            ' larger value, so the loop's longer half-width lies along X.
            a = crownY - leglen
            b = springlineY + legwidth

            If b > a Then
                c = a
                a = b
                b = c
            End If

            ' c is the diagonal of the a by b box and f satisfies sin f = a/c and cos f = b/c.
            ' With a = 4 and b = 3: c = 5, sin f = 0.8, cos f = 0.6, d = 1 and hh = 4, which give
            ' base 0.8, side 0.6, a2 2.24 and b2 1.56.
            c = Math.Sqrt(a * a + b * b)
            f = Math.Asin(a / c)
            d = a - b
            hh = c - d
            base = d * Math.Sin(f)
            side = d * Math.Cos(f)
            a2 = (base + hh / 2) * Math.Sin(f)
            b2 = (side + hh / 2) * Math.Cos(f)

            ' With the same numbers, b_wall = 1.56 - (4/3)(2.24) ≈ -1.427 and inner_wall = 2.24 -
            ' 0.75(1.56) = 1.07. These become the Y offset of the top and bottom arc centres and
            ' the X offset of the side arc centres.
            Dim b_wall As Double = b2 - a / b * a2
            Dim inner_wall As Double = a2 - b / a * b2

            Dim A3, B3, C3, D3 As Double
            A3 = a
            B3 = b
            C3 = a / b
            D3 = b_wall

            Dim find_A3 As Double
            ' find_A3 and sect_side are the x and y where the line y = C3·x + D3 meets the ellipse
            ' x²/A3² + y²/B3² = 1, taking the plus-sign root of the quadratic obtained by
            ' substituting the line into the ellipse. The square root needs A3²C3² + B3² ≥ D3²,
            ' and the divisions need a and b nonzero; otherwise the results become NaN or
            ' infinite. In the example they come to 2.720 and 2.200, which satisfy both equations.
            find_A3 = (A3 * B3 * Math.Sqrt(A3 * A3 * C3 * C3 + B3 * B3 - D3 * D3) - A3 * A3 * C3 * D3) / (A3 * A3 * C3 * C3 + B3 * B3)

            Dim sect_side As Double
            sect_side = (B3 * B3 * D3 + A3 * B3 * C3 * Math.Sqrt(A3 * A3 * C3 * C3 + B3 * B3 - D3 * D3)) / (A3 * A3 * C3 * C3 + B3 * B3)

            ' The four arcs share the endpoints (±find_A3, ±sect_side), so the loop closes. The
            ' right arc is centred at (inner_wall, 0), the top at (0, b_wall), the left at
            ' (-inner_wall, 0) and the bottom at (0, -b_wall). In the example the side arcs have
            ' radius about 2.75 and the top and bottom arcs about 4.53.
            Dim pipeCircle As New Arc(New Point3D(inner_wall, 0, stepsize), New Point3D(find_A3, -sect_side, stepsize), New Point3D(find_A3, sect_side, stepsize))
            deltapoints.Add(pipeCircle)

            Dim pipeCircle2 As New Arc(New Point3D(0, b_wall, stepsize), New Point3D(find_A3, sect_side, stepsize), New Point3D(-find_A3, sect_side, stepsize))
            deltapoints.Add(pipeCircle2)

            Dim pipeCircle3 As New Arc(New Point3D(-inner_wall, 0, stepsize), New Point3D(-find_A3, sect_side, stepsize), New Point3D(-find_A3, -sect_side, stepsize))
            deltapoints.Add(pipeCircle3)

            Dim pipeCircle4 As New Arc(New Point3D(0, -b_wall, stepsize), New Point3D(-find_A3, -sect_side, stepsize), New Point3D(find_A3, -sect_side, stepsize))
            deltapoints.Add(pipeCircle4)

            Dim myPath As New CompositeCurve(deltapoints)
            Dim pname As New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            Dim pipeSweep As Mesh = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            ' The loop is swept and repeated along Z in the same way as the circular rings.
            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Blue)
                stepsize = stepsize + pin
            End While


        ElseIf guideprofile = 4 Then


            ' Layout 4 starts with the same blue and green circular rings as layout 1 and then
            ' adds four red diagonal pieces.
            Dim hp As Double = springlineY + legangle ' applied to whole circle skin

            Dim deltapoints As New List(Of ICurve)
            Dim stepsize As Double = radius * 2
            Dim pipeProfile As New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            Dim myPath As New CompositeCurve(deltapoints)

            Dim pname As New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            Dim pipeSweep As Mesh = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Blue)
                stepsize = stepsize + pin
            End While


            ' hp changes to the second ring radius, and stepsize is reset below so this ring is
            ' also built at z = 0.2.
            hp = crownY - legoffset

            deltapoints = New List(Of ICurve)
            stepsize = radius * 2
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            myPath = New CompositeCurve(deltapoints)

            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Green)
                stepsize = stepsize + pin
            End While

            ' Do Delta arc sections

            hp = ((crownY - legoffset) + (springlineY + legangle)) / 2
            ' For the diagonal pieces, hp is the mean of the two ring radii and c = hp·√2/2 is its
            ' 45° component. With radii 32 and 33, hp = 32.5 and c ≈ 22.98.
            Dim c As Double = (Math.Sqrt(2) / 2) * hp

            deltapoints = New List(Of ICurve)

            stepsize = radius * 2
            ' Each single-arc path has its endpoints on the circle of radius hp at two angles 45°
            ' apart: 0° and 45° here, then 135° and 90°, 225° and 180°, and 270° and 315°. Each
            ' path is one open arc, so each red sweep is a short piece rather than a full loop.
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(hp, 0, stepsize), New Point3D(c, c, stepsize))
            deltapoints.Add(pipeProfile)

            myPath = New CompositeCurve(deltapoints)
            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Red)
                stepsize = stepsize + pin
            End While

            ' deltapoints and stepsize are reset before every piece, so each path holds exactly
            ' one arc and starts at z = 0.2.
            deltapoints = New List(Of ICurve)

            stepsize = radius * 2
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(-c, c, stepsize), New Point3D(0, hp, stepsize))
            deltapoints.Add(pipeProfile)

            myPath = New CompositeCurve(deltapoints)
            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Red)
                stepsize = stepsize + pin
            End While

            deltapoints = New List(Of ICurve)

            stepsize = radius * 2
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(-c, -c, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            myPath = New CompositeCurve(deltapoints)
            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Red)
                stepsize = stepsize + pin
            End While

            deltapoints = New List(Of ICurve)

            stepsize = radius * 2
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(c, -c, stepsize))
            deltapoints.Add(pipeProfile)

            myPath = New CompositeCurve(deltapoints)
            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Red)
                stepsize = stepsize + pin
            End While


        ElseIf guideprofile = 5 Then

            ' Layout 5 draws the blue circular ring plus the four-arc loop of layout 3 in green,
            ' with no second circle.
            Dim hp As Double = springlineY + legangle ' applied to whole circle skin

            Dim deltapoints As New List(Of ICurve)
            Dim stepsize As Double = radius * 2
            Dim pipeProfile As New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            Dim myPath As New CompositeCurve(deltapoints)

            Dim pname As New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            Dim pipeSweep As Mesh = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Blue)
                stepsize = stepsize + pin
            End While


            ' A separate list keeps the loop arcs apart from the ring arcs already used; the loop
            ' geometry repeats layout 3 step for step.
            Dim deltapoints2 As New List(Of ICurve)

            stepsize = radius * 2

            Dim a, b, c, d, f, a2, b2, theta, hh, side, shp, f1, f2 As Double
            a = crownY - leglen
            b = springlineY + legwidth

            If b > a Then
                c = a
                a = b
                b = c
            End If

            c = Math.Sqrt(a * a + b * b)
            f = Math.Asin(a / c)
            d = a - b
            hh = c - d
            base = d * Math.Sin(f)
            side = d * Math.Cos(f)
            a2 = (base + hh / 2) * Math.Sin(f)
            b2 = (side + hh / 2) * Math.Cos(f)

            Dim b_wall As Double = b2 - a / b * a2
            Dim inner_wall As Double = a2 - b / a * b2

            Dim A3, B3, C3, D3 As Double
            A3 = a
            B3 = b
            C3 = a / b
            D3 = b_wall

            Dim find_A3 As Double
            find_A3 = (A3 * B3 * Math.Sqrt(A3 * A3 * C3 * C3 + B3 * B3 - D3 * D3) - A3 * A3 * C3 * D3) / (A3 * A3 * C3 * C3 + B3 * B3)

            Dim sect_side As Double
            sect_side = (B3 * B3 * D3 + A3 * B3 * C3 * Math.Sqrt(A3 * A3 * C3 * C3 + B3 * B3 - D3 * D3)) / (A3 * A3 * C3 * C3 + B3 * B3)

            pipeProfile = New Arc(New Point3D(inner_wall, 0, stepsize), New Point3D(find_A3, -sect_side, stepsize), New Point3D(find_A3, sect_side, stepsize))
            deltapoints2.Add(pipeProfile)

            pipeProfile = New Arc(New Point3D(0, b_wall, stepsize), New Point3D(find_A3, sect_side, stepsize), New Point3D(-find_A3, sect_side, stepsize))
            deltapoints2.Add(pipeProfile)

            pipeProfile = New Arc(New Point3D(-inner_wall, 0, stepsize), New Point3D(-find_A3, sect_side, stepsize), New Point3D(-find_A3, -sect_side, stepsize))
            deltapoints2.Add(pipeProfile)

            pipeProfile = New Arc(New Point3D(0, -b_wall, stepsize), New Point3D(-find_A3, -sect_side, stepsize), New Point3D(find_A3, -sect_side, stepsize))
            deltapoints2.Add(pipeProfile)


            myPath = New CompositeCurve(deltapoints2)

            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Green)
                stepsize = stepsize + pin
            End While


        ElseIf guideprofile = 6 Then
            ' Layout 6 combines the blue and green circular rings of layout 1 with the four-arc
            ' loop of layout 3 drawn in red.
            Dim hp As Double = springlineY + legangle

            Dim deltapoints As New List(Of ICurve)
            Dim stepsize As Double = radius * 2
            Dim pipeProfile As New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            Dim myPath As New CompositeCurve(deltapoints)

            Dim pname As New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            Dim pipeSweep As Mesh = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Blue)
                stepsize = stepsize + pin
            End While


            hp = crownY - legoffset

            deltapoints = New List(Of ICurve)
            stepsize = radius * 2
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, -hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, 0, stepsize), New Point3D(0, hp, stepsize), New Point3D(-hp, 0, stepsize))
            deltapoints.Add(pipeProfile)

            myPath = New CompositeCurve(deltapoints)

            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Green)
                stepsize = stepsize + pin
            End While

            deltapoints = New List(Of ICurve)
            ' The list and stepsize are reset so the loop is built fresh at z = 0.2 after the two
            ' ring loops have advanced stepsize.
            stepsize = radius * 2

            Dim a, b, c, d, f, a2, b2, theta, hh, side, shp, f1, f2 As Double
            a = crownY - leglen
            b = springlineY + legwidth

            If b > a Then
                c = a
                a = b
                b = c
            End If

            c = Math.Sqrt(a * a + b * b)
            f = Math.Asin(a / c)
            d = a - b
            hh = c - d
            base = d * Math.Sin(f)
            side = d * Math.Cos(f)
            a2 = (base + hh / 2) * Math.Sin(f)
            b2 = (side + hh / 2) * Math.Cos(f)

            Dim b_wall As Double = b2 - a / b * a2
            Dim inner_wall As Double = a2 - b / a * b2

            Dim A3, B3, C3, D3 As Double
            A3 = a
            B3 = b
            C3 = a / b
            D3 = b_wall

            Dim find_A3 As Double
            find_A3 = (A3 * B3 * Math.Sqrt(A3 * A3 * C3 * C3 + B3 * B3 - D3 * D3) - A3 * A3 * C3 * D3) / (A3 * A3 * C3 * C3 + B3 * B3)

            Dim sect_side As Double
            sect_side = (B3 * B3 * D3 + A3 * B3 * C3 * Math.Sqrt(A3 * A3 * C3 * C3 + B3 * B3 - D3 * D3)) / (A3 * A3 * C3 * C3 + B3 * B3)

            pipeProfile = New Arc(New Point3D(inner_wall, 0, stepsize), New Point3D(find_A3, -sect_side, stepsize), New Point3D(find_A3, sect_side, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, b_wall, stepsize), New Point3D(find_A3, sect_side, stepsize), New Point3D(-find_A3, sect_side, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(-inner_wall, 0, stepsize), New Point3D(-find_A3, sect_side, stepsize), New Point3D(-find_A3, -sect_side, stepsize))
            deltapoints.Add(pipeProfile)
            pipeProfile = New Arc(New Point3D(0, -b_wall, stepsize), New Point3D(-find_A3, -sect_side, stepsize), New Point3D(find_A3, -sect_side, stepsize))
            deltapoints.Add(pipeProfile)

            myPath = New CompositeCurve(deltapoints)

            pname = New Circle(New Plane(myPath.TangentAt(0)), myPath.PointAt(0), radius)
            pipeSweep = Mesh.Sweep(myPath, pname, thickness, True, Mesh.natureType.RichSmooth)

            ' The loop copies are placed at the same Z offsets as both circular rings, so each red
            ' loop lines up with a blue and a green ring.
            While stepsize < length
                Dim ent As Eyeshot.Entities.Mesh = pipeSweep.Clone()
                ent.Translate(0, 0, stepsize)
                es3DRendering.Entities.Add(ent, 0, Color.Red)
                stepsize = stepsize + pin
            End While


        End If

        ' Redraw our viewport display
        es3DRendering.Refresh()

    End Sub

End Class
