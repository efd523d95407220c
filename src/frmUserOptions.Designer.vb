<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbReportOptions = New System.Windows.Forms.GroupBox
        Me.chkGeometry = New System.Windows.Forms.RadioButton
        Me.chkAppliedPressures = New System.Windows.Forms.RadioButton
        Me.chkTotalLoads = New System.Windows.Forms.RadioButton
        Me.chkSummary = New System.Windows.Forms.RadioButton
        Me.gbDefaultSaveLocation = New System.Windows.Forms.GroupBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtDefaultSaveFolder = New System.Windows.Forms.TextBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.gbUnits = New System.Windows.Forms.GroupBox
        Me.rbMetricUnits = New System.Windows.Forms.RadioButton
        Me.rbStandardUnits = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.gbAgency = New System.Windows.Forms.GroupBox
        Me.cboAgency = New System.Windows.Forms.ComboBox
        Me.gbReportOptions.SuspendLayout()
        Me.gbDefaultSaveLocation.SuspendLayout()
        Me.gbUnits.SuspendLayout()
        Me.gbAgency.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbReportOptions
        '
        Me.gbReportOptions.Controls.Add(Me.chkGeometry)
        Me.gbReportOptions.Controls.Add(Me.chkAppliedPressures)
        Me.gbReportOptions.Controls.Add(Me.chkTotalLoads)
        Me.gbReportOptions.Controls.Add(Me.chkSummary)
        Me.gbReportOptions.Location = New System.Drawing.Point(15, 11)
        Me.gbReportOptions.Margin = New System.Windows.Forms.Padding(2)
        Me.gbReportOptions.Name = "gbReportOptions"
        Me.gbReportOptions.Padding = New System.Windows.Forms.Padding(2)
        Me.gbReportOptions.Size = New System.Drawing.Size(322, 111)
        Me.gbReportOptions.TabIndex = 0
        Me.gbReportOptions.TabStop = False
        Me.gbReportOptions.Text = " Reporting Options "
        '
        'chkGeometry
        '
        Me.chkGeometry.AutoSize = True
        Me.chkGeometry.Location = New System.Drawing.Point(40, 83)
        Me.chkGeometry.Name = "chkGeometry"
        Me.chkGeometry.Size = New System.Drawing.Size(243, 17)
        Me.chkGeometry.TabIndex = 7
        Me.chkGeometry.TabStop = True
        Me.chkGeometry.Text = "Computer Model Geometry and Displacements"
        Me.chkGeometry.UseVisualStyleBackColor = True
        '
        'chkAppliedPressures
        '
        Me.chkAppliedPressures.AutoSize = True
        Me.chkAppliedPressures.Location = New System.Drawing.Point(40, 61)
        Me.chkAppliedPressures.Name = "chkAppliedPressures"
        Me.chkAppliedPressures.Size = New System.Drawing.Size(231, 17)
        Me.chkAppliedPressures.TabIndex = 6
        Me.chkAppliedPressures.TabStop = True
        Me.chkAppliedPressures.Text = "Applied Pressures and Service Load Forces"
        Me.chkAppliedPressures.UseVisualStyleBackColor = True
        '
        'chkTotalLoads
        '
        Me.chkTotalLoads.AutoSize = True
        Me.chkTotalLoads.Location = New System.Drawing.Point(40, 38)
        Me.chkTotalLoads.Name = "chkTotalLoads"
        Me.chkTotalLoads.Size = New System.Drawing.Size(231, 17)
        Me.chkTotalLoads.TabIndex = 5
        Me.chkTotalLoads.TabStop = True
        Me.chkTotalLoads.Text = "Total Loads, Ultimate Forces Design Tables"
        Me.chkTotalLoads.UseVisualStyleBackColor = True
        '
        'chkSummary
        '
        Me.chkSummary.AutoSize = True
        Me.chkSummary.Location = New System.Drawing.Point(40, 15)
        Me.chkSummary.Name = "chkSummary"
        Me.chkSummary.Size = New System.Drawing.Size(68, 17)
        Me.chkSummary.TabIndex = 4
        Me.chkSummary.TabStop = True
        Me.chkSummary.Text = "Summary"
        Me.chkSummary.UseVisualStyleBackColor = True
        '
        'gbDefaultSaveLocation
        '
        Me.gbDefaultSaveLocation.Controls.Add(Me.btnBrowse)
        Me.gbDefaultSaveLocation.Controls.Add(Me.txtDefaultSaveFolder)
        Me.gbDefaultSaveLocation.Enabled = False
        Me.gbDefaultSaveLocation.Location = New System.Drawing.Point(14, 171)
        Me.gbDefaultSaveLocation.Margin = New System.Windows.Forms.Padding(2)
        Me.gbDefaultSaveLocation.Name = "gbDefaultSaveLocation"
        Me.gbDefaultSaveLocation.Padding = New System.Windows.Forms.Padding(2)
        Me.gbDefaultSaveLocation.Size = New System.Drawing.Size(547, 54)
        Me.gbDefaultSaveLocation.TabIndex = 1
        Me.gbDefaultSaveLocation.TabStop = False
        Me.gbDefaultSaveLocation.Text = "PipeCar Default File Location"
        Me.gbDefaultSaveLocation.Visible = False
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(456, 20)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(2)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(74, 20)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        Me.btnBrowse.Visible = False
        '
        'txtDefaultSaveFolder
        '
        Me.txtDefaultSaveFolder.Location = New System.Drawing.Point(16, 20)
        Me.txtDefaultSaveFolder.Margin = New System.Windows.Forms.Padding(2)
        Me.txtDefaultSaveFolder.Name = "txtDefaultSaveFolder"
        Me.txtDefaultSaveFolder.ReadOnly = True
        Me.txtDefaultSaveFolder.Size = New System.Drawing.Size(436, 20)
        Me.txtDefaultSaveFolder.TabIndex = 0
        Me.txtDefaultSaveFolder.Visible = False
        '
        'gbUnits
        '
        Me.gbUnits.Controls.Add(Me.rbMetricUnits)
        Me.gbUnits.Controls.Add(Me.rbStandardUnits)
        Me.gbUnits.Location = New System.Drawing.Point(348, 11)
        Me.gbUnits.Margin = New System.Windows.Forms.Padding(2)
        Me.gbUnits.Name = "gbUnits"
        Me.gbUnits.Padding = New System.Windows.Forms.Padding(2)
        Me.gbUnits.Size = New System.Drawing.Size(214, 56)
        Me.gbUnits.TabIndex = 5
        Me.gbUnits.TabStop = False
        Me.gbUnits.Text = " Project Units "
        '
        'rbMetricUnits
        '
        Me.rbMetricUnits.AutoSize = True
        Me.rbMetricUnits.Location = New System.Drawing.Point(42, 35)
        Me.rbMetricUnits.Margin = New System.Windows.Forms.Padding(2)
        Me.rbMetricUnits.Name = "rbMetricUnits"
        Me.rbMetricUnits.Size = New System.Drawing.Size(81, 17)
        Me.rbMetricUnits.TabIndex = 1
        Me.rbMetricUnits.TabStop = True
        Me.rbMetricUnits.Text = "Metric Units"
        Me.rbMetricUnits.UseVisualStyleBackColor = True
        '
        'rbStandardUnits
        '
        Me.rbStandardUnits.AutoSize = True
        Me.rbStandardUnits.Location = New System.Drawing.Point(42, 17)
        Me.rbStandardUnits.Margin = New System.Windows.Forms.Padding(2)
        Me.rbStandardUnits.Name = "rbStandardUnits"
        Me.rbStandardUnits.Size = New System.Drawing.Size(125, 17)
        Me.rbStandardUnits.TabIndex = 0
        Me.rbStandardUnits.TabStop = True
        Me.rbStandardUnits.Text = "U.S. Customary Units"
        Me.rbStandardUnits.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(497, 99)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(431, 99)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 23)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
        '
        'gbAgency
        '
        Me.gbAgency.Controls.Add(Me.cboAgency)
        Me.gbAgency.Location = New System.Drawing.Point(84, 147)
        Me.gbAgency.Name = "gbAgency"
        Me.gbAgency.Size = New System.Drawing.Size(214, 50)
        Me.gbAgency.TabIndex = 8
        Me.gbAgency.TabStop = False
        Me.gbAgency.Text = "Agency"
        Me.gbAgency.Visible = False
        '
        'cboAgency
        '
        Me.cboAgency.FormattingEnabled = True
        Me.cboAgency.Items.AddRange(New Object() {"None", "PennDOT"})
        Me.cboAgency.Location = New System.Drawing.Point(19, 18)
        Me.cboAgency.Name = "cboAgency"
        Me.cboAgency.Size = New System.Drawing.Size(178, 21)
        Me.cboAgency.TabIndex = 0
        '
        'frmUserOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(573, 132)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbAgency)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gbUnits)
        Me.Controls.Add(Me.gbDefaultSaveLocation)
        Me.Controls.Add(Me.gbReportOptions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpProvider1.SetHelpKeyword(Me, "User_Options.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmUserOptions"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Options"
        Me.gbReportOptions.ResumeLayout(False)
        Me.gbReportOptions.PerformLayout()
        Me.gbDefaultSaveLocation.ResumeLayout(False)
        Me.gbDefaultSaveLocation.PerformLayout()
        Me.gbUnits.ResumeLayout(False)
        Me.gbUnits.PerformLayout()
        Me.gbAgency.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbReportOptions As System.Windows.Forms.GroupBox
    Friend WithEvents gbDefaultSaveLocation As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtDefaultSaveFolder As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents gbUnits As System.Windows.Forms.GroupBox
    Friend WithEvents rbMetricUnits As System.Windows.Forms.RadioButton
    Friend WithEvents rbStandardUnits As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkGeometry As System.Windows.Forms.RadioButton
    Friend WithEvents chkAppliedPressures As System.Windows.Forms.RadioButton
    Friend WithEvents chkTotalLoads As System.Windows.Forms.RadioButton
    Friend WithEvents chkSummary As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents gbAgency As System.Windows.Forms.GroupBox
    Friend WithEvents cboAgency As System.Windows.Forms.ComboBox
End Class
