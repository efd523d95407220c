''' <summary>
''' A dialog for editing the project, task, client, job number and designer held in the shared
''' jobInfo object. On the first Activated after each showing, the text boxes are filled from
''' jobInfo, guarded by fieldsLoaded, which VisibleChanged clears when the form hides. SetJobInfo
''' writes the boxes back only from Next or OK, so either cancel button drops any edits.
''' frmMain.eHow decides which buttons appear: a wizard step that opens frmProjectSettings, or a
''' standalone editor that refreshes frmMain's report.
''' </summary>
Public Class frmJobInformation

#Region "FORM VARS"
    ''' <summary>
    ''' Shared, so the values belong to the class rather than one form instance and stay reachable
    ''' as frmJobInformation.jobInfo between showings.
    ''' </summary>
    Public Shared jobInfo As New JobInformation
    ''' <summary>
    ''' One flag serves all five text boxes: the first MouseUp after a box is entered sets it, and
    ''' each Leave clears it, so every newly entered box gets one extra HighlightText call on its
    ''' first click.
    ''' </summary>
    Private hasHighlight As Boolean = False
    ''' <summary>
    ''' Set once the fields are filled from jobInfo, and cleared when the dialog is hidden.
    ''' </summary>
    Private fieldsLoaded As Boolean = False
#End Region
#Region "EVENT"
    ''' <summary>
    ''' Hides without calling SetJobInfo, so jobInfo keeps its old values and the next showing
    ''' reloads them.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub
    Private Sub btnCancelWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelWizard.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Saves first, then opens the settings dialog modally with frmMain as owner. Setting
    ''' SelectedIndex to 0 requires cmbAgency to hold at least one item.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        SetJobInfo()
        frmProjectSettings.grpProjectType.Enabled = True
        frmProjectSettings.cmbAgency.SelectedIndex = 0
        frmProjectSettings.ShowDialog(frmMain)

    End Sub

    ''' <summary>
    ''' SetJobInfo runs before DisplayReport, so jobInfo already holds the edited text when the
    ''' report is redrawn.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        SetJobInfo()
        frmMain.DisplayReport()
        Me.Hide()
    End Sub

    Private Sub frmJobInformation_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Only "FileMenu" or "ToolBar" gives the wizard buttons. Any other value, including an
        ' empty string, gives OK and Cancel.
        If frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar" Then
            btnNext.Visible = True
            btnOk.Visible = False
            btnCancel.Visible = False
            btnCancelWizard.Visible = True
        Else
            btnNext.Visible = False
            btnOk.Visible = True
            btnCancel.Visible = True
            btnCancelWizard.Visible = False
        End If

        ' Runs on the first activation after the dialog is shown, so the fields are reloaded from
        ' jobInfo each time it is opened.
        If Not fieldsLoaded Then
            txtProject.Text = jobInfo.Project
            txtTask.Text = jobInfo.Task
            txtClient.Text = jobInfo.Client
            txtJobNumber.Text = jobInfo.JobNumber
            txtDesigner.Text = jobInfo.Designer
            fieldsLoaded = True
        End If

        ' Whenever this form is activated while the settings dialog is visible, that dialog is
        ' hidden.
        If frmProjectSettings.Visible = True Then
            frmProjectSettings.Hide()
        End If

    End Sub

    Private Sub frmJobInformation_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Clearing the flag makes the next Activated reload every box from jobInfo, so text typed
        ' before a cancel does not reappear.
        If Not Visible Then fieldsLoaded = False
    End Sub


    Private Sub frmJobInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form is centred on frmMain's client size only, not its screen position. For example,
        ' an 800x600 client area and a 400x300 form give Top 150 and Left 200.
        Me.Top = ((frmMain.ClientRectangle.Height - Me.Height) / 2)
        Me.Left = ((frmMain.ClientRectangle.Width - Me.Width) / 2)

        txtProject.SelectAll()

    End Sub

    Private Sub txtClient_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClient.Enter
        HighlightText(txtClient)
    End Sub

    Private Sub txtClient_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClient.Leave
        hasHighlight = False
    End Sub
    ''' <summary>
    ''' The first click in a newly entered box calls HighlightText again. Later clicks skip it until
    ''' the box is left.
    ''' </summary>
    Private Sub txtClient_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtClient.MouseUp
        If hasHighlight = False Then
            HighlightText(txtClient)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtDesigner_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesigner.Enter
        HighlightText(txtDesigner)
    End Sub

    Private Sub txtDesigner_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDesigner.Leave
        hasHighlight = False
    End Sub
    Private Sub txtDesigner_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDesigner.MouseUp
        If hasHighlight = False Then
            HighlightText(txtDesigner)
            hasHighlight = True
        End If
    End Sub
    Private Sub txtJobNumber_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJobNumber.Enter
        HighlightText(txtJobNumber)
    End Sub

    Private Sub txtJobNumber_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtJobNumber.Leave
        hasHighlight = False
    End Sub
    Private Sub txtJobNumber_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtJobNumber.MouseUp
        If hasHighlight = False Then
            HighlightText(txtJobNumber)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtProject_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProject.Enter
        HighlightText(txtProject)
    End Sub

    Private Sub txtProject_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProject.Leave
        hasHighlight = False
    End Sub
    Private Sub txtProject_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtProject.MouseUp
        If hasHighlight = False Then
            HighlightText(txtProject)
            hasHighlight = True
        End If
    End Sub

    Private Sub txtTask_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTask.Enter
        HighlightText(txtTask)
    End Sub

    Private Sub txtTask_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTask.Leave
        hasHighlight = False
    End Sub
    Private Sub txtTask_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTask.MouseUp
        If hasHighlight = False Then
            HighlightText(txtTask)
            hasHighlight = True
        End If
    End Sub
#End Region
#Region "FUNCTIONS"

    ''' <summary>
    ''' Copies all five boxes into jobInfo as they stand. Empty boxes store empty strings, and
    ''' nothing is checked.
    ''' </summary>
    Private Sub SetJobInfo()
        jobInfo.Project = txtProject.Text
        jobInfo.Task = txtTask.Text
        jobInfo.JobNumber = txtJobNumber.Text
        jobInfo.Client = txtClient.Text
        jobInfo.Designer = txtDesigner.Text
    End Sub
#End Region
End Class
