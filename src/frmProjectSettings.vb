''' <summary>
''' The wizard step that chooses the project type and the agency.
''' </summary>
Friend Class frmProjectSettings
End Class
