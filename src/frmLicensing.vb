''' <summary>
''' Shows the licence state that start stored in My.Settings.
''' </summary>
Friend Class frmLicensing
End Class
