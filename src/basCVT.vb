Option Strict Off
Option Explicit On

Module basCVT
    Public gFirstInputLine As String
    Public CVTCardFile(23, 8)
    Public CVTUnitIDX(23, 8)

    ''' <summary>
    ''' Tokens that are not numbers (variable names such as SYST or BETA$) and empty tokens give Val
    ''' 0, so those columns are stored as index 0 and pass through unconverted.
    ''' </summary>
    Sub LoadUnitsConvertArray()

        '   THIS SUBROUTINE WILL LOAD THE ARRAY WITH THE VARIABLE NAME
        '   CODES TO PERFORM CONVERSIONS IN ACCORDANCE WITH THE UNIT
        '   ARRAY IN ppoorDEF.BAS

        Dim cvtarray(23) As String
        Dim iCount As Integer

        cvtarray(1) = "2|2|3|||||"
        cvtarray(2) = "2|2|2|2||||"
        cvtarray(3) = "2|SYST|DLBED$|INSTTYPE"
        cvtarray(4) = "BETA$|BETAS$|HH$"
        cvtarray(5) = "15|15|15|VAF"
        cvtarray(6) = "2|3|HAF"
        cvtarray(7) = "17|17||||||"
        cvtarray(8) = "2|2|2|2||||"
        cvtarray(9) = "FLMV$|FLN$|FLLMV$|FLLN$|POF$|POV$"
        cvtarray(10) = "RTYPE|NLAY|FN"
        cvtarray(11) = "2|2|2|2|2|2||"
        cvtarray(12) = "FCR$|FRP$|FVP$|POR$|FPF$"
        cvtarray(13) = "LTYPE|5|2|2||||"
        cvtarray(14) = "TWIDTH$|BWIDTH$|2|2|LATPC$|DLUBED$"
        cvtarray(15) = "16|16|16|||||"
        cvtarray(16) = "ITYPE$|ELROT$|PHII$|PHIC$|PHIS$"
        cvtarray(17) = "2|2|2|2|2|2||"
        cvtarray(18) = ""
        cvtarray(19) = "DC$"
        cvtarray(20) = "FLMVm$|FLNMm$|FLLMm$|FLLNm$|FPFm$|FLEVm||"
        cvtarray(21) = "5|5|2|2|DOT$|LLDF$|IPTF$|16"
        cvtarray(22) = "NOL$|5|3|2|10|PVPR$|11"
        cvtarray(23) = "PVMT$|5|12|12|SPREAD$"

        ' Row and column 0 of the table are never filled; cards and fields are numbered from 1.
        For iCount = 1 To 23
            Dim colCount As Short

            For colCount = 1 To 8
                CVTUnitIDX(iCount, colCount) = CInt(Val(GetToken(cvtarray(iCount), colCount, "|") & ""))
            Next colCount
        Next
    End Sub

    Sub PrintArray(ByRef arThis As Object)
        Dim i As Integer

        Select Case GetArrayDimensions(arThis)
            Case 1

                Dim iRow As Integer

                For iRow = LBound(arThis) To UBound(arThis)
                Next iRow
            Case 2

                Dim iRow As Integer, iCol As Integer

                For iRow = LBound(arThis) To UBound(arThis)
                    For iCol = LBound(arThis, 2) To UBound(arThis, 2)
                    Next iCol
                Next iRow
            Case 3

                Dim iLift As Integer, iRow As Integer, iCol As Integer

                For iLift = LBound(arThis, 3) To UBound(arThis, 3)
                    For iRow = LBound(arThis) To UBound(arThis)
                        For iCol = LBound(arThis, 2) To UBound(arThis, 2)
                            i = i + 1
                            If i Mod UBound(arThis, 2) = 0 Then

                            End If
                        Next iCol
                    Next iRow
                Next iLift
        End Select

    End Sub

    ''' <summary>
    ''' Only a unit index above 1 divides the field by CONV(unit, index); index 0 or 1 returns the
    ''' text unchanged.
    ''' </summary>
    Function GetConvValue(ByRef strIn As String, ByRef row As Integer, ByRef col As Integer) As Object

        Dim NONAME0 As Boolean

        If CVTUnitIDX(row, col) > 1 Then
            NONAME0 = False
        Else
            NONAME0 = True
        End If
        If Not NONAME0 Then
            GetConvValue = Val(strIn) / CONV(unit, CVTUnitIDX(row, col))
        Else
            GetConvValue = strIn
        End If
    End Function
    Sub initCVTMatrix()

        Dim eon As Object, strIn As String
        Dim cardNum As Integer
        Dim colNum As Integer
        Dim fileNum As Short
        Dim IO_file As String

        LoadUnitsConvertArray()
        fileNum = FreeFile()
        IO_file = gInputFile

        Try
            FileOpen(fileNum, IO_file, OpenMode.Input, OpenAccess.Default, OpenShare.Shared)
        Catch ex As Exception
            FileClose(fileNum)
            FileOpen(fileNum, IO_file, OpenMode.Input, OpenAccess.Default, OpenShare.Shared)
        Finally
            ' The reading sits in Finally so it runs whichever open succeeded; the first line is
            ' kept as a header and never parsed as a card.
            gFirstInputLine = LineInput(fileNum)
            Do While Not EOF(fileNum)
                strIn = LineInput(fileNum)
                ' The card number is the leading numeric part of the line, read by Val.
                cardNum = CInt(Val(strIn))
                ' A card number above 23 ends reading, because the tables hold only rows up to 23.
                If cardNum > 23 Then GoTo EndOfCards

                For colNum = 1 To 8
                    ' Field n takes 10 columns starting at column 21 + 10*(n-1), so field 3 is
                    ' columns 41 to 50.
                    eon = GetConvValue(Trim(Mid(strIn, 21 + 10 * (colNum - 1), 10)), cardNum, colNum) & ""
                    ' Only an empty result becomes DBNull, so a blank field in a converted column
                    ' is stored as the text of the quotient (for example "0"), not DBNull.
                    If eon = "" Then eon = DBNull.Value
                    CVTCardFile(cardNum, colNum) = eon
                Next colNum

                strIn = ""
                eon = DBNull.Value
            Loop
