<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDef2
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
	Public WithEvents txtFD As System.Windows.Forms.TextBox
	Public WithEvents txtDoF As System.Windows.Forms.TextBox
	Public WithEvents _lblFLDUnit_0 As System.Windows.Forms.Label
	Public WithEvents lblFD As System.Windows.Forms.Label
	Public WithEvents _lblFLDUnit_1 As System.Windows.Forms.Label
	Public WithEvents lblDoF As System.Windows.Forms.Label
	Public WithEvents fraFLD As System.Windows.Forms.GroupBox
    Public WithEvents cmdPrevious As System.Windows.Forms.Button
    Public WithEvents cmdNextPage As System.Windows.Forms.Button
    Public WithEvents cmdMainMenu As System.Windows.Forms.Button
    Public WithEvents txtLPC As System.Windows.Forms.TextBox
	Public WithEvents txtBRWPW As System.Windows.Forms.TextBox
	Public WithEvents txtBRWSWL As System.Windows.Forms.TextBox
	Public WithEvents _lblULSUnit_5 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents _lblULSUnit_4 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtLA As System.Windows.Forms.TextBox
	Public WithEvents txtBASWL As System.Windows.Forms.TextBox
	Public WithEvents txtBAPW As System.Windows.Forms.TextBox
	Public WithEvents _lblRLSUnit_2 As System.Windows.Forms.Label
	Public WithEvents _lblRLSUnit_1 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents _lblRLSUnit_0 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtLS As System.Windows.Forms.TextBox
	Public WithEvents txtSSIF As System.Windows.Forms.TextBox
	Public WithEvents txtSoilD As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblSoilUnit As System.Windows.Forms.Label
	Public WithEvents lblSoilD As System.Windows.Forms.Label
	Public WithEvents fraSLD As System.Windows.Forms.GroupBox
	Public WithEvents lblFLDUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblRLSUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents lblULSUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDef2))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraFLD = New System.Windows.Forms.GroupBox
		Me.txtFD = New System.Windows.Forms.TextBox
		Me.txtDoF = New System.Windows.Forms.TextBox
		Me._lblFLDUnit_0 = New System.Windows.Forms.Label
		Me.lblFD = New System.Windows.Forms.Label
		Me._lblFLDUnit_1 = New System.Windows.Forms.Label
		Me.lblDoF = New System.Windows.Forms.Label
		Me.cmdPrevious = New System.Windows.Forms.Button
		Me.cmdNextPage = New System.Windows.Forms.Button
		Me.cmdMainMenu = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.txtLPC = New System.Windows.Forms.TextBox
		Me.txtBRWPW = New System.Windows.Forms.TextBox
		Me.txtBRWSWL = New System.Windows.Forms.TextBox
		Me._lblULSUnit_5 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me._lblULSUnit_4 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtLA = New System.Windows.Forms.TextBox
		Me.txtBASWL = New System.Windows.Forms.TextBox
		Me.txtBAPW = New System.Windows.Forms.TextBox
		Me._lblRLSUnit_2 = New System.Windows.Forms.Label
		Me._lblRLSUnit_1 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me._lblRLSUnit_0 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.fraSLD = New System.Windows.Forms.GroupBox
		Me.txtLS = New System.Windows.Forms.TextBox
		Me.txtSSIF = New System.Windows.Forms.TextBox
		Me.txtSoilD = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblSoilUnit = New System.Windows.Forms.Label
		Me.lblSoilD = New System.Windows.Forms.Label
		Me.lblFLDUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblRLSUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblULSUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.fraFLD.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.fraSLD.SuspendLayout()
		CType(Me.lblFLDUnit, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblRLSUnit, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblULSUnit, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraFLD
		'
		Me.fraFLD.BackColor = System.Drawing.SystemColors.Control
		Me.fraFLD.Controls.Add(Me.txtFD)
		Me.fraFLD.Controls.Add(Me.txtDoF)
		Me.fraFLD.Controls.Add(Me._lblFLDUnit_0)
		Me.fraFLD.Controls.Add(Me.lblFD)
		Me.fraFLD.Controls.Add(Me._lblFLDUnit_1)
		Me.fraFLD.Controls.Add(Me.lblDoF)
		Me.fraFLD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraFLD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraFLD.Location = New System.Drawing.Point(421, 122)
		Me.fraFLD.Name = "fraFLD"
		Me.fraFLD.Padding = New System.Windows.Forms.Padding(0)
		Me.fraFLD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraFLD.Size = New System.Drawing.Size(393, 111)
		Me.fraFLD.TabIndex = 34
		Me.fraFLD.TabStop = False
		Me.fraFLD.Text = "FLUID LOAD DATA:"
		'
		'txtFD
		'
		Me.txtFD.AcceptsReturn = True
		Me.txtFD.BackColor = System.Drawing.SystemColors.Window
		Me.txtFD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFD.Location = New System.Drawing.Point(118, 48)
		Me.txtFD.MaxLength = 0
		Me.txtFD.Name = "txtFD"
		Me.txtFD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFD.Size = New System.Drawing.Size(77, 20)
		Me.txtFD.TabIndex = 12
		'
		'txtDoF
		'
		Me.txtDoF.AcceptsReturn = True
		Me.txtDoF.BackColor = System.Drawing.SystemColors.Window
		Me.txtDoF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDoF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDoF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDoF.Location = New System.Drawing.Point(118, 24)
		Me.txtDoF.MaxLength = 0
		Me.txtDoF.Name = "txtDoF"
		Me.txtDoF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDoF.Size = New System.Drawing.Size(77, 20)
		Me.txtDoF.TabIndex = 11
		'
		'_lblFLDUnit_0
		'
		Me._lblFLDUnit_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblFLDUnit_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFLDUnit_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblFLDUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFLDUnit.SetIndex(Me._lblFLDUnit_0, CType(0, Short))
		Me._lblFLDUnit_0.Location = New System.Drawing.Point(200, 48)
		Me._lblFLDUnit_0.Name = "_lblFLDUnit_0"
		Me._lblFLDUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFLDUnit_0.Size = New System.Drawing.Size(33, 17)
		Me._lblFLDUnit_0.TabIndex = 38
		'
		'lblFD
		'
		Me.lblFD.BackColor = System.Drawing.SystemColors.Control
		Me.lblFD.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFD.Location = New System.Drawing.Point(8, 48)
		Me.lblFD.Name = "lblFD"
		Me.lblFD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFD.Size = New System.Drawing.Size(109, 17)
		Me.lblFD.TabIndex = 37
		Me.lblFD.Text = "Fluid Unit Weight:"
		'
		'_lblFLDUnit_1
		'
		Me._lblFLDUnit_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblFLDUnit_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblFLDUnit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblFLDUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFLDUnit.SetIndex(Me._lblFLDUnit_1, CType(1, Short))
		Me._lblFLDUnit_1.Location = New System.Drawing.Point(197, 24)
		Me._lblFLDUnit_1.Name = "_lblFLDUnit_1"
		Me._lblFLDUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblFLDUnit_1.Size = New System.Drawing.Size(76, 17)
		Me._lblFLDUnit_1.TabIndex = 36
		'
		'lblDoF
		'
		Me.lblDoF.BackColor = System.Drawing.SystemColors.Control
		Me.lblDoF.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDoF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDoF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDoF.Location = New System.Drawing.Point(8, 24)
		Me.lblDoF.Name = "lblDoF"
		Me.lblDoF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDoF.Size = New System.Drawing.Size(129, 17)
		Me.lblDoF.TabIndex = 35
		Me.lblDoF.Text = "Depth Of Fluid:"
		'
		'cmdPrevious
		'
		Me.cmdPrevious.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrevious.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrevious.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrevious.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrevious.Location = New System.Drawing.Point(289, 291)
		Me.cmdPrevious.Name = "cmdPrevious"
		Me.cmdPrevious.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrevious.Size = New System.Drawing.Size(113, 33)
		Me.cmdPrevious.TabIndex = 14
		Me.cmdPrevious.Text = "<<Previous Page"
		Me.cmdPrevious.UseVisualStyleBackColor = False
		Me.cmdPrevious.Visible = False
		'
		'cmdNextPage
		'
		Me.cmdNextPage.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNextPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdNextPage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdNextPage.Location = New System.Drawing.Point(631, 246)
		Me.cmdNextPage.Name = "cmdNextPage"
		Me.cmdNextPage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNextPage.Size = New System.Drawing.Size(88, 23)
		Me.cmdNextPage.TabIndex = 15
		Me.cmdNextPage.Text = "&Ok"
		Me.cmdNextPage.UseVisualStyleBackColor = False
		'
		'cmdMainMenu
		'
		Me.cmdMainMenu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMainMenu.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdMainMenu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdMainMenu.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMainMenu.Location = New System.Drawing.Point(725, 246)
		Me.cmdMainMenu.Name = "cmdMainMenu"
		Me.cmdMainMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMainMenu.Size = New System.Drawing.Size(88, 23)
		Me.cmdMainMenu.TabIndex = 16
		Me.cmdMainMenu.Text = "&Cancel"
		Me.cmdMainMenu.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txtLPC)
		Me.Frame2.Controls.Add(Me.txtBRWPW)
		Me.Frame2.Controls.Add(Me.txtBRWSWL)
		Me.Frame2.Controls.Add(Me._lblULSUnit_5)
		Me.Frame2.Controls.Add(Me.Label9)
		Me.Frame2.Controls.Add(Me.Label8)
		Me.Frame2.Controls.Add(Me.Label7)
		Me.Frame2.Controls.Add(Me._lblULSUnit_4)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(22, 122)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(393, 111)
		Me.Frame2.TabIndex = 28
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "UNIFORM LOAD SYSTEM PARAMETERS:"
		'
		'txtLPC
		'
		Me.txtLPC.AcceptsReturn = True
		Me.txtLPC.BackColor = System.Drawing.SystemColors.Window
		Me.txtLPC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLPC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLPC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLPC.Location = New System.Drawing.Point(256, 66)
		Me.txtLPC.MaxLength = 0
		Me.txtLPC.Name = "txtLPC"
		Me.txtLPC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLPC.Size = New System.Drawing.Size(81, 20)
		Me.txtLPC.TabIndex = 9
		'
		'txtBRWPW
		'
		Me.txtBRWPW.AcceptsReturn = True
		Me.txtBRWPW.BackColor = System.Drawing.SystemColors.Window
		Me.txtBRWPW.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBRWPW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBRWPW.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBRWPW.Location = New System.Drawing.Point(256, 45)
		Me.txtBRWPW.MaxLength = 0
		Me.txtBRWPW.Name = "txtBRWPW"
		Me.txtBRWPW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBRWPW.Size = New System.Drawing.Size(81, 20)
		Me.txtBRWPW.TabIndex = 8
		'
		'txtBRWSWL
		'
		Me.txtBRWSWL.AcceptsReturn = True
		Me.txtBRWSWL.BackColor = System.Drawing.SystemColors.Window
		Me.txtBRWSWL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBRWSWL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBRWSWL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBRWSWL.Location = New System.Drawing.Point(256, 24)
		Me.txtBRWSWL.MaxLength = 0
		Me.txtBRWSWL.Name = "txtBRWSWL"
		Me.txtBRWSWL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBRWSWL.Size = New System.Drawing.Size(81, 20)
		Me.txtBRWSWL.TabIndex = 7
		'
		'_lblULSUnit_5
		'
		Me._lblULSUnit_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblULSUnit_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblULSUnit_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblULSUnit_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblULSUnit.SetIndex(Me._lblULSUnit_5, CType(5, Short))
		Me._lblULSUnit_5.Location = New System.Drawing.Point(340, 26)
		Me._lblULSUnit_5.Name = "_lblULSUnit_5"
		Me._lblULSUnit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblULSUnit_5.Size = New System.Drawing.Size(33, 17)
		Me._lblULSUnit_5.TabIndex = 39
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 68)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(169, 17)
		Me.Label9.TabIndex = 32
		Me.Label9.Text = "Lateral Pressure Coefficient:"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 45)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(217, 17)
		Me.Label8.TabIndex = 31
		Me.Label8.Text = "Bottom Reaction Width (Pipe Weight):"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 24)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(249, 17)
		Me.Label7.TabIndex = 30
		Me.Label7.Text = "Bottom Reaction Width (Soil, Water, Live):"
		'
		'_lblULSUnit_4
		'
		Me._lblULSUnit_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblULSUnit_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblULSUnit_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblULSUnit_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblULSUnit.SetIndex(Me._lblULSUnit_4, CType(4, Short))
		Me._lblULSUnit_4.Location = New System.Drawing.Point(340, 45)
		Me._lblULSUnit_4.Name = "_lblULSUnit_4"
		Me._lblULSUnit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblULSUnit_4.Size = New System.Drawing.Size(33, 17)
		Me._lblULSUnit_4.TabIndex = 29
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txtLA)
		Me.Frame1.Controls.Add(Me.txtBASWL)
		Me.Frame1.Controls.Add(Me.txtBAPW)
		Me.Frame1.Controls.Add(Me._lblRLSUnit_2)
		Me.Frame1.Controls.Add(Me._lblRLSUnit_1)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me._lblRLSUnit_0)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(421, 17)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(393, 99)
		Me.Frame1.TabIndex = 21
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "RADIAL LOAD SYSTEM PARAMETERS:"
		'
		'txtLA
		'
		Me.txtLA.AcceptsReturn = True
		Me.txtLA.BackColor = System.Drawing.SystemColors.Window
		Me.txtLA.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLA.Location = New System.Drawing.Point(224, 24)
		Me.txtLA.MaxLength = 0
		Me.txtLA.Name = "txtLA"
		Me.txtLA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLA.Size = New System.Drawing.Size(73, 20)
		Me.txtLA.TabIndex = 4
		'
		'txtBASWL
		'
		Me.txtBASWL.AcceptsReturn = True
		Me.txtBASWL.BackColor = System.Drawing.SystemColors.Window
		Me.txtBASWL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBASWL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBASWL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBASWL.Location = New System.Drawing.Point(224, 45)
		Me.txtBASWL.MaxLength = 0
		Me.txtBASWL.Name = "txtBASWL"
		Me.txtBASWL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBASWL.Size = New System.Drawing.Size(73, 20)
		Me.txtBASWL.TabIndex = 5
		'
		'txtBAPW
		'
		Me.txtBAPW.AcceptsReturn = True
		Me.txtBAPW.BackColor = System.Drawing.SystemColors.Window
		Me.txtBAPW.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBAPW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBAPW.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBAPW.Location = New System.Drawing.Point(224, 66)
		Me.txtBAPW.MaxLength = 0
		Me.txtBAPW.Name = "txtBAPW"
		Me.txtBAPW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBAPW.Size = New System.Drawing.Size(73, 20)
		Me.txtBAPW.TabIndex = 6
		'
		'_lblRLSUnit_2
		'
		Me._lblRLSUnit_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblRLSUnit_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRLSUnit_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRLSUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRLSUnit.SetIndex(Me._lblRLSUnit_2, CType(2, Short))
		Me._lblRLSUnit_2.Location = New System.Drawing.Point(304, 66)
		Me._lblRLSUnit_2.Name = "_lblRLSUnit_2"
		Me._lblRLSUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRLSUnit_2.Size = New System.Drawing.Size(33, 17)
		Me._lblRLSUnit_2.TabIndex = 27
		'
		'_lblRLSUnit_1
		'
		Me._lblRLSUnit_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblRLSUnit_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRLSUnit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRLSUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRLSUnit.SetIndex(Me._lblRLSUnit_1, CType(1, Short))
		Me._lblRLSUnit_1.Location = New System.Drawing.Point(304, 45)
		Me._lblRLSUnit_1.Name = "_lblRLSUnit_1"
		Me._lblRLSUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRLSUnit_1.Size = New System.Drawing.Size(33, 17)
		Me._lblRLSUnit_1.TabIndex = 26
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 24)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(129, 17)
		Me.Label6.TabIndex = 25
		Me.Label6.Text = "Load Angle (Soil):"
		'
		'_lblRLSUnit_0
		'
		Me._lblRLSUnit_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblRLSUnit_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRLSUnit_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRLSUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRLSUnit.SetIndex(Me._lblRLSUnit_0, CType(0, Short))
		Me._lblRLSUnit_0.Location = New System.Drawing.Point(304, 24)
		Me._lblRLSUnit_0.Name = "_lblRLSUnit_0"
		Me._lblRLSUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRLSUnit_0.Size = New System.Drawing.Size(33, 17)
		Me._lblRLSUnit_0.TabIndex = 24
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 45)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(201, 17)
		Me.Label4.TabIndex = 23
		Me.Label4.Text = "Bedding Angle (Soil, Water, Live):"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 66)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(169, 17)
		Me.Label3.TabIndex = 22
		Me.Label3.Text = "Bedding Angle (Pipe Weight):"
		'
		'fraSLD
		'
		Me.fraSLD.BackColor = System.Drawing.SystemColors.Control
		Me.fraSLD.Controls.Add(Me.txtLS)
		Me.fraSLD.Controls.Add(Me.txtSSIF)
		Me.fraSLD.Controls.Add(Me.txtSoilD)
		Me.fraSLD.Controls.Add(Me.Label2)
		Me.fraSLD.Controls.Add(Me.Label1)
		Me.fraSLD.Controls.Add(Me.lblSoilUnit)
		Me.fraSLD.Controls.Add(Me.lblSoilD)
		Me.fraSLD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraSLD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraSLD.Location = New System.Drawing.Point(22, 17)
		Me.fraSLD.Name = "fraSLD"
		Me.fraSLD.Padding = New System.Windows.Forms.Padding(0)
		Me.fraSLD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSLD.Size = New System.Drawing.Size(393, 99)
		Me.fraSLD.TabIndex = 0
		Me.fraSLD.TabStop = False
		Me.fraSLD.Text = "SOIL LOAD DATA:"
		'
		'txtLS
		'
		Me.txtLS.AcceptsReturn = True
		Me.txtLS.BackColor = System.Drawing.SystemColors.Window
		Me.txtLS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLS.Location = New System.Drawing.Point(224, 66)
		Me.txtLS.MaxLength = 0
		Me.txtLS.Name = "txtLS"
		Me.txtLS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLS.Size = New System.Drawing.Size(73, 20)
		Me.txtLS.TabIndex = 3
		'
		'txtSSIF
		'
		Me.txtSSIF.AcceptsReturn = True
		Me.txtSSIF.BackColor = System.Drawing.SystemColors.Window
		Me.txtSSIF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSSIF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSSIF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSSIF.Location = New System.Drawing.Point(224, 45)
		Me.txtSSIF.MaxLength = 0
		Me.txtSSIF.Name = "txtSSIF"
		Me.txtSSIF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSSIF.Size = New System.Drawing.Size(73, 20)
		Me.txtSSIF.TabIndex = 2
		'
		'txtSoilD
		'
		Me.txtSoilD.AcceptsReturn = True
		Me.txtSoilD.BackColor = System.Drawing.SystemColors.Window
		Me.txtSoilD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSoilD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSoilD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoilD.Location = New System.Drawing.Point(224, 24)
		Me.txtSoilD.MaxLength = 0
		Me.txtSoilD.Name = "txtSoilD"
		Me.txtSoilD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSoilD.Size = New System.Drawing.Size(73, 20)
		Me.txtSoilD.TabIndex = 1
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 66)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(129, 17)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "Load System (R/U/?):"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 45)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(193, 17)
		Me.Label1.TabIndex = 19
		Me.Label1.Text = "Soil-Structure Interaction Factor:"
		'
		'lblSoilUnit
		'
		Me.lblSoilUnit.BackColor = System.Drawing.SystemColors.Control
		Me.lblSoilUnit.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSoilUnit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSoilUnit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSoilUnit.Location = New System.Drawing.Point(304, 24)
		Me.lblSoilUnit.Name = "lblSoilUnit"
		Me.lblSoilUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSoilUnit.Size = New System.Drawing.Size(33, 17)
		Me.lblSoilUnit.TabIndex = 18
		'
		'lblSoilD
		'
		Me.lblSoilD.BackColor = System.Drawing.SystemColors.Control
		Me.lblSoilD.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSoilD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSoilD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSoilD.Location = New System.Drawing.Point(8, 24)
		Me.lblSoilD.Name = "lblSoilD"
		Me.lblSoilD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSoilD.Size = New System.Drawing.Size(129, 17)
		Me.lblSoilD.TabIndex = 10
		Me.lblSoilD.Text = "Soil Unit Weight:"
		'
		'HelpProvider1
		'
		Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
		'
		'frmDef2
		'
		Me.AcceptButton = Me.cmdNextPage
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdMainMenu
		Me.ClientSize = New System.Drawing.Size(839, 283)
		Me.ControlBox = False
		Me.Controls.Add(Me.fraFLD)
		Me.Controls.Add(Me.cmdPrevious)
		Me.Controls.Add(Me.cmdNextPage)
		Me.Controls.Add(Me.cmdMainMenu)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.fraSLD)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.HelpProvider1.SetHelpKeyword(Me, "Load_Data_and_Parameter_Defaults.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDef2"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Load Data and Parameter Defaults"
		Me.fraFLD.ResumeLayout(False)
		Me.fraFLD.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.fraSLD.ResumeLayout(False)
		Me.fraSLD.PerformLayout()
		CType(Me.lblFLDUnit, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblRLSUnit, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblULSUnit, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region 
End Class
