Partial Class frm3EB
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm3EB))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtReinforcingUltimateStress = New System.Windows.Forms.TextBox
		Me.txtReinforcingYieldStress = New System.Windows.Forms.TextBox
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdCalc = New System.Windows.Forms.Button
		Me.fraPipeGeometry = New System.Windows.Forms.GroupBox
		Me.cboPipeShape = New System.Windows.Forms.ComboBox
		Me.txtInnerDiameter = New System.Windows.Forms.TextBox
		Me.txtArchInvertRadius = New System.Windows.Forms.TextBox
		Me.txtArchCrownRadius = New System.Windows.Forms.TextBox
		Me.txtWallThickness = New System.Windows.Forms.TextBox
		Me.txtInsideReinforcingCover = New System.Windows.Forms.TextBox
		Me.txtOutsideReinforcingCover = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblArchInvertRadius = New System.Windows.Forms.Label
		Me.lblArchCrownRadius = New System.Windows.Forms.Label
		Me._lblInches_0 = New System.Windows.Forms.Label
		Me._lblInches_1 = New System.Windows.Forms.Label
		Me._lblInches_2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me._lblInches_3 = New System.Windows.Forms.Label
		Me._lblInches_4 = New System.Windows.Forms.Label
		Me._lblInches_5 = New System.Windows.Forms.Label
		Me.fraFinish = New System.Windows.Forms.GroupBox
		Me.lblDLoadUltimateUnits = New System.Windows.Forms.Label
		Me.txtDLU = New System.Windows.Forms.TextBox
		Me.lblSpecDLoadUnits = New System.Windows.Forms.Label
		Me.txtDL01 = New System.Windows.Forms.TextBox
		Me.lblInnerReinforcingAreaUnits = New System.Windows.Forms.Label
		Me.lblUltimate = New System.Windows.Forms.Label
		Me.txtInnerReinforcingArea = New System.Windows.Forms.TextBox
		Me.lblDLoadUltimate = New System.Windows.Forms.Label
		Me.lblDetermineDLoad = New System.Windows.Forms.Label
		Me.optReqReinforcing = New System.Windows.Forms.RadioButton
		Me.optDLoadCap = New System.Windows.Forms.RadioButton
		Me.fraDesignCoef = New System.Windows.Forms.GroupBox
		Me.txtCx = New System.Windows.Forms.TextBox
		Me.txtCs = New System.Windows.Forms.TextBox
		Me.txtPhiR = New System.Windows.Forms.TextBox
		Me.txtPhiD = New System.Windows.Forms.TextBox
		Me.txtPhiC = New System.Windows.Forms.TextBox
		Me.txtPhiF = New System.Windows.Forms.TextBox
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.lbl0_01InchCrack = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.fraStirrupCrit = New System.Windows.Forms.GroupBox
		Me.txtMaxStirrupSpacing = New System.Windows.Forms.TextBox
		Me.txtDevelopableStirrupStrength = New System.Windows.Forms.TextBox
		Me._lblPSI_3 = New System.Windows.Forms.Label
		Me._lblInches_7 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.fraMaterialProperties = New System.Windows.Forms.GroupBox
		Me.cboType3 = New System.Windows.Forms.ComboBox
		Me.cboReinforcingType = New System.Windows.Forms.ComboBox
		Me.txtCircumReinforcingSpacing = New System.Windows.Forms.TextBox
		Me.txtNoOfReinforcingLayers = New System.Windows.Forms.TextBox
		Me.txtConcreteStrength = New System.Windows.Forms.TextBox
		Me.cboDesignCriteria = New System.Windows.Forms.ComboBox
		Me._lblPSI_2 = New System.Windows.Forms.Label
		Me._lblPSI_1 = New System.Windows.Forms.Label
		Me._lblPSI_0 = New System.Windows.Forms.Label
		Me._lblInches_6 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.fraUnits = New System.Windows.Forms.GroupBox
		Me.txtJobDescription = New System.Windows.Forms.TextBox
		Me.optSI = New System.Windows.Forms.RadioButton
		Me.optIP = New System.Windows.Forms.RadioButton
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblInches = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblPSI = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.fraPipeGeometry.SuspendLayout()
		Me.fraFinish.SuspendLayout()
		Me.fraDesignCoef.SuspendLayout()
		Me.fraStirrupCrit.SuspendLayout()
		Me.fraMaterialProperties.SuspendLayout()
		Me.fraUnits.SuspendLayout()
		CType(Me.lblInches, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPSI, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'txtReinforcingUltimateStress
		'
		Me.txtReinforcingUltimateStress.AcceptsReturn = True
		Me.txtReinforcingUltimateStress.BackColor = System.Drawing.SystemColors.Window
		Me.txtReinforcingUltimateStress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtReinforcingUltimateStress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtReinforcingUltimateStress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtReinforcingUltimateStress.Location = New System.Drawing.Point(160, 68)
		Me.txtReinforcingUltimateStress.MaxLength = 0
		Me.txtReinforcingUltimateStress.Name = "txtReinforcingUltimateStress"
		Me.txtReinforcingUltimateStress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtReinforcingUltimateStress.Size = New System.Drawing.Size(87, 20)
		Me.txtReinforcingUltimateStress.TabIndex = 11
		Me.ToolTip1.SetToolTip(Me.txtReinforcingUltimateStress, "New Reinforcing ultimate strength, Fsu or if Reinforcing is deformed bars input Fs" & _
				"u=Fy")
		'
		'txtReinforcingYieldStress
		'
		Me.txtReinforcingYieldStress.AcceptsReturn = True
		Me.txtReinforcingYieldStress.BackColor = System.Drawing.SystemColors.Window
		Me.txtReinforcingYieldStress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtReinforcingYieldStress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtReinforcingYieldStress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtReinforcingYieldStress.Location = New System.Drawing.Point(160, 44)
		Me.txtReinforcingYieldStress.MaxLength = 0
		Me.txtReinforcingYieldStress.Name = "txtReinforcingYieldStress"
		Me.txtReinforcingYieldStress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtReinforcingYieldStress.Size = New System.Drawing.Size(87, 20)
		Me.txtReinforcingYieldStress.TabIndex = 9
		Me.ToolTip1.SetToolTip(Me.txtReinforcingYieldStress, "Fy")
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(568, 411)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(77, 21)
		Me.cmdExit.TabIndex = 70
		Me.cmdExit.Text = "Exit"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'cmdCalc
		'
		Me.cmdCalc.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCalc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCalc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCalc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCalc.Location = New System.Drawing.Point(488, 411)
		Me.cmdCalc.Name = "cmdCalc"
		Me.cmdCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCalc.Size = New System.Drawing.Size(77, 21)
		Me.cmdCalc.TabIndex = 69
		Me.cmdCalc.Text = "Calculate"
		Me.cmdCalc.UseVisualStyleBackColor = False
		'
		'fraPipeGeometry
		'
		Me.fraPipeGeometry.BackColor = System.Drawing.SystemColors.Control
		Me.fraPipeGeometry.Controls.Add(Me.cboPipeShape)
		Me.fraPipeGeometry.Controls.Add(Me.txtInnerDiameter)
		Me.fraPipeGeometry.Controls.Add(Me.txtArchInvertRadius)
		Me.fraPipeGeometry.Controls.Add(Me.txtArchCrownRadius)
		Me.fraPipeGeometry.Controls.Add(Me.txtWallThickness)
		Me.fraPipeGeometry.Controls.Add(Me.txtInsideReinforcingCover)
		Me.fraPipeGeometry.Controls.Add(Me.txtOutsideReinforcingCover)
		Me.fraPipeGeometry.Controls.Add(Me.Label1)
		Me.fraPipeGeometry.Controls.Add(Me.Label2)
		Me.fraPipeGeometry.Controls.Add(Me.lblArchInvertRadius)
		Me.fraPipeGeometry.Controls.Add(Me.lblArchCrownRadius)
		Me.fraPipeGeometry.Controls.Add(Me._lblInches_0)
		Me.fraPipeGeometry.Controls.Add(Me._lblInches_1)
		Me.fraPipeGeometry.Controls.Add(Me._lblInches_2)
		Me.fraPipeGeometry.Controls.Add(Me.Label3)
		Me.fraPipeGeometry.Controls.Add(Me.Label4)
		Me.fraPipeGeometry.Controls.Add(Me.Label5)
		Me.fraPipeGeometry.Controls.Add(Me._lblInches_3)
		Me.fraPipeGeometry.Controls.Add(Me._lblInches_4)
		Me.fraPipeGeometry.Controls.Add(Me._lblInches_5)
		Me.fraPipeGeometry.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraPipeGeometry.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPipeGeometry.Location = New System.Drawing.Point(4, 4)
		Me.fraPipeGeometry.Name = "fraPipeGeometry"
		Me.fraPipeGeometry.Padding = New System.Windows.Forms.Padding(0)
		Me.fraPipeGeometry.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraPipeGeometry.Size = New System.Drawing.Size(285, 193)
		Me.fraPipeGeometry.TabIndex = 54
		Me.fraPipeGeometry.TabStop = False
		Me.fraPipeGeometry.Text = "Pipe Geometry"
		'
		'cboPipeShape
		'
		Me.cboPipeShape.BackColor = System.Drawing.SystemColors.Window
		Me.cboPipeShape.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPipeShape.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPipeShape.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPipeShape.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPipeShape.Items.AddRange(New Object() {"CIRCULAR", "VELLIPT", "HELLIPT", "ARCH"})
		Me.cboPipeShape.Location = New System.Drawing.Point(160, 15)
		Me.cboPipeShape.Name = "cboPipeShape"
		Me.cboPipeShape.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPipeShape.Size = New System.Drawing.Size(87, 22)
		Me.cboPipeShape.TabIndex = 0
		'
		'txtInnerDiameter
		'
		Me.txtInnerDiameter.AcceptsReturn = True
		Me.txtInnerDiameter.BackColor = System.Drawing.SystemColors.Window
		Me.txtInnerDiameter.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInnerDiameter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInnerDiameter.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInnerDiameter.Location = New System.Drawing.Point(160, 40)
		Me.txtInnerDiameter.MaxLength = 0
		Me.txtInnerDiameter.Name = "txtInnerDiameter"
		Me.txtInnerDiameter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInnerDiameter.Size = New System.Drawing.Size(87, 20)
		Me.txtInnerDiameter.TabIndex = 1
		'
		'txtArchInvertRadius
		'
		Me.txtArchInvertRadius.AcceptsReturn = True
		Me.txtArchInvertRadius.BackColor = System.Drawing.SystemColors.Window
		Me.txtArchInvertRadius.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtArchInvertRadius.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtArchInvertRadius.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtArchInvertRadius.Location = New System.Drawing.Point(160, 64)
		Me.txtArchInvertRadius.MaxLength = 0
		Me.txtArchInvertRadius.Name = "txtArchInvertRadius"
		Me.txtArchInvertRadius.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtArchInvertRadius.Size = New System.Drawing.Size(87, 20)
		Me.txtArchInvertRadius.TabIndex = 2
		'
		'txtArchCrownRadius
		'
		Me.txtArchCrownRadius.AcceptsReturn = True
		Me.txtArchCrownRadius.BackColor = System.Drawing.SystemColors.Window
		Me.txtArchCrownRadius.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtArchCrownRadius.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtArchCrownRadius.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtArchCrownRadius.Location = New System.Drawing.Point(160, 88)
		Me.txtArchCrownRadius.MaxLength = 0
		Me.txtArchCrownRadius.Name = "txtArchCrownRadius"
		Me.txtArchCrownRadius.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtArchCrownRadius.Size = New System.Drawing.Size(87, 20)
		Me.txtArchCrownRadius.TabIndex = 3
		'
		'txtWallThickness
		'
		Me.txtWallThickness.AcceptsReturn = True
		Me.txtWallThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtWallThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWallThickness.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWallThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWallThickness.Location = New System.Drawing.Point(160, 112)
		Me.txtWallThickness.MaxLength = 0
		Me.txtWallThickness.Name = "txtWallThickness"
		Me.txtWallThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWallThickness.Size = New System.Drawing.Size(87, 20)
		Me.txtWallThickness.TabIndex = 4
		'
		'txtInsideReinforcingCover
		'
		Me.txtInsideReinforcingCover.AcceptsReturn = True
		Me.txtInsideReinforcingCover.BackColor = System.Drawing.SystemColors.Window
		Me.txtInsideReinforcingCover.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInsideReinforcingCover.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInsideReinforcingCover.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInsideReinforcingCover.Location = New System.Drawing.Point(160, 136)
		Me.txtInsideReinforcingCover.MaxLength = 0
		Me.txtInsideReinforcingCover.Name = "txtInsideReinforcingCover"
		Me.txtInsideReinforcingCover.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInsideReinforcingCover.Size = New System.Drawing.Size(87, 20)
		Me.txtInsideReinforcingCover.TabIndex = 5
		'
		'txtOutsideReinforcingCover
		'
		Me.txtOutsideReinforcingCover.AcceptsReturn = True
		Me.txtOutsideReinforcingCover.BackColor = System.Drawing.SystemColors.Window
		Me.txtOutsideReinforcingCover.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOutsideReinforcingCover.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtOutsideReinforcingCover.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOutsideReinforcingCover.Location = New System.Drawing.Point(160, 160)
		Me.txtOutsideReinforcingCover.MaxLength = 0
		Me.txtOutsideReinforcingCover.Name = "txtOutsideReinforcingCover"
		Me.txtOutsideReinforcingCover.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOutsideReinforcingCover.Size = New System.Drawing.Size(87, 20)
		Me.txtOutsideReinforcingCover.TabIndex = 6
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(13, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(61, 14)
		Me.Label1.TabIndex = 67
		Me.Label1.Text = "Pipe Shape"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(12, 43)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(115, 14)
		Me.Label2.TabIndex = 66
		Me.Label2.Text = "Inner diameter or span"
		'
		'lblArchInvertRadius
		'
		Me.lblArchInvertRadius.AutoSize = True
		Me.lblArchInvertRadius.BackColor = System.Drawing.SystemColors.Control
		Me.lblArchInvertRadius.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblArchInvertRadius.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblArchInvertRadius.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblArchInvertRadius.Location = New System.Drawing.Point(21, 67)
		Me.lblArchInvertRadius.Name = "lblArchInvertRadius"
		Me.lblArchInvertRadius.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblArchInvertRadius.Size = New System.Drawing.Size(117, 14)
		Me.lblArchInvertRadius.TabIndex = 65
		Me.lblArchInvertRadius.Text = "Arch pipe invert radius"
		Me.lblArchInvertRadius.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblArchCrownRadius
		'
		Me.lblArchCrownRadius.AutoSize = True
		Me.lblArchCrownRadius.BackColor = System.Drawing.SystemColors.Control
		Me.lblArchCrownRadius.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblArchCrownRadius.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblArchCrownRadius.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblArchCrownRadius.Location = New System.Drawing.Point(21, 91)
		Me.lblArchCrownRadius.Name = "lblArchCrownRadius"
		Me.lblArchCrownRadius.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblArchCrownRadius.Size = New System.Drawing.Size(122, 14)
		Me.lblArchCrownRadius.TabIndex = 64
		Me.lblArchCrownRadius.Text = "Arch pipe crown radius"
		Me.lblArchCrownRadius.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'_lblInches_0
		'
		Me._lblInches_0.AutoSize = True
		Me._lblInches_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblInches_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblInches_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblInches_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.SetIndex(Me._lblInches_0, CType(0, Short))
		Me._lblInches_0.Location = New System.Drawing.Point(248, 40)
		Me._lblInches_0.Name = "_lblInches_0"
		Me._lblInches_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblInches_0.Size = New System.Drawing.Size(26, 14)
		Me._lblInches_0.TabIndex = 63
		Me._lblInches_0.Text = "(in.)"
		'
		'_lblInches_1
		'
		Me._lblInches_1.AutoSize = True
		Me._lblInches_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblInches_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblInches_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblInches_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.SetIndex(Me._lblInches_1, CType(1, Short))
		Me._lblInches_1.Location = New System.Drawing.Point(248, 64)
		Me._lblInches_1.Name = "_lblInches_1"
		Me._lblInches_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblInches_1.Size = New System.Drawing.Size(26, 14)
		Me._lblInches_1.TabIndex = 62
		Me._lblInches_1.Text = "(in.)"
		'
		'_lblInches_2
		'
		Me._lblInches_2.AutoSize = True
		Me._lblInches_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblInches_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblInches_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblInches_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.SetIndex(Me._lblInches_2, CType(2, Short))
		Me._lblInches_2.Location = New System.Drawing.Point(248, 88)
		Me._lblInches_2.Name = "_lblInches_2"
		Me._lblInches_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblInches_2.Size = New System.Drawing.Size(26, 14)
		Me._lblInches_2.TabIndex = 61
		Me._lblInches_2.Text = "(in.)"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(13, 115)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(79, 14)
		Me.Label3.TabIndex = 60
		Me.Label3.Text = "Wall Thickness"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(13, 139)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(125, 14)
		Me.Label4.TabIndex = 59
		Me.Label4.Text = "Inside Reinforcing Cover"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(12, 163)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(134, 14)
		Me.Label5.TabIndex = 58
		Me.Label5.Text = "Outside Reinforcing Cover"
		'
		'_lblInches_3
		'
		Me._lblInches_3.AutoSize = True
		Me._lblInches_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblInches_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblInches_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblInches_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.SetIndex(Me._lblInches_3, CType(3, Short))
		Me._lblInches_3.Location = New System.Drawing.Point(248, 112)
		Me._lblInches_3.Name = "_lblInches_3"
		Me._lblInches_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblInches_3.Size = New System.Drawing.Size(26, 14)
		Me._lblInches_3.TabIndex = 57
		Me._lblInches_3.Text = "(in.)"
		'
		'_lblInches_4
		'
		Me._lblInches_4.AutoSize = True
		Me._lblInches_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblInches_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblInches_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblInches_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.SetIndex(Me._lblInches_4, CType(4, Short))
		Me._lblInches_4.Location = New System.Drawing.Point(248, 136)
		Me._lblInches_4.Name = "_lblInches_4"
		Me._lblInches_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblInches_4.Size = New System.Drawing.Size(26, 14)
		Me._lblInches_4.TabIndex = 56
		Me._lblInches_4.Text = "(in.)"
		'
		'_lblInches_5
		'
		Me._lblInches_5.AutoSize = True
		Me._lblInches_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblInches_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblInches_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblInches_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.SetIndex(Me._lblInches_5, CType(5, Short))
		Me._lblInches_5.Location = New System.Drawing.Point(248, 160)
		Me._lblInches_5.Name = "_lblInches_5"
		Me._lblInches_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblInches_5.Size = New System.Drawing.Size(26, 14)
		Me._lblInches_5.TabIndex = 55
		Me._lblInches_5.Text = "(in.)"
		'
		'fraFinish
		'
		Me.fraFinish.BackColor = System.Drawing.SystemColors.Control
		Me.fraFinish.Controls.Add(Me.lblDLoadUltimateUnits)
		Me.fraFinish.Controls.Add(Me.txtDLU)
		Me.fraFinish.Controls.Add(Me.lblSpecDLoadUnits)
		Me.fraFinish.Controls.Add(Me.txtDL01)
		Me.fraFinish.Controls.Add(Me.lblInnerReinforcingAreaUnits)
		Me.fraFinish.Controls.Add(Me.lblUltimate)
		Me.fraFinish.Controls.Add(Me.txtInnerReinforcingArea)
		Me.fraFinish.Controls.Add(Me.lblDLoadUltimate)
		Me.fraFinish.Controls.Add(Me.lblDetermineDLoad)
		Me.fraFinish.Controls.Add(Me.optReqReinforcing)
		Me.fraFinish.Controls.Add(Me.optDLoadCap)
		Me.fraFinish.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraFinish.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraFinish.Location = New System.Drawing.Point(292, 244)
		Me.fraFinish.Name = "fraFinish"
		Me.fraFinish.Padding = New System.Windows.Forms.Padding(0)
		Me.fraFinish.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraFinish.Size = New System.Drawing.Size(353, 149)
		Me.fraFinish.TabIndex = 53
		Me.fraFinish.TabStop = False
		Me.fraFinish.Text = "D-Loads"
		'
		'lblDLoadUltimateUnits
		'
		Me.lblDLoadUltimateUnits.AutoSize = True
		Me.lblDLoadUltimateUnits.Location = New System.Drawing.Point(278, 115)
		Me.lblDLoadUltimateUnits.Name = "lblDLoadUltimateUnits"
		Me.lblDLoadUltimateUnits.Size = New System.Drawing.Size(49, 14)
		Me.lblDLoadUltimateUnits.TabIndex = 51
		Me.lblDLoadUltimateUnits.Text = "(lbs/ft/ft)"
		'
		'txtDLU
		'
		Me.txtDLU.AcceptsReturn = True
		Me.txtDLU.BackColor = System.Drawing.SystemColors.Window
		Me.txtDLU.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDLU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDLU.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDLU.Location = New System.Drawing.Point(174, 113)
		Me.txtDLU.MaxLength = 0
		Me.txtDLU.Name = "txtDLU"
		Me.txtDLU.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDLU.Size = New System.Drawing.Size(98, 20)
		Me.txtDLU.TabIndex = 50
		'
		'lblSpecDLoadUnits
		'
		Me.lblSpecDLoadUnits.AutoSize = True
		Me.lblSpecDLoadUnits.Location = New System.Drawing.Point(278, 89)
		Me.lblSpecDLoadUnits.Name = "lblSpecDLoadUnits"
		Me.lblSpecDLoadUnits.Size = New System.Drawing.Size(49, 14)
		Me.lblSpecDLoadUnits.TabIndex = 49
		Me.lblSpecDLoadUnits.Text = "(lbs/ft/ft)"
		'
		'txtDL01
		'
		Me.txtDL01.AcceptsReturn = True
		Me.txtDL01.BackColor = System.Drawing.SystemColors.Window
		Me.txtDL01.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDL01.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDL01.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDL01.Location = New System.Drawing.Point(175, 86)
		Me.txtDL01.MaxLength = 0
		Me.txtDL01.Name = "txtDL01"
		Me.txtDL01.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDL01.Size = New System.Drawing.Size(97, 20)
		Me.txtDL01.TabIndex = 46
		'
		'lblInnerReinforcingAreaUnits
		'
		Me.lblInnerReinforcingAreaUnits.AutoSize = True
		Me.lblInnerReinforcingAreaUnits.Location = New System.Drawing.Point(278, 42)
		Me.lblInnerReinforcingAreaUnits.Name = "lblInnerReinforcingAreaUnits"
		Me.lblInnerReinforcingAreaUnits.Size = New System.Drawing.Size(51, 14)
		Me.lblInnerReinforcingAreaUnits.TabIndex = 31
		Me.lblInnerReinforcingAreaUnits.Text = "(sq.in./ft)"
		'
		'lblUltimate
		'
		Me.lblUltimate.AutoSize = True
		Me.lblUltimate.BackColor = System.Drawing.SystemColors.Control
		Me.lblUltimate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUltimate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUltimate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUltimate.Location = New System.Drawing.Point(57, 115)
		Me.lblUltimate.Name = "lblUltimate"
		Me.lblUltimate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUltimate.Size = New System.Drawing.Size(78, 14)
		Me.lblUltimate.TabIndex = 48
		Me.lblUltimate.Text = "Ultimate D-load"
		Me.lblUltimate.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'txtInnerReinforcingArea
		'
		Me.txtInnerReinforcingArea.Location = New System.Drawing.Point(174, 39)
		Me.txtInnerReinforcingArea.Name = "txtInnerReinforcingArea"
		Me.txtInnerReinforcingArea.Size = New System.Drawing.Size(98, 20)
		Me.txtInnerReinforcingArea.TabIndex = 30
		'
		'lblDLoadUltimate
		'
		Me.lblDLoadUltimate.AutoSize = True
		Me.lblDLoadUltimate.BackColor = System.Drawing.SystemColors.Control
		Me.lblDLoadUltimate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDLoadUltimate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDLoadUltimate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDLoadUltimate.Location = New System.Drawing.Point(57, 89)
		Me.lblDLoadUltimate.Name = "lblDLoadUltimate"
		Me.lblDLoadUltimate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDLoadUltimate.Size = New System.Drawing.Size(85, 14)
		Me.lblDLoadUltimate.TabIndex = 47
		Me.lblDLoadUltimate.Text = "0.01 inch D-load"
		Me.lblDLoadUltimate.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblDetermineDLoad
		'
		Me.lblDetermineDLoad.AutoSize = True
		Me.lblDetermineDLoad.Location = New System.Drawing.Point(57, 42)
		Me.lblDetermineDLoad.Name = "lblDetermineDLoad"
		Me.lblDetermineDLoad.Size = New System.Drawing.Size(111, 14)
		Me.lblDetermineDLoad.TabIndex = 29
		Me.lblDetermineDLoad.Text = "Inner reinforcing area"
		'
		'optReqReinforcing
		'
		Me.optReqReinforcing.BackColor = System.Drawing.SystemColors.Control
		Me.optReqReinforcing.Cursor = System.Windows.Forms.Cursors.Default
		Me.optReqReinforcing.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optReqReinforcing.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optReqReinforcing.Location = New System.Drawing.Point(6, 65)
		Me.optReqReinforcing.Name = "optReqReinforcing"
		Me.optReqReinforcing.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optReqReinforcing.Size = New System.Drawing.Size(305, 17)
		Me.optReqReinforcing.TabIndex = 28
		Me.optReqReinforcing.TabStop = True
		Me.optReqReinforcing.Text = "Determine required reinforcing for specified D-loads"
		Me.optReqReinforcing.UseVisualStyleBackColor = False
		'
		'optDLoadCap
		'
		Me.optDLoadCap.BackColor = System.Drawing.SystemColors.Control
		Me.optDLoadCap.Checked = True
		Me.optDLoadCap.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDLoadCap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDLoadCap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDLoadCap.Location = New System.Drawing.Point(7, 16)
		Me.optDLoadCap.Name = "optDLoadCap"
		Me.optDLoadCap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDLoadCap.Size = New System.Drawing.Size(305, 17)
		Me.optDLoadCap.TabIndex = 27
		Me.optDLoadCap.TabStop = True
		Me.optDLoadCap.Text = "Determine D-Load capacity for specified inside reinforcing"
		Me.optDLoadCap.UseVisualStyleBackColor = False
		'
		'fraDesignCoef
		'
		Me.fraDesignCoef.BackColor = System.Drawing.SystemColors.Control
		Me.fraDesignCoef.Controls.Add(Me.txtCx)
		Me.fraDesignCoef.Controls.Add(Me.txtCs)
		Me.fraDesignCoef.Controls.Add(Me.txtPhiR)
		Me.fraDesignCoef.Controls.Add(Me.txtPhiD)
		Me.fraDesignCoef.Controls.Add(Me.txtPhiC)
		Me.fraDesignCoef.Controls.Add(Me.txtPhiF)
		Me.fraDesignCoef.Controls.Add(Me.Label21)
		Me.fraDesignCoef.Controls.Add(Me.Label20)
		Me.fraDesignCoef.Controls.Add(Me.Label19)
		Me.fraDesignCoef.Controls.Add(Me.Label18)
		Me.fraDesignCoef.Controls.Add(Me.lbl0_01InchCrack)
		Me.fraDesignCoef.Controls.Add(Me.Label16)
		Me.fraDesignCoef.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraDesignCoef.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraDesignCoef.Location = New System.Drawing.Point(292, 4)
		Me.fraDesignCoef.Name = "fraDesignCoef"
		Me.fraDesignCoef.Padding = New System.Windows.Forms.Padding(0)
		Me.fraDesignCoef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraDesignCoef.Size = New System.Drawing.Size(353, 165)
		Me.fraDesignCoef.TabIndex = 46
		Me.fraDesignCoef.TabStop = False
		Me.fraDesignCoef.Text = "Design Coefficients"
		'
		'txtCx
		'
		Me.txtCx.AcceptsReturn = True
		Me.txtCx.BackColor = System.Drawing.SystemColors.Window
		Me.txtCx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCx.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCx.Location = New System.Drawing.Point(276, 136)
		Me.txtCx.MaxLength = 0
		Me.txtCx.Name = "txtCx"
		Me.txtCx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCx.Size = New System.Drawing.Size(59, 20)
		Me.txtCx.TabIndex = 21
		'
		'txtCs
		'
		Me.txtCs.AcceptsReturn = True
		Me.txtCs.BackColor = System.Drawing.SystemColors.Window
		Me.txtCs.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCs.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCs.Location = New System.Drawing.Point(276, 112)
		Me.txtCs.MaxLength = 0
		Me.txtCs.Name = "txtCs"
		Me.txtCs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCs.Size = New System.Drawing.Size(59, 20)
		Me.txtCs.TabIndex = 20
		'
		'txtPhiR
		'
		Me.txtPhiR.AcceptsReturn = True
		Me.txtPhiR.BackColor = System.Drawing.SystemColors.Window
		Me.txtPhiR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPhiR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPhiR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPhiR.Location = New System.Drawing.Point(276, 88)
		Me.txtPhiR.MaxLength = 0
		Me.txtPhiR.Name = "txtPhiR"
		Me.txtPhiR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPhiR.Size = New System.Drawing.Size(59, 20)
		Me.txtPhiR.TabIndex = 19
		'
		'txtPhiD
		'
		Me.txtPhiD.AcceptsReturn = True
		Me.txtPhiD.BackColor = System.Drawing.SystemColors.Window
		Me.txtPhiD.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPhiD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPhiD.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPhiD.Location = New System.Drawing.Point(276, 64)
		Me.txtPhiD.MaxLength = 0
		Me.txtPhiD.Name = "txtPhiD"
		Me.txtPhiD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPhiD.Size = New System.Drawing.Size(59, 20)
		Me.txtPhiD.TabIndex = 18
		'
		'txtPhiC
		'
		Me.txtPhiC.AcceptsReturn = True
		Me.txtPhiC.BackColor = System.Drawing.SystemColors.Window
		Me.txtPhiC.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPhiC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPhiC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPhiC.Location = New System.Drawing.Point(276, 40)
		Me.txtPhiC.MaxLength = 0
		Me.txtPhiC.Name = "txtPhiC"
		Me.txtPhiC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPhiC.Size = New System.Drawing.Size(59, 20)
		Me.txtPhiC.TabIndex = 17
		'
		'txtPhiF
		'
		Me.txtPhiF.AcceptsReturn = True
		Me.txtPhiF.BackColor = System.Drawing.SystemColors.Window
		Me.txtPhiF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPhiF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPhiF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPhiF.Location = New System.Drawing.Point(276, 16)
		Me.txtPhiF.MaxLength = 0
		Me.txtPhiF.Name = "txtPhiF"
		Me.txtPhiF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPhiF.Size = New System.Drawing.Size(59, 20)
		Me.txtPhiF.TabIndex = 16
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(12, 139)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(146, 14)
		Me.Label21.TabIndex = 52
		Me.Label21.Text = "Cx (for inside reinforcement)"
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(12, 115)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(70, 14)
		Me.Label20.TabIndex = 51
		Me.Label20.Text = "Cs (Aso/Asi)"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(12, 91)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(211, 14)
		Me.Label19.TabIndex = 50
		Me.Label19.Text = "Rad. tens. strength reduction factor (PhiR)"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(12, 67)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(213, 14)
		Me.Label18.TabIndex = 49
		Me.Label18.Text = "Diag. tens. strength reduction factor (PhiD)"
		'
		'lbl0_01InchCrack
		'
		Me.lbl0_01InchCrack.AutoSize = True
		Me.lbl0_01InchCrack.BackColor = System.Drawing.SystemColors.Control
		Me.lbl0_01InchCrack.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl0_01InchCrack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl0_01InchCrack.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl0_01InchCrack.Location = New System.Drawing.Point(12, 43)
		Me.lbl0_01InchCrack.Name = "lbl0_01InchCrack"
		Me.lbl0_01InchCrack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl0_01InchCrack.Size = New System.Drawing.Size(236, 14)
		Me.lbl0_01InchCrack.TabIndex = 48
		Me.lbl0_01InchCrack.Text = "0.01 inch crack strength reduction factor (PhiC)"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(12, 19)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(199, 14)
		Me.Label16.TabIndex = 47
		Me.Label16.Text = "Flexural strength reduction factor (PhiF)"
		'
		'fraStirrupCrit
		'
		Me.fraStirrupCrit.BackColor = System.Drawing.SystemColors.Control
		Me.fraStirrupCrit.Controls.Add(Me.txtMaxStirrupSpacing)
		Me.fraStirrupCrit.Controls.Add(Me.txtDevelopableStirrupStrength)
		Me.fraStirrupCrit.Controls.Add(Me._lblPSI_3)
		Me.fraStirrupCrit.Controls.Add(Me._lblInches_7)
		Me.fraStirrupCrit.Controls.Add(Me.Label24)
		Me.fraStirrupCrit.Controls.Add(Me.Label23)
		Me.fraStirrupCrit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraStirrupCrit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraStirrupCrit.Location = New System.Drawing.Point(292, 172)
		Me.fraStirrupCrit.Name = "fraStirrupCrit"
		Me.fraStirrupCrit.Padding = New System.Windows.Forms.Padding(0)
		Me.fraStirrupCrit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraStirrupCrit.Size = New System.Drawing.Size(353, 69)
		Me.fraStirrupCrit.TabIndex = 41
		Me.fraStirrupCrit.TabStop = False
		Me.fraStirrupCrit.Text = "Stirrup Criteria"
		'
		'txtMaxStirrupSpacing
		'
		Me.txtMaxStirrupSpacing.AcceptsReturn = True
		Me.txtMaxStirrupSpacing.BackColor = System.Drawing.SystemColors.Window
		Me.txtMaxStirrupSpacing.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMaxStirrupSpacing.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMaxStirrupSpacing.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMaxStirrupSpacing.Location = New System.Drawing.Point(175, 40)
		Me.txtMaxStirrupSpacing.MaxLength = 0
		Me.txtMaxStirrupSpacing.Name = "txtMaxStirrupSpacing"
		Me.txtMaxStirrupSpacing.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMaxStirrupSpacing.Size = New System.Drawing.Size(97, 20)
		Me.txtMaxStirrupSpacing.TabIndex = 23
		'
		'txtDevelopableStirrupStrength
		'
		Me.txtDevelopableStirrupStrength.AcceptsReturn = True
		Me.txtDevelopableStirrupStrength.BackColor = System.Drawing.SystemColors.Window
		Me.txtDevelopableStirrupStrength.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDevelopableStirrupStrength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDevelopableStirrupStrength.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDevelopableStirrupStrength.Location = New System.Drawing.Point(175, 16)
		Me.txtDevelopableStirrupStrength.MaxLength = 0
		Me.txtDevelopableStirrupStrength.Name = "txtDevelopableStirrupStrength"
		Me.txtDevelopableStirrupStrength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDevelopableStirrupStrength.Size = New System.Drawing.Size(97, 20)
		Me.txtDevelopableStirrupStrength.TabIndex = 22
		'
		'_lblPSI_3
		'
		Me._lblPSI_3.AutoSize = True
		Me._lblPSI_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblPSI_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPSI_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPSI_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPSI.SetIndex(Me._lblPSI_3, CType(3, Short))
		Me._lblPSI_3.Location = New System.Drawing.Point(278, 16)
		Me._lblPSI_3.Name = "_lblPSI_3"
		Me._lblPSI_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPSI_3.Size = New System.Drawing.Size(29, 14)
		Me._lblPSI_3.TabIndex = 45
		Me._lblPSI_3.Text = "(psi)"
		'
		'_lblInches_7
		'
		Me._lblInches_7.AutoSize = True
		Me._lblInches_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblInches_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblInches_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblInches_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.SetIndex(Me._lblInches_7, CType(7, Short))
		Me._lblInches_7.Location = New System.Drawing.Point(278, 43)
		Me._lblInches_7.Name = "_lblInches_7"
		Me._lblInches_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblInches_7.Size = New System.Drawing.Size(26, 14)
		Me._lblInches_7.TabIndex = 44
		Me._lblInches_7.Text = "(in.)"
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(12, 43)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(128, 14)
		Me.Label24.TabIndex = 43
		Me.Label24.Text = "Maximum Stirrup Spacing"
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(12, 19)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(145, 14)
		Me.Label23.TabIndex = 42
		Me.Label23.Text = "Developable Stirrup Strength"
		'
		'fraMaterialProperties
		'
		Me.fraMaterialProperties.BackColor = System.Drawing.SystemColors.Control
		Me.fraMaterialProperties.Controls.Add(Me.cboType3)
		Me.fraMaterialProperties.Controls.Add(Me.cboReinforcingType)
		Me.fraMaterialProperties.Controls.Add(Me.txtCircumReinforcingSpacing)
		Me.fraMaterialProperties.Controls.Add(Me.txtNoOfReinforcingLayers)
		Me.fraMaterialProperties.Controls.Add(Me.txtConcreteStrength)
		Me.fraMaterialProperties.Controls.Add(Me.cboDesignCriteria)
		Me.fraMaterialProperties.Controls.Add(Me.txtReinforcingUltimateStress)
		Me.fraMaterialProperties.Controls.Add(Me.txtReinforcingYieldStress)
		Me.fraMaterialProperties.Controls.Add(Me._lblPSI_2)
		Me.fraMaterialProperties.Controls.Add(Me._lblPSI_1)
		Me.fraMaterialProperties.Controls.Add(Me._lblPSI_0)
		Me.fraMaterialProperties.Controls.Add(Me._lblInches_6)
		Me.fraMaterialProperties.Controls.Add(Me.Label14)
		Me.fraMaterialProperties.Controls.Add(Me.Label13)
		Me.fraMaterialProperties.Controls.Add(Me.Label12)
		Me.fraMaterialProperties.Controls.Add(Me.Label11)
		Me.fraMaterialProperties.Controls.Add(Me.Label10)
		Me.fraMaterialProperties.Controls.Add(Me.Label9)
		Me.fraMaterialProperties.Controls.Add(Me.Label8)
		Me.fraMaterialProperties.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraMaterialProperties.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMaterialProperties.Location = New System.Drawing.Point(4, 200)
		Me.fraMaterialProperties.Name = "fraMaterialProperties"
		Me.fraMaterialProperties.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMaterialProperties.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMaterialProperties.Size = New System.Drawing.Size(285, 193)
		Me.fraMaterialProperties.TabIndex = 29
		Me.fraMaterialProperties.TabStop = False
		Me.fraMaterialProperties.Text = "Material Properties"
		'
		'cboType3
		'
		Me.cboType3.BackColor = System.Drawing.SystemColors.Window
		Me.cboType3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboType3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboType3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboType3.Items.AddRange(New Object() {"CIRCULAR", "VELLIPT", "HELLIPT", "ARCH"})
		Me.cboType3.Location = New System.Drawing.Point(212, 20)
		Me.cboType3.Name = "cboType3"
		Me.cboType3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboType3.Size = New System.Drawing.Size(43, 22)
		Me.cboType3.TabIndex = 8
		'
		'cboReinforcingType
		'
		Me.cboReinforcingType.BackColor = System.Drawing.SystemColors.Window
		Me.cboReinforcingType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboReinforcingType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboReinforcingType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboReinforcingType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboReinforcingType.Items.AddRange(New Object() {"CIRCULAR", "VELLIPT", "HELLIPT", "ARCH"})
		Me.cboReinforcingType.Location = New System.Drawing.Point(160, 20)
		Me.cboReinforcingType.Name = "cboReinforcingType"
		Me.cboReinforcingType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboReinforcingType.Size = New System.Drawing.Size(47, 22)
		Me.cboReinforcingType.TabIndex = 7
		'
		'txtCircumReinforcingSpacing
		'
		Me.txtCircumReinforcingSpacing.AcceptsReturn = True
		Me.txtCircumReinforcingSpacing.BackColor = System.Drawing.SystemColors.Window
		Me.txtCircumReinforcingSpacing.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCircumReinforcingSpacing.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCircumReinforcingSpacing.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCircumReinforcingSpacing.Location = New System.Drawing.Point(160, 164)
		Me.txtCircumReinforcingSpacing.MaxLength = 0
		Me.txtCircumReinforcingSpacing.Name = "txtCircumReinforcingSpacing"
		Me.txtCircumReinforcingSpacing.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCircumReinforcingSpacing.Size = New System.Drawing.Size(87, 20)
		Me.txtCircumReinforcingSpacing.TabIndex = 15
		'
		'txtNoOfReinforcingLayers
		'
		Me.txtNoOfReinforcingLayers.AcceptsReturn = True
		Me.txtNoOfReinforcingLayers.BackColor = System.Drawing.SystemColors.Control
		Me.txtNoOfReinforcingLayers.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.txtNoOfReinforcingLayers.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNoOfReinforcingLayers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNoOfReinforcingLayers.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNoOfReinforcingLayers.Location = New System.Drawing.Point(160, 140)
		Me.txtNoOfReinforcingLayers.MaxLength = 0
		Me.txtNoOfReinforcingLayers.Name = "txtNoOfReinforcingLayers"
		Me.txtNoOfReinforcingLayers.ReadOnly = True
		Me.txtNoOfReinforcingLayers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNoOfReinforcingLayers.Size = New System.Drawing.Size(87, 13)
		Me.txtNoOfReinforcingLayers.TabIndex = 14
		'
		'txtConcreteStrength
		'
		Me.txtConcreteStrength.AcceptsReturn = True
		Me.txtConcreteStrength.BackColor = System.Drawing.SystemColors.Window
		Me.txtConcreteStrength.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtConcreteStrength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtConcreteStrength.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtConcreteStrength.Location = New System.Drawing.Point(160, 116)
		Me.txtConcreteStrength.MaxLength = 0
		Me.txtConcreteStrength.Name = "txtConcreteStrength"
		Me.txtConcreteStrength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtConcreteStrength.Size = New System.Drawing.Size(87, 20)
		Me.txtConcreteStrength.TabIndex = 13
		'
		'cboDesignCriteria
		'
		Me.cboDesignCriteria.BackColor = System.Drawing.SystemColors.Window
		Me.cboDesignCriteria.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDesignCriteria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDesignCriteria.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDesignCriteria.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDesignCriteria.Items.AddRange(New Object() {"Yield", "Ultimate"})
		Me.cboDesignCriteria.Location = New System.Drawing.Point(160, 92)
		Me.cboDesignCriteria.Name = "cboDesignCriteria"
		Me.cboDesignCriteria.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDesignCriteria.Size = New System.Drawing.Size(87, 22)
		Me.cboDesignCriteria.TabIndex = 12
		'
		'_lblPSI_2
		'
		Me._lblPSI_2.AutoSize = True
		Me._lblPSI_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblPSI_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPSI_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPSI_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPSI.SetIndex(Me._lblPSI_2, CType(2, Short))
		Me._lblPSI_2.Location = New System.Drawing.Point(248, 119)
		Me._lblPSI_2.Name = "_lblPSI_2"
		Me._lblPSI_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPSI_2.Size = New System.Drawing.Size(29, 14)
		Me._lblPSI_2.TabIndex = 40
		Me._lblPSI_2.Text = "(psi)"
		'
		'_lblPSI_1
		'
		Me._lblPSI_1.AutoSize = True
		Me._lblPSI_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblPSI_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPSI_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPSI_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPSI.SetIndex(Me._lblPSI_1, CType(1, Short))
		Me._lblPSI_1.Location = New System.Drawing.Point(248, 71)
		Me._lblPSI_1.Name = "_lblPSI_1"
		Me._lblPSI_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPSI_1.Size = New System.Drawing.Size(29, 14)
		Me._lblPSI_1.TabIndex = 39
		Me._lblPSI_1.Text = "(psi)"
		'
		'_lblPSI_0
		'
		Me._lblPSI_0.AutoSize = True
		Me._lblPSI_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblPSI_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPSI_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPSI_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPSI.SetIndex(Me._lblPSI_0, CType(0, Short))
		Me._lblPSI_0.Location = New System.Drawing.Point(248, 47)
		Me._lblPSI_0.Name = "_lblPSI_0"
		Me._lblPSI_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPSI_0.Size = New System.Drawing.Size(29, 14)
		Me._lblPSI_0.TabIndex = 38
		Me._lblPSI_0.Text = "(psi)"
		'
		'_lblInches_6
		'
		Me._lblInches_6.AutoSize = True
		Me._lblInches_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblInches_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblInches_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblInches_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInches.SetIndex(Me._lblInches_6, CType(6, Short))
		Me._lblInches_6.Location = New System.Drawing.Point(248, 167)
		Me._lblInches_6.Name = "_lblInches_6"
		Me._lblInches_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblInches_6.Size = New System.Drawing.Size(26, 14)
		Me._lblInches_6.TabIndex = 37
		Me._lblInches_6.Text = "(in.)"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(12, 164)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(112, 14)
		Me.Label14.TabIndex = 36
		Me.Label14.Text = "Circum. reinf. spacing"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(12, 140)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(128, 14)
		Me.Label13.TabIndex = 35
		Me.Label13.Text = "No. of reinforcing Layers"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(12, 119)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(112, 14)
		Me.Label12.TabIndex = 34
		Me.Label12.Text = "Concrete strength, f'c"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(13, 95)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(77, 14)
		Me.Label11.TabIndex = 33
		Me.Label11.Text = "Design Criteria"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(13, 71)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(108, 14)
		Me.Label10.TabIndex = 32
		Me.Label10.Text = "Reinf. ultimate stress"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(13, 47)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(121, 14)
		Me.Label9.TabIndex = 31
		Me.Label9.Text = "Reinforcing yield stress"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(12, 23)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(88, 14)
		Me.Label8.TabIndex = 30
		Me.Label8.Text = "Reinforcing Type"
		'
		'fraUnits
		'
		Me.fraUnits.BackColor = System.Drawing.SystemColors.Control
		Me.fraUnits.Controls.Add(Me.txtJobDescription)
		Me.fraUnits.Controls.Add(Me.optSI)
		Me.fraUnits.Controls.Add(Me.optIP)
		Me.fraUnits.Controls.Add(Me.Label6)
		Me.fraUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraUnits.Location = New System.Drawing.Point(4, 399)
		Me.fraUnits.Name = "fraUnits"
		Me.fraUnits.Padding = New System.Windows.Forms.Padding(0)
		Me.fraUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraUnits.Size = New System.Drawing.Size(333, 41)
		Me.fraUnits.TabIndex = 10
		Me.fraUnits.TabStop = False
		Me.fraUnits.Visible = False
		'
		'txtJobDescription
		'
		Me.txtJobDescription.AcceptsReturn = True
		Me.txtJobDescription.BackColor = System.Drawing.SystemColors.Window
		Me.txtJobDescription.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtJobDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtJobDescription.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtJobDescription.Location = New System.Drawing.Point(212, 17)
		Me.txtJobDescription.MaxLength = 0
		Me.txtJobDescription.Name = "txtJobDescription"
		Me.txtJobDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtJobDescription.Size = New System.Drawing.Size(107, 20)
		Me.txtJobDescription.TabIndex = 26
		Me.txtJobDescription.Visible = False
		'
		'optSI
		'
		Me.optSI.BackColor = System.Drawing.SystemColors.Control
		Me.optSI.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSI.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSI.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSI.Location = New System.Drawing.Point(16, 16)
		Me.optSI.Name = "optSI"
		Me.optSI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSI.Size = New System.Drawing.Size(69, 17)
		Me.optSI.TabIndex = 24
		Me.optSI.Text = "SI Unit File"
		Me.optSI.UseVisualStyleBackColor = False
		Me.optSI.Visible = False
		'
		'optIP
		'
		Me.optIP.BackColor = System.Drawing.SystemColors.Control
		Me.optIP.Cursor = System.Windows.Forms.Cursors.Default
		Me.optIP.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optIP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optIP.Location = New System.Drawing.Point(91, 16)
		Me.optIP.Name = "optIP"
		Me.optIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optIP.Size = New System.Drawing.Size(94, 22)
		Me.optIP.TabIndex = 25
		Me.optIP.Text = "Imperial Unit File"
		Me.optIP.UseVisualStyleBackColor = False
		Me.optIP.Visible = False
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(191, 17)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(36, 21)
		Me.Label6.TabIndex = 68
		Me.Label6.Text = "Job Description"
		Me.Label6.Visible = False
		'
		'HelpProvider1
		'
		Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
		'
		'frm3EB
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(654, 445)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdCalc)
		Me.Controls.Add(Me.fraPipeGeometry)
		Me.Controls.Add(Me.fraFinish)
		Me.Controls.Add(Me.fraDesignCoef)
		Me.Controls.Add(Me.fraStirrupCrit)
		Me.Controls.Add(Me.fraMaterialProperties)
		Me.Controls.Add(Me.fraUnits)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.HelpProvider1.SetHelpKeyword(Me, "Three_Edge_Bearing_Calculations.htm")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frm3EB"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Three Edge Bearing Calculation"
		Me.fraPipeGeometry.ResumeLayout(False)
		Me.fraPipeGeometry.PerformLayout()
		Me.fraFinish.ResumeLayout(False)
		Me.fraFinish.PerformLayout()
		Me.fraDesignCoef.ResumeLayout(False)
		Me.fraDesignCoef.PerformLayout()
		Me.fraStirrupCrit.ResumeLayout(False)
		Me.fraStirrupCrit.PerformLayout()
		Me.fraMaterialProperties.ResumeLayout(False)
		Me.fraMaterialProperties.PerformLayout()
		Me.fraUnits.ResumeLayout(False)
		Me.fraUnits.PerformLayout()
		CType(Me.lblInches, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPSI, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
