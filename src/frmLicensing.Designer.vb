<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicensing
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
        Me.lblLicenseState = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblLicenseState
        '
        Me.lblLicenseState.Location = New System.Drawing.Point(12, 12)
        Me.lblLicenseState.Name = "lblLicenseState"
        Me.lblLicenseState.Size = New System.Drawing.Size(360, 60)
        Me.lblLicenseState.Text = ""
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(282, 80)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.Text = "Close"
        '
        'frmLicensing
        '
        Me.ClientSize = New System.Drawing.Size(384, 117)
        Me.Controls.Add(Me.lblLicenseState)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLicensing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Licensing"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents lblLicenseState As System.Windows.Forms.Label
    Public WithEvents btnClose As System.Windows.Forms.Button
End Class
