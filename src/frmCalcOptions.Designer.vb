<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalcOptions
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
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._Option1_0 = New System.Windows.Forms.RadioButton()
        Me._Option1_1 = New System.Windows.Forms.RadioButton()
        Me._Option1_2 = New System.Windows.Forms.RadioButton()
        Me._Option1_3 = New System.Windows.Forms.RadioButton()
        Me.cmdOkay = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me._Option1_0)
        Me.Frame1.Controls.Add(Me._Option1_1)
        Me.Frame1.Controls.Add(Me._Option1_2)
        Me.Frame1.Controls.Add(Me._Option1_3)
        Me.Frame1.Location = New System.Drawing.Point(12, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(240, 130)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Report"
        '
        '_Option1_0
        '
        Me._Option1_0.Checked = True
        Me._Option1_0.Location = New System.Drawing.Point(12, 20)
        Me._Option1_0.Name = "_Option1_0"
        Me._Option1_0.Size = New System.Drawing.Size(210, 22)
        Me._Option1_0.TabIndex = 0
        Me._Option1_0.TabStop = True
        Me._Option1_0.Text = "Summary"
        '
        '_Option1_1
        '
        Me._Option1_1.Location = New System.Drawing.Point(12, 46)
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.Size = New System.Drawing.Size(210, 22)
        Me._Option1_1.TabIndex = 1
        Me._Option1_1.Text = "Total Loads"
        '
        '_Option1_2
        '
        Me._Option1_2.Location = New System.Drawing.Point(12, 72)
        Me._Option1_2.Name = "_Option1_2"
        Me._Option1_2.Size = New System.Drawing.Size(210, 22)
        Me._Option1_2.TabIndex = 2
        Me._Option1_2.Text = "Applied Pressures"
        '
        '_Option1_3
        '
        Me._Option1_3.Location = New System.Drawing.Point(12, 98)
        Me._Option1_3.Name = "_Option1_3"
        Me._Option1_3.Size = New System.Drawing.Size(210, 22)
        Me._Option1_3.TabIndex = 3
        Me._Option1_3.Text = "Computer Geometry"
        '
        'cmdOkay
        '
        Me.cmdOkay.Location = New System.Drawing.Point(177, 150)
        Me.cmdOkay.Name = "cmdOkay"
        Me.cmdOkay.Size = New System.Drawing.Size(75, 25)
        Me.cmdOkay.TabIndex = 1
        Me.cmdOkay.Text = "OK"
        '
        'frmCalcOptions
        '
        Me.AcceptButton = Me.cmdOkay
        Me.ClientSize = New System.Drawing.Size(264, 187)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdOkay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCalcOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Report Options"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_2 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_3 As System.Windows.Forms.RadioButton
    Public WithEvents cmdOkay As System.Windows.Forms.Button
End Class
