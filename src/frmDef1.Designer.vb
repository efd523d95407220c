<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDef1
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
		Public WithEvents cbDesign As System.Windows.Forms.ComboBox
		Public WithEvents optIP As System.Windows.Forms.RadioButton
		Public WithEvents optSI As System.Windows.Forms.RadioButton
	Public WithEvents fraType As System.Windows.Forms.GroupBox
	Public WithEvents cmdNextPage As System.Windows.Forms.Button
	Public WithEvents txtLCWF As System.Windows.Forms.TextBox
	Public WithEvents txtRTPF As System.Windows.Forms.TextBox
	Public WithEvents txtSPF As System.Windows.Forms.TextBox
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents txtFlexure As System.Windows.Forms.TextBox
	Public WithEvents txtDiaTen As System.Windows.Forms.TextBox
	Public WithEvents txtRadTen As System.Windows.Forms.TextBox
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents fraSRF As System.Windows.Forms.GroupBox
	Public WithEvents txtIPTm As System.Windows.Forms.TextBox
	Public WithEvents txtIPT As System.Windows.Forms.TextBox
	Public WithEvents txtLLTm As System.Windows.Forms.TextBox
	Public WithEvents txtLLMSm As System.Windows.Forms.TextBox
	Public WithEvents txtDLTm As System.Windows.Forms.TextBox
	Public WithEvents txtDLMSm As System.Windows.Forms.TextBox
	Public WithEvents txtDLMS As System.Windows.Forms.TextBox
	Public WithEvents txtDLT As System.Windows.Forms.TextBox
	Public WithEvents txtLLMS As System.Windows.Forms.TextBox
	Public WithEvents txtLLT As System.Windows.Forms.TextBox
    Public WithEvents txtEV As System.Windows.Forms.TextBox
    Public WithEvents txtEVm As System.Windows.Forms.TextBox
    Public WithEvents txtEVT As System.Windows.Forms.TextBox
    Public WithEvents txtEVTm As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lblModifier As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtDCS As System.Windows.Forms.TextBox
	Public WithEvents txtSRYS As System.Windows.Forms.TextBox
	Public WithEvents txtRType As System.Windows.Forms.TextBox
	Public WithEvents txtLayers As System.Windows.Forms.TextBox
	Public WithEvents txtConDens As System.Windows.Forms.TextBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents _lblMatUnit_0 As System.Windows.Forms.Label
	Public WithEvents _lblMatUnit_1 As System.Windows.Forms.Label
	Public WithEvents _lblMatUnit_2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdMainMenu As System.Windows.Forms.Button
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents lblMatUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDef1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cbDesign = New System.Windows.Forms.ComboBox
		Me.fraType = New System.Windows.Forms.GroupBox
		Me.optSI = New System.Windows.Forms.RadioButton
		Me.optIP = New System.Windows.Forms.RadioButton
		Me.cmdNextPage = New System.Windows.Forms.Button
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.txtLCWF = New System.Windows.Forms.TextBox
		Me.txtRTPF = New System.Windows.Forms.TextBox
		Me.txtSPF = New System.Windows.Forms.TextBox
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.fraSRF = New System.Windows.Forms.GroupBox
		Me.txtFlexure = New System.Windows.Forms.TextBox
		Me.txtDiaTen = New System.Windows.Forms.TextBox
		Me.txtRadTen = New System.Windows.Forms.TextBox
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.txtIPTm = New System.Windows.Forms.TextBox
		Me.txtDLMSm = New System.Windows.Forms.TextBox
		Me.txtDLMS = New System.Windows.Forms.TextBox
		Me.txtIPT = New System.Windows.Forms.TextBox
		Me.txtLLMSm = New System.Windows.Forms.TextBox
		Me.lblModifier = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtDLTm = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtLLTm = New System.Windows.Forms.TextBox
		Me.txtLLMS = New System.Windows.Forms.TextBox
		Me.txtDLT = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtLLT = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtDCS = New System.Windows.Forms.TextBox
		Me.txtSRYS = New System.Windows.Forms.TextBox
		Me.txtRType = New System.Windows.Forms.TextBox
		Me.txtLayers = New System.Windows.Forms.TextBox
		Me.txtConDens = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me._lblMatUnit_0 = New System.Windows.Forms.Label
		Me._lblMatUnit_1 = New System.Windows.Forms.Label
		Me._lblMatUnit_2 = New System.Windows.Forms.Label
		Me.cmdMainMenu = New System.Windows.Forms.Button
		Me.Label5 = New System.Windows.Forms.Label
		Me.lblTitle = New System.Windows.Forms.Label
		Me.lblMatUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.fraType.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.fraSRF.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.lblMatUnit, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cbDesign
		'
		Me.cbDesign.BackColor = System.Drawing.SystemColors.Window
		Me.cbDesign.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbDesign.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbDesign.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbDesign.Items.AddRange(New Object() {"Standard", "CHBDC", "LRFD 4th Ed.", "LRFD 8th Ed."})
		Me.cbDesign.Location = New System.Drawing.Point(176, 37)
		Me.cbDesign.Name = "cbDesign"
		Me.cbDesign.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbDesign.Size = New System.Drawing.Size(153, 22)
		Me.cbDesign.TabIndex = 45
		'
		'fraType
		'
		Me.fraType.BackColor = System.Drawing.SystemColors.Control
		Me.fraType.Controls.Add(Me.optSI)
		Me.fraType.Controls.Add(Me.optIP)
		Me.fraType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraType.Location = New System.Drawing.Point(210, 502)
		Me.fraType.Name = "fraType"
		Me.fraType.Padding = New System.Windows.Forms.Padding(0)
		Me.fraType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraType.Size = New System.Drawing.Size(329, 41)
		Me.fraType.TabIndex = 43
		Me.fraType.TabStop = False
		Me.fraType.Visible = False
		'
		'optSI
		'
		Me.optSI.BackColor = System.Drawing.SystemColors.Control
		Me.optSI.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSI.Location = New System.Drawing.Point(198, -464)
		Me.optSI.Name = "optSI"
		Me.optSI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSI.Size = New System.Drawing.Size(145, 17)
		Me.optSI.TabIndex = 1
		Me.optSI.TabStop = True
		Me.optSI.Text = "SI Unit File"
		Me.optSI.UseVisualStyleBackColor = False
		'
		'optIP
		'
		Me.optIP.BackColor = System.Drawing.SystemColors.Control
		Me.optIP.Checked = True
		Me.optIP.Cursor = System.Windows.Forms.Cursors.Default
		Me.optIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optIP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optIP.Location = New System.Drawing.Point(176, 16)
		Me.optIP.Name = "optIP"
		Me.optIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optIP.Size = New System.Drawing.Size(145, 17)
		Me.optIP.TabIndex = 2
		Me.optIP.TabStop = True
		Me.optIP.Text = "Imperial Unit File"
		Me.optIP.UseVisualStyleBackColor = False
		'
		'cmdNextPage
		'
		Me.cmdNextPage.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdNextPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdNextPage.Location = New System.Drawing.Point(542, 348)
		Me.cmdNextPage.Name = "cmdNextPage"
		Me.cmdNextPage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdNextPage.Size = New System.Drawing.Size(88, 23)
		Me.cmdNextPage.TabIndex = 18
		Me.cmdNextPage.Text = "&Ok"
		Me.cmdNextPage.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.txtLCWF)
		Me.Frame3.Controls.Add(Me.txtRTPF)
		Me.Frame3.Controls.Add(Me.txtSPF)
		Me.Frame3.Controls.Add(Me.Label19)
		Me.Frame3.Controls.Add(Me.Label20)
		Me.Frame3.Controls.Add(Me.Label21)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(363, 252)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(361, 90)
		Me.Frame3.TabIndex = 39
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "PROCESS FACTORS:"
		'
		'txtLCWF
		'
		Me.txtLCWF.AcceptsReturn = True
		Me.txtLCWF.BackColor = System.Drawing.SystemColors.Window
		Me.txtLCWF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLCWF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLCWF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLCWF.Location = New System.Drawing.Point(200, 16)
		Me.txtLCWF.MaxLength = 0
		Me.txtLCWF.Name = "txtLCWF"
		Me.txtLCWF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLCWF.Size = New System.Drawing.Size(73, 20)
		Me.txtLCWF.TabIndex = 15
		'
		'txtRTPF
		'
		Me.txtRTPF.AcceptsReturn = True
		Me.txtRTPF.BackColor = System.Drawing.SystemColors.Window
		Me.txtRTPF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRTPF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRTPF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRTPF.Location = New System.Drawing.Point(200, 37)
		Me.txtRTPF.MaxLength = 0
		Me.txtRTPF.Name = "txtRTPF"
		Me.txtRTPF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRTPF.Size = New System.Drawing.Size(73, 20)
		Me.txtRTPF.TabIndex = 16
		'
		'txtSPF
		'
		Me.txtSPF.AcceptsReturn = True
		Me.txtSPF.BackColor = System.Drawing.SystemColors.Window
		Me.txtSPF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSPF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSPF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSPF.Location = New System.Drawing.Point(200, 58)
		Me.txtSPF.MaxLength = 0
		Me.txtSPF.Name = "txtSPF"
		Me.txtSPF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSPF.Size = New System.Drawing.Size(73, 20)
		Me.txtSPF.TabIndex = 17
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(8, 16)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(169, 19)
		Me.Label19.TabIndex = 42
		Me.Label19.Text = "Limiting Crack Width Factor:"
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(8, 37)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(185, 19)
		Me.Label20.TabIndex = 41
		Me.Label20.Text = "Radial Tension Process Factor:"
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(8, 58)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(185, 19)
		Me.Label21.TabIndex = 40
		Me.Label21.Text = "Shear Process Factor:"
		'
		'fraSRF
		'
		Me.fraSRF.BackColor = System.Drawing.SystemColors.Control
		Me.fraSRF.Controls.Add(Me.txtFlexure)
		Me.fraSRF.Controls.Add(Me.txtDiaTen)
		Me.fraSRF.Controls.Add(Me.txtRadTen)
		Me.fraSRF.Controls.Add(Me.Label16)
		Me.fraSRF.Controls.Add(Me.Label17)
		Me.fraSRF.Controls.Add(Me.Label18)
		Me.fraSRF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraSRF.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraSRF.Location = New System.Drawing.Point(24, 252)
		Me.fraSRF.Name = "fraSRF"
		Me.fraSRF.Padding = New System.Windows.Forms.Padding(0)
		Me.fraSRF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSRF.Size = New System.Drawing.Size(329, 90)
		Me.fraSRF.TabIndex = 35
		Me.fraSRF.TabStop = False
		Me.fraSRF.Text = "PHI FACTORS:"
		'
		'txtFlexure
		'
		Me.txtFlexure.AcceptsReturn = True
		Me.txtFlexure.BackColor = System.Drawing.SystemColors.Window
		Me.txtFlexure.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFlexure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFlexure.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFlexure.Location = New System.Drawing.Point(200, 16)
		Me.txtFlexure.MaxLength = 0
		Me.txtFlexure.Name = "txtFlexure"
		Me.txtFlexure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFlexure.Size = New System.Drawing.Size(73, 20)
		Me.txtFlexure.TabIndex = 12
		'
		'txtDiaTen
		'
		Me.txtDiaTen.AcceptsReturn = True
		Me.txtDiaTen.BackColor = System.Drawing.SystemColors.Window
		Me.txtDiaTen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDiaTen.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDiaTen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDiaTen.Location = New System.Drawing.Point(200, 37)
		Me.txtDiaTen.MaxLength = 0
		Me.txtDiaTen.Name = "txtDiaTen"
		Me.txtDiaTen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDiaTen.Size = New System.Drawing.Size(73, 20)
		Me.txtDiaTen.TabIndex = 13
		'
		'txtRadTen
		'
		Me.txtRadTen.AcceptsReturn = True
		Me.txtRadTen.BackColor = System.Drawing.SystemColors.Window
		Me.txtRadTen.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRadTen.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRadTen.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRadTen.Location = New System.Drawing.Point(200, 58)
		Me.txtRadTen.MaxLength = 0
		Me.txtRadTen.Name = "txtRadTen"
		Me.txtRadTen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRadTen.Size = New System.Drawing.Size(73, 20)
		Me.txtRadTen.TabIndex = 14
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(8, 16)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(169, 19)
		Me.Label16.TabIndex = 38
		Me.Label16.Text = "Flexure:"
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(8, 36)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(169, 19)
		Me.Label17.TabIndex = 37
		Me.Label17.Text = "Diagonal Tension:"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(8, 56)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(169, 19)
		Me.Label18.TabIndex = 36
		Me.Label18.Text = "Radial Tension:"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txtIPTm)
		Me.Frame2.Controls.Add(Me.txtDLMSm)
		Me.Frame2.Controls.Add(Me.txtDLMS)
		Me.Frame2.Controls.Add(Me.txtIPT)
		Me.Frame2.Controls.Add(Me.txtLLMSm)
		Me.Frame2.Controls.Add(Me.lblModifier)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Controls.Add(Me.Label4)
		Me.Frame2.Controls.Add(Me.txtDLTm)
		Me.Frame2.Controls.Add(Me.Label3)
		Me.Frame2.Controls.Add(Me.Label7)
		Me.Frame2.Controls.Add(Me.txtLLTm)
		Me.Frame2.Controls.Add(Me.txtLLMS)
		Me.Frame2.Controls.Add(Me.txtDLT)
		Me.Frame2.Controls.Add(Me.Label2)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.Controls.Add(Me.txtLLT)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(363, 76)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(361, 149)
		Me.Frame2.TabIndex = 30
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "LOAD FACTORS AND MODIFIERS:"
		'
		'txtIPTm
		'
		Me.txtIPTm.AcceptsReturn = True
		Me.txtIPTm.BackColor = System.Drawing.SystemColors.Window
		Me.txtIPTm.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIPTm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIPTm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIPTm.Location = New System.Drawing.Point(272, 120)
		Me.txtIPTm.MaxLength = 0
		Me.txtIPTm.Name = "txtIPTm"
		Me.txtIPTm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIPTm.Size = New System.Drawing.Size(73, 20)
		Me.txtIPTm.TabIndex = 54
		'
		'txtDLMSm
		'
		Me.txtDLMSm.AcceptsReturn = True
		Me.txtDLMSm.BackColor = System.Drawing.SystemColors.Window
		Me.txtDLMSm.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDLMSm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDLMSm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDLMSm.Location = New System.Drawing.Point(272, 32)
		Me.txtDLMSm.MaxLength = 0
		Me.txtDLMSm.Name = "txtDLMSm"
		Me.txtDLMSm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDLMSm.Size = New System.Drawing.Size(73, 20)
		Me.txtDLMSm.TabIndex = 48
		'
		'txtDLMS
		'
		Me.txtDLMS.AcceptsReturn = True
		Me.txtDLMS.BackColor = System.Drawing.SystemColors.Window
		Me.txtDLMS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDLMS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDLMS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDLMS.Location = New System.Drawing.Point(198, 32)
		Me.txtDLMS.MaxLength = 0
		Me.txtDLMS.Name = "txtDLMS"
		Me.txtDLMS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDLMS.Size = New System.Drawing.Size(73, 20)
		Me.txtDLMS.TabIndex = 8
		'
		'txtIPT
		'
		Me.txtIPT.AcceptsReturn = True
		Me.txtIPT.BackColor = System.Drawing.SystemColors.Window
		Me.txtIPT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIPT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIPT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIPT.Location = New System.Drawing.Point(198, 120)
		Me.txtIPT.MaxLength = 0
		Me.txtIPT.Name = "txtIPT"
		Me.txtIPT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIPT.Size = New System.Drawing.Size(73, 20)
		Me.txtIPT.TabIndex = 53
		'
		'txtLLMSm
		'
		Me.txtLLMSm.AcceptsReturn = True
		Me.txtLLMSm.BackColor = System.Drawing.SystemColors.Window
		Me.txtLLMSm.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLLMSm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLLMSm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLLMSm.Location = New System.Drawing.Point(272, 76)
		Me.txtLLMSm.MaxLength = 0
		Me.txtLLMSm.Name = "txtLLMSm"
		Me.txtLLMSm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLLMSm.Size = New System.Drawing.Size(73, 20)
		Me.txtLLMSm.TabIndex = 50
		'
		'lblModifier
		'
		Me.lblModifier.BackColor = System.Drawing.SystemColors.Control
		Me.lblModifier.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblModifier.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblModifier.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblModifier.Location = New System.Drawing.Point(280, 16)
		Me.lblModifier.Name = "lblModifier"
		Me.lblModifier.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblModifier.Size = New System.Drawing.Size(73, 17)
		Me.lblModifier.TabIndex = 47
		Me.lblModifier.Text = "Modifiers"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(198, 16)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(81, 17)
		Me.Label6.TabIndex = 46
		Me.Label6.Text = "Load Factors"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 32)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(185, 19)
		Me.Label4.TabIndex = 34
		Me.Label4.Text = "Dead Load Moment And Shear:"
		'
		'txtDLTm
		'
		Me.txtDLTm.AcceptsReturn = True
		Me.txtDLTm.BackColor = System.Drawing.SystemColors.Window
		Me.txtDLTm.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDLTm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDLTm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDLTm.Location = New System.Drawing.Point(272, 54)
		Me.txtDLTm.MaxLength = 0
		Me.txtDLTm.Name = "txtDLTm"
		Me.txtDLTm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDLTm.Size = New System.Drawing.Size(73, 20)
		Me.txtDLTm.TabIndex = 49
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 57)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(105, 19)
		Me.Label3.TabIndex = 33
		Me.Label3.Text = "Dead Load Thrust:"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 123)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(133, 17)
		Me.Label7.TabIndex = 52
		Me.Label7.Text = "Internal Pressure Thrust:"
		'
		'txtLLTm
		'
		Me.txtLLTm.AcceptsReturn = True
		Me.txtLLTm.BackColor = System.Drawing.SystemColors.Window
		Me.txtLLTm.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLLTm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLLTm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLLTm.Location = New System.Drawing.Point(272, 98)
		Me.txtLLTm.MaxLength = 0
		Me.txtLLTm.Name = "txtLLTm"
		Me.txtLLTm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLLTm.Size = New System.Drawing.Size(73, 20)
		Me.txtLLTm.TabIndex = 51
		'
		'txtLLMS
		'
		Me.txtLLMS.AcceptsReturn = True
		Me.txtLLMS.BackColor = System.Drawing.SystemColors.Window
		Me.txtLLMS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLLMS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLLMS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLLMS.Location = New System.Drawing.Point(198, 76)
		Me.txtLLMS.MaxLength = 0
		Me.txtLLMS.Name = "txtLLMS"
		Me.txtLLMS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLLMS.Size = New System.Drawing.Size(73, 20)
		Me.txtLLMS.TabIndex = 10
		'
		'txtDLT
		'
		Me.txtDLT.AcceptsReturn = True
		Me.txtDLT.BackColor = System.Drawing.SystemColors.Window
		Me.txtDLT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDLT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDLT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDLT.Location = New System.Drawing.Point(198, 54)
		Me.txtDLT.MaxLength = 0
		Me.txtDLT.Name = "txtDLT"
		Me.txtDLT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDLT.Size = New System.Drawing.Size(73, 20)
		Me.txtDLT.TabIndex = 9
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 79)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(185, 19)
		Me.Label2.TabIndex = 32
		Me.Label2.Text = "Live Load Moment And Shear:"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 101)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(105, 19)
		Me.Label1.TabIndex = 31
		Me.Label1.Text = "Live Load Thrust:"
		'
		'txtLLT
		'
		Me.txtLLT.AcceptsReturn = True
		Me.txtLLT.BackColor = System.Drawing.SystemColors.Window
		Me.txtLLT.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLLT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLLT.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLLT.Location = New System.Drawing.Point(198, 98)
		Me.txtLLT.MaxLength = 0
		Me.txtLLT.Name = "txtLLT"
		Me.txtLLT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLLT.Size = New System.Drawing.Size(73, 20)
		Me.txtLLT.TabIndex = 11
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txtDCS)
		Me.Frame1.Controls.Add(Me.txtSRYS)
		Me.Frame1.Controls.Add(Me.txtRType)
		Me.Frame1.Controls.Add(Me.txtLayers)
		Me.Frame1.Controls.Add(Me.txtConDens)
		Me.Frame1.Controls.Add(Me.Label14)
		Me.Frame1.Controls.Add(Me.Label13)
		Me.Frame1.Controls.Add(Me.Label12)
		Me.Frame1.Controls.Add(Me.Label11)
		Me.Frame1.Controls.Add(Me.Label10)
		Me.Frame1.Controls.Add(Me._lblMatUnit_0)
		Me.Frame1.Controls.Add(Me._lblMatUnit_1)
		Me.Frame1.Controls.Add(Me._lblMatUnit_2)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(24, 76)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(329, 149)
		Me.Frame1.TabIndex = 21
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "MATERIALS PROPERTIES:"
		'
		'txtDCS
		'
		Me.txtDCS.AcceptsReturn = True
		Me.txtDCS.BackColor = System.Drawing.SystemColors.Window
		Me.txtDCS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDCS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDCS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDCS.Location = New System.Drawing.Point(200, 94)
		Me.txtDCS.MaxLength = 0
		Me.txtDCS.Name = "txtDCS"
		Me.txtDCS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDCS.Size = New System.Drawing.Size(73, 20)
		Me.txtDCS.TabIndex = 6
		'
		'txtSRYS
		'
		Me.txtSRYS.AcceptsReturn = True
		Me.txtSRYS.BackColor = System.Drawing.SystemColors.Window
		Me.txtSRYS.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSRYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSRYS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSRYS.Location = New System.Drawing.Point(200, 31)
		Me.txtSRYS.MaxLength = 0
		Me.txtSRYS.Name = "txtSRYS"
		Me.txtSRYS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSRYS.Size = New System.Drawing.Size(73, 20)
		Me.txtSRYS.TabIndex = 3
		'
		'txtRType
		'
		Me.txtRType.AcceptsReturn = True
		Me.txtRType.BackColor = System.Drawing.SystemColors.Window
		Me.txtRType.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRType.Location = New System.Drawing.Point(200, 52)
		Me.txtRType.MaxLength = 0
		Me.txtRType.Name = "txtRType"
		Me.txtRType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRType.Size = New System.Drawing.Size(73, 20)
		Me.txtRType.TabIndex = 4
		'
		'txtLayers
		'
		Me.txtLayers.AcceptsReturn = True
		Me.txtLayers.BackColor = System.Drawing.SystemColors.Window
		Me.txtLayers.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLayers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLayers.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLayers.Location = New System.Drawing.Point(200, 73)
		Me.txtLayers.MaxLength = 0
		Me.txtLayers.Name = "txtLayers"
		Me.txtLayers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLayers.Size = New System.Drawing.Size(73, 20)
		Me.txtLayers.TabIndex = 5
		'
		'txtConDens
		'
		Me.txtConDens.AcceptsReturn = True
		Me.txtConDens.BackColor = System.Drawing.SystemColors.Window
		Me.txtConDens.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtConDens.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtConDens.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtConDens.Location = New System.Drawing.Point(200, 115)
		Me.txtConDens.MaxLength = 0
		Me.txtConDens.Name = "txtConDens"
		Me.txtConDens.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtConDens.Size = New System.Drawing.Size(73, 20)
		Me.txtConDens.TabIndex = 7
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(8, 94)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(193, 17)
		Me.Label14.TabIndex = 29
		Me.Label14.Text = "Design Concrete Strength:"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(8, 73)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(193, 17)
		Me.Label13.TabIndex = 28
		Me.Label13.Text = "Number of Layers:"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(8, 52)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(193, 17)
		Me.Label12.TabIndex = 27
		Me.Label12.Text = "Reinforcing Type:"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(8, 31)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(193, 17)
		Me.Label11.TabIndex = 26
		Me.Label11.Text = "Steel Reinforcing Yield Strength:"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(8, 115)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(193, 17)
		Me.Label10.TabIndex = 25
		Me.Label10.Text = "Concrete Density:"
		'
		'_lblMatUnit_0
		'
		Me._lblMatUnit_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblMatUnit_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMatUnit_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMatUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMatUnit.SetIndex(Me._lblMatUnit_0, CType(0, Short))
		Me._lblMatUnit_0.Location = New System.Drawing.Point(280, 31)
		Me._lblMatUnit_0.Name = "_lblMatUnit_0"
		Me._lblMatUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMatUnit_0.Size = New System.Drawing.Size(33, 17)
		Me._lblMatUnit_0.TabIndex = 24
		'
		'_lblMatUnit_1
		'
		Me._lblMatUnit_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblMatUnit_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMatUnit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMatUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMatUnit.SetIndex(Me._lblMatUnit_1, CType(1, Short))
		Me._lblMatUnit_1.Location = New System.Drawing.Point(280, 94)
		Me._lblMatUnit_1.Name = "_lblMatUnit_1"
		Me._lblMatUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMatUnit_1.Size = New System.Drawing.Size(33, 17)
		Me._lblMatUnit_1.TabIndex = 23
		'
		'_lblMatUnit_2
		'
		Me._lblMatUnit_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblMatUnit_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMatUnit_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMatUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMatUnit.SetIndex(Me._lblMatUnit_2, CType(2, Short))
		Me._lblMatUnit_2.Location = New System.Drawing.Point(280, 115)
		Me._lblMatUnit_2.Name = "_lblMatUnit_2"
		Me._lblMatUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMatUnit_2.Size = New System.Drawing.Size(33, 17)
		Me._lblMatUnit_2.TabIndex = 22
		'
		'cmdMainMenu
		'
		Me.cmdMainMenu.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMainMenu.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdMainMenu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdMainMenu.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMainMenu.Location = New System.Drawing.Point(636, 348)
		Me.cmdMainMenu.Name = "cmdMainMenu"
		Me.cmdMainMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMainMenu.Size = New System.Drawing.Size(88, 23)
		Me.cmdMainMenu.TabIndex = 19
		Me.cmdMainMenu.Text = "&Cancel"
		Me.cmdMainMenu.UseVisualStyleBackColor = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(33, 40)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(121, 17)
		Me.Label5.TabIndex = 44
		Me.Label5.Text = "DESIGN CODE:"
		'
		'lblTitle
		'
		Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
		Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTitle.Location = New System.Drawing.Point(24, 8)
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTitle.Size = New System.Drawing.Size(153, 17)
		Me.lblTitle.TabIndex = 0
		Me.lblTitle.Text = "SYSTEM DEFAULTS"
		'
		'HelpProvider1
		'
		Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
		'
		'frmDef1
		'
		Me.AcceptButton = Me.cmdNextPage
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdMainMenu
		Me.ClientSize = New System.Drawing.Size(733, 381)
		Me.ControlBox = False
		Me.Controls.Add(Me.cbDesign)
		Me.Controls.Add(Me.fraType)
		Me.Controls.Add(Me.cmdNextPage)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.fraSRF)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdMainMenu)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.lblTitle)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.HelpProvider1.SetHelpKeyword(Me, "Material_and_Load_Factor_Defaults.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDef1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Material and Load Factor Defaults"
		Me.fraType.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.fraSRF.ResumeLayout(False)
		Me.fraSRF.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.lblMatUnit, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region 
End Class
