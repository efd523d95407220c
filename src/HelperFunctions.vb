''' <summary>
''' Pads a string with trailing spaces, or truncates it, to exactly l characters.
''' </summary>
Module HelperFunctions

	Public Function FixedLengthStrings(s As String, ByVal l As Integer) As String
		Dim x As Long
		x = Len(s)
		If x > l Then
			s = Left(s, l)
		ElseIf x < l Then
            s = s.PadRight(l)
        End If
		Return s
	End Function

End Module
