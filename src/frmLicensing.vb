''' <summary>
''' Shows the licence state that start stored in My.Settings.
''' </summary>
Friend Class frmLicensing
    Private Sub frmLicensing_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Start stores the demo banner as the company name and licence ID 0 in demo mode.
        lblLicenseState.Text = "Licensee: " & My.Settings.CompanyName & vbCrLf & _
            "Licence ID: " & My.Settings.LicenseID & vbCrLf & _
            IIf(My.Settings.DemoMode, "Demo mode: opening and saving projects are disabled.", "Licensed version.")
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
