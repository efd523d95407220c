Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Module basMain

    '///////////////////////////////////////////////////////////////
    '//CONTROLS APPLICATION START-UP AND UNLOADING
    '//THIS FORM IS THE APPLICATION START-UP OBJECT.
    Public gbAppUnloading As Boolean

    Sub Main_Renamed()
        gbAppUnloading = False 'set global flag to false.

        '//Check for and create (if necessary) any data subfolders used by
        '//the program
        Dim sdir As String

        sdir = My.Application.Info.DirectoryPath
        EnsureLocalPathExists(DirMark(sdir) & "Data\")
    End Sub

    ''' <summary>
    ''' The break check fires once the counter reaches this value, so each page holds 60 printed
    ''' lines, the title and blank line included.
    ''' </summary>
    Public Const kLinesPerPage As Integer = 61 '6 By 8

    Sub PrintManagerCommon(ByVal pr As Printer)
        With pr
            .FontName = "Lucida Console"
            .FontSize = 11.0!
            '6 lines per inch * 11 inches = 66 lines
            ' end printing after 61 lines so bottom margin is 0.
        End With
    End Sub

    Public Sub Print_Output(ByRef outfile As String) 'do as many columns as user needs
        Dim nPageNum As Short
        Dim sTitle As String
        Dim astrFile(-1) As String 'array of file's lines
        Dim i As Integer
        Dim nLines As Integer
        Dim nPrinterLine As Integer
        Dim nFNum As Short
        Dim nLastLine As Integer
        Dim pr As Printer

        pr = New Printer
        sTitle = Space(8) & GetTitleForOutput(outfile)

        PrintManagerCommon(pr)

        'store input file into an array
        nFNum = CShort(FreeFile())
        FileOpen(nFNum, outfile, OpenMode.Input)
        nLines = 0
        Do While Not EOF(nFNum)
            ReDim Preserve astrFile(nLines)
            astrFile(nLines) = LineInput(nFNum)
            nLines = nLines + 1
        Loop
        FileClose(nFNum)

        'start printing
        nPageNum = 1
        ' The first page gets no title unless the file starts with a marker line.
        nPrinterLine = 1
        nLastLine = UBound(astrFile)

        For i = 0 To nLastLine
            'user needs a new page?
            If nPrinterLine >= kLinesPerPage Then
                nPageNum = nPageNum + 1
                pr.NewPage()
                pr.Print(sTitle & " - Page " & CStr(nPageNum))
                pr.Print("")
                nPrinterLine = 3
                ' Skips the marker check, so a marker falling right after a page break is printed
                ' as text.
                GoTo NoBreaks
            End If

            'check for no Summary page
            If Left(astrFile(i), 1) = "1" And Trim(astrFile(i)) = "1" Then
                'user needs a new page?
                If i > 0 Then
                    nPageNum = nPageNum + 1
                    pr.NewPage()
                    pr.Print(sTitle & " - Page " & CStr(nPageNum))
                    pr.Print("")
                    nPrinterLine = 3
                    GoTo NoNewPage
                End If
                pr.Print(sTitle & " - Page " & CStr(nPageNum))
                pr.Print("")
                nPrinterLine = 3
NoNewPage:
                ' Steps past the marker so it is never printed.
                i = i + 1
                If i > nLastLine Then Exit For
            End If
NoBreaks:
            pr.Print(astrFile(i))
            nPrinterLine = nPrinterLine + 1
        Next i
        pr.EndDoc()
    End Sub
End Module
