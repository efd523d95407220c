Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmPrint
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Describes one page: First and Last are inclusive indexes into strBuffer, and Header is empty
    ''' when the page has no title line. Pages are stored from index 1, because every ReDim of
    ''' mPages starts page 1 at index 1 and leaves element 0 unused.
    ''' </summary>
    Private Structure PageBoundaries
        Dim Header As String
        Dim First As Integer
        Dim Last As Integer
    End Structure
    Public mHTMLHelp As New HTMLHelp
    Public mCurFile As String
    ''' <summary>
    ''' Chooses which of the two paths runs. DoPrint sets it, and cmdPrint_Click and Print_Win_Paint
    ''' read it to pick the _3EB variants.
    ''' </summary>
    Public b3EB As Boolean
    ''' <summary>
    ''' Current page number, an index into mPages; ShowPage clamps it to 1..UBound(mPages) before
    ''' using it.
    ''' </summary>
    Dim mCurPage As Integer
    Dim mPages() As PageBoundaries
    ''' <summary>
    ''' Holds every line of the file most recently read by WriteToScreen or WriteToScreen_3EB; the
    ''' First and Last values in mPages index into it.
    ''' </summary>
    Private strBuffer() As String

    ''' <summary>
    ''' PrintCurrentPage starts this document, and PD_PrintPage draws each page it asks for.
    ''' </summary>
    Private WithEvents PD As New Printing.PrintDocument


    Public Property FileToPrint() As String
        Get
            FileToPrint = mCurFile
        End Get
        Set(ByVal value As String)
            mCurFile = value
        End Set
    End Property

    ''' <summary>
    ''' When mb3EB is False, loads the file into the main view and returns before any scroll layout.
    ''' Otherwise it paginates the file onto Print_Win and then fits the two scroll bars to the size
    ''' WriteToScreen_3EB gave Print_Win.
    ''' </summary>
    Public Sub DoPrint(Optional ByRef mb3EB As Boolean = False)
        Dim X0, Y0 As Single
        Dim Pic_Win_Width As Single
        b3EB = mb3EB
        If b3EB = True Then
            cmdGoBackToInput.Visible = False
            WriteToScreen_3EB()
        Else
            cmdGoBackToInput.Visible = True
            frmMain.rtfView.Text = WriteToScreen(FileToPrint)
            Exit Sub
        End If
        Stat_Win.SetBounds(0, 0, Stat_Win.ClientRectangle.Width, Stat_Win.ClientRectangle.Height)
        ' Only X and Y are specified, so Print_Win goes back to the origin but keeps the size
        ' WriteToScreen_3EB gave it.
        Print_Win.SetBounds(0, 0, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)

        ' Places the bar directly under Stat_Win, adding the two values in twips and converting
        ' back to pixels.
        HScroll1.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Stat_Win.Height) + VB6.PixelsToTwipsY(Stat_Win.Top))
        HScroll1.Left = Stat_Win.Left
        HScroll1.Width = Stat_Win.Width
        ' The highest value a user can reach is Maximum - LargeChange + 1, so that value equals
        ' the overflow width in twips. Example: Print_Win 12000 twips, Stat_Win 9000 and
        ' LargeChange 425 give Maximum 3424, so the top value is 3000.
        HScroll1.Maximum = VB6.PixelsToTwipsX(Print_Win.Width) - VB6.PixelsToTwipsX(Stat_Win.Width) + HScroll1.LargeChange - 1
        ' The bar is disabled when the content already fits.
        HScroll1.Enabled = VB6.PixelsToTwipsX(Stat_Win.Width) < VB6.PixelsToTwipsX(Print_Win.Width)
        'VScroll1
        VScroll1.Top = 0
        ' The vertical bar sits at the right edge of Stat_Win and matches its height.
        VScroll1.Left = Stat_Win.Width
        VScroll1.Height = Stat_Win.Height
        VScroll1.Maximum = VB6.PixelsToTwipsY(Print_Win.Height) - VB6.PixelsToTwipsY(Stat_Win.Height) + VScroll1.LargeChange - 1
        VScroll1.Enabled = VB6.PixelsToTwipsY(Stat_Win.Height) < VB6.PixelsToTwipsY(Print_Win.Height)
    End Sub


    Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

    Private Sub cmdFirst_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFirst.Click
        ' LBound is 0, which ShowPage raises to 1, the first real page.
        mCurPage = LBound(mPages)
        ShowPage()
    End Sub

    Private Sub cmdGoBackToInput_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGoBackToInput.Click
        gbGoBackToInputForm = True
        Me.Close()
    End Sub

    Private Sub cmdLast_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLast.Click
        mCurPage = UBound(mPages)
        ShowPage()
    End Sub

    Private Sub cmdNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNext.Click
        ' No bound check is made here; ShowPage clamps the value, so Next on the last page stays
        ' on it.
        mCurPage = mCurPage + 1
        ShowPage()
    End Sub

    Private Sub cmdPrev_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrev.Click
        mCurPage = mCurPage - 1
        ShowPage()
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        If b3EB = True Then
            Print_Output_3EB(mCurFile)
        Else
            Print_Output(mCurFile)
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole file, then sends each line to the printer. A new sheet starts after 60 lines
    ''' or at a line beginning with a form feed, and EndDoc sends the job.
    ''' </summary>
    Sub Print_Output_3EB(ByRef outfile As String)
        Dim i As Integer
        Dim hi, thou As String
        ' Bound -1 makes an empty array, so an empty file skips the print loop and only EndDoc
        ' runs.
        Dim outbuffer(-1) As String
        Dim x As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
        x = New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
        Dim Line_Count As Integer

        ' Called on the printer object before any line is printed.
        PrintManagerCommon(x)
        Dim OutUnit As Short
        OutUnit = FreeFile()
        FileOpen(OutUnit, outfile, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Dim jk As Integer
        jk = 0
        Do While Not EOF(OutUnit)
            ReDim Preserve outbuffer(jk)
            outbuffer(jk) = LineInput(OutUnit)
            jk = jk + 1
        Loop
        FileClose(OutUnit)

        Line_Count = 1
        With x
            For i = 0 To UBound(outbuffer)
                ' Line_Count starts at 1 and rises after each print, so the 61st line of a page
                ' (Line_Count 61) starts a new sheet.
                If Line_Count > 60 Then
                    .NewPage()
                    Line_Count = 1
                ElseIf Strings.Left(outbuffer(i), 1) = Chr(12) Then
                    If i > 0 Then
                        .NewPage()
                        Line_Count = 1
                    End If
                    Line_Count = 1
                    i = i + 1
                    ' Stops when the form feed was the last line, so no index past the end is
                    ' read.
                    If i > UBound(outbuffer) Then Exit For
                End If
                .Print(outbuffer(i))
                Line_Count = Line_Count + 1
            Next i
            .EndDoc()
        End With
    End Sub

    ''' <summary>
    ''' Hides the page buttons until a WriteToScreen run shows them, and sets the scroll step sizes.
    ''' </summary>
    Private Sub frmPrint_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mHTMLHelp.InitHelpWrapper(Me)
        cmdFirst.Visible = False
        cmdPrev.Visible = False
        cmdNext.Visible = False
        cmdLast.Visible = False

        Dim i_Height As Short
        Dim Pic_Win_Width As Single
        Dim X0, Y0 As Single
        i_Height = 425

        ' Maximum grows by the change in LargeChange, so Maximum - LargeChange stays the same.
        ' Example: Maximum 100 with LargeChange 10 becomes 515 with 425, and the top value stays
        ' 91.
        VScroll1.Maximum = VScroll1.Maximum + (i_Height) - VScroll1.LargeChange
        VScroll1.LargeChange = i_Height
        VScroll1.SmallChange = 13

        i_Height = 425

        HScroll1.Maximum = HScroll1.Maximum + (i_Height) - HScroll1.LargeChange
        HScroll1.LargeChange = i_Height
        HScroll1.SmallChange = 13

        Stat_Win.BorderStyle = BorderStyle.None
        Print_Win.BorderStyle = BorderStyle.None

        Pic_Win_Width = VB6.PixelsToTwipsX(Print_Win.Width) / 50
        X0 = VB6.PixelsToTwipsX(Print_Win.Left) + VB6.PixelsToTwipsX(Print_Win.Width) - Pic_Win_Width
        Y0 = 425

        ' Before any file is loaded, Print_Win exactly covers Stat_Win, so nothing needs
        ' scrolling.
        Print_Win.SetBounds(0, 0, Stat_Win.Width, Stat_Win.Height)
    End Sub


    Private Sub frmPrint_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Me.Text = "Pipecar - Output"
        ' Lets pending window messages, such as repaints, run during the resize.
        System.Windows.Forms.Application.DoEvents()
    End Sub


    Private Sub HScroll1_Change(ByVal newScrollValue As Integer)
        ' The scroll value is in twips. Negating it moves Print_Win left by that amount inside
        ' Stat_Win; at 96 dpi, 3000 twips is -200 pixels.
        Print_Win.Left = VB6.TwipsToPixelsX((-newScrollValue))
    End Sub

    Private Sub Print_Win_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Print_Win.Click
        ' Moves focus to the vertical bar, so keyboard scrolling acts on it after a click.
        VScroll1.Focus()
    End Sub

    Private Sub Print_Win_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles Print_Win.Paint
        If b3EB = True Then
            ShowPage_3EB()
        Else
            ShowPage()
        End If
    End Sub
    Private Sub VScroll1_Change(ByVal newScrollValue As Integer)
        Print_Win.Top = VB6.TwipsToPixelsY((-newScrollValue))
    End Sub

    ''' <summary>
    ''' Reads mCurFile into strBuffer and notes the longest line. It then sizes Print_Win to fit,
    ''' splits the lines into pages by the same 60-line and form-feed rules as Print_Output_3EB, and
    ''' draws page 1.
    ''' </summary>
    Public Sub WriteToScreen_3EB()
        Dim strBuff As String
        Dim maxWidth As Single, maxHeight As Single, t As Integer
        Dim Page_Count As Integer, Line_Count As Integer

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim outfile As Short
        outfile = FreeFile()
        FileOpen(outfile, mCurFile, OpenMode.Input, OpenAccess.Default, OpenShare.Shared, -1)
        Dim outbuffer() As String
        Dim i As Integer
        Dim maxLen As Integer
        i = 0
        maxLen = 0
        ' Starting with one element means an empty file still leaves UBound 0, so the later loops
        ' have an index to read.
        ReDim strBuffer(i)
        While Not EOF(outfile)
            ReDim Preserve strBuffer(i)
            If Not EOF(outfile) Then
                strBuff = LineInput(outfile)

                strBuffer(i) = strBuff

                If Len(strBuff) > maxLen Then maxLen = Len(strBuff)
            End If
            i = i + 1
        End While
        FileClose(outfile)

        Dim t_maxWidth As Single, t_maxHeight As Single
        Dim a_Bit As Integer

        With Print_Win.CreateGraphics
            Dim the_Size As New SizeF
            Dim fnt As Font
            fnt = New Font(Print_Win.Font.Name, Print_Win.Font.Size)
            ' Line height and character width both come from a single space, so the sizing treats
            ' every character as one space wide.
            the_Size = .MeasureString(" ", fnt)

            ' Total height is line height times line count. Print_Win grows to it but never
            ' shrinks below Stat_Win. Example: 17 px lines times 100 lines is 1700 px, or 25500
            ' twips at 96 dpi.
            t_maxHeight = VB6.PixelsToTwipsY(the_Size.Height * (UBound(strBuffer) + 1))
            If t_maxHeight >= VB6.PixelsToTwipsY(Stat_Win.Height) Then
                Print_Win.Height = VB6.TwipsToPixelsY(t_maxHeight)
            Else
                Print_Win.Height = Stat_Win.Height
            End If

            t_maxWidth = VB6.PixelsToTwipsX(the_Size.Width * (maxLen + 1))
            If t_maxWidth >= VB6.PixelsToTwipsX(Stat_Win.Width) Then
                Print_Win.Width = VB6.TwipsToPixelsX(t_maxWidth)
            Else
                Print_Win.Width = Stat_Win.Width
            End If
        End With

        Page_Count = 1

        ' Page 1 begins with First 0 by default, so a file with no leading form feed starts at its
        ' first line.
        ReDim mPages(Page_Count)
        Line_Count = 1

        For a_Bit = 0 To UBound(strBuffer)
            If Line_Count > 60 Then
                Page_Count = Page_Count + 1
                ReDim Preserve mPages(Page_Count)
                mPages(Page_Count).First = a_Bit
                Line_Count = 1
            ElseIf Strings.Left(strBuffer(a_Bit), 1) = Chr(12) Then
                If a_Bit > 0 Then
                    Page_Count = Page_Count + 1
                    ReDim Preserve mPages(Page_Count)
                    Line_Count = 1
                End If
                Line_Count = 1
                ' Skips the form-feed line. If it was the last line, the new page keeps First past
                ' the end and Last 0, so drawing it shows nothing.
                a_Bit = a_Bit + 1
                mPages(Page_Count).First = a_Bit
                If a_Bit > UBound(strBuffer) Then Exit For
            End If
            mPages(Page_Count).Last = a_Bit
            Line_Count = Line_Count + 1
        Next a_Bit


        cmdFirst.Visible = True
        cmdPrev.Visible = True
        cmdNext.Visible = True
        cmdLast.Visible = True

        mCurPage = 1
        ShowPage_3EB()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' The parameter hides the field of the same name. Every line goes both into strBuffer and into
    ''' the returned text, which is also copied into txtReport. The lines are then split into pages
    ''' with titles, and page 1 is written to the main view. DoPrint then replaces that view with
    ''' the returned full text.
    ''' </summary>
    Public Function WriteToScreen(ByVal mCurFile As String) As String
        Dim sb As New System.Text.StringBuilder

        Dim maxWidth As Single, maxheight As Single, t As Integer
        Dim Page_Count As Integer, Line_Count As Integer

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim strBuff As String
        Dim s_Header As String

        ' Eight spaces, then the title; each page appends its own page number.
        s_Header = Space(8) & GetTitleForOutput(mCurFile)

        Dim outfile As Short
        outfile = FreeFile()
        FileOpen(outfile, mCurFile, OpenMode.Input, OpenAccess.Default, OpenShare.Shared, -1)
        Dim outbuffer() As String
        Dim i As Integer
        Dim maxLen As Integer
        i = 0
        maxLen = 0
        ReDim strBuffer(i)
        While Not EOF(outfile)
            ReDim Preserve strBuffer(i)
            If Not EOF(outfile) Then
                strBuff = LineInput(outfile)

                strBuffer(i) = strBuff
                sb.AppendLine(strBuff)

                If Len(strBuff) > maxLen Then maxLen = Len(strBuff)
            End If
            i = i + 1
        End While
        FileClose(outfile)

        Me.txtReport.Text = sb.ToString()

        With Print_Win.CreateGraphics
            Dim the_Size As New SizeF
            Dim fnt As Font
            fnt = New Font(Print_Win.Font.Name, Print_Win.Font.Size)
            the_Size = .MeasureString(" ", fnt)

            Dim t_maxHeight As Single, t_maxWidth As Single
            t_maxHeight = VB6.PixelsToTwipsY(the_Size.Height * (UBound(strBuffer) + 1))

            If t_maxHeight >= VB6.PixelsToTwipsY(Stat_Win.Height) Then
                Print_Win.Height = VB6.TwipsToPixelsY(t_maxHeight)
            Else
                Print_Win.Height = Stat_Win.Height
            End If
            t_maxWidth = CInt(the_Size.Width) + maxLen + 1
            ' Stat_Win and txtReport are widened to the form's client width.
            Stat_Win.Width = Me.ClientRectangle.Width
            txtReport.Width = Stat_Win.Width
        End With


        Page_Count = 1

        ReDim mPages(Page_Count)
        Line_Count = 1

        Dim a_Bit As Integer
        Dim i_Total As Integer = UBound(strBuffer)
        For t = 0 To i_Total
            ' Pages that follow a break restart at 3, not 1. They therefore hold 58 lines, leaving
            ' two of the 60 slots for the title and blank line that ShowPage writes. Page 1
            ' without a title holds 60.
            If Line_Count > 60 Then
                Page_Count = Page_Count + 1
                ReDim Preserve mPages(Page_Count)
                mPages(Page_Count).Header = s_Header & " - Page " & CStr(Page_Count)
                mPages(Page_Count).First = t
                Line_Count = 3
            ElseIf Strings.Left(strBuffer(t), 1) = "1" And Trim(strBuffer(t)).Length = 1 Then
                If t > 0 Then
                    Page_Count = Page_Count + 1
                    ReDim Preserve mPages(Page_Count)
                    mPages(Page_Count).Header = s_Header & " - Page " & CStr(Page_Count)
                    Line_Count = 3
                End If
                ' Also runs at index 0, so a file that opens with a break line gives page 1 a
                ' title.
                mPages(Page_Count).Header = s_Header & " - Page " & CStr(Page_Count)
                Line_Count = 3

                t = t + 1
                mPages(Page_Count).First = t
                If t > i_Total Then Exit For
            End If
            mPages(Page_Count).Last = t
            Line_Count = Line_Count + 1
        Next t


        cmdFirst.Visible = True
        cmdPrev.Visible = True
        cmdNext.Visible = True
        cmdLast.Visible = True

        mCurPage = 1
        ShowPage()

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' Returns the whole file, one line per input line, not just the current page.
        Return sb.ToString()
    End Function


    Private Sub HScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll1.Scroll
        Select Case eventArgs.Type
            ' Only EndScroll moves the picture, so Print_Win shifts once when the drag or click
            ' ends, not while the thumb moves.
            Case System.Windows.Forms.ScrollEventType.EndScroll
                HScroll1_Change(eventArgs.NewValue)
        End Select
    End Sub

    Private Sub VScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles VScroll1.Scroll
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                VScroll1_Change(eventArgs.NewValue)
        End Select
    End Sub

    Private Sub PrintCurrentPage()
        ' HasMorePages is never set, so each job prints a single sheet: mPages(mCurPage).
        PD.Print()
    End Sub


    Private Sub PD_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs) Handles PD.PrintPage
        Dim fnt As Font
        fnt = New Font(Print_Win.Font.Name, Print_Win.Font.Size)

        ' Lines start below y = 5. Each line moves down by the measured height of the title when
        ' the page has one, or of a space otherwise. The title itself is drawn at the top-left
        ' corner.
        Dim yAxis As Single = 5

        For t As Integer = mPages(mCurPage).First To mPages(mCurPage).Last
            If mPages(mCurPage).Header <> "" Then
                e.Graphics.DrawString(mPages(mCurPage).Header, fnt, Brushes.Black, 0, 0)
                Dim the_Size As New SizeF
                the_Size = e.Graphics.MeasureString(mPages(mCurPage).Header, fnt)
                yAxis += the_Size.Height
                e.Graphics.DrawString(strBuffer(t), fnt, Brushes.Black, 0, yAxis)
            Else
                Dim the_Size As New SizeF
                the_Size = e.Graphics.MeasureString(" ", fnt)
                yAxis += the_Size.Height
                e.Graphics.DrawString(strBuffer(t), fnt, Brushes.Black, 0, yAxis)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shows page mCurPage, held within the pages found (1 to UBound), in the main window's report
    ''' view: its header and a blank line when it has one, then its lines.
    ''' </summary>
    Private Sub ShowPage()
        Dim sb As New System.Text.StringBuilder
        If mCurPage < 1 Then mCurPage = 1
        If mCurPage > UBound(mPages) Then mCurPage = UBound(mPages)
        With mPages(mCurPage)
            ' The chained AppendLine calls add the title line and then an empty line.
            If .Header <> "" Then sb.AppendLine(.Header).AppendLine()
            For t As Integer = .First To .Last
                sb.AppendLine(strBuffer(t))
            Next
        End With
        frmMain.rtfView.Text = sb.ToString()
    End Sub

    ''' <summary>
    ''' Draws the lines of the current page on the picture, one space's height apart, as
    ''' WriteToScreen_3EB sized it.
    ''' </summary>
    Private Sub ShowPage_3EB()
        Dim fnt As New Font(Print_Win.Font.Name, Print_Win.Font.Size)
        With Print_Win.CreateGraphics
            ' Clears before drawing, so lines from the previous page don't stay behind.
            .Clear(Print_Win.BackColor)
            Dim lineHeight As Single = .MeasureString(" ", fnt).Height
            For i As Integer = mPages(mCurPage).First To mPages(mCurPage).Last
                .DrawString(strBuffer(i), fnt, Brushes.Black, 0, (i - mPages(mCurPage).First) * lineHeight)
            Next i
        End With
    End Sub

End Class
