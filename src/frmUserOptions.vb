''' <summary>
''' Lets the user edit four saved preferences: save folder, default report, units and agency.
''' Whenever the form becomes visible, the controls are filled from My.Settings. OK writes them
''' back, saves, sets the shared unit value and, if the main form already shows text, redraws its
''' report. Cancel only closes, so edits are dropped and reloaded next time.
''' </summary>
Public Class frmUserOptions

   Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
      FolderBrowserDialog1.ShowNewFolderButton = True
      If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
         txtDefaultSaveFolder.Text = FolderBrowserDialog1.SelectedPath
      End If
   End Sub
   Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
      Me.Close()
   End Sub

   Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

      ' The text box is hidden and filled from this setting when the dialog is shown, so the value normally
      ' round-trips unchanged.
      My.Settings.FileLocation = txtDefaultSaveFolder.Text

      ' The boxes are tested in this order, so if several are ticked the first one wins; with none
      ' ticked the stored report stays as it was.
      If chkSummary.Checked = True Then
         My.Settings.DefaultReport = "Summary"
      ElseIf chkTotalLoads.Checked = True Then
         My.Settings.DefaultReport = "Total Loads"
      ElseIf chkAppliedPressures.Checked = True Then
         My.Settings.DefaultReport = "Applied Pressures"
      ElseIf chkGeometry.Checked = True Then
         My.Settings.DefaultReport = "Computer Geometry"
      Else
      End If

      ' The shared unit value is set alongside the setting: 1 for Standard, 2 for Metric.
      If rbStandardUnits.Checked = True Then
         My.Settings.DefaultUnits = "Standard"
         unit = 1
      Else
         My.Settings.DefaultUnits = "Metric"
         unit = 2
      End If

      ' Only indexes 0 and 1 are mapped; any other selection leaves the stored agency unchanged.
      If cboAgency.SelectedIndex = 0 Then
         My.Settings.Agency = "None"
      ElseIf cboAgency.SelectedIndex = 1 Then
         My.Settings.Agency = "PennDOT"
      End If

      My.Settings.Save()

      ' An empty view means no report is shown yet, so nothing is redisplayed.
      If frmMain.rtfView.Text <> "" Then
         frmMain.DisplayReport()    'update Standard/Metric units.
      End If

      Me.Close()

   End Sub

   ''' <summary>
   ''' The controls are reloaded from saved settings each time the dialog becomes visible, not only
   ''' on first show, but not when it merely regains focus.
   ''' </summary>
   Private Sub frmUserOptions_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
      If Not Me.Visible Then Return
      txtDefaultSaveFolder.Text = My.Settings.FileLocation

      ' Any stored value other than Standard selects Metric.
      If My.Settings.DefaultUnits = "Standard" Then
         rbStandardUnits.Checked = True
      Else
         rbMetricUnits.Checked = True
      End If

      Select Case My.Settings.DefaultReport
         Case "Summary"
            chkSummary.Checked = True : chkAppliedPressures.Checked = False : chkTotalLoads.Checked = False : chkGeometry.Checked = False
         Case "Total Loads"
            chkSummary.Checked = False : chkAppliedPressures.Checked = False : chkTotalLoads.Checked = True : chkGeometry.Checked = False
         Case "Applied Pressures"
            chkSummary.Checked = False : chkAppliedPressures.Checked = True : chkTotalLoads.Checked = False : chkGeometry.Checked = False
         Case "Computer Geometry"
            chkSummary.Checked = False : chkAppliedPressures.Checked = False : chkTotalLoads.Checked = False : chkGeometry.Checked = True
         ' An unrecognised report name clears all four boxes, so pressing OK would then keep the
         ' saved value.
         Case Else
            chkSummary.Checked = False : chkAppliedPressures.Checked = False : chkTotalLoads.Checked = False : chkGeometry.Checked = False
      End Select

      ' Other agency values leave the combo box selection as it was.
      Select Case My.Settings.Agency
         Case "None"
            cboAgency.SelectedIndex = 0
         Case "PennDOT"
            cboAgency.SelectedIndex = 1
      End Select

   End Sub
End Class
