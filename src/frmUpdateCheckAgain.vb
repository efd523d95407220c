''' <summary>
''' Asked when an update is declined during the automatic check: when to check again.
''' </summary>
Friend Class frmUpdateCheckAgain
End Class
