' Draws circle, ellipse, arrow, line and text primitives straight onto a PictureBox, and builds
' two pipe cross-section diagrams with dimension lines and caller-supplied labels. The primitive
' routines paint through picBox.CreateGraphics, so their output stays on the control surface only
' until it next repaints. The two pipe routines instead render into a new Bitmap sized to the box
' and assign it to picBox.Image, which persists across repaints. Single or Double coordinates are
' turned into Integer wherever a Point or Rectangle is built, using VB rounding, which sends
' halves to the even integer. No routine keeps state between calls.
Imports Microsoft.VisualBasic.Compatibility

Module basDrawObjects
    ''' <summary>
    ''' Draws a thick gray ring as one outline plus 26 more for iCount 0 to 25; the first of these
    ''' repeats the outline. Each ring is widened by iCount pixels and moved up-left by about half
    ''' that, so the rings stack outward. The corner is set from the fixed point (130, 130) using
    ''' half of X and half of Y.
    ''' </summary>
    Function DrawCircle(ByRef picBox As PictureBox, ByRef X As Single, ByRef Y As Single, ByRef r As Single) As Boolean
        Dim iCount As Integer
        Dim intRadius As Single, myGraphic As Graphics
        ' r is taken in twips, converted to pixels and rounded to a whole pixel; X and Y get no
        ' such conversion.
        intRadius = CInt(VB6.TwipsToPixelsX(r))
        myGraphic = picBox.CreateGraphics()
        ' Example: X = 40, Y = 20 and a 30-pixel radius give a 60 by 60 rectangle with its corner
        ' at (110, 120).
        Dim rect As New Rectangle(130 - CInt(X / 2), 130 - CInt(Y / 2), intRadius * 2, intRadius * 2)
        Using circlePen As New Pen(Brushes.DarkGray)
            myGraphic.DrawEllipse(circlePen, rect)
        End Using
        For iCount = 0 To 25
            ' CInt rounds halves to even, so the shift is not exactly half of iCount. With X = 40
            ' and iCount = 5, CInt(22.5) = 22 gives left 108 while the width grows by 5, so the
            ' rings are not concentric to the pixel.
            rect = New Rectangle(130 - CInt((X + iCount) / 2), 130 - CInt((Y + iCount) / 2), iCount + intRadius * 2, iCount + intRadius * 2)
            myGraphic.DrawEllipse(Pens.DarkGray, rect)
        Next
        ' A Graphics from CreateGraphics belongs to this call and is disposed once drawing ends.
        myGraphic.Dispose()
    End Function

    Function DrawEllipse(ByRef picBox As PictureBox, ByRef X As Single, ByRef Y As Single, ByRef r As Single, ByRef Aspect As Single) As Boolean
        Dim myGraphic As Graphics = picBox.CreateGraphics
        ' Unlike DrawCircle, (X, Y) is the top-left corner and r is used as pixels with no twips
        ' conversion. The height is the width scaled by Aspect, so r = 50 and Aspect = 0.5 give a
        ' 100 by 50 box. The Singles are rounded when the Rectangle is built.
        Dim rect As New Rectangle(X, Y, r * 2, r * 2 * Aspect)
        Using ellipsePen As New Pen(Brushes.DarkGray)
            myGraphic.DrawEllipse(ellipsePen, rect)
        End Using
        myGraphic.Dispose()
    End Function

    Function DrawArrow(ByRef picBox As PictureBox, ByRef FromX As Single, ByRef FromY As Single, ByRef ToX As Single, ByRef ToY As Single, ByRef Angle As Single) As Boolean
        ' angle is in degrees
        Dim A As Single
        ' Converts degrees to radians for Math.Cos and Math.Sin; 90 degrees gives an A of about
        ' 1.5708.
        A = Math.PI * Angle / 180
        Dim myGraphic As Graphics
        myGraphic = picBox.CreateGraphics()
        Using arrowPen As New Pen(Brushes.Blue)
            myGraphic.DrawLine(arrowPen, New Point(FromX, FromY), New Point(ToX, ToY))
            ' Each barb runs 150 units from the tip (ToX, ToY) in a direction set by a fixed
            ' offset plus A. The barbs depend only on Angle, not on the From-To direction, so the
            ' head lines up with the shaft only if the caller passes the shaft's angle.
            myGraphic.DrawLine(arrowPen, New Point(ToX, ToY), New Point(ToX + 150.0 * Math.Cos(3.665191429188092 + A), ToY + 150.0 * Math.Sin(3.665191429188092 + A)))
            myGraphic.DrawLine(arrowPen, New Point(ToX, ToY), New Point(ToX + 150.0 * Math.Cos(2.6179938779914944 + A), ToY + 150.0 * Math.Sin(2.6179938779914944 + A)))
        End Using
        myGraphic.Dispose()

    End Function

    Function WriteText(ByRef picBox As PictureBox, ByRef StartX As Single, ByRef StartY As Single, ByRef strText As String)
        ' Writes strText in 8-point regular Arial, in red, with its top-left at (StartX, StartY);
        ' the font is created and disposed on each call.
        Dim drawFont As Font = New Font("Arial", 8, FontStyle.Regular)
        Dim myGraphic As Graphics
        myGraphic = picBox.CreateGraphics()
        myGraphic.DrawString(strText, drawFont, Brushes.Red, StartX, StartY)
        drawFont.Dispose()
        myGraphic.Dispose()
    End Function

    ''' <summary>
    ''' The caller supplies the Pen, which sets colour and width, and keeps ownership of it: it is
    ''' not disposed here. Endpoints are rounded with CInt, so 10.5 becomes 10 and 11.5 becomes 12.
    ''' </summary>
    Function DrawLine(ByRef picBox As PictureBox, ByRef FromX As Single, ByRef FromY As Single, ByRef ToX As Single, ByRef ToY As Single, ByRef linColor As Pen) As Boolean
        Dim myGraphic As Graphics
        myGraphic = picBox.CreateGraphics()
        myGraphic.DrawLine(linColor, New Point(CInt(FromX), CInt(FromY)), New Point(CInt(ToX), CInt(ToY)))
        myGraphic.Dispose()

    End Function


    ''' <summary>
    ''' The string arguments are label text only and never change the geometry, which is a fixed
    ''' 125-pixel circle at (50, 50).
    ''' </summary>
    Sub DrawCircularPipe(ByRef picBox As PictureBox, ByVal strDiameter As String, ByVal strDiamUnits As String, ByVal strWallT As String, ByVal strWallTUnits As String)
        Dim pipeImage As Bitmap = New Bitmap(picBox.Width, picBox.Height)
        Dim g As Graphics = Graphics.FromImage(pipeImage)
        ' Clearing to the box's BackColor makes the new bitmap match the control instead of
        ' starting transparent.
        g.Clear(picBox.BackColor)
        Dim rect As New Rectangle(50, 50, 125, 125)
        Dim iCount As Integer
        ' 21 rings form the pipe wall. Ring iCount grows by iCount pixels and shifts by
        ' CInt(iCount / 2), so the outermost ring (iCount = 20) spans 40 to 185 on both axes.
        For iCount = 0 To 20
            g.DrawEllipse(Pens.Gray, 50 - CInt(iCount / 2), 50 - CInt(iCount / 2), 125 + (iCount), 125 + (iCount))
        Next
        ' This is the diameter line through the centre. rect.Top + rect.Height / 2 is 112.5, which
        ' rounds to 112 when the Point is built. The next four lines add 10 by 5 arrowheads that
        ' point out to each end.
        g.DrawLine(Pens.Navy, New Point(rect.Left, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + rect.Width, rect.Top + rect.Height / 2))
        g.DrawLine(Pens.Navy, New Point(rect.Left, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + 10, rect.Top + rect.Height / 2 - 5))
        g.DrawLine(Pens.Navy, New Point(rect.Left, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + 10, rect.Top + rect.Height / 2 + 5))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + rect.Width - 10, rect.Top + rect.Height / 2 - 5))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + rect.Width - 10, rect.Top + rect.Height / 2 + 5))
        ' The label offsets come to 95.5, which rounds to (96, 96) and places the label just above
        ' the diameter line.
        g.DrawString(strDiameter + " " + strDiamUnits, New Font("Arial", 10, FontStyle.Regular), _
                  Brushes.Red, New Point(rect.Left + rect.Height / 2 - 17, rect.Left + rect.Width / 2 - 17))
        ' This is the wall-thickness callout. The leader runs from about (132, 132) to an
        ' arrowhead at (155, 155), pointing from inside at the ring's inner edge, which lies near
        ' 156.7 on the 45-degree diagonal.
        g.DrawLine(Pens.Navy, New Point(rect.Top + rect.Height / 2 + 20, rect.Top + rect.Height / 2 + 20), _
                   New Point(rect.Right - 20, rect.Bottom - 20))
        g.DrawLine(Pens.Navy, New Point(rect.Right - 20, rect.Bottom - 20), _
                   New Point(rect.Right - 20, rect.Bottom - 30))
        g.DrawLine(Pens.Navy, New Point(rect.Right - 20, rect.Bottom - 20), _
                   New Point(rect.Right - 30, rect.Bottom - 20))
        ' A second arrow, tipped at (165, 165), points at the ring from outside, where the outer
        ' edge on the diagonal is near 163.8. Its tail turns horizontal at y = 185 toward the
        ' label.
        g.DrawLine(Pens.Navy, New Point(rect.Right - 10, rect.Bottom - 10), _
                   New Point(rect.Right + 10, rect.Bottom + 10))
        g.DrawLine(Pens.Navy, New Point(rect.Right - 10, rect.Bottom - 10), _
                   New Point(rect.Right - 10, rect.Bottom + 5))
        g.DrawLine(Pens.Navy, New Point(rect.Right - 10, rect.Bottom - 10), _
                   New Point(rect.Right + 5, rect.Bottom - 10))
        g.DrawLine(Pens.Navy, New Point(rect.Right + 10, rect.Bottom + 10), _
                  New Point(rect.Right + 30, rect.Bottom + 10))
        ' The wall label starts just past the tail's end, at (208, 177).
        g.DrawString(strWallT + " " + strWallTUnits, New Font("Arial", 10, FontStyle.Regular), _
                  Brushes.Red, New Point(rect.Right + 33, rect.Bottom + 2))
        g.Dispose()
        ' The old image is disposed only after the new one is assigned, so the box never holds a
        ' disposed bitmap.
        Dim oldImage As Image = picBox.Image
        picBox.Image = pipeImage
        If oldImage IsNot Nothing Then oldImage.Dispose()

    End Sub

    Sub DrawEllipticalPipe(ByRef picBox As PictureBox, ByRef strRise As String, ByRef strSpan As String, ByRef strRiseSpanUnit As String, _
                           ByRef strSpring As String, ByRef strSpringUnit As String, ByRef strCrown As String, ByRef strCrownUnit As String, _
                           ByRef strHOffset As String, ByRef strHOunit As String, ByRef strVOffset As String, ByRef strVOunit As String, _
                           ByRef strWallT As String, ByRef strWallTUnit As String)
        Dim pipeImage As Bitmap = New Bitmap(picBox.Width, picBox.Height)
        Dim g As Graphics = Graphics.FromImage(pipeImage)
        Dim sf As New StringFormat()
        ' The vertical direction is applied only to the rise label, so that label reads along its
        ' vertical dimension line.
        sf.FormatFlags = StringFormatFlags.DirectionVertical
        Dim iCount As Integer
        g.Clear(picBox.BackColor)
        Dim rect As New Rectangle(75, 75, 250, 125)
        ' The yellow outline is drawn first and then overdrawn by the gray rings, whose iCount = 0
        ' ring repeats the same rectangle.
        g.DrawEllipse(Pens.Yellow, rect)
        For iCount = 0 To 15
            rect = New Rectangle(75 - CInt(iCount / 2), 75 - CInt(iCount / 2), 250 + iCount, 125 + iCount)
            g.DrawEllipse(Pens.Gray, rect)
        Next
        ' rect now holds the last ring, where iCount = 15 and the offset is CInt(7.5) = 8, giving
        ' (67, 67, 265, 140). Every callout below is measured from it: Left 67, Right 332, Top 67,
        ' Bottom 207, centre (199.5, 137). For the span, extension lines drop from mid-height to y
        ' = 237, and the double-headed dimension line runs at y = 227.
        g.DrawLine(Pens.Navy, New Point(rect.Left, rect.Top + rect.Height / 2), _
                   New Point(rect.Left, rect.Bottom + 30))
        g.DrawLine(Pens.Navy, New Point(rect.Left, rect.Bottom + 20), _
                   New Point(rect.Left + 10, rect.Bottom + 15))
        g.DrawLine(Pens.Navy, New Point(rect.Right, rect.Top + rect.Height / 2), _
                   New Point(rect.Right, rect.Bottom + 30))
        g.DrawLine(Pens.Navy, New Point(rect.Left, rect.Bottom + 20), _
                   New Point(rect.Left + 10, rect.Bottom + 25))
        g.DrawLine(Pens.Navy, New Point(rect.Left, rect.Bottom + 20), _
                   New Point(rect.Right, rect.Bottom + 20))
        g.DrawLine(Pens.Navy, New Point(rect.Right, rect.Bottom + 20), _
                   New Point(rect.Right - 10, rect.Bottom + 15))
        g.DrawLine(Pens.Navy, New Point(rect.Right, rect.Bottom + 20), _
                   New Point(rect.Right - 10, rect.Bottom + 25))
        ' The span label's x value of 179.5 rounds to 180, so the label lands at (180, 212).
        g.DrawString(strSpan + " " + strRiseSpanUnit, New Font("Arial", 8, FontStyle.Regular), _
                  Brushes.Red, New Point(rect.Left - 20 + rect.Width / 2, rect.Bottom + 5))
        g.DrawLine(Pens.Navy, New Point(rect.Top - 25, rect.Top), _
                   New Point(rect.Top - 25, rect.Bottom))
        g.DrawLine(Pens.Navy, New Point(rect.Left - 30, rect.Top), _
                   New Point(rect.Left + rect.Width / 2, rect.Top))
        g.DrawLine(Pens.Navy, New Point(rect.Left - 30, rect.Bottom), _
                   New Point(rect.Left + rect.Width / 2, rect.Bottom))
        ' The rise text goes at (24, 122). DrawString accepts these sums as Singles without
        ' rounding.
        g.DrawString(strRise + " " + strRiseSpanUnit, New Font("Arial", 8, FontStyle.Regular), _
                  Brushes.Red, rect.Left - 43, rect.Top + rect.Height / 2 - 15, sf)
        g.DrawLine(Pens.Navy, New Point(rect.Top - 25, rect.Top), _
                   New Point(rect.Top - 30, rect.Top + 10))
        g.DrawLine(Pens.Navy, New Point(rect.Top - 25, rect.Top), _
                   New Point(rect.Top - 20, rect.Top + 10))
        g.DrawLine(Pens.Navy, New Point(rect.Top - 25, rect.Bottom), _
                   New Point(rect.Top - 30, rect.Bottom - 10))
        g.DrawLine(Pens.Navy, New Point(rect.Top - 25, rect.Bottom), _
                   New Point(rect.Top - 20, rect.Bottom - 10))
        ' On the right at mid-height, an inside arrow tipped at Right - 10 points right and an
        ' outside arrow tipped at Right points left, bracketing the ring band. The label sits at
        ' (362, 130).
        g.DrawLine(Pens.Navy, New Point(rect.Right - 8, rect.Top + rect.Height / 2), _
                   New Point(rect.Right - 35, rect.Top + rect.Height / 2))
        g.DrawLine(Pens.Navy, New Point(rect.Right, rect.Top + rect.Height / 2), _
                   New Point(rect.Right + 27, rect.Top + rect.Height / 2))
        g.DrawLine(Pens.Navy, New Point(rect.Right, rect.Top + rect.Height / 2), _
                   New Point(rect.Right + 10, rect.Top + rect.Height / 2 - 5))
        g.DrawLine(Pens.Navy, New Point(rect.Right, rect.Top + rect.Height / 2), _
                   New Point(rect.Right + 10, rect.Top + rect.Height / 2 + 5))
        g.DrawString(strWallT + " " + strWallTUnit, New Font("Arial", 8, FontStyle.Regular), _
                   Brushes.Red, rect.Right + 30, rect.Top + rect.Height / 2 - 7)
        g.DrawLine(Pens.Navy, New Point(rect.Right - 10, rect.Top + rect.Height / 2), _
                   New Point(rect.Right - 20, rect.Top + rect.Height / 2 - 5))
        g.DrawLine(Pens.Navy, New Point(rect.Right - 10, rect.Top + rect.Height / 2), _
                   New Point(rect.Right - 20, rect.Top + rect.Height / 2 + 5))
        ' This is the spring callout. A mid-height line runs from x = 240 to 150, both rounded
        ' from .5 values, then a leader goes up-left to an arrowhead at (95, 107). The label is at
        ' (82, 122).
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 + 40, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + rect.Width / 2 - 50, rect.Top + rect.Height / 2))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 - 50, rect.Top + rect.Height / 2), _
                   New Point(rect.Top + rect.Height / 2 - 42, rect.Top + rect.Height / 2 - 30))
        g.DrawLine(Pens.Navy, New Point(rect.Top + rect.Height / 2 - 42, rect.Top + rect.Height / 2 - 30), _
                   New Point(rect.Top + rect.Height / 2 - 42, rect.Top + rect.Height / 2 - 20))
        g.DrawLine(Pens.Navy, New Point(rect.Top + rect.Height / 2 - 42, rect.Top + rect.Height / 2 - 30), _
                   New Point(rect.Top + rect.Height / 2 - 30, rect.Top + rect.Height / 2 - 30))
        g.DrawString(strSpring + " " + strSpringUnit, New Font("Arial", 8, FontStyle.Regular), _
                  Brushes.Red, rect.Left + 15, rect.Top + 55)
        ' The centreline at x = 200 (199.5 rounded) runs from y = 7 to 167 and anchors the
        ' horizontal offset, crown and vertical offset callouts.
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2, rect.Top - 60), _
                   New Point(rect.Left + rect.Width / 2, rect.Top + rect.Height / 2 + 30))
        ' The horizontal offset uses an extension at x = 150 and a double-headed dimension line at
        ' y = 157 running from the centreline to it. Its label is at (154.5, 167).
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 - 50, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + rect.Width / 2 - 50, rect.Top + rect.Height / 2 + 30))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2, rect.Top + rect.Height / 2 + 20), _
                   New Point(rect.Left + rect.Width / 2 - 50, rect.Top + rect.Height / 2 + 20))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2, rect.Top + rect.Height / 2 + 20), _
                   New Point(rect.Left + rect.Width / 2 - 10, rect.Top + rect.Height / 2 + 15))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2, rect.Top + rect.Height / 2 + 20), _
                   New Point(rect.Left + rect.Width / 2 - 10, rect.Top + rect.Height / 2 + 25))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 - 40, rect.Top + rect.Height / 2 + 15), _
                   New Point(rect.Left + rect.Width / 2 - 50, rect.Top + rect.Height / 2 + 20))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 - 40, rect.Top + rect.Height / 2 + 25), _
                   New Point(rect.Left + rect.Width / 2 - 50, rect.Top + rect.Height / 2 + 20))
        g.DrawString(strHOffset + " " + strHOunit, New Font("Arial", 8, FontStyle.Regular), _
                   Brushes.Red, rect.Left + rect.Width / 2 - 45, rect.Top + rect.Height / 2 + 30)
        ' The crown leader runs from the top of the centreline down-left to an arrowhead at (124,
        ' 187), since 124.5 rounds to even. Its label is at (139.5, 179).
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2, rect.Top - 60), _
                   New Point(rect.Left + rect.Width / 2 - 75, rect.Top + (rect.Height - 20)))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 - 75, rect.Top + (rect.Height - 20)), _
                   New Point(rect.Left + rect.Width / 2 - 77, rect.Top + (rect.Height - 30)))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 - 75, rect.Top + (rect.Height - 20)), _
                   New Point(rect.Left + rect.Width / 2 - 64, rect.Top + (rect.Height - 28)))
        g.DrawString(strCrown + " " + strCrownUnit, New Font("Arial", 8, FontStyle.Regular), _
                  Brushes.Red, rect.Left + rect.Width / 2 - 60, rect.Top + (rect.Height - 28))
        ' For the vertical offset, a short line at y = 7 meets a double-headed dimension line at x
        ' = 224, rounded from 224.5, which rises from mid-height. Its label is at (224.5, 42).
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2, rect.Top - 60), _
                   New Point(rect.Left + rect.Width / 2 + 35, rect.Top - 60))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 + 25, rect.Top + rect.Height / 2), _
        New Point(rect.Left + rect.Width / 2 + 25, rect.Top - 60))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 + 25, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + rect.Width / 2 + 20, rect.Top + rect.Height / 2 - 10))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 + 25, rect.Top + rect.Height / 2), _
                   New Point(rect.Left + rect.Width / 2 + 30, rect.Top + rect.Height / 2 - 10))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 + 25, rect.Top - 60), _
                   New Point(rect.Left + rect.Width / 2 + 20, rect.Top - 50))
        g.DrawLine(Pens.Navy, New Point(rect.Left + rect.Width / 2 + 25, rect.Top - 60), _
                   New Point(rect.Left + rect.Width / 2 + 30, rect.Top - 50))
        g.DrawString(strVOffset + " " + strVOunit, New Font("Arial", 8, FontStyle.Regular), _
                   Brushes.Red, rect.Left + rect.Width / 2 + 25, rect.Top - 25)
        g.Dispose()

        ' The same swap order as in DrawCircularPipe disposes the previous image only after the
        ' new bitmap is in place.
        Dim oldImage As Image = picBox.Image
        picBox.Image = pipeImage
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

End Module