EndOfCards:
            FileClose(fileNum)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the 1-based intWhich-th token, so GetToken("2|SYST|DLBED$", 2, "|") gives "SYST". An
    ''' empty token between separators gives "", and asking past the last token gives DBNull.
    ''' </summary>
    Function GetToken(ByRef strFrom As String, ByRef intWhich As Short, ByRef strSeparator As String) As Object
        Dim StartPos As Short, EndPos, intCount As Short
        Const NO_SEPARATOR = 0

        StartPos = NO_SEPARATOR

        For intCount = 0 To intWhich - 1
            EndPos = InStr(StartPos + 1, strFrom, strSeparator)

            If Not CBool(EndPos) Then
                ' With no further separator the token runs to the end of the string.
                EndPos = Len(strFrom) + 1
            End If
            If intCount <> intWhich - 1 Then
                StartPos = EndPos
            End If
        Next

        If EndPos > StartPos Then
            GetToken = Mid(strFrom, StartPos + 1, EndPos - StartPos - 1)
        Else
            GetToken = System.DBNull.Value
        End If
    End Function

    Function Sec(ByVal Number As Double) As Double
        Sec = 1 / Math.Cos(Number)
    End Function
    Function Csc(ByVal Number As Double) As Double
        Csc = 1 / Math.Sin(Number)
    End Function
    Function Ctn(ByVal Number As Double) As Double
        Ctn = 1 / Math.Tan(Number)
    End Function
    Function ASin(ByVal Number As Double) As Double
        ' Number must lie strictly between -1 and 1, or the square root is zero or undefined.
        ASin = Math.Atan(Number / Math.Sqrt(-Number * Number + 1))
    End Function
    Function ACos(ByVal Number As Double) As Double
        ' 2 * Atan(1) is pi/2.
        ACos = Math.Atan(-Number / Math.Sqrt(-Number * Number + 1)) + 2 * Math.Atan(1)
    End Function
    Function ASec(ByVal Number As Double) As Double
        ' Needs |Number| > 1.
        ASec = 2 * Math.Atan(1) - Math.Atan(Math.Sign(Number) / Math.Sqrt(Number * Number - 1))
    End Function
    Function ACsc(ByVal Number As Double) As Double
        ACsc = Math.Atan(Math.Sign(Number) / Math.Sqrt(Number * Number - 1))
    End Function
    Function ACtn(ByVal Number As Double) As Double
        ACtn = 2 * Math.Atan(1) - Math.Atan(Number)
    End Function
    Function SinH(ByVal Number As Double) As Double
        SinH = (Math.Exp(Number) - Math.Exp(-Number)) / 2
    End Function
    Function CosH(ByVal Number As Double) As Double
        CosH = (Math.Exp(Number) + Math.Exp(-Number)) / 2
    End Function
    Function TanH(ByVal Number As Double) As Double
        TanH = (Math.Exp(Number) - Math.Exp(-Number)) / (Math.Exp(Number) + Math.Exp(-Number))
    End Function
    Function SecH(ByVal Number As Double) As Double
        SecH = 2 / (Math.Exp(Number) + Math.Exp(-Number))
    End Function
    Function CscH(ByVal Number As Double) As Double
        CscH = 2 / (Math.Exp(Number) - Math.Exp(-Number))
    End Function
    Function CtnH(ByVal Number As Double) As Double
        CtnH = (Math.Exp(Number) + Math.Exp(-Number)) / (Math.Exp(Number) - Math.Exp(-Number))
    End Function
    Function ASinH(ByVal Number As Double) As Double
        ASinH = Math.Log(Number + Math.Sqrt(Number * Number + 1))
    End Function
    Function ACosH(ByVal Number As Double) As Double
        ' Needs Number >= 1.
        ACosH = Math.Log(Number + Math.Sqrt(Number * Number - 1))
    End Function
    Function ATanH(ByVal Number As Double) As Double
        ' Needs |Number| < 1.
        ATanH = Math.Log((1 + Number) / (1 - Number)) / 2
    End Function
    Function ASecH(ByVal Number As Double) As Double
        ' Needs 0 < Number <= 1.
        ASecH = Math.Log((Math.Sqrt(-Number * Number + 1) + 1) / Number)
    End Function
    Function ACscH(ByVal Number As Double) As Double
        ACscH = Math.Log((Math.Sign(Number) * Math.Sqrt(Number * Number + 1) + 1) / Number)
    End Function
    Function ACtnH(ByVal Number As Double) As Double
        ' Needs |Number| > 1.
        ACtnH = Math.Log((Number + 1) / (Number - 1)) / 2
    End Function
    Function LogN(ByVal Base As Double, ByVal Number As Double)
        ' Base must be positive and not 1.
        LogN = Math.Log(Number) / Math.Log(Base)
    End Function
    Function DegToRad(ByVal Number As Double) As Double
        ' The factor is pi/180.
        DegToRad = Number * 0.0174532925199433
    End Function
    Function RadToDeg(ByVal Number As Double) As Double
        RadToDeg = Number * 57.2957795130824
    End Function
    Public Function GetGreater(ByVal dA As Double, ByVal dB As Double) As Double
        If dA > dB Then Return dA
        Return dB
    End Function

    Public Function GetLesser(ByVal dA As Double, ByVal dB As Double) As Double
        If dA < dB Then Return dA
        Return dB
    End Function
End Module
