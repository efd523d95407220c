<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInput2b
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent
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
	Public WithEvents txtSoilD As System.Windows.Forms.TextBox
	Public WithEvents lblSoilD As System.Windows.Forms.Label
	Public WithEvents lblSoilUnit As System.Windows.Forms.Label
	Public WithEvents fraSLD As System.Windows.Forms.GroupBox
	Public WithEvents txtDoF As System.Windows.Forms.TextBox
	Public WithEvents txtFD As System.Windows.Forms.TextBox
	Public WithEvents txtPH As System.Windows.Forms.TextBox
	Public WithEvents lblDoF As System.Windows.Forms.Label
	Public WithEvents _lblFLD_0 As System.Windows.Forms.Label
	Public WithEvents lblFD As System.Windows.Forms.Label
	Public WithEvents _lblFLD_1 As System.Windows.Forms.Label
	Public WithEvents lblPH As System.Windows.Forms.Label
	Public WithEvents _lblFLD_2 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents fraFLD As System.Windows.Forms.GroupBox
	Public WithEvents cmdLLP As System.Windows.Forms.Button
	Public WithEvents CmbType As System.Windows.Forms.ComboBox
	Public WithEvents txtType As System.Windows.Forms.TextBox
	Public WithEvents cboLLT As System.Windows.Forms.ComboBox
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents lblTypeUnit As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents fraLLD As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents lblFLD As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Friend WithEvents btnNext As System.Windows.Forms.Button
	Friend WithEvents btnPrevious As System.Windows.Forms.Button
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents chkLaneLoad As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInput2b))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdLLP = New System.Windows.Forms.Button()
        Me.fraSLD = New System.Windows.Forms.GroupBox()
        Me.txtSoilD = New System.Windows.Forms.TextBox()
        Me.lblSoilD = New System.Windows.Forms.Label()
        Me.lblSoilUnit = New System.Windows.Forms.Label()
        Me.fraFLD = New System.Windows.Forms.GroupBox()
        Me.txtDoF = New System.Windows.Forms.TextBox()
        Me.txtFD = New System.Windows.Forms.TextBox()
        Me.txtPH = New System.Windows.Forms.TextBox()
        Me.lblDoF = New System.Windows.Forms.Label()
        Me._lblFLD_0 = New System.Windows.Forms.Label()
        Me.lblFD = New System.Windows.Forms.Label()
        Me._lblFLD_1 = New System.Windows.Forms.Label()
        Me.lblPH = New System.Windows.Forms.Label()
        Me._lblFLD_2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.fraLLD = New System.Windows.Forms.GroupBox()
        Me.chkLaneLoad = New System.Windows.Forms.CheckBox()
        Me.CmbType = New System.Windows.Forms.ComboBox()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.cboLLT = New System.Windows.Forms.ComboBox()
        Me.lblType = New System.Windows.Forms.Label()
        Me.lblTypeUnit = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.lblFLD = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.fraSLD.SuspendLayout()
        Me.fraFLD.SuspendLayout()
        Me.fraLLD.SuspendLayout()
        CType(Me.lblFLD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdLLP
        '
        Me.cmdLLP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLLP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLLP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLLP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLLP.Location = New System.Drawing.Point(312, 24)
        Me.cmdLLP.Name = "cmdLLP"
        Me.cmdLLP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLLP.Size = New System.Drawing.Size(49, 21)
        Me.cmdLLP.TabIndex = 26
        Me.cmdLLP.Text = "LLP"
        Me.ToolTip1.SetToolTip(Me.cmdLLP, "Show Live Load Parameter Form")
        Me.cmdLLP.UseVisualStyleBackColor = False
        '
        'fraSLD
        '
        Me.fraSLD.BackColor = System.Drawing.SystemColors.Control
        Me.fraSLD.Controls.Add(Me.txtSoilD)
        Me.fraSLD.Controls.Add(Me.lblSoilD)
        Me.fraSLD.Controls.Add(Me.lblSoilUnit)
        Me.fraSLD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSLD.Location = New System.Drawing.Point(12, 12)
        Me.fraSLD.Name = "fraSLD"
        Me.fraSLD.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSLD.Size = New System.Drawing.Size(233, 57)
        Me.fraSLD.TabIndex = 21
        Me.fraSLD.TabStop = False
        Me.fraSLD.Text = "SOIL LOAD DATA:"
        '
        'txtSoilD
        '
        Me.txtSoilD.AcceptsReturn = True
        Me.txtSoilD.BackColor = System.Drawing.SystemColors.Window
        Me.txtSoilD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSoilD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoilD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSoilD.Location = New System.Drawing.Point(120, 24)
        Me.txtSoilD.MaxLength = 0
        Me.txtSoilD.Name = "txtSoilD"
        Me.txtSoilD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSoilD.Size = New System.Drawing.Size(65, 20)
        Me.txtSoilD.TabIndex = 0
        Me.txtSoilD.Tag = "15"
        '
        'lblSoilD
        '
        Me.lblSoilD.BackColor = System.Drawing.SystemColors.Control
        Me.lblSoilD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSoilD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoilD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoilD.Location = New System.Drawing.Point(8, 24)
        Me.lblSoilD.Name = "lblSoilD"
        Me.lblSoilD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSoilD.Size = New System.Drawing.Size(107, 17)
        Me.lblSoilD.TabIndex = 23
        Me.lblSoilD.Text = "Soil Unit Weight:"
        '
        'lblSoilUnit
        '
        Me.lblSoilUnit.BackColor = System.Drawing.SystemColors.Control
        Me.lblSoilUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSoilUnit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoilUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSoilUnit.Location = New System.Drawing.Point(192, 24)
        Me.lblSoilUnit.Name = "lblSoilUnit"
        Me.lblSoilUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSoilUnit.Size = New System.Drawing.Size(33, 17)
        Me.lblSoilUnit.TabIndex = 22
        '
        'fraFLD
        '
        Me.fraFLD.BackColor = System.Drawing.SystemColors.Control
        Me.fraFLD.Controls.Add(Me.txtDoF)
        Me.fraFLD.Controls.Add(Me.txtFD)
        Me.fraFLD.Controls.Add(Me.txtPH)
        Me.fraFLD.Controls.Add(Me.lblDoF)
        Me.fraFLD.Controls.Add(Me._lblFLD_0)
        Me.fraFLD.Controls.Add(Me.lblFD)
        Me.fraFLD.Controls.Add(Me._lblFLD_1)
        Me.fraFLD.Controls.Add(Me.lblPH)
        Me.fraFLD.Controls.Add(Me._lblFLD_2)
        Me.fraFLD.Controls.Add(Me.Label7)
        Me.fraFLD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraFLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraFLD.Location = New System.Drawing.Point(256, 12)
        Me.fraFLD.Name = "fraFLD"
        Me.fraFLD.Padding = New System.Windows.Forms.Padding(0)
        Me.fraFLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraFLD.Size = New System.Drawing.Size(233, 121)
        Me.fraFLD.TabIndex = 13
        Me.fraFLD.TabStop = False
        Me.fraFLD.Text = "FLUID LOAD DATA:"
        '
        'txtDoF
        '
        Me.txtDoF.AcceptsReturn = True
        Me.txtDoF.BackColor = System.Drawing.SystemColors.Window
        Me.txtDoF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDoF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDoF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDoF.Location = New System.Drawing.Point(120, 24)
        Me.txtDoF.MaxLength = 0
        Me.txtDoF.Name = "txtDoF"
        Me.txtDoF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDoF.Size = New System.Drawing.Size(65, 20)
        Me.txtDoF.TabIndex = 1
        Me.txtDoF.Tag = "2"
        '
        'txtFD
        '
        Me.txtFD.AcceptsReturn = True
        Me.txtFD.BackColor = System.Drawing.SystemColors.Window
        Me.txtFD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFD.Location = New System.Drawing.Point(120, 48)
        Me.txtFD.MaxLength = 0
        Me.txtFD.Name = "txtFD"
        Me.txtFD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFD.Size = New System.Drawing.Size(65, 20)
        Me.txtFD.TabIndex = 2
        Me.txtFD.Tag = "15"
        '
        'txtPH
        '
        Me.txtPH.AcceptsReturn = True
        Me.txtPH.BackColor = System.Drawing.SystemColors.Window
        Me.txtPH.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPH.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPH.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPH.Location = New System.Drawing.Point(120, 72)
        Me.txtPH.MaxLength = 0
        Me.txtPH.Name = "txtPH"
        Me.txtPH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPH.Size = New System.Drawing.Size(65, 20)
        Me.txtPH.TabIndex = 3
        Me.txtPH.Tag = "3"
        '
        'lblDoF
        '
        Me.lblDoF.BackColor = System.Drawing.SystemColors.Control
        Me.lblDoF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDoF.Location = New System.Drawing.Point(8, 24)
        Me.lblDoF.Name = "lblDoF"
        Me.lblDoF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoF.Size = New System.Drawing.Size(129, 17)
        Me.lblDoF.TabIndex = 20
        Me.lblDoF.Text = "Depth Of Fluid:"
        '
        '_lblFLD_0
        '
        Me._lblFLD_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblFLD_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFLD_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFLD_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFLD.SetIndex(Me._lblFLD_0, CType(0, Short))
        Me._lblFLD_0.Location = New System.Drawing.Point(192, 24)
        Me._lblFLD_0.Name = "_lblFLD_0"
        Me._lblFLD_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFLD_0.Size = New System.Drawing.Size(33, 17)
        Me._lblFLD_0.TabIndex = 19
        '
        'lblFD
        '
        Me.lblFD.BackColor = System.Drawing.SystemColors.Control
        Me.lblFD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFD.Location = New System.Drawing.Point(8, 49)
        Me.lblFD.Name = "lblFD"
        Me.lblFD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFD.Size = New System.Drawing.Size(109, 17)
        Me.lblFD.TabIndex = 18
        Me.lblFD.Text = "Fluid Unit Weight:"
        '
        '_lblFLD_1
        '
        Me._lblFLD_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFLD_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFLD_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFLD_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFLD.SetIndex(Me._lblFLD_1, CType(1, Short))
        Me._lblFLD_1.Location = New System.Drawing.Point(192, 48)
        Me._lblFLD_1.Name = "_lblFLD_1"
        Me._lblFLD_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFLD_1.Size = New System.Drawing.Size(33, 17)
        Me._lblFLD_1.TabIndex = 17
        '
        'lblPH
        '
        Me.lblPH.BackColor = System.Drawing.SystemColors.Control
        Me.lblPH.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPH.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPH.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPH.Location = New System.Drawing.Point(8, 72)
        Me.lblPH.Name = "lblPH"
        Me.lblPH.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPH.Size = New System.Drawing.Size(129, 17)
        Me.lblPH.TabIndex = 16
        Me.lblPH.Text = "Pressure Head:"
        '
        '_lblFLD_2
        '
        Me._lblFLD_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblFLD_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFLD_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFLD_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFLD.SetIndex(Me._lblFLD_2, CType(2, Short))
        Me._lblFLD_2.Location = New System.Drawing.Point(192, 72)
        Me._lblFLD_2.Name = "_lblFLD_2"
        Me._lblFLD_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFLD_2.Size = New System.Drawing.Size(33, 17)
        Me._lblFLD_2.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(137, 17)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "(For Circular Pipe Only)"
        '
        'fraLLD
        '
        Me.fraLLD.BackColor = System.Drawing.SystemColors.Control
        Me.fraLLD.Controls.Add(Me.chkLaneLoad)
        Me.fraLLD.Controls.Add(Me.cmdLLP)
        Me.fraLLD.Controls.Add(Me.CmbType)
        Me.fraLLD.Controls.Add(Me.txtType)
        Me.fraLLD.Controls.Add(Me.cboLLT)
        Me.fraLLD.Controls.Add(Me.lblType)
        Me.fraLLD.Controls.Add(Me.lblTypeUnit)
        Me.fraLLD.Controls.Add(Me.Label8)
        Me.fraLLD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraLLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraLLD.Location = New System.Drawing.Point(12, 139)
        Me.fraLLD.Name = "fraLLD"
        Me.fraLLD.Padding = New System.Windows.Forms.Padding(0)
        Me.fraLLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLLD.Size = New System.Drawing.Size(513, 209)
        Me.fraLLD.TabIndex = 11
        Me.fraLLD.TabStop = False
        Me.fraLLD.Text = "LIVE LOAD DATA:"
        '
        'chkLaneLoad
        '
        Me.chkLaneLoad.AutoSize = True
        Me.chkLaneLoad.Location = New System.Drawing.Point(379, 27)
        Me.chkLaneLoad.Name = "chkLaneLoad"
        Me.chkLaneLoad.Size = New System.Drawing.Size(126, 18)
        Me.chkLaneLoad.TabIndex = 27
        Me.chkLaneLoad.Text = "Include Lane Load"
        Me.chkLaneLoad.UseVisualStyleBackColor = True
        '
        'CmbType
        '
        Me.CmbType.BackColor = System.Drawing.SystemColors.Window
        Me.CmbType.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmbType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmbType.Items.AddRange(New Object() {"HS20 = 71", "CL-625 = HS25 = 89", "CL-750 = HS32 = 114"})
        Me.CmbType.Location = New System.Drawing.Point(144, 108)
        Me.CmbType.Name = "CmbType"
        Me.CmbType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmbType.Size = New System.Drawing.Size(129, 22)
        Me.CmbType.TabIndex = 5
        Me.CmbType.Visible = False
        '
        'txtType
        '
        Me.txtType.AcceptsReturn = True
        Me.txtType.BackColor = System.Drawing.SystemColors.Window
        Me.txtType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtType.Location = New System.Drawing.Point(144, 108)
        Me.txtType.MaxLength = 3
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtType.Size = New System.Drawing.Size(73, 20)
        Me.txtType.TabIndex = 6
        Me.txtType.Visible = False
        '
        'cboLLT
        '
        Me.cboLLT.BackColor = System.Drawing.SystemColors.Window
        Me.cboLLT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLLT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLLT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLLT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLLT.Items.AddRange(New Object() {"HIGHWAY", "COOPER SERIES", "AIRCRAFT OR OTHER", "NONE"})
        Me.cboLLT.Location = New System.Drawing.Point(144, 24)
        Me.cboLLT.Name = "cboLLT"
        Me.cboLLT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLLT.Size = New System.Drawing.Size(145, 22)
        Me.cboLLT.TabIndex = 4
        '
        'lblType
        '
        Me.lblType.AutoEllipsis = True
        Me.lblType.BackColor = System.Drawing.SystemColors.Control
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(8, 56)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(481, 49)
        Me.lblType.TabIndex = 24
        '
        'lblTypeUnit
        '
        Me.lblTypeUnit.BackColor = System.Drawing.SystemColors.Control
        Me.lblTypeUnit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTypeUnit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTypeUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTypeUnit.Location = New System.Drawing.Point(376, 88)
        Me.lblTypeUnit.Name = "lblTypeUnit"
        Me.lblTypeUnit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTypeUnit.Size = New System.Drawing.Size(33, 17)
        Me.lblTypeUnit.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(113, 17)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Live Load Type:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(437, 363)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(88, 23)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.Location = New System.Drawing.Point(343, 363)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(88, 23)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnNext.Image = My.Resources.Resources.NavigateForward_6271
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNext.Location = New System.Drawing.Point(437, 367)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(88, 23)
        Me.btnNext.TabIndex = 54
        Me.btnNext.Text = "&Next"
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrevious.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnPrevious.Image = My.Resources.Resources.NavigateBackwards_6270
        Me.btnPrevious.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrevious.Location = New System.Drawing.Point(343, 367)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(88, 23)
        Me.btnPrevious.TabIndex = 53
        Me.btnPrevious.Text = "&Previous"
        Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
        '
        'frmInput2b
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(540, 408)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.fraSLD)
        Me.Controls.Add(Me.fraFLD)
        Me.Controls.Add(Me.fraLLD)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpProvider1.SetHelpKeyword(Me, "Live_Loads.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(202, 97)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInput2b"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Live Loads"
        Me.fraSLD.ResumeLayout(False)
        Me.fraSLD.PerformLayout()
        Me.fraFLD.ResumeLayout(False)
        Me.fraFLD.PerformLayout()
        Me.fraLLD.ResumeLayout(False)
        Me.fraLLD.PerformLayout()
        CType(Me.lblFLD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
