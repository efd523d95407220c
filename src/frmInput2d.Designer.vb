<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInput2d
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
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents txtDLAPD As System.Windows.Forms.TextBox
	Public WithEvents txtDLAPA As System.Windows.Forms.TextBox
	Public WithEvents txtLLM As System.Windows.Forms.TextBox
	Public WithEvents lblDLAPD As System.Windows.Forms.Label
	Public WithEvents lblDLAPA As System.Windows.Forms.Label
	Public WithEvents lblLLM As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInput2d))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdOK = New System.Windows.Forms.Button
		Me.txtDLAPD = New System.Windows.Forms.TextBox
		Me.txtDLAPA = New System.Windows.Forms.TextBox
		Me.txtLLM = New System.Windows.Forms.TextBox
		Me.lblDLAPD = New System.Windows.Forms.Label
		Me.lblDLAPA = New System.Windows.Forms.Label
		Me.lblLLM = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.SuspendLayout()
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(384, 168)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(89, 33)
		Me.cmdOK.TabIndex = 11
		Me.cmdOK.Text = "Continue"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'txtDLAPD
		'
		Me.txtDLAPD.AcceptsReturn = True
		Me.txtDLAPD.BackColor = System.Drawing.SystemColors.Window
		Me.txtDLAPD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDLAPD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDLAPD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDLAPD.Location = New System.Drawing.Point(336, 64)
		Me.txtDLAPD.MaxLength = 0
		Me.txtDLAPD.Name = "txtDLAPD"
		Me.txtDLAPD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDLAPD.Size = New System.Drawing.Size(81, 20)
		Me.txtDLAPD.TabIndex = 6
		Me.txtDLAPD.Tag = "2"
		'
		'txtDLAPA
		'
		Me.txtDLAPA.AcceptsReturn = True
		Me.txtDLAPA.BackColor = System.Drawing.SystemColors.Window
		Me.txtDLAPA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDLAPA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDLAPA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDLAPA.Location = New System.Drawing.Point(336, 88)
		Me.txtDLAPA.MaxLength = 0
		Me.txtDLAPA.Name = "txtDLAPA"
		Me.txtDLAPA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDLAPA.Size = New System.Drawing.Size(81, 20)
		Me.txtDLAPA.TabIndex = 9
		Me.txtDLAPA.Tag = "2"
		'
		'txtLLM
		'
		Me.txtLLM.AcceptsReturn = True
		Me.txtLLM.BackColor = System.Drawing.SystemColors.Window
		Me.txtLLM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLLM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLLM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLLM.Location = New System.Drawing.Point(336, 40)
		Me.txtLLM.MaxLength = 0
		Me.txtLLM.Name = "txtLLM"
		Me.txtLLM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLLM.Size = New System.Drawing.Size(81, 20)
		Me.txtLLM.TabIndex = 5
		Me.txtLLM.Tag = "5"
		'
		'lblDLAPD
		'
		Me.lblDLAPD.BackColor = System.Drawing.SystemColors.Control
		Me.lblDLAPD.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDLAPD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDLAPD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDLAPD.Location = New System.Drawing.Point(424, 64)
		Me.lblDLAPD.Name = "lblDLAPD"
		Me.lblDLAPD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDLAPD.Size = New System.Drawing.Size(41, 17)
		Me.lblDLAPD.TabIndex = 10
		'
		'lblDLAPA
		'
		Me.lblDLAPA.BackColor = System.Drawing.SystemColors.Control
		Me.lblDLAPA.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDLAPA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDLAPA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDLAPA.Location = New System.Drawing.Point(424, 88)
		Me.lblDLAPA.Name = "lblDLAPA"
		Me.lblDLAPA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDLAPA.Size = New System.Drawing.Size(41, 17)
		Me.lblDLAPA.TabIndex = 8
		'
		'lblLLM
		'
		Me.lblLLM.BackColor = System.Drawing.SystemColors.Control
		Me.lblLLM.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLLM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLLM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLLM.Location = New System.Drawing.Point(424, 40)
		Me.lblLLM.Name = "lblLLM"
		Me.lblLLM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLLM.Size = New System.Drawing.Size(41, 17)
		Me.lblLLM.TabIndex = 7
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(32, 128)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(433, 49)
		Me.Label5.TabIndex = 4
		Me.Label5.Text = resources.GetString("Label5.Text")
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(24, 64)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(241, 19)
		Me.Label4.TabIndex = 3
		Me.Label4.Text = "Distribution Length Along Pipe Diameter:"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(24, 88)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(241, 19)
		Me.Label3.TabIndex = 2
		Me.Label3.Text = "Distribution Length Along Pipe Axis:"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(24, 40)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(145, 19)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "Live Load Magnitude:"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(153, 17)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = """Other"" Live Load"
		'
		'HelpProvider1
		'
		Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
		'
		'frmInput2d
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(490, 210)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.txtDLAPD)
		Me.Controls.Add(Me.txtDLAPA)
		Me.Controls.Add(Me.txtLLM)
		Me.Controls.Add(Me.lblDLAPD)
		Me.Controls.Add(Me.lblDLAPA)
		Me.Controls.Add(Me.lblLLM)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HelpProvider1.SetHelpKeyword(Me, "Other_Live_Load.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(275, 294)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmInput2d"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Pipecar - Other"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region 
End Class
