''' <summary>
''' Help>About: the program's name, version, copyright and description from the assembly.
''' </summary>
Friend Class AboutBox1
    Private Sub AboutBox1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = String.Format("About {0}", .ProductName)
            lblProductName.Text = .ProductName
            lblVersion.Text = String.Format("Version {0}", .Version.ToString)
            lblCopyright.Text = .Copyright
            lblCompanyName.Text = .CompanyName
            txtDescription.Text = .Description
        End With
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        Me.Close()
    End Sub
End Class
