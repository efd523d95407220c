''' <summary>
''' The reinforcing cage: its type (1 to 6) and the covers, areas and spacings that the type uses.
''' </summary>
Friend Class frmInput2c
    ''' <summary>Selects cage type iType (1 to 6) in cboCageType, whose items are in type order.</summary>
    Public Sub SetCageType(ByVal iType As Integer)
        cboCageType.SelectedIndex = iType - 1
    End Sub

    Public Function GetCageType() As Integer
        Return cboCageType.SelectedIndex + 1
    End Function

    Public Sub SetFormVals()
    End Sub

    Public Sub LoadTHICKNESSDefaults()
        Throw New NotImplementedException()
    End Sub
End Class
