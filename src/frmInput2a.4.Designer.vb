Partial Class frmInput2a
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInput2a))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cbDesign = New System.Windows.Forms.ComboBox
        Me.optSIDDDesign = New System.Windows.Forms.RadioButton
        Me.fraSRF = New System.Windows.Forms.GroupBox
        Me.cmbServiceLife = New System.Windows.Forms.ComboBox
        Me.lblServiceLife = New System.Windows.Forms.Label
        Me.txtLCWF = New System.Windows.Forms.TextBox
        Me.txtRT = New System.Windows.Forms.TextBox
        Me.txtDT = New System.Windows.Forms.TextBox
        Me.txtFlexure = New System.Windows.Forms.TextBox
        Me.lblLCWF = New System.Windows.Forms.Label
        Me.lblRT = New System.Windows.Forms.Label
        Me.lblDT = New System.Windows.Forms.Label
        Me.lblFlexure = New System.Windows.Forms.Label
        Me.fraLFM = New System.Windows.Forms.GroupBox
        Me.txtEVTm = New System.Windows.Forms.TextBox
        Me.txtEVT = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtEVm = New System.Windows.Forms.TextBox
        Me.txtEV = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtIPTm = New System.Windows.Forms.TextBox
        Me.txtLLMSm = New System.Windows.Forms.TextBox
        Me.txtDLMSm = New System.Windows.Forms.TextBox
        Me.txtLLTm = New System.Windows.Forms.TextBox
        Me.txtLLMS = New System.Windows.Forms.TextBox
        Me.txtDLMS = New System.Windows.Forms.TextBox
        Me.lblModifier = New System.Windows.Forms.Label
        Me.txtIPT = New System.Windows.Forms.TextBox
        Me.txtDLTm = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblLLMS = New System.Windows.Forms.Label
        Me.lblDLMS = New System.Windows.Forms.Label
        Me.lblIPT = New System.Windows.Forms.Label
        Me.txtLLT = New System.Windows.Forms.TextBox
        Me.lblLLT = New System.Windows.Forms.Label
        Me.txtDLT = New System.Windows.Forms.TextBox
        Me.lblDLT = New System.Windows.Forms.Label
        Me.fraPF = New System.Windows.Forms.GroupBox
        Me.txtSPF = New System.Windows.Forms.TextBox
        Me.txtRTPF = New System.Windows.Forms.TextBox
        Me.lblSPF = New System.Windows.Forms.Label
        Me.lblRTPF = New System.Windows.Forms.Label
        Me.cmdNextPage = New System.Windows.Forms.Button
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.fraInstConULS = New System.Windows.Forms.GroupBox
        Me.txtDF_ULS = New System.Windows.Forms.TextBox
        Me.txtSSIC_ULS = New System.Windows.Forms.TextBox
        Me.txtLPC_ULS = New System.Windows.Forms.TextBox
        Me.txtBRW1_ULS = New System.Windows.Forms.TextBox
        Me.txtBRW2_ULS = New System.Windows.Forms.TextBox
        Me.lblDF_ULS = New System.Windows.Forms.Label
        Me.lblSSIC_ULS = New System.Windows.Forms.Label
        Me.lblLPC_ULS = New System.Windows.Forms.Label
        Me.lblBRW1_ULS = New System.Windows.Forms.Label
        Me.lblBRW2_ULS = New System.Windows.Forms.Label
        Me._lblUMUnit_17 = New System.Windows.Forms.Label
        Me._lblUMUnit_14 = New System.Windows.Forms.Label
        Me._lblUMUnit_13 = New System.Windows.Forms.Label
        Me.fraInstConRLS = New System.Windows.Forms.GroupBox
        Me.txtBAFPWR = New System.Windows.Forms.TextBox
        Me.txtBA = New System.Windows.Forms.TextBox
        Me.txtLA = New System.Windows.Forms.TextBox
        Me.txtSSIC_RLS = New System.Windows.Forms.TextBox
        Me.txtDF_RLS = New System.Windows.Forms.TextBox
        Me._lblUMUnit_18 = New System.Windows.Forms.Label
        Me._lblUMUnit_12 = New System.Windows.Forms.Label
        Me._lblUMUnit_11 = New System.Windows.Forms.Label
        Me._lblUMUnit_9 = New System.Windows.Forms.Label
        Me.lblBAFPWR = New System.Windows.Forms.Label
        Me.lblBA = New System.Windows.Forms.Label
        Me.lblLA = New System.Windows.Forms.Label
        Me.lblSSIC_RLS = New System.Windows.Forms.Label
        Me.lblDF_RLS = New System.Windows.Forms.Label
        Me.fraInstConUMLS = New System.Windows.Forms.GroupBox
        Me.txtDF = New System.Windows.Forms.TextBox
        Me.txtHSL = New System.Windows.Forms.TextBox
        Me.txtIBSP = New System.Windows.Forms.TextBox
        Me.txtBRW2 = New System.Windows.Forms.TextBox
        Me.txtBRW1 = New System.Windows.Forms.TextBox
        Me.txtTLW = New System.Windows.Forms.TextBox
        Me.txtLPAB = New System.Windows.Forms.TextBox
        Me.txtLPAT = New System.Windows.Forms.TextBox
        Me.txtVP = New System.Windows.Forms.TextBox
        Me._lblUMUnit_8 = New System.Windows.Forms.Label
        Me._lblUMUnit_7 = New System.Windows.Forms.Label
        Me._lblUMUnit_6 = New System.Windows.Forms.Label
        Me._lblUMUnit_5 = New System.Windows.Forms.Label
        Me._lblUMUnit_4 = New System.Windows.Forms.Label
        Me._lblUMUnit_3 = New System.Windows.Forms.Label
        Me._lblUMUnit_2 = New System.Windows.Forms.Label
        Me._lblUMUnit_1 = New System.Windows.Forms.Label
        Me._lblUMUnit_0 = New System.Windows.Forms.Label
        Me.lblNote = New System.Windows.Forms.Label
        Me.lblDF = New System.Windows.Forms.Label
        Me.lblHSL = New System.Windows.Forms.Label
        Me.lblIBSP = New System.Windows.Forms.Label
        Me.lblBRW2 = New System.Windows.Forms.Label
        Me.lblBRW1 = New System.Windows.Forms.Label
        Me.lblTLW = New System.Windows.Forms.Label
        Me.lblLPAB_UMLS = New System.Windows.Forms.Label
        Me.lblLPAT = New System.Windows.Forms.Label
        Me.lblVP = New System.Windows.Forms.Label
        Me.fraInstConSIDD = New System.Windows.Forms.GroupBox
        Me.cmbInstType = New System.Windows.Forms.ComboBox
        Me.optNo = New System.Windows.Forms.RadioButton
        Me.optYes = New System.Windows.Forms.RadioButton
        Me.txtHAF = New System.Windows.Forms.TextBox
        Me.txtVAF = New System.Windows.Forms.TextBox
        Me.txtHEF = New System.Windows.Forms.TextBox
        Me._lblUMUnit_20 = New System.Windows.Forms.Label
        Me.lblHAF = New System.Windows.Forms.Label
        Me.lblVAF = New System.Windows.Forms.Label
        Me.lblQuestion = New System.Windows.Forms.Label
        Me.lblHEF = New System.Windows.Forms.Label
        Me.lblInstType = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblUMUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.fraSRF.SuspendLayout()
        Me.fraLFM.SuspendLayout()
        Me.fraPF.SuspendLayout()
        Me.fraInstConULS.SuspendLayout()
        Me.fraInstConRLS.SuspendLayout()
        Me.fraInstConUMLS.SuspendLayout()
        Me.fraInstConSIDD.SuspendLayout()
        CType(Me.lblUMUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbDesign
        '
        Me.cbDesign.BackColor = System.Drawing.SystemColors.Window
        Me.cbDesign.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDesign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDesign.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDesign.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbDesign.Location = New System.Drawing.Point(482, 18)
        Me.cbDesign.Name = "cbDesign"
        Me.cbDesign.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbDesign.Size = New System.Drawing.Size(113, 22)
        Me.cbDesign.TabIndex = 104
        '
        'optSIDDDesign
        '
        Me.optSIDDDesign.BackColor = System.Drawing.SystemColors.Control
        Me.optSIDDDesign.Checked = True
        Me.optSIDDDesign.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSIDDDesign.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSIDDDesign.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSIDDDesign.Location = New System.Drawing.Point(16, 522)
        Me.optSIDDDesign.Name = "optSIDDDesign"
        Me.optSIDDDesign.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSIDDDesign.Size = New System.Drawing.Size(89, 17)
        Me.optSIDDDesign.TabIndex = 97
        Me.optSIDDDesign.TabStop = True
        Me.optSIDDDesign.Text = "SIDD Design"
        Me.optSIDDDesign.UseVisualStyleBackColor = False
        Me.optSIDDDesign.Visible = False
        '
        'fraSRF
        '
        Me.fraSRF.BackColor = System.Drawing.SystemColors.Control
        Me.fraSRF.Controls.Add(Me.cmbServiceLife)
        Me.fraSRF.Controls.Add(Me.lblServiceLife)
        Me.fraSRF.Controls.Add(Me.txtLCWF)
        Me.fraSRF.Controls.Add(Me.txtRT)
        Me.fraSRF.Controls.Add(Me.txtDT)
        Me.fraSRF.Controls.Add(Me.txtFlexure)
        Me.fraSRF.Controls.Add(Me.lblLCWF)
        Me.fraSRF.Controls.Add(Me.lblRT)
        Me.fraSRF.Controls.Add(Me.lblDT)
        Me.fraSRF.Controls.Add(Me.lblFlexure)
        Me.fraSRF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSRF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSRF.Location = New System.Drawing.Point(379, 46)
        Me.fraSRF.Name = "fraSRF"
        Me.fraSRF.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSRF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSRF.Size = New System.Drawing.Size(257, 128)
        Me.fraSRF.TabIndex = 66
        Me.fraSRF.TabStop = False
        Me.fraSRF.Text = "STRENGTH REDUCTION FACTORS:"
        '
        'cmbServiceLife
        '
        Me.cmbServiceLife.FormattingEnabled = True
        Me.cmbServiceLife.Items.AddRange(New Object() {"Type A", "Type B"})
        Me.cmbServiceLife.Location = New System.Drawing.Point(175, 16)
        Me.cmbServiceLife.Name = "cmbServiceLife"
        Me.cmbServiceLife.Size = New System.Drawing.Size(72, 22)
        Me.cmbServiceLife.TabIndex = 72
        Me.cmbServiceLife.Visible = False
        '
        'lblServiceLife
        '
        Me.lblServiceLife.AutoSize = True
        Me.lblServiceLife.Location = New System.Drawing.Point(7, 21)
        Me.lblServiceLife.Name = "lblServiceLife"
        Me.lblServiceLife.Size = New System.Drawing.Size(68, 14)
        Me.lblServiceLife.TabIndex = 71
        Me.lblServiceLife.Text = "Service Life:"
        Me.lblServiceLife.Visible = False
        '
        'txtLCWF
        '
        Me.txtLCWF.AcceptsReturn = True
        Me.txtLCWF.BackColor = System.Drawing.SystemColors.Window
        Me.txtLCWF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLCWF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLCWF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLCWF.Location = New System.Drawing.Point(175, 101)
        Me.txtLCWF.MaxLength = 0
        Me.txtLCWF.Name = "txtLCWF"
        Me.txtLCWF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLCWF.Size = New System.Drawing.Size(73, 20)
        Me.txtLCWF.TabIndex = 8
        '
        'txtRT
        '
        Me.txtRT.AcceptsReturn = True
        Me.txtRT.BackColor = System.Drawing.SystemColors.Window
        Me.txtRT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRT.Location = New System.Drawing.Point(175, 81)
        Me.txtRT.MaxLength = 0
        Me.txtRT.Name = "txtRT"
        Me.txtRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRT.Size = New System.Drawing.Size(73, 20)
        Me.txtRT.TabIndex = 7
        '
        'txtDT
        '
        Me.txtDT.AcceptsReturn = True
        Me.txtDT.BackColor = System.Drawing.SystemColors.Window
        Me.txtDT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDT.Location = New System.Drawing.Point(175, 61)
        Me.txtDT.MaxLength = 0
        Me.txtDT.Name = "txtDT"
        Me.txtDT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDT.Size = New System.Drawing.Size(73, 20)
        Me.txtDT.TabIndex = 6
        '
        'txtFlexure
        '
        Me.txtFlexure.AcceptsReturn = True
        Me.txtFlexure.BackColor = System.Drawing.SystemColors.Window
        Me.txtFlexure.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFlexure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFlexure.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFlexure.Location = New System.Drawing.Point(175, 41)
        Me.txtFlexure.MaxLength = 0
        Me.txtFlexure.Name = "txtFlexure"
        Me.txtFlexure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFlexure.Size = New System.Drawing.Size(73, 20)
        Me.txtFlexure.TabIndex = 5
        '
        'lblLCWF
        '
        Me.lblLCWF.BackColor = System.Drawing.SystemColors.Control
        Me.lblLCWF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLCWF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLCWF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLCWF.Location = New System.Drawing.Point(7, 102)
        Me.lblLCWF.Name = "lblLCWF"
        Me.lblLCWF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLCWF.Size = New System.Drawing.Size(169, 19)
        Me.lblLCWF.TabIndex = 70
        Me.lblLCWF.Text = "Limiting Crack Width Factor:"
        '
        'lblRT
        '
        Me.lblRT.BackColor = System.Drawing.SystemColors.Control
        Me.lblRT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRT.Location = New System.Drawing.Point(7, 81)
        Me.lblRT.Name = "lblRT"
        Me.lblRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRT.Size = New System.Drawing.Size(169, 19)
        Me.lblRT.TabIndex = 69
        Me.lblRT.Text = "Radial Tension:"
        '
        'lblDT
        '
        Me.lblDT.BackColor = System.Drawing.SystemColors.Control
        Me.lblDT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDT.Location = New System.Drawing.Point(7, 61)
        Me.lblDT.Name = "lblDT"
        Me.lblDT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDT.Size = New System.Drawing.Size(169, 19)
        Me.lblDT.TabIndex = 68
        Me.lblDT.Text = "Diagonal Tension:"
        '
        'lblFlexure
        '
        Me.lblFlexure.BackColor = System.Drawing.SystemColors.Control
        Me.lblFlexure.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFlexure.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFlexure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFlexure.Location = New System.Drawing.Point(7, 41)
        Me.lblFlexure.Name = "lblFlexure"
        Me.lblFlexure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFlexure.Size = New System.Drawing.Size(169, 19)
        Me.lblFlexure.TabIndex = 67
        Me.lblFlexure.Text = "Flexure:"
        '
        'fraLFM
        '
        Me.fraLFM.BackColor = System.Drawing.SystemColors.Control
        Me.fraLFM.Controls.Add(Me.txtEVTm)
        Me.fraLFM.Controls.Add(Me.txtEVT)
        Me.fraLFM.Controls.Add(Me.Label4)
        Me.fraLFM.Controls.Add(Me.txtEVm)
        Me.fraLFM.Controls.Add(Me.txtEV)
        Me.fraLFM.Controls.Add(Me.Label2)
        Me.fraLFM.Controls.Add(Me.txtIPTm)
        Me.fraLFM.Controls.Add(Me.txtLLMSm)
        Me.fraLFM.Controls.Add(Me.txtDLMSm)
        Me.fraLFM.Controls.Add(Me.txtLLTm)
        Me.fraLFM.Controls.Add(Me.txtLLMS)
        Me.fraLFM.Controls.Add(Me.txtDLMS)
        Me.fraLFM.Controls.Add(Me.lblModifier)
        Me.fraLFM.Controls.Add(Me.txtIPT)
        Me.fraLFM.Controls.Add(Me.txtDLTm)
        Me.fraLFM.Controls.Add(Me.Label1)
        Me.fraLFM.Controls.Add(Me.lblLLMS)
        Me.fraLFM.Controls.Add(Me.lblDLMS)
        Me.fraLFM.Controls.Add(Me.lblIPT)
        Me.fraLFM.Controls.Add(Me.txtLLT)
        Me.fraLFM.Controls.Add(Me.lblLLT)
        Me.fraLFM.Controls.Add(Me.txtDLT)
        Me.fraLFM.Controls.Add(Me.lblDLT)
        Me.fraLFM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraLFM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraLFM.Location = New System.Drawing.Point(16, 12)
        Me.fraLFM.Name = "fraLFM"
        Me.fraLFM.Padding = New System.Windows.Forms.Padding(0)
        Me.fraLFM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLFM.Size = New System.Drawing.Size(353, 251)
        Me.fraLFM.TabIndex = 61
        Me.fraLFM.TabStop = False
        Me.fraLFM.Text = "LOAD FACTORS:"
        '
        'txtEVTm
        '
        Me.txtEVTm.AcceptsReturn = True
        Me.txtEVTm.BackColor = System.Drawing.SystemColors.Window
        Me.txtEVTm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEVTm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEVTm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEVTm.Location = New System.Drawing.Point(270, 194)
        Me.txtEVTm.MaxLength = 0
        Me.txtEVTm.Name = "txtEVTm"
        Me.txtEVTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEVTm.Size = New System.Drawing.Size(73, 20)
        Me.txtEVTm.TabIndex = 115
        Me.txtEVTm.Visible = False
        '
        'txtEVT
        '
        Me.txtEVT.AcceptsReturn = True
        Me.txtEVT.BackColor = System.Drawing.SystemColors.Window
        Me.txtEVT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEVT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEVT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEVT.Location = New System.Drawing.Point(196, 194)
        Me.txtEVT.MaxLength = 0
        Me.txtEVT.Name = "txtEVT"
        Me.txtEVT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEVT.Size = New System.Drawing.Size(73, 20)
        Me.txtEVT.TabIndex = 114
        Me.txtEVT.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 195)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(176, 19)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "Soil Load Thrust:"
        Me.Label4.Visible = False
        '
        'txtEVm
        '
        Me.txtEVm.AcceptsReturn = True
        Me.txtEVm.BackColor = System.Drawing.SystemColors.Window
        Me.txtEVm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEVm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEVm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEVm.Location = New System.Drawing.Point(270, 168)
        Me.txtEVm.MaxLength = 0
        Me.txtEVm.Name = "txtEVm"
        Me.txtEVm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEVm.Size = New System.Drawing.Size(73, 20)
        Me.txtEVm.TabIndex = 112
        Me.txtEVm.Visible = False
        '
        'txtEV
        '
        Me.txtEV.AcceptsReturn = True
        Me.txtEV.BackColor = System.Drawing.SystemColors.Window
        Me.txtEV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEV.Location = New System.Drawing.Point(196, 168)
        Me.txtEV.MaxLength = 0
        Me.txtEV.Name = "txtEV"
        Me.txtEV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEV.Size = New System.Drawing.Size(73, 20)
        Me.txtEV.TabIndex = 111
        Me.txtEV.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 169)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(176, 19)
        Me.Label2.TabIndex = 110
        Me.Label2.Text = "Soil Load Moment and Shear:"
        Me.Label2.Visible = False
        '
        'txtIPTm
        '
        Me.txtIPTm.AcceptsReturn = True
        Me.txtIPTm.BackColor = System.Drawing.SystemColors.Window
        Me.txtIPTm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIPTm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPTm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIPTm.Location = New System.Drawing.Point(270, 142)
        Me.txtIPTm.MaxLength = 0
        Me.txtIPTm.Name = "txtIPTm"
        Me.txtIPTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIPTm.Size = New System.Drawing.Size(73, 20)
        Me.txtIPTm.TabIndex = 109
        '
        'txtLLMSm
        '
        Me.txtLLMSm.AcceptsReturn = True
        Me.txtLLMSm.BackColor = System.Drawing.SystemColors.Window
        Me.txtLLMSm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLLMSm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLLMSm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLLMSm.Location = New System.Drawing.Point(270, 90)
        Me.txtLLMSm.MaxLength = 0
        Me.txtLLMSm.Name = "txtLLMSm"
        Me.txtLLMSm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLLMSm.Size = New System.Drawing.Size(73, 20)
        Me.txtLLMSm.TabIndex = 107
        '
        'txtDLMSm
        '
        Me.txtDLMSm.AcceptsReturn = True
        Me.txtDLMSm.BackColor = System.Drawing.SystemColors.Window
        Me.txtDLMSm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDLMSm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLMSm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDLMSm.Location = New System.Drawing.Point(270, 37)
        Me.txtDLMSm.MaxLength = 0
        Me.txtDLMSm.Name = "txtDLMSm"
        Me.txtDLMSm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDLMSm.Size = New System.Drawing.Size(73, 20)
        Me.txtDLMSm.TabIndex = 105
        '
        'txtLLTm
        '
        Me.txtLLTm.AcceptsReturn = True
        Me.txtLLTm.BackColor = System.Drawing.SystemColors.Window
        Me.txtLLTm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLLTm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLLTm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLLTm.Location = New System.Drawing.Point(270, 116)
        Me.txtLLTm.MaxLength = 0
        Me.txtLLTm.Name = "txtLLTm"
        Me.txtLLTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLLTm.Size = New System.Drawing.Size(73, 20)
        Me.txtLLTm.TabIndex = 108
        '
        'txtLLMS
        '
        Me.txtLLMS.AcceptsReturn = True
        Me.txtLLMS.BackColor = System.Drawing.SystemColors.Window
        Me.txtLLMS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLLMS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLLMS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLLMS.Location = New System.Drawing.Point(196, 90)
        Me.txtLLMS.MaxLength = 0
        Me.txtLLMS.Name = "txtLLMS"
        Me.txtLLMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLLMS.Size = New System.Drawing.Size(73, 20)
        Me.txtLLMS.TabIndex = 2
        '
        'txtDLMS
        '
        Me.txtDLMS.AcceptsReturn = True
        Me.txtDLMS.BackColor = System.Drawing.SystemColors.Window
        Me.txtDLMS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDLMS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLMS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDLMS.Location = New System.Drawing.Point(196, 37)
        Me.txtDLMS.MaxLength = 0
        Me.txtDLMS.Name = "txtDLMS"
        Me.txtDLMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDLMS.Size = New System.Drawing.Size(73, 20)
        Me.txtDLMS.TabIndex = 0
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
        Me.lblModifier.Size = New System.Drawing.Size(57, 17)
        Me.lblModifier.TabIndex = 102
        Me.lblModifier.Text = "Modifiers"
        '
        'txtIPT
        '
        Me.txtIPT.AcceptsReturn = True
        Me.txtIPT.BackColor = System.Drawing.SystemColors.Window
        Me.txtIPT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIPT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIPT.Location = New System.Drawing.Point(196, 142)
        Me.txtIPT.MaxLength = 0
        Me.txtIPT.Name = "txtIPT"
        Me.txtIPT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIPT.Size = New System.Drawing.Size(73, 20)
        Me.txtIPT.TabIndex = 4
        '
        'txtDLTm
        '
        Me.txtDLTm.AcceptsReturn = True
        Me.txtDLTm.BackColor = System.Drawing.SystemColors.Window
        Me.txtDLTm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDLTm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLTm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDLTm.Location = New System.Drawing.Point(270, 64)
        Me.txtDLTm.MaxLength = 0
        Me.txtDLTm.Name = "txtDLTm"
        Me.txtDLTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDLTm.Size = New System.Drawing.Size(73, 20)
        Me.txtDLTm.TabIndex = 106
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(197, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "Load Factors"
        '
        'lblLLMS
        '
        Me.lblLLMS.BackColor = System.Drawing.SystemColors.Control
        Me.lblLLMS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLLMS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLLMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLLMS.Location = New System.Drawing.Point(14, 91)
        Me.lblLLMS.Name = "lblLLMS"
        Me.lblLLMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLLMS.Size = New System.Drawing.Size(163, 19)
        Me.lblLLMS.TabIndex = 64
        Me.lblLLMS.Text = "Live Load Moment And Shear:"
        '
        'lblDLMS
        '
        Me.lblDLMS.BackColor = System.Drawing.SystemColors.Control
        Me.lblDLMS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDLMS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDLMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDLMS.Location = New System.Drawing.Point(14, 40)
        Me.lblDLMS.Name = "lblDLMS"
        Me.lblDLMS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDLMS.Size = New System.Drawing.Size(176, 19)
        Me.lblDLMS.TabIndex = 62
        Me.lblDLMS.Text = "Dead Load Moment And Shear:"
        '
        'lblIPT
        '
        Me.lblIPT.BackColor = System.Drawing.SystemColors.Control
        Me.lblIPT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIPT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIPT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIPT.Location = New System.Drawing.Point(14, 144)
        Me.lblIPT.Name = "lblIPT"
        Me.lblIPT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIPT.Size = New System.Drawing.Size(141, 17)
        Me.lblIPT.TabIndex = 98
        Me.lblIPT.Text = "Internal Pressure Thrust:"
        '
        'txtLLT
        '
        Me.txtLLT.AcceptsReturn = True
        Me.txtLLT.BackColor = System.Drawing.SystemColors.Window
        Me.txtLLT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLLT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLLT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLLT.Location = New System.Drawing.Point(196, 116)
        Me.txtLLT.MaxLength = 0
        Me.txtLLT.Name = "txtLLT"
        Me.txtLLT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLLT.Size = New System.Drawing.Size(73, 20)
        Me.txtLLT.TabIndex = 3
        '
        'lblLLT
        '
        Me.lblLLT.BackColor = System.Drawing.SystemColors.Control
        Me.lblLLT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLLT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLLT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLLT.Location = New System.Drawing.Point(14, 119)
        Me.lblLLT.Name = "lblLLT"
        Me.lblLLT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLLT.Size = New System.Drawing.Size(100, 19)
        Me.lblLLT.TabIndex = 65
        Me.lblLLT.Text = "Live Load Thrust:"
        '
        'txtDLT
        '
        Me.txtDLT.AcceptsReturn = True
        Me.txtDLT.BackColor = System.Drawing.SystemColors.Window
        Me.txtDLT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDLT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDLT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDLT.Location = New System.Drawing.Point(196, 64)
        Me.txtDLT.MaxLength = 0
        Me.txtDLT.Name = "txtDLT"
        Me.txtDLT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDLT.Size = New System.Drawing.Size(73, 20)
        Me.txtDLT.TabIndex = 1
        '
        'lblDLT
        '
        Me.lblDLT.BackColor = System.Drawing.SystemColors.Control
        Me.lblDLT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDLT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDLT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDLT.Location = New System.Drawing.Point(14, 67)
        Me.lblDLT.Name = "lblDLT"
        Me.lblDLT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDLT.Size = New System.Drawing.Size(104, 19)
        Me.lblDLT.TabIndex = 63
        Me.lblDLT.Text = "Dead Load Thrust:"
        '
        'fraPF
        '
        Me.fraPF.BackColor = System.Drawing.SystemColors.Control
        Me.fraPF.Controls.Add(Me.txtSPF)
        Me.fraPF.Controls.Add(Me.txtRTPF)
        Me.fraPF.Controls.Add(Me.lblSPF)
        Me.fraPF.Controls.Add(Me.lblRTPF)
        Me.fraPF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPF.Location = New System.Drawing.Point(379, 181)
        Me.fraPF.Name = "fraPF"
        Me.fraPF.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPF.Size = New System.Drawing.Size(257, 82)
        Me.fraPF.TabIndex = 58
        Me.fraPF.TabStop = False
        Me.fraPF.Text = "PROCESS FACTORS:"
        '
        'txtSPF
        '
        Me.txtSPF.AcceptsReturn = True
        Me.txtSPF.BackColor = System.Drawing.SystemColors.Window
        Me.txtSPF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSPF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSPF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSPF.Location = New System.Drawing.Point(176, 41)
        Me.txtSPF.MaxLength = 0
        Me.txtSPF.Name = "txtSPF"
        Me.txtSPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSPF.Size = New System.Drawing.Size(73, 20)
        Me.txtSPF.TabIndex = 10
        '
        'txtRTPF
        '
        Me.txtRTPF.AcceptsReturn = True
        Me.txtRTPF.BackColor = System.Drawing.SystemColors.Window
        Me.txtRTPF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRTPF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRTPF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRTPF.Location = New System.Drawing.Point(176, 17)
        Me.txtRTPF.MaxLength = 0
        Me.txtRTPF.Name = "txtRTPF"
        Me.txtRTPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRTPF.Size = New System.Drawing.Size(73, 20)
        Me.txtRTPF.TabIndex = 9
        '
        'lblSPF
        '
        Me.lblSPF.BackColor = System.Drawing.SystemColors.Control
        Me.lblSPF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSPF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSPF.Location = New System.Drawing.Point(13, 42)
        Me.lblSPF.Name = "lblSPF"
        Me.lblSPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSPF.Size = New System.Drawing.Size(122, 19)
        Me.lblSPF.TabIndex = 60
        Me.lblSPF.Text = "Shear Process Factor:"
        Me.lblSPF.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRTPF
        '
        Me.lblRTPF.BackColor = System.Drawing.SystemColors.Control
        Me.lblRTPF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRTPF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRTPF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRTPF.Location = New System.Drawing.Point(21, 20)
        Me.lblRTPF.Name = "lblRTPF"
        Me.lblRTPF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRTPF.Size = New System.Drawing.Size(160, 19)
        Me.lblRTPF.TabIndex = 59
        Me.lblRTPF.Text = "Radial Tension Process Factor:"
        '
        'cmdNextPage
        '
        Me.cmdNextPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNextPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNextPage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextPage.Location = New System.Drawing.Point(551, 495)
        Me.cmdNextPage.Name = "cmdNextPage"
        Me.cmdNextPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNextPage.Size = New System.Drawing.Size(88, 23)
        Me.cmdNextPage.TabIndex = 35
        Me.cmdNextPage.Text = "Cancel"
        Me.cmdNextPage.UseVisualStyleBackColor = False
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrevious.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdPrevious.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.Location = New System.Drawing.Point(457, 495)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrevious.Size = New System.Drawing.Size(88, 23)
        Me.cmdPrevious.TabIndex = 34
        Me.cmdPrevious.Text = "&Ok"
        Me.cmdPrevious.UseVisualStyleBackColor = False
        '
        'fraInstConULS
        '
        Me.fraInstConULS.BackColor = System.Drawing.SystemColors.Control
        Me.fraInstConULS.Controls.Add(Me.txtDF_ULS)
        Me.fraInstConULS.Controls.Add(Me.txtSSIC_ULS)
        Me.fraInstConULS.Controls.Add(Me.txtLPC_ULS)
        Me.fraInstConULS.Controls.Add(Me.txtBRW1_ULS)
        Me.fraInstConULS.Controls.Add(Me.txtBRW2_ULS)
        Me.fraInstConULS.Controls.Add(Me.lblDF_ULS)
        Me.fraInstConULS.Controls.Add(Me.lblSSIC_ULS)
        Me.fraInstConULS.Controls.Add(Me.lblLPC_ULS)
        Me.fraInstConULS.Controls.Add(Me.lblBRW1_ULS)
        Me.fraInstConULS.Controls.Add(Me.lblBRW2_ULS)
        Me.fraInstConULS.Controls.Add(Me._lblUMUnit_17)
        Me.fraInstConULS.Controls.Add(Me._lblUMUnit_14)
        Me.fraInstConULS.Controls.Add(Me._lblUMUnit_13)
        Me.fraInstConULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraInstConULS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraInstConULS.Location = New System.Drawing.Point(16, 269)
        Me.fraInstConULS.Name = "fraInstConULS"
        Me.fraInstConULS.Padding = New System.Windows.Forms.Padding(0)
        Me.fraInstConULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInstConULS.Size = New System.Drawing.Size(410, 135)
        Me.fraInstConULS.TabIndex = 71
        Me.fraInstConULS.TabStop = False
        Me.fraInstConULS.Text = "INSTALLATION CONDITIONS - UNIFORM LOAD SYSTEM:"
        Me.fraInstConULS.Visible = False
        '
        'txtDF_ULS
        '
        Me.txtDF_ULS.AcceptsReturn = True
        Me.txtDF_ULS.BackColor = System.Drawing.SystemColors.Window
        Me.txtDF_ULS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDF_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDF_ULS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDF_ULS.Location = New System.Drawing.Point(280, 18)
        Me.txtDF_ULS.MaxLength = 0
        Me.txtDF_ULS.Name = "txtDF_ULS"
        Me.txtDF_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDF_ULS.Size = New System.Drawing.Size(73, 20)
        Me.txtDF_ULS.TabIndex = 20
        Me.txtDF_ULS.Tag = "3"
        '
        'txtSSIC_ULS
        '
        Me.txtSSIC_ULS.AcceptsReturn = True
        Me.txtSSIC_ULS.BackColor = System.Drawing.SystemColors.Window
        Me.txtSSIC_ULS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSSIC_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSIC_ULS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSSIC_ULS.Location = New System.Drawing.Point(280, 39)
        Me.txtSSIC_ULS.MaxLength = 0
        Me.txtSSIC_ULS.Name = "txtSSIC_ULS"
        Me.txtSSIC_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSSIC_ULS.Size = New System.Drawing.Size(73, 20)
        Me.txtSSIC_ULS.TabIndex = 21
        '
        'txtLPC_ULS
        '
        Me.txtLPC_ULS.AcceptsReturn = True
        Me.txtLPC_ULS.BackColor = System.Drawing.SystemColors.Window
        Me.txtLPC_ULS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLPC_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLPC_ULS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLPC_ULS.Location = New System.Drawing.Point(280, 60)
        Me.txtLPC_ULS.MaxLength = 0
        Me.txtLPC_ULS.Name = "txtLPC_ULS"
        Me.txtLPC_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLPC_ULS.Size = New System.Drawing.Size(73, 20)
        Me.txtLPC_ULS.TabIndex = 22
        '
        'txtBRW1_ULS
        '
        Me.txtBRW1_ULS.AcceptsReturn = True
        Me.txtBRW1_ULS.BackColor = System.Drawing.SystemColors.Window
        Me.txtBRW1_ULS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBRW1_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBRW1_ULS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBRW1_ULS.Location = New System.Drawing.Point(280, 81)
        Me.txtBRW1_ULS.MaxLength = 0
        Me.txtBRW1_ULS.Name = "txtBRW1_ULS"
        Me.txtBRW1_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBRW1_ULS.Size = New System.Drawing.Size(73, 20)
        Me.txtBRW1_ULS.TabIndex = 23
        '
        'txtBRW2_ULS
        '
        Me.txtBRW2_ULS.AcceptsReturn = True
        Me.txtBRW2_ULS.BackColor = System.Drawing.SystemColors.Window
        Me.txtBRW2_ULS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBRW2_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBRW2_ULS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBRW2_ULS.Location = New System.Drawing.Point(280, 102)
        Me.txtBRW2_ULS.MaxLength = 0
        Me.txtBRW2_ULS.Name = "txtBRW2_ULS"
        Me.txtBRW2_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBRW2_ULS.Size = New System.Drawing.Size(73, 20)
        Me.txtBRW2_ULS.TabIndex = 24
        '
        'lblDF_ULS
        '
        Me.lblDF_ULS.BackColor = System.Drawing.SystemColors.Control
        Me.lblDF_ULS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDF_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDF_ULS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDF_ULS.Location = New System.Drawing.Point(16, 19)
        Me.lblDF_ULS.Name = "lblDF_ULS"
        Me.lblDF_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDF_ULS.Size = New System.Drawing.Size(257, 19)
        Me.lblDF_ULS.TabIndex = 79
        Me.lblDF_ULS.Text = "Depth Of Fill:"
        '
        'lblSSIC_ULS
        '
        Me.lblSSIC_ULS.BackColor = System.Drawing.SystemColors.Control
        Me.lblSSIC_ULS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSSIC_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSIC_ULS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSSIC_ULS.Location = New System.Drawing.Point(16, 39)
        Me.lblSSIC_ULS.Name = "lblSSIC_ULS"
        Me.lblSSIC_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSSIC_ULS.Size = New System.Drawing.Size(257, 19)
        Me.lblSSIC_ULS.TabIndex = 78
        Me.lblSSIC_ULS.Text = "Soil-Structure Interaction Coefficient:"
        '
        'lblLPC_ULS
        '
        Me.lblLPC_ULS.BackColor = System.Drawing.SystemColors.Control
        Me.lblLPC_ULS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLPC_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLPC_ULS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLPC_ULS.Location = New System.Drawing.Point(16, 60)
        Me.lblLPC_ULS.Name = "lblLPC_ULS"
        Me.lblLPC_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLPC_ULS.Size = New System.Drawing.Size(257, 19)
        Me.lblLPC_ULS.TabIndex = 77
        Me.lblLPC_ULS.Text = "Lateral Pressure Coefficient:"
        '
        'lblBRW1_ULS
        '
        Me.lblBRW1_ULS.BackColor = System.Drawing.SystemColors.Control
        Me.lblBRW1_ULS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBRW1_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBRW1_ULS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBRW1_ULS.Location = New System.Drawing.Point(16, 81)
        Me.lblBRW1_ULS.Name = "lblBRW1_ULS"
        Me.lblBRW1_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBRW1_ULS.Size = New System.Drawing.Size(257, 19)
        Me.lblBRW1_ULS.TabIndex = 76
        Me.lblBRW1_ULS.Text = "Bottom Reaction Width (Soil, Water, Live):"
        '
        'lblBRW2_ULS
        '
        Me.lblBRW2_ULS.BackColor = System.Drawing.SystemColors.Control
        Me.lblBRW2_ULS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBRW2_ULS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBRW2_ULS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBRW2_ULS.Location = New System.Drawing.Point(16, 102)
        Me.lblBRW2_ULS.Name = "lblBRW2_ULS"
        Me.lblBRW2_ULS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBRW2_ULS.Size = New System.Drawing.Size(257, 19)
        Me.lblBRW2_ULS.TabIndex = 75
        Me.lblBRW2_ULS.Text = "Bottom Reaction Width (Pipe Weight):"
        '
        '_lblUMUnit_17
        '
        Me._lblUMUnit_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_17, CType(17, Short))
        Me._lblUMUnit_17.Location = New System.Drawing.Point(360, 19)
        Me._lblUMUnit_17.Name = "_lblUMUnit_17"
        Me._lblUMUnit_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_17.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_17.TabIndex = 74
        '
        '_lblUMUnit_14
        '
        Me._lblUMUnit_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_14, CType(14, Short))
        Me._lblUMUnit_14.Location = New System.Drawing.Point(360, 79)
        Me._lblUMUnit_14.Name = "_lblUMUnit_14"
        Me._lblUMUnit_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_14.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_14.TabIndex = 73
        Me._lblUMUnit_14.Text = "%"
        '
        '_lblUMUnit_13
        '
        Me._lblUMUnit_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_13, CType(13, Short))
        Me._lblUMUnit_13.Location = New System.Drawing.Point(360, 103)
        Me._lblUMUnit_13.Name = "_lblUMUnit_13"
        Me._lblUMUnit_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_13.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_13.TabIndex = 72
        Me._lblUMUnit_13.Text = "%"
        '
        'fraInstConRLS
        '
        Me.fraInstConRLS.BackColor = System.Drawing.SystemColors.Control
        Me.fraInstConRLS.Controls.Add(Me.txtBAFPWR)
        Me.fraInstConRLS.Controls.Add(Me.txtBA)
        Me.fraInstConRLS.Controls.Add(Me.txtLA)
        Me.fraInstConRLS.Controls.Add(Me.txtSSIC_RLS)
        Me.fraInstConRLS.Controls.Add(Me.txtDF_RLS)
        Me.fraInstConRLS.Controls.Add(Me._lblUMUnit_18)
        Me.fraInstConRLS.Controls.Add(Me._lblUMUnit_12)
        Me.fraInstConRLS.Controls.Add(Me._lblUMUnit_11)
        Me.fraInstConRLS.Controls.Add(Me._lblUMUnit_9)
        Me.fraInstConRLS.Controls.Add(Me.lblBAFPWR)
        Me.fraInstConRLS.Controls.Add(Me.lblBA)
        Me.fraInstConRLS.Controls.Add(Me.lblLA)
        Me.fraInstConRLS.Controls.Add(Me.lblSSIC_RLS)
        Me.fraInstConRLS.Controls.Add(Me.lblDF_RLS)
        Me.fraInstConRLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraInstConRLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraInstConRLS.Location = New System.Drawing.Point(16, 267)
        Me.fraInstConRLS.Name = "fraInstConRLS"
        Me.fraInstConRLS.Padding = New System.Windows.Forms.Padding(0)
        Me.fraInstConRLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInstConRLS.Size = New System.Drawing.Size(409, 134)
        Me.fraInstConRLS.TabIndex = 80
        Me.fraInstConRLS.TabStop = False
        Me.fraInstConRLS.Text = "INSTALLATION CONDITIONS - RADIAL LOAD SYSTEM:"
        Me.fraInstConRLS.Visible = False
        '
        'txtBAFPWR
        '
        Me.txtBAFPWR.AcceptsReturn = True
        Me.txtBAFPWR.BackColor = System.Drawing.SystemColors.Window
        Me.txtBAFPWR.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBAFPWR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBAFPWR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBAFPWR.Location = New System.Drawing.Point(280, 99)
        Me.txtBAFPWR.MaxLength = 0
        Me.txtBAFPWR.Name = "txtBAFPWR"
        Me.txtBAFPWR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBAFPWR.Size = New System.Drawing.Size(73, 20)
        Me.txtBAFPWR.TabIndex = 29
        '
        'txtBA
        '
        Me.txtBA.AcceptsReturn = True
        Me.txtBA.BackColor = System.Drawing.SystemColors.Window
        Me.txtBA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBA.Location = New System.Drawing.Point(280, 78)
        Me.txtBA.MaxLength = 0
        Me.txtBA.Name = "txtBA"
        Me.txtBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBA.Size = New System.Drawing.Size(73, 20)
        Me.txtBA.TabIndex = 28
        '
        'txtLA
        '
        Me.txtLA.AcceptsReturn = True
        Me.txtLA.BackColor = System.Drawing.SystemColors.Window
        Me.txtLA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLA.Location = New System.Drawing.Point(280, 57)
        Me.txtLA.MaxLength = 0
        Me.txtLA.Name = "txtLA"
        Me.txtLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLA.Size = New System.Drawing.Size(73, 20)
        Me.txtLA.TabIndex = 27
        '
        'txtSSIC_RLS
        '
        Me.txtSSIC_RLS.AcceptsReturn = True
        Me.txtSSIC_RLS.BackColor = System.Drawing.SystemColors.Window
        Me.txtSSIC_RLS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSSIC_RLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSSIC_RLS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSSIC_RLS.Location = New System.Drawing.Point(280, 36)
        Me.txtSSIC_RLS.MaxLength = 0
        Me.txtSSIC_RLS.Name = "txtSSIC_RLS"
        Me.txtSSIC_RLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSSIC_RLS.Size = New System.Drawing.Size(73, 20)
        Me.txtSSIC_RLS.TabIndex = 26
        '
        'txtDF_RLS
        '
        Me.txtDF_RLS.AcceptsReturn = True
        Me.txtDF_RLS.BackColor = System.Drawing.SystemColors.Window
        Me.txtDF_RLS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDF_RLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDF_RLS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDF_RLS.Location = New System.Drawing.Point(280, 15)
        Me.txtDF_RLS.MaxLength = 0
        Me.txtDF_RLS.Name = "txtDF_RLS"
        Me.txtDF_RLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDF_RLS.Size = New System.Drawing.Size(73, 20)
        Me.txtDF_RLS.TabIndex = 25
        Me.txtDF_RLS.Tag = "3"
        '
        '_lblUMUnit_18
        '
        Me._lblUMUnit_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_18, CType(18, Short))
        Me._lblUMUnit_18.Location = New System.Drawing.Point(360, 99)
        Me._lblUMUnit_18.Name = "_lblUMUnit_18"
        Me._lblUMUnit_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_18.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_18.TabIndex = 89
        '
        '_lblUMUnit_12
        '
        Me._lblUMUnit_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_12, CType(12, Short))
        Me._lblUMUnit_12.Location = New System.Drawing.Point(360, 78)
        Me._lblUMUnit_12.Name = "_lblUMUnit_12"
        Me._lblUMUnit_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_12.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_12.TabIndex = 88
        '
        '_lblUMUnit_11
        '
        Me._lblUMUnit_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_11, CType(11, Short))
        Me._lblUMUnit_11.Location = New System.Drawing.Point(360, 55)
        Me._lblUMUnit_11.Name = "_lblUMUnit_11"
        Me._lblUMUnit_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_11.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_11.TabIndex = 87
        '
        '_lblUMUnit_9
        '
        Me._lblUMUnit_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_9, CType(9, Short))
        Me._lblUMUnit_9.Location = New System.Drawing.Point(360, 16)
        Me._lblUMUnit_9.Name = "_lblUMUnit_9"
        Me._lblUMUnit_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_9.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_9.TabIndex = 86
        '
        'lblBAFPWR
        '
        Me.lblBAFPWR.BackColor = System.Drawing.SystemColors.Control
        Me.lblBAFPWR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBAFPWR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBAFPWR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBAFPWR.Location = New System.Drawing.Point(16, 99)
        Me.lblBAFPWR.Name = "lblBAFPWR"
        Me.lblBAFPWR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBAFPWR.Size = New System.Drawing.Size(257, 19)
        Me.lblBAFPWR.TabIndex = 85
        Me.lblBAFPWR.Text = "Bedding Angle For Pipe Weight Reaction:"
        '
        'lblBA
        '
        Me.lblBA.BackColor = System.Drawing.SystemColors.Control
        Me.lblBA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBA.Location = New System.Drawing.Point(16, 78)
        Me.lblBA.Name = "lblBA"
        Me.lblBA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBA.Size = New System.Drawing.Size(257, 19)
        Me.lblBA.TabIndex = 84
        Me.lblBA.Text = "Bedding Angle:"
        '
        'lblLA
        '
        Me.lblLA.BackColor = System.Drawing.SystemColors.Control
        Me.lblLA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLA.Location = New System.Drawing.Point(16, 57)
        Me.lblLA.Name = "lblLA"
        Me.lblLA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLA.Size = New System.Drawing.Size(257, 19)
        Me.lblLA.TabIndex = 83
        Me.lblLA.Text = "Load Angle:"
        '
        'lblSSIC_RLS
        '
        Me.lblSSIC_RLS.BackColor = System.Drawing.SystemColors.Control
        Me.lblSSIC_RLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSSIC_RLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSSIC_RLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSSIC_RLS.Location = New System.Drawing.Point(16, 36)
        Me.lblSSIC_RLS.Name = "lblSSIC_RLS"
        Me.lblSSIC_RLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSSIC_RLS.Size = New System.Drawing.Size(257, 19)
        Me.lblSSIC_RLS.TabIndex = 82
        Me.lblSSIC_RLS.Text = "Soil-Structure Interaction Coefficient:"
        '
        'lblDF_RLS
        '
        Me.lblDF_RLS.BackColor = System.Drawing.SystemColors.Control
        Me.lblDF_RLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDF_RLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDF_RLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDF_RLS.Location = New System.Drawing.Point(16, 16)
        Me.lblDF_RLS.Name = "lblDF_RLS"
        Me.lblDF_RLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDF_RLS.Size = New System.Drawing.Size(257, 19)
        Me.lblDF_RLS.TabIndex = 81
        Me.lblDF_RLS.Text = "Depth Of Fill:"
        '
        'fraInstConUMLS
        '
        Me.fraInstConUMLS.BackColor = System.Drawing.SystemColors.Control
        Me.fraInstConUMLS.Controls.Add(Me.txtDF)
        Me.fraInstConUMLS.Controls.Add(Me.txtHSL)
        Me.fraInstConUMLS.Controls.Add(Me.txtIBSP)
        Me.fraInstConUMLS.Controls.Add(Me.txtBRW2)
        Me.fraInstConUMLS.Controls.Add(Me.txtBRW1)
        Me.fraInstConUMLS.Controls.Add(Me.txtTLW)
        Me.fraInstConUMLS.Controls.Add(Me.txtLPAB)
        Me.fraInstConUMLS.Controls.Add(Me.txtLPAT)
        Me.fraInstConUMLS.Controls.Add(Me.txtVP)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_8)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_7)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_6)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_5)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_4)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_3)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_2)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_1)
        Me.fraInstConUMLS.Controls.Add(Me._lblUMUnit_0)
        Me.fraInstConUMLS.Controls.Add(Me.lblNote)
        Me.fraInstConUMLS.Controls.Add(Me.lblDF)
        Me.fraInstConUMLS.Controls.Add(Me.lblHSL)
        Me.fraInstConUMLS.Controls.Add(Me.lblIBSP)
        Me.fraInstConUMLS.Controls.Add(Me.lblBRW2)
        Me.fraInstConUMLS.Controls.Add(Me.lblBRW1)
        Me.fraInstConUMLS.Controls.Add(Me.lblTLW)
        Me.fraInstConUMLS.Controls.Add(Me.lblLPAB_UMLS)
        Me.fraInstConUMLS.Controls.Add(Me.lblLPAT)
        Me.fraInstConUMLS.Controls.Add(Me.lblVP)
        Me.fraInstConUMLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraInstConUMLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraInstConUMLS.Location = New System.Drawing.Point(16, 274)
        Me.fraInstConUMLS.Name = "fraInstConUMLS"
        Me.fraInstConUMLS.Padding = New System.Windows.Forms.Padding(0)
        Me.fraInstConUMLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInstConUMLS.Size = New System.Drawing.Size(409, 242)
        Me.fraInstConUMLS.TabIndex = 37
        Me.fraInstConUMLS.TabStop = False
        Me.fraInstConUMLS.Text = "INSTALLATION CONDITIONS - UNIFORM/MANUAL LOAD SYSTEM:"
        Me.fraInstConUMLS.Visible = False
        '
        'txtDF
        '
        Me.txtDF.AcceptsReturn = True
        Me.txtDF.BackColor = System.Drawing.SystemColors.Window
        Me.txtDF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDF.Location = New System.Drawing.Point(280, 187)
        Me.txtDF.MaxLength = 0
        Me.txtDF.Name = "txtDF"
        Me.txtDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDF.Size = New System.Drawing.Size(73, 20)
        Me.txtDF.TabIndex = 19
        Me.txtDF.Tag = "3"
        '
        'txtHSL
        '
        Me.txtHSL.AcceptsReturn = True
        Me.txtHSL.BackColor = System.Drawing.SystemColors.Window
        Me.txtHSL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHSL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHSL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHSL.Location = New System.Drawing.Point(280, 166)
        Me.txtHSL.MaxLength = 0
        Me.txtHSL.Name = "txtHSL"
        Me.txtHSL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHSL.Size = New System.Drawing.Size(73, 20)
        Me.txtHSL.TabIndex = 18
        Me.txtHSL.Tag = "2"
        '
        'txtIBSP
        '
        Me.txtIBSP.AcceptsReturn = True
        Me.txtIBSP.BackColor = System.Drawing.SystemColors.Window
        Me.txtIBSP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIBSP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIBSP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIBSP.Location = New System.Drawing.Point(280, 145)
        Me.txtIBSP.MaxLength = 0
        Me.txtIBSP.Name = "txtIBSP"
        Me.txtIBSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIBSP.Size = New System.Drawing.Size(73, 20)
        Me.txtIBSP.TabIndex = 17
        Me.txtIBSP.Tag = "2"
        '
        'txtBRW2
        '
        Me.txtBRW2.AcceptsReturn = True
        Me.txtBRW2.BackColor = System.Drawing.SystemColors.Window
        Me.txtBRW2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBRW2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBRW2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBRW2.Location = New System.Drawing.Point(280, 124)
        Me.txtBRW2.MaxLength = 0
        Me.txtBRW2.Name = "txtBRW2"
        Me.txtBRW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBRW2.Size = New System.Drawing.Size(73, 20)
        Me.txtBRW2.TabIndex = 16
        '
        'txtBRW1
        '
        Me.txtBRW1.AcceptsReturn = True
        Me.txtBRW1.BackColor = System.Drawing.SystemColors.Window
        Me.txtBRW1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBRW1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBRW1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBRW1.Location = New System.Drawing.Point(280, 103)
        Me.txtBRW1.MaxLength = 0
        Me.txtBRW1.Name = "txtBRW1"
        Me.txtBRW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBRW1.Size = New System.Drawing.Size(73, 20)
        Me.txtBRW1.TabIndex = 15
        '
        'txtTLW
        '
        Me.txtTLW.AcceptsReturn = True
        Me.txtTLW.BackColor = System.Drawing.SystemColors.Window
        Me.txtTLW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTLW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTLW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTLW.Location = New System.Drawing.Point(280, 82)
        Me.txtTLW.MaxLength = 0
        Me.txtTLW.Name = "txtTLW"
        Me.txtTLW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTLW.Size = New System.Drawing.Size(73, 20)
        Me.txtTLW.TabIndex = 14
        '
        'txtLPAB
        '
        Me.txtLPAB.AcceptsReturn = True
        Me.txtLPAB.BackColor = System.Drawing.SystemColors.Window
        Me.txtLPAB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLPAB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLPAB.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLPAB.Location = New System.Drawing.Point(280, 61)
        Me.txtLPAB.MaxLength = 0
        Me.txtLPAB.Name = "txtLPAB"
        Me.txtLPAB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLPAB.Size = New System.Drawing.Size(73, 20)
        Me.txtLPAB.TabIndex = 13
        Me.txtLPAB.Tag = "16"
        '
        'txtLPAT
        '
        Me.txtLPAT.AcceptsReturn = True
        Me.txtLPAT.BackColor = System.Drawing.SystemColors.Window
        Me.txtLPAT.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLPAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLPAT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLPAT.Location = New System.Drawing.Point(280, 40)
        Me.txtLPAT.MaxLength = 0
        Me.txtLPAT.Name = "txtLPAT"
        Me.txtLPAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLPAT.Size = New System.Drawing.Size(73, 20)
        Me.txtLPAT.TabIndex = 12
        Me.txtLPAT.Tag = "16"
        '
        'txtVP
        '
        Me.txtVP.AcceptsReturn = True
        Me.txtVP.BackColor = System.Drawing.SystemColors.Window
        Me.txtVP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVP.Location = New System.Drawing.Point(280, 19)
        Me.txtVP.MaxLength = 0
        Me.txtVP.Name = "txtVP"
        Me.txtVP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVP.Size = New System.Drawing.Size(73, 20)
        Me.txtVP.TabIndex = 11
        Me.txtVP.Tag = "16"
        '
        '_lblUMUnit_8
        '
        Me._lblUMUnit_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_8, CType(8, Short))
        Me._lblUMUnit_8.Location = New System.Drawing.Point(360, 187)
        Me._lblUMUnit_8.Name = "_lblUMUnit_8"
        Me._lblUMUnit_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_8.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_8.TabIndex = 57
        '
        '_lblUMUnit_7
        '
        Me._lblUMUnit_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_7, CType(7, Short))
        Me._lblUMUnit_7.Location = New System.Drawing.Point(360, 166)
        Me._lblUMUnit_7.Name = "_lblUMUnit_7"
        Me._lblUMUnit_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_7.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_7.TabIndex = 56
        '
        '_lblUMUnit_6
        '
        Me._lblUMUnit_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_6, CType(6, Short))
        Me._lblUMUnit_6.Location = New System.Drawing.Point(360, 145)
        Me._lblUMUnit_6.Name = "_lblUMUnit_6"
        Me._lblUMUnit_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_6.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_6.TabIndex = 55
        '
        '_lblUMUnit_5
        '
        Me._lblUMUnit_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_5, CType(5, Short))
        Me._lblUMUnit_5.Location = New System.Drawing.Point(360, 124)
        Me._lblUMUnit_5.Name = "_lblUMUnit_5"
        Me._lblUMUnit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_5.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_5.TabIndex = 54
        Me._lblUMUnit_5.Text = "%"
        '
        '_lblUMUnit_4
        '
        Me._lblUMUnit_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_4, CType(4, Short))
        Me._lblUMUnit_4.Location = New System.Drawing.Point(360, 103)
        Me._lblUMUnit_4.Name = "_lblUMUnit_4"
        Me._lblUMUnit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_4.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_4.TabIndex = 53
        Me._lblUMUnit_4.Text = "%"
        '
        '_lblUMUnit_3
        '
        Me._lblUMUnit_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_3, CType(3, Short))
        Me._lblUMUnit_3.Location = New System.Drawing.Point(360, 82)
        Me._lblUMUnit_3.Name = "_lblUMUnit_3"
        Me._lblUMUnit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_3.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_3.TabIndex = 52
        Me._lblUMUnit_3.Text = "%"
        '
        '_lblUMUnit_2
        '
        Me._lblUMUnit_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_2, CType(2, Short))
        Me._lblUMUnit_2.Location = New System.Drawing.Point(360, 61)
        Me._lblUMUnit_2.Name = "_lblUMUnit_2"
        Me._lblUMUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_2.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_2.TabIndex = 51
        '
        '_lblUMUnit_1
        '
        Me._lblUMUnit_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_1, CType(1, Short))
        Me._lblUMUnit_1.Location = New System.Drawing.Point(360, 40)
        Me._lblUMUnit_1.Name = "_lblUMUnit_1"
        Me._lblUMUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_1.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_1.TabIndex = 50
        '
        '_lblUMUnit_0
        '
        Me._lblUMUnit_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_0, CType(0, Short))
        Me._lblUMUnit_0.Location = New System.Drawing.Point(360, 19)
        Me._lblUMUnit_0.Name = "_lblUMUnit_0"
        Me._lblUMUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_0.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_0.TabIndex = 49
        '
        'lblNote
        '
        Me.lblNote.BackColor = System.Drawing.SystemColors.Control
        Me.lblNote.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNote.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNote.Location = New System.Drawing.Point(24, 210)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNote.Size = New System.Drawing.Size(337, 17)
        Me.lblNote.TabIndex = 48
        Me.lblNote.Text = "(Used For Calculating Live Load Pressure Distribution Only)"
        Me.lblNote.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDF
        '
        Me.lblDF.BackColor = System.Drawing.SystemColors.Control
        Me.lblDF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDF.Location = New System.Drawing.Point(16, 187)
        Me.lblDF.Name = "lblDF"
        Me.lblDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDF.Size = New System.Drawing.Size(257, 19)
        Me.lblDF.TabIndex = 47
        Me.lblDF.Text = "Depth Of Fill:"
        '
        'lblHSL
        '
        Me.lblHSL.BackColor = System.Drawing.SystemColors.Control
        Me.lblHSL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHSL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHSL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHSL.Location = New System.Drawing.Point(16, 166)
        Me.lblHSL.Name = "lblHSL"
        Me.lblHSL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHSL.Size = New System.Drawing.Size(257, 19)
        Me.lblHSL.TabIndex = 46
        Me.lblHSL.Text = "Height Of Side Load:"
        '
        'lblIBSP
        '
        Me.lblIBSP.BackColor = System.Drawing.SystemColors.Control
        Me.lblIBSP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIBSP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIBSP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIBSP.Location = New System.Drawing.Point(16, 145)
        Me.lblIBSP.Name = "lblIBSP"
        Me.lblIBSP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIBSP.Size = New System.Drawing.Size(257, 19)
        Me.lblIBSP.TabIndex = 45
        Me.lblIBSP.Text = "Invert To Bottom Of Side Pressure:"
        '
        'lblBRW2
        '
        Me.lblBRW2.BackColor = System.Drawing.SystemColors.Control
        Me.lblBRW2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBRW2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBRW2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBRW2.Location = New System.Drawing.Point(16, 124)
        Me.lblBRW2.Name = "lblBRW2"
        Me.lblBRW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBRW2.Size = New System.Drawing.Size(257, 19)
        Me.lblBRW2.TabIndex = 44
        Me.lblBRW2.Text = "Bottom Reaction Width (Pipe Weight):"
        '
        'lblBRW1
        '
        Me.lblBRW1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBRW1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBRW1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBRW1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBRW1.Location = New System.Drawing.Point(16, 103)
        Me.lblBRW1.Name = "lblBRW1"
        Me.lblBRW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBRW1.Size = New System.Drawing.Size(257, 19)
        Me.lblBRW1.TabIndex = 43
        Me.lblBRW1.Text = "Bottom Reaction Width (Soil, Water, Live):"
        '
        'lblTLW
        '
        Me.lblTLW.BackColor = System.Drawing.SystemColors.Control
        Me.lblTLW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTLW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTLW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTLW.Location = New System.Drawing.Point(16, 82)
        Me.lblTLW.Name = "lblTLW"
        Me.lblTLW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTLW.Size = New System.Drawing.Size(257, 19)
        Me.lblTLW.TabIndex = 42
        Me.lblTLW.Text = "Top Load Width:"
        '
        'lblLPAB_UMLS
        '
        Me.lblLPAB_UMLS.BackColor = System.Drawing.SystemColors.Control
        Me.lblLPAB_UMLS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLPAB_UMLS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLPAB_UMLS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLPAB_UMLS.Location = New System.Drawing.Point(16, 61)
        Me.lblLPAB_UMLS.Name = "lblLPAB_UMLS"
        Me.lblLPAB_UMLS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLPAB_UMLS.Size = New System.Drawing.Size(257, 19)
        Me.lblLPAB_UMLS.TabIndex = 41
        Me.lblLPAB_UMLS.Text = "Lateral Pressure At Bottom:"
        '
        'lblLPAT
        '
        Me.lblLPAT.BackColor = System.Drawing.SystemColors.Control
        Me.lblLPAT.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLPAT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLPAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLPAT.Location = New System.Drawing.Point(16, 40)
        Me.lblLPAT.Name = "lblLPAT"
        Me.lblLPAT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLPAT.Size = New System.Drawing.Size(257, 19)
        Me.lblLPAT.TabIndex = 40
        Me.lblLPAT.Text = "Lateral Pressure At Top:"
        '
        'lblVP
        '
        Me.lblVP.BackColor = System.Drawing.SystemColors.Control
        Me.lblVP.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVP.Location = New System.Drawing.Point(16, 19)
        Me.lblVP.Name = "lblVP"
        Me.lblVP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVP.Size = New System.Drawing.Size(257, 19)
        Me.lblVP.TabIndex = 39
        Me.lblVP.Text = "Vertical Pressure:"
        '
        'fraInstConSIDD
        '
        Me.fraInstConSIDD.BackColor = System.Drawing.SystemColors.Control
        Me.fraInstConSIDD.Controls.Add(Me.cmbInstType)
        Me.fraInstConSIDD.Controls.Add(Me.optNo)
        Me.fraInstConSIDD.Controls.Add(Me.optYes)
        Me.fraInstConSIDD.Controls.Add(Me.txtHAF)
        Me.fraInstConSIDD.Controls.Add(Me.txtVAF)
        Me.fraInstConSIDD.Controls.Add(Me.txtHEF)
        Me.fraInstConSIDD.Controls.Add(Me._lblUMUnit_20)
        Me.fraInstConSIDD.Controls.Add(Me.lblHAF)
        Me.fraInstConSIDD.Controls.Add(Me.lblVAF)
        Me.fraInstConSIDD.Controls.Add(Me.lblQuestion)
        Me.fraInstConSIDD.Controls.Add(Me.lblHEF)
        Me.fraInstConSIDD.Controls.Add(Me.lblInstType)
        Me.fraInstConSIDD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraInstConSIDD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraInstConSIDD.Location = New System.Drawing.Point(16, 269)
        Me.fraInstConSIDD.Name = "fraInstConSIDD"
        Me.fraInstConSIDD.Padding = New System.Windows.Forms.Padding(0)
        Me.fraInstConSIDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInstConSIDD.Size = New System.Drawing.Size(409, 130)
        Me.fraInstConSIDD.TabIndex = 90
        Me.fraInstConSIDD.TabStop = False
        Me.fraInstConSIDD.Text = "INSTALLATION CONDITIONS - SIDD SOIL PRESSURES:"
        Me.fraInstConSIDD.Visible = False
        '
        'cmbInstType
        '
        Me.cmbInstType.FormattingEnabled = True
        Me.cmbInstType.Items.AddRange(New Object() {"Type 1", "Type 2", "Type 3", "Type 4"})
        Me.cmbInstType.Location = New System.Drawing.Point(279, 13)
        Me.cmbInstType.Name = "cmbInstType"
        Me.cmbInstType.Size = New System.Drawing.Size(73, 22)
        Me.cmbInstType.TabIndex = 101
        '
        'optNo
        '
        Me.optNo.BackColor = System.Drawing.SystemColors.Control
        Me.optNo.Checked = True
        Me.optNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNo.Location = New System.Drawing.Point(321, 59)
        Me.optNo.Name = "optNo"
        Me.optNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNo.Size = New System.Drawing.Size(41, 17)
        Me.optNo.TabIndex = 100
        Me.optNo.TabStop = True
        Me.optNo.Text = "No"
        Me.optNo.UseVisualStyleBackColor = False
        '
        'optYes
        '
        Me.optYes.BackColor = System.Drawing.SystemColors.Control
        Me.optYes.Cursor = System.Windows.Forms.Cursors.Default
        Me.optYes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optYes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optYes.Location = New System.Drawing.Point(280, 59)
        Me.optYes.Name = "optYes"
        Me.optYes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optYes.Size = New System.Drawing.Size(47, 17)
        Me.optYes.TabIndex = 99
        Me.optYes.TabStop = True
        Me.optYes.Text = "Yes"
        Me.optYes.UseVisualStyleBackColor = False
        '
        'txtHAF
        '
        Me.txtHAF.AcceptsReturn = True
        Me.txtHAF.BackColor = System.Drawing.SystemColors.Window
        Me.txtHAF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHAF.Enabled = False
        Me.txtHAF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHAF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHAF.Location = New System.Drawing.Point(280, 98)
        Me.txtHAF.MaxLength = 0
        Me.txtHAF.Name = "txtHAF"
        Me.txtHAF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHAF.Size = New System.Drawing.Size(73, 20)
        Me.txtHAF.TabIndex = 33
        '
        'txtVAF
        '
        Me.txtVAF.AcceptsReturn = True
        Me.txtVAF.BackColor = System.Drawing.SystemColors.Window
        Me.txtVAF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVAF.Enabled = False
        Me.txtVAF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVAF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVAF.Location = New System.Drawing.Point(280, 77)
        Me.txtVAF.MaxLength = 0
        Me.txtVAF.Name = "txtVAF"
        Me.txtVAF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVAF.Size = New System.Drawing.Size(73, 20)
        Me.txtVAF.TabIndex = 32
        '
        'txtHEF
        '
        Me.txtHEF.AcceptsReturn = True
        Me.txtHEF.BackColor = System.Drawing.SystemColors.Window
        Me.txtHEF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHEF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHEF.Location = New System.Drawing.Point(280, 37)
        Me.txtHEF.MaxLength = 0
        Me.txtHEF.Name = "txtHEF"
        Me.txtHEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHEF.Size = New System.Drawing.Size(73, 20)
        Me.txtHEF.TabIndex = 31
        Me.txtHEF.Tag = "3"
        '
        '_lblUMUnit_20
        '
        Me._lblUMUnit_20.BackColor = System.Drawing.SystemColors.Control
        Me._lblUMUnit_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUMUnit_20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUMUnit_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUMUnit.SetIndex(Me._lblUMUnit_20, CType(20, Short))
        Me._lblUMUnit_20.Location = New System.Drawing.Point(360, 36)
        Me._lblUMUnit_20.Name = "_lblUMUnit_20"
        Me._lblUMUnit_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUMUnit_20.Size = New System.Drawing.Size(33, 17)
        Me._lblUMUnit_20.TabIndex = 96
        '
        'lblHAF
        '
        Me.lblHAF.BackColor = System.Drawing.SystemColors.Control
        Me.lblHAF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHAF.Enabled = False
        Me.lblHAF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHAF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHAF.Location = New System.Drawing.Point(16, 99)
        Me.lblHAF.Name = "lblHAF"
        Me.lblHAF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHAF.Size = New System.Drawing.Size(257, 19)
        Me.lblHAF.TabIndex = 95
        Me.lblHAF.Text = "Horizontal Arching Factor:"
        '
        'lblVAF
        '
        Me.lblVAF.BackColor = System.Drawing.SystemColors.Control
        Me.lblVAF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVAF.Enabled = False
        Me.lblVAF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVAF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVAF.Location = New System.Drawing.Point(16, 77)
        Me.lblVAF.Name = "lblVAF"
        Me.lblVAF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVAF.Size = New System.Drawing.Size(257, 19)
        Me.lblVAF.TabIndex = 94
        Me.lblVAF.Text = "Vertical Arching Factor:"
        '
        'lblQuestion
        '
        Me.lblQuestion.BackColor = System.Drawing.SystemColors.Control
        Me.lblQuestion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQuestion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQuestion.Location = New System.Drawing.Point(16, 57)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQuestion.Size = New System.Drawing.Size(257, 19)
        Me.lblQuestion.TabIndex = 93
        Me.lblQuestion.Text = "Do you wish to change these defaults?"
        '
        'lblHEF
        '
        Me.lblHEF.BackColor = System.Drawing.SystemColors.Control
        Me.lblHEF.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHEF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHEF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHEF.Location = New System.Drawing.Point(16, 37)
        Me.lblHEF.Name = "lblHEF"
        Me.lblHEF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHEF.Size = New System.Drawing.Size(257, 19)
        Me.lblHEF.TabIndex = 92
        Me.lblHEF.Text = "Height Of Earth Fill:"
        '
        'lblInstType
        '
        Me.lblInstType.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstType.Location = New System.Drawing.Point(16, 16)
        Me.lblInstType.Name = "lblInstType"
        Me.lblInstType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstType.Size = New System.Drawing.Size(257, 19)
        Me.lblInstType.TabIndex = 91
        Me.lblInstType.Text = "Installation Type (1-4):"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(386, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(97, 17)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "DESIGN CODE:"
        '
        'lblUMUnit
        '
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnNext.Image = My.Resources.Resources.NavigateForward_6271
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNext.Location = New System.Drawing.Point(551, 495)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(88, 23)
        Me.btnNext.TabIndex = 106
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
        Me.btnPrevious.Location = New System.Drawing.Point(457, 495)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(88, 23)
        Me.btnPrevious.TabIndex = 105
        Me.btnPrevious.Text = "&Previous"
        Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
        '
        'frmInput2a
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(652, 541)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.fraInstConSIDD)
        Me.Controls.Add(Me.fraInstConRLS)
        Me.Controls.Add(Me.cbDesign)
        Me.Controls.Add(Me.optSIDDDesign)
        Me.Controls.Add(Me.fraSRF)
        Me.Controls.Add(Me.fraLFM)
        Me.Controls.Add(Me.fraPF)
        Me.Controls.Add(Me.cmdNextPage)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.fraInstConULS)
        Me.Controls.Add(Me.fraInstConUMLS)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpProvider1.SetHelpKeyword(Me, "Design_Code_and_Installation_Conditions.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(202, 97)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInput2a"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Design Code and Install Conditions"
        Me.fraSRF.ResumeLayout(False)
        Me.fraSRF.PerformLayout()
        Me.fraLFM.ResumeLayout(False)
        Me.fraLFM.PerformLayout()
        Me.fraPF.ResumeLayout(False)
        Me.fraPF.PerformLayout()
        Me.fraInstConULS.ResumeLayout(False)
        Me.fraInstConULS.PerformLayout()
        Me.fraInstConRLS.ResumeLayout(False)
        Me.fraInstConRLS.PerformLayout()
        Me.fraInstConUMLS.ResumeLayout(False)
        Me.fraInstConUMLS.PerformLayout()
        Me.fraInstConSIDD.ResumeLayout(False)
        Me.fraInstConSIDD.PerformLayout()
        CType(Me.lblUMUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
