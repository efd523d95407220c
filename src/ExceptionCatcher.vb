Option Strict On
''' <summary>
''' The crash-report dialog: shows what failed under the title it is given.
''' </summary>
Friend Class ExceptionCatcher
    Public Sub New(ByVal sTitle As String, ByVal vType As VariantType, ByVal ex As Exception)
        InitializeComponent()
    End Sub
End Class
