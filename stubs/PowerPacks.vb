' Stand-in for the parts of Microsoft.VisualBasic.PowerPacks that PipeCar Redux calls: the line
' shapes of frmInput1a and the VB6-style Printer. PowerPacks is not on this machine; these are
' written from the program's calls. The Printer hands its pages on to System.Drawing.Printing.
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Public Property Name As String
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property X2 As Integer
        Public Property Y1 As Integer
        Public Property Y2 As Integer
    End Class

    ''' <summary>A transparent control that draws the shapes it holds.</summary>
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As New List(Of Shape)

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As LineShape In Shapes.OfType(Of LineShape)()
                e.Graphics.DrawLine(SystemPens.ControlText, s.X1, s.Y1, s.X2, s.Y2)
            Next
        End Sub
    End Class

End Namespace

Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    ''' <summary>
    ''' Collects lines page by page; EndDoc prints the pages through a PrintDocument on the
    ''' default printer, one line under the other in the current font.
    ''' </summary>
    Public Class Printer
        Public Property FontName As String = "Courier New"
        Public Property FontSize As Single = 10

        Private ReadOnly m_Pages As New List(Of List(Of String)) From {New List(Of String)}

        Public Sub Print(ByVal text As String)
            m_Pages(m_Pages.Count - 1).Add(text)
        End Sub

        Public Sub NewPage()
            m_Pages.Add(New List(Of String))
        End Sub

        Public Sub EndDoc()
            Dim page As Integer = 0
            Using doc As New PrintDocument(), f As New Font(FontName, FontSize)
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        ' Drawn in points from the top left, where a VB6 Printer's CurrentX and CurrentY
                        ' start: libgdiplus puts printed text at one point per display unit, 1.39 times
                        ' too far out.
                        e.Graphics.PageUnit = GraphicsUnit.Point
                        Dim y As Single = 0
                        For Each line As String In m_Pages(page)
                            e.Graphics.DrawString(line, f, Brushes.Black, 0, y)
                            y += f.GetHeight(e.Graphics)
                        Next
                        page += 1
                        e.HasMorePages = page < m_Pages.Count
                    End Sub
                doc.Print()
            End Using
        End Sub
    End Class

End Namespace
