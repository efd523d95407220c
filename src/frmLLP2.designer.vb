<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLLP2
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		AddHandler Me.Load, AddressOf frmLLP2_Load
		AddHandler Opt2.CheckedChanged, AddressOf Opt2_CheckedChanged
		AddHandler TRigid9.Leave, AddressOf TRigid9_Leave
		AddHandler TRigid6.Leave, AddressOf TRigid6_Leave
		AddHandler TRigid5.Leave, AddressOf TRigid5_Leave
		AddHandler TRigid3.Leave, AddressOf TRigid3_Leave
		AddHandler TRigid2.Leave, AddressOf TRigid2_Leave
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
	Public WithEvents optFlexible As System.Windows.Forms.RadioButton
	Public WithEvents optRigid As System.Windows.Forms.RadioButton
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents TFlexi4 As System.Windows.Forms.TextBox
	Public WithEvents TFlexi3 As System.Windows.Forms.TextBox
	Public WithEvents TFlexi2 As System.Windows.Forms.TextBox
	Public WithEvents TFlexi1 As System.Windows.Forms.TextBox
	Public WithEvents LFlexi4 As System.Windows.Forms.Label
	Public WithEvents LFlexi3 As System.Windows.Forms.Label
	Public WithEvents LFlexi2 As System.Windows.Forms.Label
	Public WithEvents LFlexi1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents TRigid9 As System.Windows.Forms.TextBox
	Public WithEvents Opt2 As System.Windows.Forms.RadioButton
	Public WithEvents Opt1 As System.Windows.Forms.RadioButton
	Public WithEvents TRigid8 As System.Windows.Forms.TextBox
	Public WithEvents TRigid7 As System.Windows.Forms.TextBox
	Public WithEvents TRigid6 As System.Windows.Forms.TextBox
	Public WithEvents TRigid5 As System.Windows.Forms.TextBox
	Public WithEvents TRigid4 As System.Windows.Forms.TextBox
	Public WithEvents TRigid3 As System.Windows.Forms.TextBox
	Public WithEvents TRigid2 As System.Windows.Forms.TextBox
	Public WithEvents TRigid1 As System.Windows.Forms.TextBox
	Public WithEvents LRigid9 As System.Windows.Forms.Label
	Public WithEvents LRigid8 As System.Windows.Forms.Label
	Public WithEvents LRigid7 As System.Windows.Forms.Label
	Public WithEvents LRigid6 As System.Windows.Forms.Label
	Public WithEvents LRigid5 As System.Windows.Forms.Label
	Public WithEvents LRigid4 As System.Windows.Forms.Label
	Public WithEvents LRigid3 As System.Windows.Forms.Label
	Public WithEvents LRigid2 As System.Windows.Forms.Label
	Public WithEvents LRigid1 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLLP2))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.optFlexible = New System.Windows.Forms.RadioButton()
        Me.optRigid = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.TFlexi4 = New System.Windows.Forms.TextBox()
        Me.TFlexi3 = New System.Windows.Forms.TextBox()
        Me.TFlexi2 = New System.Windows.Forms.TextBox()
        Me.TFlexi1 = New System.Windows.Forms.TextBox()
        Me.LFlexi4 = New System.Windows.Forms.Label()
        Me.LFlexi3 = New System.Windows.Forms.Label()
        Me.LFlexi2 = New System.Windows.Forms.Label()
        Me.LFlexi1 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TRigid9 = New System.Windows.Forms.TextBox()
        Me.Opt2 = New System.Windows.Forms.RadioButton()
        Me.Opt1 = New System.Windows.Forms.RadioButton()
        Me.TRigid8 = New System.Windows.Forms.TextBox()
        Me.TRigid7 = New System.Windows.Forms.TextBox()
        Me.TRigid6 = New System.Windows.Forms.TextBox()
        Me.TRigid5 = New System.Windows.Forms.TextBox()
        Me.TRigid4 = New System.Windows.Forms.TextBox()
        Me.TRigid3 = New System.Windows.Forms.TextBox()
        Me.TRigid2 = New System.Windows.Forms.TextBox()
        Me.TRigid1 = New System.Windows.Forms.TextBox()
        Me.LRigid9 = New System.Windows.Forms.Label()
        Me.LRigid8 = New System.Windows.Forms.Label()
        Me.LRigid7 = New System.Windows.Forms.Label()
        Me.LRigid6 = New System.Windows.Forms.Label()
        Me.LRigid5 = New System.Windows.Forms.Label()
        Me.LRigid4 = New System.Windows.Forms.Label()
        Me.LRigid3 = New System.Windows.Forms.Label()
        Me.LRigid2 = New System.Windows.Forms.Label()
        Me.LRigid1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optFlexible)
        Me.Frame3.Controls.Add(Me.optRigid)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 8)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(569, 41)
        Me.Frame3.TabIndex = 24
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Select Pavement Type"
        '
        'optFlexible
        '
        Me.optFlexible.BackColor = System.Drawing.SystemColors.Control
        Me.optFlexible.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFlexible.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlexible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFlexible.Location = New System.Drawing.Point(264, 16)
        Me.optFlexible.Name = "optFlexible"
        Me.optFlexible.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFlexible.Size = New System.Drawing.Size(137, 17)
        Me.optFlexible.TabIndex = 26
        Me.optFlexible.TabStop = True
        Me.optFlexible.Text = "Flexible or None"
        Me.optFlexible.UseVisualStyleBackColor = False
        '
        'optRigid
        '
        Me.optRigid.BackColor = System.Drawing.SystemColors.Control
        Me.optRigid.Checked = True
        Me.optRigid.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRigid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRigid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRigid.Location = New System.Drawing.Point(144, 16)
        Me.optRigid.Name = "optRigid"
        Me.optRigid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRigid.Size = New System.Drawing.Size(81, 17)
        Me.optRigid.TabIndex = 25
        Me.optRigid.TabStop = True
        Me.optRigid.Text = "Rigid"
        Me.optRigid.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.TFlexi4)
        Me.Frame2.Controls.Add(Me.TFlexi3)
        Me.Frame2.Controls.Add(Me.TFlexi2)
        Me.Frame2.Controls.Add(Me.TFlexi1)
        Me.Frame2.Controls.Add(Me.LFlexi4)
        Me.Frame2.Controls.Add(Me.LFlexi3)
        Me.Frame2.Controls.Add(Me.LFlexi2)
        Me.Frame2.Controls.Add(Me.LFlexi1)
        Me.Frame2.Enabled = False
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(328, 56)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(249, 257)
        Me.Frame2.TabIndex = 23
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Flexible Pavement or None"
        '
        'TFlexi4
        '
        Me.TFlexi4.AcceptsReturn = True
        Me.TFlexi4.BackColor = System.Drawing.SystemColors.Window
        Me.TFlexi4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFlexi4.Enabled = False
        Me.TFlexi4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFlexi4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFlexi4.Location = New System.Drawing.Point(152, 184)
        Me.TFlexi4.MaxLength = 0
        Me.TFlexi4.Name = "TFlexi4"
        Me.TFlexi4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFlexi4.Size = New System.Drawing.Size(81, 20)
        Me.TFlexi4.TabIndex = 34
        '
        'TFlexi3
        '
        Me.TFlexi3.AcceptsReturn = True
        Me.TFlexi3.BackColor = System.Drawing.SystemColors.Window
        Me.TFlexi3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFlexi3.Enabled = False
        Me.TFlexi3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFlexi3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFlexi3.Location = New System.Drawing.Point(152, 136)
        Me.TFlexi3.MaxLength = 0
        Me.TFlexi3.Name = "TFlexi3"
        Me.TFlexi3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFlexi3.Size = New System.Drawing.Size(81, 20)
        Me.TFlexi3.TabIndex = 32
        '
        'TFlexi2
        '
        Me.TFlexi2.AcceptsReturn = True
        Me.TFlexi2.BackColor = System.Drawing.SystemColors.Window
        Me.TFlexi2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFlexi2.Enabled = False
        Me.TFlexi2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFlexi2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFlexi2.Location = New System.Drawing.Point(152, 88)
        Me.TFlexi2.MaxLength = 0
        Me.TFlexi2.Name = "TFlexi2"
        Me.TFlexi2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFlexi2.Size = New System.Drawing.Size(81, 20)
        Me.TFlexi2.TabIndex = 31
        '
        'TFlexi1
        '
        Me.TFlexi1.AcceptsReturn = True
        Me.TFlexi1.BackColor = System.Drawing.SystemColors.Window
        Me.TFlexi1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFlexi1.Enabled = False
        Me.TFlexi1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFlexi1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFlexi1.Location = New System.Drawing.Point(152, 40)
        Me.TFlexi1.MaxLength = 0
        Me.TFlexi1.Name = "TFlexi1"
        Me.TFlexi1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFlexi1.Size = New System.Drawing.Size(81, 20)
        Me.TFlexi1.TabIndex = 30
        '
        'LFlexi4
        '
        Me.LFlexi4.BackColor = System.Drawing.SystemColors.Control
        Me.LFlexi4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFlexi4.Enabled = False
        Me.LFlexi4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFlexi4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFlexi4.Location = New System.Drawing.Point(16, 184)
        Me.LFlexi4.Name = "LFlexi4"
        Me.LFlexi4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFlexi4.Size = New System.Drawing.Size(121, 17)
        Me.LFlexi4.TabIndex = 33
        Me.LFlexi4.Text = "Spread Through Soil"
        '
        'LFlexi3
        '
        Me.LFlexi3.BackColor = System.Drawing.SystemColors.Control
        Me.LFlexi3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFlexi3.Enabled = False
        Me.LFlexi3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFlexi3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFlexi3.Location = New System.Drawing.Point(16, 126)
        Me.LFlexi3.Name = "LFlexi3"
        Me.LFlexi3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFlexi3.Size = New System.Drawing.Size(121, 57)
        Me.LFlexi3.TabIndex = 29
        Me.LFlexi3.Text = "Load Length at Ground Surface Perpendicular to Flow (m)"
        '
        'LFlexi2
        '
        Me.LFlexi2.BackColor = System.Drawing.SystemColors.Control
        Me.LFlexi2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFlexi2.Enabled = False
        Me.LFlexi2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFlexi2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFlexi2.Location = New System.Drawing.Point(16, 67)
        Me.LFlexi2.Name = "LFlexi2"
        Me.LFlexi2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFlexi2.Size = New System.Drawing.Size(121, 57)
        Me.LFlexi2.TabIndex = 28
        Me.LFlexi2.Text = "Load Width at Ground Surface in Direction of Flow (m)"
        '
        'LFlexi1
        '
        Me.LFlexi1.BackColor = System.Drawing.SystemColors.Control
        Me.LFlexi1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFlexi1.Enabled = False
        Me.LFlexi1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFlexi1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFlexi1.Location = New System.Drawing.Point(16, 40)
        Me.LFlexi1.Name = "LFlexi1"
        Me.LFlexi1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFlexi1.Size = New System.Drawing.Size(137, 25)
        Me.LFlexi1.TabIndex = 27
        Me.LFlexi1.Text = "Load Magnitude (kN)"
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(256, 320)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(113, 25)
        Me.cmdClose.TabIndex = 22
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TRigid9)
        Me.Frame1.Controls.Add(Me.Opt2)
        Me.Frame1.Controls.Add(Me.Opt1)
        Me.Frame1.Controls.Add(Me.TRigid8)
        Me.Frame1.Controls.Add(Me.TRigid7)
        Me.Frame1.Controls.Add(Me.TRigid6)
        Me.Frame1.Controls.Add(Me.TRigid5)
        Me.Frame1.Controls.Add(Me.TRigid4)
        Me.Frame1.Controls.Add(Me.TRigid3)
        Me.Frame1.Controls.Add(Me.TRigid2)
        Me.Frame1.Controls.Add(Me.TRigid1)
        Me.Frame1.Controls.Add(Me.LRigid9)
        Me.Frame1.Controls.Add(Me.LRigid8)
        Me.Frame1.Controls.Add(Me.LRigid7)
        Me.Frame1.Controls.Add(Me.LRigid6)
        Me.Frame1.Controls.Add(Me.LRigid5)
        Me.Frame1.Controls.Add(Me.LRigid4)
        Me.Frame1.Controls.Add(Me.LRigid3)
        Me.Frame1.Controls.Add(Me.LRigid2)
        Me.Frame1.Controls.Add(Me.LRigid1)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 56)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(313, 257)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Rigid Pavement"
        '
        'TRigid9
        '
        Me.TRigid9.AcceptsReturn = True
        Me.TRigid9.BackColor = System.Drawing.SystemColors.Window
        Me.TRigid9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid9.Location = New System.Drawing.Point(216, 104)
        Me.TRigid9.MaxLength = 0
        Me.TRigid9.Name = "TRigid9"
        Me.TRigid9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid9.Size = New System.Drawing.Size(81, 20)
        Me.TRigid9.TabIndex = 16
        '
        'Opt2
        '
        Me.Opt2.BackColor = System.Drawing.SystemColors.Control
        Me.Opt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt2.Location = New System.Drawing.Point(256, 24)
        Me.Opt2.Name = "Opt2"
        Me.Opt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt2.Size = New System.Drawing.Size(41, 17)
        Me.Opt2.TabIndex = 12
        Me.Opt2.TabStop = True
        Me.Opt2.Text = "2"
        Me.Opt2.UseVisualStyleBackColor = False
        '
        'Opt1
        '
        Me.Opt1.BackColor = System.Drawing.SystemColors.Control
        Me.Opt1.Checked = True
        Me.Opt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt1.Location = New System.Drawing.Point(216, 24)
        Me.Opt1.Name = "Opt1"
        Me.Opt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt1.Size = New System.Drawing.Size(41, 17)
        Me.Opt1.TabIndex = 11
        Me.Opt1.TabStop = True
        Me.Opt1.Text = "1"
        Me.Opt1.UseVisualStyleBackColor = False
        '
        'TRigid8
        '
        Me.TRigid8.AcceptsReturn = True
        Me.TRigid8.BackColor = System.Drawing.SystemColors.Control
        Me.TRigid8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid8.Enabled = False
        Me.TRigid8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid8.Location = New System.Drawing.Point(216, 232)
        Me.TRigid8.MaxLength = 0
        Me.TRigid8.Name = "TRigid8"
        Me.TRigid8.ReadOnly = True
        Me.TRigid8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid8.Size = New System.Drawing.Size(81, 20)
        Me.TRigid8.TabIndex = 21
        Me.TRigid8.Visible = False
        '
        'TRigid7
        '
        Me.TRigid7.AcceptsReturn = True
        Me.TRigid7.BackColor = System.Drawing.SystemColors.Control
        Me.TRigid7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid7.Location = New System.Drawing.Point(216, 214)
        Me.TRigid7.MaxLength = 0
        Me.TRigid7.Name = "TRigid7"
        Me.TRigid7.ReadOnly = True
        Me.TRigid7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid7.Size = New System.Drawing.Size(81, 20)
        Me.TRigid7.TabIndex = 20
        '
        'TRigid6
        '
        Me.TRigid6.AcceptsReturn = True
        Me.TRigid6.BackColor = System.Drawing.SystemColors.Window
        Me.TRigid6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid6.Location = New System.Drawing.Point(216, 184)
        Me.TRigid6.MaxLength = 0
        Me.TRigid6.Name = "TRigid6"
        Me.TRigid6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid6.Size = New System.Drawing.Size(81, 20)
        Me.TRigid6.TabIndex = 19
        '
        'TRigid5
        '
        Me.TRigid5.AcceptsReturn = True
        Me.TRigid5.BackColor = System.Drawing.SystemColors.Window
        Me.TRigid5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid5.Location = New System.Drawing.Point(216, 163)
        Me.TRigid5.MaxLength = 0
        Me.TRigid5.Name = "TRigid5"
        Me.TRigid5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid5.Size = New System.Drawing.Size(81, 20)
        Me.TRigid5.TabIndex = 18
        '
        'TRigid4
        '
        Me.TRigid4.AcceptsReturn = True
        Me.TRigid4.BackColor = System.Drawing.SystemColors.Control
        Me.TRigid4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid4.Location = New System.Drawing.Point(216, 135)
        Me.TRigid4.MaxLength = 0
        Me.TRigid4.Name = "TRigid4"
        Me.TRigid4.ReadOnly = True
        Me.TRigid4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid4.Size = New System.Drawing.Size(81, 20)
        Me.TRigid4.TabIndex = 17
        '
        'TRigid3
        '
        Me.TRigid3.AcceptsReturn = True
        Me.TRigid3.BackColor = System.Drawing.SystemColors.Window
        Me.TRigid3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid3.Location = New System.Drawing.Point(216, 79)
        Me.TRigid3.MaxLength = 0
        Me.TRigid3.Name = "TRigid3"
        Me.TRigid3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid3.Size = New System.Drawing.Size(81, 20)
        Me.TRigid3.TabIndex = 15
        '
        'TRigid2
        '
        Me.TRigid2.AcceptsReturn = True
        Me.TRigid2.BackColor = System.Drawing.SystemColors.Window
        Me.TRigid2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid2.Enabled = False
        Me.TRigid2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid2.Location = New System.Drawing.Point(216, 61)
        Me.TRigid2.MaxLength = 0
        Me.TRigid2.Name = "TRigid2"
        Me.TRigid2.Text = "0"
        Me.TRigid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid2.Size = New System.Drawing.Size(81, 20)
        Me.TRigid2.TabIndex = 14
        '
        'TRigid1
        '
        Me.TRigid1.AcceptsReturn = True
        Me.TRigid1.BackColor = System.Drawing.SystemColors.Window
        Me.TRigid1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRigid1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRigid1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRigid1.Location = New System.Drawing.Point(216, 43)
        Me.TRigid1.MaxLength = 0
        Me.TRigid1.Name = "TRigid1"
        Me.TRigid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRigid1.Size = New System.Drawing.Size(81, 20)
        Me.TRigid1.TabIndex = 13
        '
        'LRigid9
        '
        Me.LRigid9.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid9.Location = New System.Drawing.Point(16, 97)
        Me.LRigid9.Name = "LRigid9"
        Me.LRigid9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid9.Size = New System.Drawing.Size(177, 30)
        Me.LRigid9.TabIndex = 5
        Me.LRigid9.Text = "Compressive Strength of Pavement"
        '
        'LRigid8
        '
        Me.LRigid8.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid8.Enabled = False
        Me.LRigid8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid8.Location = New System.Drawing.Point(16, 232)
        Me.LRigid8.Name = "LRigid8"
        Me.LRigid8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid8.Size = New System.Drawing.Size(185, 17)
        Me.LRigid8.TabIndex = 10
        Me.LRigid8.Text = "Distance Between Loads"
        Me.LRigid8.Visible = False
        '
        'LRigid7
        '
        Me.LRigid7.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid7.Location = New System.Drawing.Point(16, 214)
        Me.LRigid7.Name = "LRigid7"
        Me.LRigid7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid7.Size = New System.Drawing.Size(193, 17)
        Me.LRigid7.TabIndex = 9
        Me.LRigid7.Text = "Radius of Stiffness (mm)"
        '
        'LRigid6
        '
        Me.LRigid6.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid6.Location = New System.Drawing.Point(16, 181)
        Me.LRigid6.Name = "LRigid6"
        Me.LRigid6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid6.Size = New System.Drawing.Size(185, 32)
        Me.LRigid6.TabIndex = 8
        Me.LRigid6.Text = "Soil Modulus of Subgrade Reaction (MN/m3)"
        '
        'LRigid5
        '
        Me.LRigid5.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid5.Location = New System.Drawing.Point(16, 162)
        Me.LRigid5.Name = "LRigid5"
        Me.LRigid5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid5.Size = New System.Drawing.Size(193, 17)
        Me.LRigid5.TabIndex = 7
        Me.LRigid5.Text = "Poisson's Ratio for Pavement"
        '
        'LRigid4
        '
        Me.LRigid4.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid4.Location = New System.Drawing.Point(16, 128)
        Me.LRigid4.Name = "LRigid4"
        Me.LRigid4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid4.Size = New System.Drawing.Size(193, 33)
        Me.LRigid4.TabIndex = 6
        Me.LRigid4.Text = "Pavement Modulus of Elasticity (MPa)"
        '
        'LRigid3
        '
        Me.LRigid3.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid3.Location = New System.Drawing.Point(16, 79)
        Me.LRigid3.Name = "LRigid3"
        Me.LRigid3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid3.Size = New System.Drawing.Size(193, 17)
        Me.LRigid3.TabIndex = 4
        Me.LRigid3.Text = "Pavement Thickness (mm)"
        '
        'LRigid2
        '
        Me.LRigid2.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid2.Enabled = False
        Me.LRigid2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid2.Location = New System.Drawing.Point(16, 60)
        Me.LRigid2.Name = "LRigid2"
        Me.LRigid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid2.Size = New System.Drawing.Size(193, 17)
        Me.LRigid2.TabIndex = 3
        Me.LRigid2.Text = "Spacing Between Loads (m)"
        '
        'LRigid1
        '
        Me.LRigid1.BackColor = System.Drawing.SystemColors.Control
        Me.LRigid1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRigid1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRigid1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRigid1.Location = New System.Drawing.Point(16, 42)
        Me.LRigid1.Name = "LRigid1"
        Me.LRigid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRigid1.Size = New System.Drawing.Size(185, 17)
        Me.LRigid1.TabIndex = 2
        Me.LRigid1.Text = "Wheel Load (kN)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(193, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Number of Loads"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
        '
        'frmLLP2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(591, 350)
        Me.ControlBox = False
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "AIRCRAFT_OR_OTHER_Live_Load_Parameters.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLLP2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AIRCRAFT OR OTHER Live Load Parameters"
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region
End Class
