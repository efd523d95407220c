' Shared helpers for the forms and reports: path and file-name splitting, fixed-width padding of
' values for column output, key filtering for numeric text boxes, rounding to a step, and small
' file and string utilities. PadText calls itself to pad each part of a number, using GetToken to
' split both the format code and the value at the decimal point. GetFileFromFullPath builds on
' StripFileAndReturnPath, and remchr0 trims the buffers filled by API calls such as GetDirectory.
' The public flags at the top are module-level state shared by every caller.
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Module basUTIL
    Public gSKIPPROCESSING As Boolean
    Public gDefLoadFactorChanged As Boolean
    Public gbGoBackToInputForm As Boolean   'true, false
    ''' <summary>
    ''' Values for nDirection of RoundToNearest: 0 rounds down, anything else rounds up.
    ''' </summary>
    Public Const vbRoundUp As Short = 1
    Public Const vbRoundDown As Short = 0


    Public Sub HighlightText(ByRef txtThis As System.Windows.Forms.TextBox)
        If txtThis.Enabled And txtThis.Visible Then
            With txtThis
                .SelectionStart = 0
                ' A length of 1000 selects all text in boxes holding up to 1000 characters.
                .SelectionLength = 1000
            End With
        End If
    End Sub

    Public Function StripFileAndReturnPath(ByRef strPath As String, ByRef KeepBackSlash As Boolean) As String
        'given: D:\Program files\program configuraiton\xx.dat
        'Returns: D:\program files\program configuration

        Dim k As Short
        Dim L As Short

        ' The loop leaves L just past the last backslash: for "D:\a\x.dat" the backslashes are at
        ' 3 and 5, so L ends at 6, giving "D:\a\" with the backslash kept and "D:\a" without; a
        ' path with no backslash leaves L at 1 and returns "" either way, Math.Max stopping a
        ' negative length.
        L = 1
        k = InStr(1, strPath, "\")
        While k
            L = k + 1
            k = InStr(L, strPath, "\")
        End While

        If KeepBackSlash Then
            StripFileAndReturnPath = Left(strPath, L - 1)
        Else
            StripFileAndReturnPath = Left(strPath, Math.Max(L - 2, 0))
        End If
    End Function

    Public Function GetFileFromFullPath(ByRef strFullPath As String) As String
        Dim strFile As String

        strFile = StripFileAndReturnPath(strFullPath, True)
        ' Takes everything after the folder part, so "D:\a\x.dat" gives "x.dat" and a name with no
        ' backslash comes back whole.
        GetFileFromFullPath = Mid(strFullPath, Len(strFile) + 1, Len(strFullPath))

    End Function


    Public Function basename(ByRef strIn As Object) As Object
        '(ByRef fixed extention)

        Dim i As Short

        If IsDBNull(strIn) Then
            basename = System.DBNull.Value
            Exit Function
        End If
        ' Cuts at the first dot, so "a.b.txt" gives "a"; DBNull passes through and a name with no
        ' dot is returned unchanged.
        i = InStr(CStr(strIn), ".")
        If i > 0 Then
            basename = Left(CStr(strIn), i - 1)
            Exit Function
        End If

        basename = strIn

    End Function

    Public Function DirMark(ByRef strIn As String) As String

        ' An empty string becomes "\".
        If Not Right(strIn, 1) = "\" Then
            DirMark = strIn & "\"
            Exit Function
        End If

        DirMark = strIn
    End Function

    Public Function PadText(ByVal strVal As Object, Optional ByVal FormatCode As Object = "", Optional ByRef bLeftJustify As Boolean = False) As String

        'This example pads blank spaces

        Dim sFormatCode As String
        Dim sDecimal As String
        Dim nNumInt As Integer
        Dim nNumDec As Integer
        Dim nLen As Integer

        strVal = strVal & ""

        FormatCode = FormatCode & ""

        ' With no format code the value is right-justified to 7 characters ("12" gives five spaces
        ' then "12"), and longer text keeps only its leftmost 7 characters.
        If FormatCode = "" Then

            nNumInt = 7

            If bLeftJustify Then
                PadText = Left(CStr(strVal & Space(nNumInt)), nNumInt)
            Else
                nLen = Len(strVal)
                If (nLen > nNumInt) Then
                    PadText = Left(CStr(strVal), nNumInt)
                Else
                    PadText = Space(nNumInt - nLen) & strVal
                End If
            End If
            Exit Function

        ElseIf InStr(1, FormatCode, ".", 1) > 0 Then

            ' Compare mode 1 is text comparison, so "f" and "e" match as well as "F" and "E".
            If InStr(1, FormatCode, "F", 1) > 0 Then

                sFormatCode = Mid(FormatCode, 2, Len(FormatCode))
                If sFormatCode = "" Then sFormatCode = ""

                ' Width comes from the code without its letter and decimals from the full code, so
                ' "F8.2" gives width 8 and 2 decimals; 3.14159 formats as "3.14" and is padded to
                ' "    3.14".
                nNumInt = CInt(Val(GetToken(sFormatCode, 1, ".") & ""))
                sFormatCode = FormatCode & ""
                nNumDec = CInt(Val(GetToken(sFormatCode, 2, ".") & ""))

                If nNumDec > 0 Then
                    sDecimal = VB6.Format(Val(strVal), "#." & New String("0", nNumDec))
                    ' The width is passed as the format code, so the call takes the plain-number
                    ' branch below.
                    PadText = PadText(CStr(sDecimal), nNumInt)
                Else
                    sDecimal = VB6.Format(Val(strVal), "#.")
                    PadText = PadText(CStr(sDecimal), nNumInt)
                End If

            ElseIf InStr(1, FormatCode, "E", 1) > 0 Then

                sFormatCode = Mid(FormatCode, 2, Len(FormatCode))
                If sFormatCode = "" Then sFormatCode = ""

                nNumInt = CInt(Val(GetToken(sFormatCode, 1, ".") & ""))
                sFormatCode = FormatCode & ""
                nNumDec = CInt(Val(GetToken(sFormatCode, 2, ".") & ""))

                If nNumDec > 0 Then
                    sDecimal = VB6.Format(Val(strVal), "." & New String("0", nNumDec) & "E+00")
                    PadText = PadText(CStr(sDecimal), nNumInt)
                Else
                    ' With no decimal count, scientific form uses 5 decimals.
                    nNumDec = 5
                    sDecimal = VB6.Format(Val(strVal), "." & New String("0", nNumDec) & "E+00")
                    PadText = PadText(CStr(sDecimal), nNumInt)
                End If

            Else

                ' A code like "6.3" splits the value itself: "12.5" gives "    12" & "." & "5  ",
                ' the integer part right-justified to 6 and the decimal part left-justified to 3
                ' by passing 1 as bLeftJustify.
                sFormatCode = FormatCode & ""
                nNumInt = CInt(Val(GetToken(sFormatCode, 1, ".") & ""))
                sFormatCode = FormatCode & ""
                nNumDec = CInt(Val(GetToken(sFormatCode, 2, ".") & ""))

                sFormatCode = strVal & ""
                sDecimal = CStr(GetToken(sFormatCode, 1, ".") & "")
                If nNumDec > 0 Then
                    Dim sDec As String

                    sFormatCode = strVal & ""
                    sDec = CStr(GetToken(sFormatCode, 2, ".") & "")

                    PadText = PadText(CStr(sDecimal), nNumInt) & "." & PadText(CStr(sDec), nNumDec, 1)
                Else
                    PadText = PadText(CStr(sDecimal), nNumInt) & "."
                End If

            End If

        Else

            ' A plain number code such as "10" is the field width, padded or cut the same way as
            ' the default 7.
            nNumInt = CInt(Val(FormatCode & ""))
            If bLeftJustify Then
                PadText = Left(CStr(strVal & Space(nNumInt)), nNumInt)
            Else
                nLen = Len(strVal)
                If (nLen > nNumInt) Then
                    PadText = Left(CStr(strVal), nNumInt)
                Else
                    PadText = Space(nNumInt - nLen) & strVal
                End If
            End If

        End If
    End Function


    Public Function RepString(ByRef num As Integer, ByRef tmpString As String) As String
        Dim i As Integer
        Dim tmpHoldString As String
        tmpHoldString = ""
        ' A count of zero or less returns "".
        For i = 1 To num
            tmpHoldString = tmpHoldString + tmpString
        Next i
        RepString = tmpHoldString
    End Function

    Public Sub EditPositiveReal(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal sText As String, ByVal sSelText As String)
        ' Setting e.Handled rejects the key, so only digits, one decimal point and backspace reach
        ' the text box; Enter and signs such as "-" are swallowed.
        Select Case e.KeyChar
            Case Char.Parse(vbBack)
                'backspace handled by ontextchanged event
            Case Char.Parse(vbCr)
                e.Handled = True
            Case Char.Parse(".")
                ' A second point is refused unless the selected text holds the existing one, since
                ' typing then replaces it.
                If sText.Length > 0 AndAlso sText.IndexOf(".") >= 0 Then
                    'only allow one decimal point per textbox
                    If sSelText.Length > 0 Then
                        If sSelText.IndexOf(".") >= 0 Then
                            Exit Sub
                        End If
                    End If

                    e.Handled = True
                End If
            Case Char.Parse("0") To Char.Parse("9")
                'okay
            Case Else
                e.Handled = True

        End Select
    End Sub

    Public Sub EditPositiveInteger(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal sTest As String, ByVal sSelText As String)
        ' Same filter as EditPositiveReal, except that a decimal point is always refused.
        Select Case e.KeyChar
            Case Char.Parse(vbBack)
                'backspace handled by ontextchanged event
            Case Char.Parse(vbCr)
                e.Handled = True
            Case Char.Parse(".")
                e.Handled = True
            Case Char.Parse("0") To Char.Parse("9")
                'okay
            Case Else
                e.Handled = True

        End Select
    End Sub

    Public Function FileExists(ByVal strFile As String) As Boolean
        ' File.Exists returns False, rather than throwing, for an empty or invalid path.
        Return System.IO.File.Exists(strFile)
    End Function

    ''' <summary>
    ''' Creates the folder, with any missing parent folders, when it is not there yet.
    ''' </summary>
    Public Sub EnsureLocalPathExists(ByVal strPath As String)
        If Not System.IO.Directory.Exists(strPath) Then System.IO.Directory.CreateDirectory(strPath)
    End Sub

    ''' <summary>
    ''' Cuts a string returned by an API call at its first null character.
    ''' </summary>
    Public Function remchr0(ByVal strIn As String) As String
        Dim i As Integer = InStr(strIn, Chr(0))
        If i > 0 Then Return Left(strIn, i - 1)
        Return strIn
    End Function

    ''' <summary>
    ''' Rounds dValue to a multiple of dNearest: down when nDirection is 0, up otherwise.
    ''' </summary>
    Public Function RoundToNearest(ByVal dValue As Double, ByVal dNearest As Double, ByVal nDirection As Integer) As Double
        ' With dNearest 5, a value of 7 gives Floor(1.4) * 5 = 5 going down and Ceiling(1.4) * 5 =
        ' 10 going up; a zero dNearest gives NaN.
        If nDirection = 0 Then Return Math.Floor(dValue / dNearest) * dNearest
        Return Math.Ceiling(dValue / dNearest) * dNearest
    End Function
End Module
