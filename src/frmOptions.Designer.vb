<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdReturnNoSave As System.Windows.Forms.Button
	Public WithEvents cmdSaveReturn As System.Windows.Forms.Button
	Public WithEvents cmdSaveExecute As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdReturnNoSave = New System.Windows.Forms.Button
		Me.cmdSaveReturn = New System.Windows.Forms.Button
		Me.cmdSaveExecute = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.ToolTip1.Active = True
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Pipecar - Options"
		Me.ClientSize = New System.Drawing.Size(265, 195)
		Me.Location = New System.Drawing.Point(193, 158)
		Me.ControlBox = False
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = True
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmOptions"
		Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.CancelButton = Me.cmdCancel
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.Size = New System.Drawing.Size(233, 33)
		Me.cmdCancel.Location = New System.Drawing.Point(16, 152)
		Me.cmdCancel.TabIndex = 3
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.CausesValidation = True
		Me.cmdCancel.Enabled = True
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.TabStop = True
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdReturnNoSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdReturnNoSave.Text = "Return to Main Menu Without Saving"
		Me.cmdReturnNoSave.Size = New System.Drawing.Size(233, 33)
		Me.cmdReturnNoSave.Location = New System.Drawing.Point(16, 104)
		Me.cmdReturnNoSave.TabIndex = 2
		Me.cmdReturnNoSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReturnNoSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReturnNoSave.CausesValidation = True
		Me.cmdReturnNoSave.Enabled = True
		Me.cmdReturnNoSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReturnNoSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReturnNoSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReturnNoSave.TabStop = True
		Me.cmdReturnNoSave.Name = "cmdReturnNoSave"
		Me.cmdSaveReturn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSaveReturn.Text = "Save Input and Return to Main Menu"
		Me.cmdSaveReturn.Size = New System.Drawing.Size(233, 33)
		Me.cmdSaveReturn.Location = New System.Drawing.Point(16, 56)
		Me.cmdSaveReturn.TabIndex = 1
		Me.cmdSaveReturn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveReturn.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveReturn.CausesValidation = True
		Me.cmdSaveReturn.Enabled = True
		Me.cmdSaveReturn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveReturn.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveReturn.TabStop = True
		Me.cmdSaveReturn.Name = "cmdSaveReturn"
		Me.cmdSaveExecute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSaveExecute.Text = "Save Input and Execute PIPECAR"
		Me.cmdSaveExecute.Size = New System.Drawing.Size(233, 33)
		Me.cmdSaveExecute.Location = New System.Drawing.Point(16, 8)
		Me.cmdSaveExecute.TabIndex = 0
		Me.cmdSaveExecute.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveExecute.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveExecute.CausesValidation = True
		Me.cmdSaveExecute.Enabled = True
		Me.cmdSaveExecute.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveExecute.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveExecute.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveExecute.TabStop = True
		Me.cmdSaveExecute.Name = "cmdSaveExecute"
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdReturnNoSave)
		Me.Controls.Add(cmdSaveReturn)
		Me.Controls.Add(cmdSaveExecute)
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
