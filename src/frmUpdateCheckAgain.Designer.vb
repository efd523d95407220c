<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdateCheckAgain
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
        Me.lblCheckAgain = New System.Windows.Forms.Label()
        Me.cboCheckAgain = New System.Windows.Forms.ComboBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCheckAgain
        '
        Me.lblCheckAgain.Location = New System.Drawing.Point(12, 12)
        Me.lblCheckAgain.Name = "lblCheckAgain"
        Me.lblCheckAgain.Size = New System.Drawing.Size(300, 36)
        Me.lblCheckAgain.Text = "Check for updates again in:"
        '
        'cboCheckAgain
        '
        Me.cboCheckAgain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCheckAgain.Items.AddRange(New Object() {"1 day", "1 week", "1 month"})
        Me.cboCheckAgain.Location = New System.Drawing.Point(12, 52)
        Me.cboCheckAgain.Name = "cboCheckAgain"
        Me.cboCheckAgain.Size = New System.Drawing.Size(200, 21)
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(222, 51)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.Text = "OK"
        '
        'frmUpdateCheckAgain
        '
        Me.ClientSize = New System.Drawing.Size(324, 88)
        Me.Controls.Add(Me.lblCheckAgain)
        Me.Controls.Add(Me.cboCheckAgain)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdateCheckAgain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Renledex Pipe - Update"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents lblCheckAgain As System.Windows.Forms.Label
    Public WithEvents cboCheckAgain As System.Windows.Forms.ComboBox
    Public WithEvents btnOk As System.Windows.Forms.Button
End Class
