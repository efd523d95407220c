Option Strict On
''' <summary>
''' The crash-report dialog: shows what failed under the title it is given.
''' </summary>
Friend Class ExceptionCatcher
    Public Sub New(ByVal sTitle As String, ByVal vType As VariantType, ByVal ex As Exception)
        InitializeComponent()
        Me.Text = sTitle
        lblMessage.Text = ex.GetType().FullName & ": " & ex.Message
        ' ToString gives the type, message and stack, inner exceptions included.
        txtDetails.Text = ex.ToString()
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
