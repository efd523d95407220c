''' <summary>
''' The wizard step that chooses the project type and the agency.
''' </summary>
Friend Class frmProjectSettings

    ''' <summary>
    ''' The File menu and toolbar run the wizard (Previous and Next); the Input menu and toolbar
    ''' button get OK. Coming to this step hides the steps on either side of it.
    ''' </summary>
    Private Sub frmProjectSettings_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim bWizard As Boolean = (frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar")
        btnPrevious.Visible = bWizard
        btnNext.Visible = bWizard
        btnOk.Visible = Not bWizard

        If frmJobInformation.Visible Then frmJobInformation.Hide()
        If frmInput1a.Visible Then frmInput1a.Hide()
    End Sub

    ''' <summary>
    ''' Opened with the project type locked (Input menu), the dialog shows the open project's type
    ''' and the stored agency. The wizard keeps what frmJobInformation and the user chose.
    ''' </summary>
    Private Sub frmProjectSettings_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible And Not grpProjectType.Enabled Then
            opt3EB.Checked = frmMain.m_bThreeEdgeDesignOpen
            optDirectDesign.Checked = Not frmMain.m_bThreeEdgeDesignOpen
            cmbAgency.SelectedIndex = IIf(My.Settings.Agency = "PennDOT", 1, 0)
        End If
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        frmJobInformation.Show(frmMain)
    End Sub

    ''' <summary>
    ''' Opens the new project as OpenFile opens a file: the design flags and the status text follow
    ''' the project type, so the first report turns on the project commands.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        My.Settings.Agency = cmbAgency.Text
        frmMain.m_bThreeEdgeDesignOpen = False
        If optDirectDesign.Checked Then
            ' The pages start from the defaults as they stand once per new project; coming back
            ' to this step keeps what was entered there.
            If Not frmMain.m_bDirectDesignOpen Then
                LoadDefaults()
                frmInput1a.LoadMyDefaults()
                frmInput2c.SetCageType(0)
                frmInput2c.LoadTHICKNESSDefaults(False)
            End If
            frmMain.m_bDirectDesignOpen = True
            frmMain.tslCalcType.Text = "Direct Design"
            frmInput1a.ShowDialog(frmMain)
        Else
            frmMain.m_bDirectDesignOpen = False
            frmMain.tslCalcType.Text = "Three Edge Bearing"
            ' frm3EB loads its defaults only while no three-edge-bearing design is open, so the
            ' flag is set once the dialog is done.
            frm3EB.ShowDialog(frmMain)
            frmMain.m_bThreeEdgeDesignOpen = True
            ' Its first report turns on the project commands, as OpenFile does for an opened one.
            If frmMain.rtfView.Text <> "" Then
                With frmMain
                    .SaveToolStripMenuItem.Enabled = Not .m_bDemoMode
                    .SaveAsToolStripMenuItem.Enabled = Not .m_bDemoMode
                    .tbSaveProject.Enabled = Not .m_bDemoMode
                    .PrintMenuItem.Enabled = True
                    .PrintPreviewMenuItem.Enabled = True
                    .tbPrintProject.Enabled = True
                    .tbPrintPreview.Enabled = True
                    .CloseProjectToolStripMenuItem.Enabled = True
                    .ThreeEdgeBearingToolStripMenuItem.Enabled = True
                    .tbThreeEdgeBearing.Enabled = True
                End With
            End If
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        My.Settings.Agency = cmbAgency.Text
        frmMain.DisplayReport()
        Me.Hide()
    End Sub
End Class
