''' <summary>
''' The reinforcing cage: its type (1 to 6) and the covers, areas and spacings that the type uses.
''' </summary>
Friend Class frmInput2c
    Public Sub SetCageType(ByVal iType As Integer)
        Throw New NotImplementedException()
    End Sub

    Public Function GetCageType() As Integer
        Throw New NotImplementedException()
    End Function

    Public Sub SetFormVals()
    End Sub

    Public Sub LoadTHICKNESSDefaults()
        Throw New NotImplementedException()
    End Sub
End Class
