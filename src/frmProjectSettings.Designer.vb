<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjectSettings
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpProjectType = New System.Windows.Forms.GroupBox()
        Me.optDirectDesign = New System.Windows.Forms.RadioButton()
        Me.opt3EB = New System.Windows.Forms.RadioButton()
        Me.lblAgency = New System.Windows.Forms.Label()
        Me.cmbAgency = New System.Windows.Forms.ComboBox()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'grpProjectType
        '
        Me.grpProjectType.Location = New System.Drawing.Point(12, 12)
        Me.grpProjectType.Name = "grpProjectType"
        Me.grpProjectType.Size = New System.Drawing.Size(300, 80)
        Me.grpProjectType.Text = "Project Type"
        '
        'optDirectDesign
        '
        Me.optDirectDesign.Checked = True
        Me.optDirectDesign.Location = New System.Drawing.Point(12, 22)
        Me.optDirectDesign.Name = "optDirectDesign"
        Me.optDirectDesign.Size = New System.Drawing.Size(270, 22)
        Me.optDirectDesign.Text = "Direct Design"
        '
        'opt3EB
        '
        Me.opt3EB.Location = New System.Drawing.Point(12, 48)
        Me.opt3EB.Name = "opt3EB"
        Me.opt3EB.Size = New System.Drawing.Size(270, 22)
        Me.opt3EB.Text = "Three Edge Bearing"
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(12, 106)
        Me.lblAgency.Name = "lblAgency"
        Me.lblAgency.Size = New System.Drawing.Size(80, 18)
        Me.lblAgency.Text = "Agency:"
        '
        'cmbAgency
        '
        Me.cmbAgency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAgency.Items.AddRange(New Object() {"None", "PennDOT"})
        Me.cmbAgency.Location = New System.Drawing.Point(100, 103)
        Me.cmbAgency.Name = "cmbAgency"
        Me.cmbAgency.Size = New System.Drawing.Size(212, 21)
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(12, 140)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(90, 25)
        Me.btnPrevious.Text = "Previous"
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(124, 140)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(90, 25)
        Me.btnNext.Text = "Next"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(222, 140)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.Text = "OK"
        '
        'frmProjectSettings
        '
        Me.ClientSize = New System.Drawing.Size(324, 177)
        Me.Controls.Add(Me.grpProjectType)
        Me.grpProjectType.Controls.Add(Me.optDirectDesign)
        Me.grpProjectType.Controls.Add(Me.opt3EB)
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.cmbAgency)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProjectSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents grpProjectType As System.Windows.Forms.GroupBox
    Public WithEvents optDirectDesign As System.Windows.Forms.RadioButton
    Public WithEvents opt3EB As System.Windows.Forms.RadioButton
    Public WithEvents lblAgency As System.Windows.Forms.Label
    Public WithEvents cmbAgency As System.Windows.Forms.ComboBox
    Public WithEvents btnPrevious As System.Windows.Forms.Button
    Public WithEvents btnNext As System.Windows.Forms.Button
    Public WithEvents btnOk As System.Windows.Forms.Button
End Class
