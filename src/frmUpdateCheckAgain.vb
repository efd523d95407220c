''' <summary>
''' Asked when an update is declined during the automatic check: when to check again.
''' </summary>
Friend Class frmUpdateCheckAgain
    ' Days until the next automatic check, in the order of the list's items.
    Private ReadOnly m_Days() As Integer = {1, 7, 30}

    Private Sub frmUpdateCheckAgain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        cboCheckAgain.SelectedIndex = 1
    End Sub

    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        ' frmMain_Load checks again once today reaches this date.
        My.Settings.NextUpdateCheck = Date.Today.AddDays(m_Days(cboCheckAgain.SelectedIndex))
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
