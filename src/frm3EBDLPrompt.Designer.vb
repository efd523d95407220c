<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frm3EBDLPrompt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdOkay As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents txtDLU As System.Windows.Forms.TextBox
	Public WithEvents txtDL01 As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents lblUltimate As System.Windows.Forms.Label
	Public WithEvents lbl0_01InchCrack As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdOkay = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.txtDLU = New System.Windows.Forms.TextBox
		Me.txtDL01 = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblUltimate = New System.Windows.Forms.Label
		Me.lbl0_01InchCrack = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.cmdOkay.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOkay.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOkay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOkay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOkay.Location = New System.Drawing.Point(176, 76)
		Me.cmdOkay.Name = "cmdOkay"
		Me.cmdOkay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOkay.Size = New System.Drawing.Size(73, 25)
		Me.cmdOkay.TabIndex = 2
		Me.cmdOkay.Text = "O&K"
		Me.cmdOkay.UseVisualStyleBackColor = False
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(264, 76)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Text = "Can&cel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.txtDLU.AcceptsReturn = True
		Me.txtDLU.BackColor = System.Drawing.SystemColors.Window
		Me.txtDLU.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDLU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDLU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDLU.Location = New System.Drawing.Point(172, 48)
		Me.txtDLU.MaxLength = 0
		Me.txtDLU.Name = "txtDLU"
		Me.txtDLU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDLU.Size = New System.Drawing.Size(165, 20)
		Me.txtDLU.TabIndex = 1
		Me.txtDL01.AcceptsReturn = True
		Me.txtDL01.BackColor = System.Drawing.SystemColors.Window
		Me.txtDL01.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDL01.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDL01.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDL01.Location = New System.Drawing.Point(172, 24)
		Me.txtDL01.MaxLength = 0
		Me.txtDL01.Name = "txtDL01"
		Me.txtDL01.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDL01.Size = New System.Drawing.Size(165, 20)
		Me.txtDL01.TabIndex = 0
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(4, 4)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(249, 17)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "Determine reinforcing required for specified D-load:"
		Me.lblUltimate.BackColor = System.Drawing.SystemColors.Control
		Me.lblUltimate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUltimate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUltimate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUltimate.Location = New System.Drawing.Point(4, 52)
		Me.lblUltimate.Name = "lblUltimate"
		Me.lblUltimate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUltimate.Size = New System.Drawing.Size(165, 13)
		Me.lblUltimate.TabIndex = 5
		Me.lblUltimate.Text = "Enter ultimate D-load (lbs/ft/ft)"
		Me.lblUltimate.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lbl0_01InchCrack.BackColor = System.Drawing.SystemColors.Control
		Me.lbl0_01InchCrack.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl0_01InchCrack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl0_01InchCrack.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl0_01InchCrack.Location = New System.Drawing.Point(4, 28)
		Me.lbl0_01InchCrack.Name = "lbl0_01InchCrack"
		Me.lbl0_01InchCrack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl0_01InchCrack.Size = New System.Drawing.Size(165, 17)
		Me.lbl0_01InchCrack.TabIndex = 4
		Me.lbl0_01InchCrack.Text = "Enter .254 mm D-load (lbs/ft/ft)"
		Me.lbl0_01InchCrack.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.AcceptButton = Me.cmdOkay
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(344, 108)
		Me.Controls.Add(Me.cmdOkay)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.txtDLU)
		Me.Controls.Add(Me.txtDL01)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.lblUltimate)
		Me.Controls.Add(Me.lbl0_01InchCrack)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm3EBDLPrompt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "3EB Calculation"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
