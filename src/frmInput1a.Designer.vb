<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmInput1a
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
    Public WithEvents txtConDens As System.Windows.Forms.TextBox
    Public WithEvents txtLayers As System.Windows.Forms.TextBox
    Public WithEvents txtRType As System.Windows.Forms.TextBox
    Public WithEvents txtSRYS As System.Windows.Forms.TextBox
    Public WithEvents txtDCS As System.Windows.Forms.TextBox
    Public WithEvents _lblMatUnit_2 As System.Windows.Forms.Label
    Public WithEvents _lblMatUnit_1 As System.Windows.Forms.Label
    Public WithEvents _lblMatUnit_0 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optUniMan As System.Windows.Forms.RadioButton
    Public WithEvents optUniAuto As System.Windows.Forms.RadioButton
    Public WithEvents optRad As System.Windows.Forms.RadioButton
    Public WithEvents optSIDD As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cbVOffset As System.Windows.Forms.ComboBox
    Public WithEvents cbSpring As System.Windows.Forms.ComboBox
    Public WithEvents cbHOffset As System.Windows.Forms.ComboBox
    Public WithEvents cbCrown As System.Windows.Forms.ComboBox
    Public WithEvents cbInner As System.Windows.Forms.ComboBox
    Public WithEvents optHorizontal As System.Windows.Forms.RadioButton
    Public WithEvents optVertical As System.Windows.Forms.RadioButton
    Public WithEvents Frame3 As System.Windows.Forms.Panel
    Public WithEvents cbSpan As System.Windows.Forms.ComboBox
    Public WithEvents cbRise As System.Windows.Forms.ComboBox
    Public WithEvents txtEThick As System.Windows.Forms.TextBox
    Public WithEvents txtCrown As System.Windows.Forms.TextBox
    Public WithEvents txtHOffset As System.Windows.Forms.TextBox
    Public WithEvents txtSpring As System.Windows.Forms.TextBox
    Public WithEvents txtVOffset As System.Windows.Forms.TextBox
    Public WithEvents txtInner As System.Windows.Forms.TextBox
    Public WithEvents OptEllip As System.Windows.Forms.RadioButton
    Public WithEvents optCircular As System.Windows.Forms.RadioButton
    Public WithEvents cbEThick As System.Windows.Forms.ComboBox
    Public WithEvents Line4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _lblUnit_6 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_1 As System.Windows.Forms.Label
    Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblCrown As System.Windows.Forms.Label
    Public WithEvents _lblUnit_3 As System.Windows.Forms.Label
    Public WithEvents lblEThick As System.Windows.Forms.Label
    Public WithEvents _lblUnit_0 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_5 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_4 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_2 As System.Windows.Forms.Label
    Public WithEvents lblSpring As System.Windows.Forms.Label
    Public WithEvents lblHOffset As System.Windows.Forms.Label
    Public WithEvents lblVOffset As System.Windows.Forms.Label
    Public WithEvents lblInner As System.Windows.Forms.Label
    Public WithEvents fraShape As System.Windows.Forms.GroupBox
    Public WithEvents cmdOptions As System.Windows.Forms.Button
    Public WithEvents cmdNextPage As System.Windows.Forms.Button
    Public WithEvents picBox As System.Windows.Forms.PictureBox
    Public WithEvents Line3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents lblLabel As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblMatUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInput1a))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtConDens = New System.Windows.Forms.TextBox
        Me.txtLayers = New System.Windows.Forms.TextBox
        Me.txtRType = New System.Windows.Forms.TextBox
        Me.txtSRYS = New System.Windows.Forms.TextBox
        Me.txtDCS = New System.Windows.Forms.TextBox
        Me._lblMatUnit_2 = New System.Windows.Forms.Label
        Me._lblMatUnit_1 = New System.Windows.Forms.Label
        Me._lblMatUnit_0 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.optUniMan = New System.Windows.Forms.RadioButton
        Me.optUniAuto = New System.Windows.Forms.RadioButton
        Me.optRad = New System.Windows.Forms.RadioButton
        Me.optSIDD = New System.Windows.Forms.RadioButton
        Me.fraShape = New System.Windows.Forms.GroupBox
        Me.cbVOffset = New System.Windows.Forms.ComboBox
        Me.cbSpring = New System.Windows.Forms.ComboBox
        Me.cbHOffset = New System.Windows.Forms.ComboBox
        Me.cbCrown = New System.Windows.Forms.ComboBox
        Me.cbInner = New System.Windows.Forms.ComboBox
        Me.Frame3 = New System.Windows.Forms.Panel
        Me.optHorizontal = New System.Windows.Forms.RadioButton
        Me.optVertical = New System.Windows.Forms.RadioButton
        Me.cbSpan = New System.Windows.Forms.ComboBox
        Me.cbRise = New System.Windows.Forms.ComboBox
        Me.txtEThick = New System.Windows.Forms.TextBox
        Me.txtCrown = New System.Windows.Forms.TextBox
        Me.txtHOffset = New System.Windows.Forms.TextBox
        Me.txtSpring = New System.Windows.Forms.TextBox
        Me.txtVOffset = New System.Windows.Forms.TextBox
        Me.txtInner = New System.Windows.Forms.TextBox
        Me.OptEllip = New System.Windows.Forms.RadioButton
        Me.optCircular = New System.Windows.Forms.RadioButton
        Me.cbEThick = New System.Windows.Forms.ComboBox
        Me._lblUnit_6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me._lblUnit_1 = New System.Windows.Forms.Label
        Me.lblCrown = New System.Windows.Forms.Label
        Me._lblUnit_3 = New System.Windows.Forms.Label
        Me.lblEThick = New System.Windows.Forms.Label
        Me._lblUnit_0 = New System.Windows.Forms.Label
        Me._lblUnit_5 = New System.Windows.Forms.Label
        Me._lblUnit_4 = New System.Windows.Forms.Label
        Me._lblUnit_2 = New System.Windows.Forms.Label
        Me.lblSpring = New System.Windows.Forms.Label
        Me.lblHOffset = New System.Windows.Forms.Label
        Me.lblVOffset = New System.Windows.Forms.Label
        Me.lblInner = New System.Windows.Forms.Label
        Me.cmdOptions = New System.Windows.Forms.Button
        Me.cmdNextPage = New System.Windows.Forms.Button
        Me.picBox = New System.Windows.Forms.PictureBox
        Me.lblLabel = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblMatUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.fraShape.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.picBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMatUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 13)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line4, Me.Line2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(353, 252)
        Me.ShapeContainer2.TabIndex = 64
        Me.ShapeContainer2.TabStop = False
        '
        'Line4
        '
        Me.Line4.Name = ""
        Me.Line4.X1 = 0
        Me.Line4.X2 = 0
        Me.Line4.Y1 = 0
        Me.Line4.Y2 = 0
        '
        'Line2
        '
        Me.Line2.Name = ""
        Me.Line2.X1 = 0
        Me.Line2.X2 = 0
        Me.Line2.Y1 = 0
        Me.Line2.Y2 = 0
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line3, Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(785, 459)
        Me.ShapeContainer1.TabIndex = 50
        Me.ShapeContainer1.TabStop = False
        '
        'Line3
        '
        Me.Line3.Name = ""
        Me.Line3.X1 = 0
        Me.Line3.X2 = 0
        Me.Line3.Y1 = 0
        Me.Line3.Y2 = 0
        '
        'Line1
        '
        Me.Line1.Name = ""
        Me.Line1.X1 = 0
        Me.Line1.X2 = 0
        Me.Line1.Y1 = 0
        Me.Line1.Y2 = 0
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtConDens)
        Me.Frame1.Controls.Add(Me.txtLayers)
        Me.Frame1.Controls.Add(Me.txtRType)
        Me.Frame1.Controls.Add(Me.txtSRYS)
        Me.Frame1.Controls.Add(Me.txtDCS)
        Me.Frame1.Controls.Add(Me._lblMatUnit_2)
        Me.Frame1.Controls.Add(Me._lblMatUnit_1)
        Me.Frame1.Controls.Add(Me._lblMatUnit_0)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label14)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 283)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(353, 129)
        Me.Frame1.TabIndex = 39
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "MATERIALS PROPERTIES:"
        '
        'txtConDens
        '
        Me.txtConDens.AcceptsReturn = True
        Me.txtConDens.BackColor = System.Drawing.SystemColors.Window
        Me.txtConDens.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConDens.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConDens.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConDens.Location = New System.Drawing.Point(232, 102)
        Me.txtConDens.Name = "txtConDens"
        Me.txtConDens.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConDens.Size = New System.Drawing.Size(81, 20)
        Me.txtConDens.TabIndex = 14
        Me.txtConDens.Tag = "15"
        '
        'txtLayers
        '
        Me.txtLayers.AcceptsReturn = True
        Me.txtLayers.BackColor = System.Drawing.SystemColors.Control
        Me.txtLayers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLayers.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLayers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLayers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLayers.Location = New System.Drawing.Point(232, 64)
        Me.txtLayers.Name = "txtLayers"
        Me.txtLayers.ReadOnly = True
        Me.txtLayers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLayers.Size = New System.Drawing.Size(81, 13)
        Me.txtLayers.TabIndex = 12
        Me.txtLayers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRType
        '
        Me.txtRType.AcceptsReturn = True
        Me.txtRType.BackColor = System.Drawing.SystemColors.Window
        Me.txtRType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRType.Location = New System.Drawing.Point(232, 41)
        Me.txtRType.Name = "txtRType"
        Me.txtRType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRType.Size = New System.Drawing.Size(81, 20)
        Me.txtRType.TabIndex = 11
        '
        'txtSRYS
        '
        Me.txtSRYS.AcceptsReturn = True
        Me.txtSRYS.BackColor = System.Drawing.SystemColors.Window
        Me.txtSRYS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSRYS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSRYS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSRYS.Location = New System.Drawing.Point(232, 20)
        Me.txtSRYS.Name = "txtSRYS"
        Me.txtSRYS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSRYS.Size = New System.Drawing.Size(81, 20)
        Me.txtSRYS.TabIndex = 10
        Me.txtSRYS.Tag = "17"
        '
        'txtDCS
        '
        Me.txtDCS.AcceptsReturn = True
        Me.txtDCS.BackColor = System.Drawing.SystemColors.Window
        Me.txtDCS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDCS.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDCS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDCS.Location = New System.Drawing.Point(232, 81)
        Me.txtDCS.Name = "txtDCS"
        Me.txtDCS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDCS.Size = New System.Drawing.Size(81, 20)
        Me.txtDCS.TabIndex = 13
        Me.txtDCS.Tag = "17"
        '
        '_lblMatUnit_2
        '
        Me._lblMatUnit_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblMatUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMatUnit_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMatUnit_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMatUnit.SetIndex(Me._lblMatUnit_2, CType(2, Short))
        Me._lblMatUnit_2.Location = New System.Drawing.Point(315, 100)
        Me._lblMatUnit_2.Name = "_lblMatUnit_2"
        Me._lblMatUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMatUnit_2.Size = New System.Drawing.Size(34, 17)
        Me._lblMatUnit_2.TabIndex = 47
        '
        '_lblMatUnit_1
        '
        Me._lblMatUnit_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblMatUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMatUnit_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMatUnit_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMatUnit.SetIndex(Me._lblMatUnit_1, CType(1, Short))
        Me._lblMatUnit_1.Location = New System.Drawing.Point(315, 81)
        Me._lblMatUnit_1.Name = "_lblMatUnit_1"
        Me._lblMatUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMatUnit_1.Size = New System.Drawing.Size(34, 17)
        Me._lblMatUnit_1.TabIndex = 46
        '
        '_lblMatUnit_0
        '
        Me._lblMatUnit_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblMatUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblMatUnit_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblMatUnit_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMatUnit.SetIndex(Me._lblMatUnit_0, CType(0, Short))
        Me._lblMatUnit_0.Location = New System.Drawing.Point(315, 20)
        Me._lblMatUnit_0.Name = "_lblMatUnit_0"
        Me._lblMatUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblMatUnit_0.Size = New System.Drawing.Size(34, 17)
        Me._lblMatUnit_0.TabIndex = 45
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(8, 102)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(193, 17)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Concrete Density:"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(8, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(193, 17)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Steel Reinforcing Yield Strength:"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(8, 41)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(193, 17)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Reinforcing Type:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(8, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(193, 17)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Number of Layers:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(8, 81)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(193, 17)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Design Concrete Strength:"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optUniMan)
        Me.Frame2.Controls.Add(Me.optUniAuto)
        Me.Frame2.Controls.Add(Me.optRad)
        Me.Frame2.Controls.Add(Me.optSIDD)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(368, 283)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(404, 129)
        Me.Frame2.TabIndex = 38
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "SOIL PRESSURE DISTRIBUTION:"
        '
        'optUniMan
        '
        Me.optUniMan.BackColor = System.Drawing.SystemColors.Control
        Me.optUniMan.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUniMan.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUniMan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUniMan.Location = New System.Drawing.Point(7, 89)
        Me.optUniMan.Name = "optUniMan"
        Me.optUniMan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUniMan.Size = New System.Drawing.Size(258, 17)
        Me.optUniMan.TabIndex = 18
        Me.optUniMan.TabStop = True
        Me.optUniMan.Text = "Uniform Pressure Distribution - Manual"
        Me.optUniMan.UseVisualStyleBackColor = False
        '
        'optUniAuto
        '
        Me.optUniAuto.BackColor = System.Drawing.SystemColors.Control
        Me.optUniAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUniAuto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUniAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUniAuto.Location = New System.Drawing.Point(7, 68)
        Me.optUniAuto.Name = "optUniAuto"
        Me.optUniAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUniAuto.Size = New System.Drawing.Size(258, 17)
        Me.optUniAuto.TabIndex = 17
        Me.optUniAuto.TabStop = True
        Me.optUniAuto.Text = "Uniform Pressure Distribution - Automatic"
        Me.optUniAuto.UseVisualStyleBackColor = False
        '
        'optRad
        '
        Me.optRad.BackColor = System.Drawing.SystemColors.Control
        Me.optRad.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRad.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRad.Location = New System.Drawing.Point(7, 47)
        Me.optRad.Name = "optRad"
        Me.optRad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRad.Size = New System.Drawing.Size(258, 17)
        Me.optRad.TabIndex = 16
        Me.optRad.TabStop = True
        Me.optRad.Text = "Radial Pressure Distribution"
        Me.optRad.UseVisualStyleBackColor = False
        '
        'optSIDD
        '
        Me.optSIDD.BackColor = System.Drawing.SystemColors.Control
        Me.optSIDD.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSIDD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSIDD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSIDD.Location = New System.Drawing.Point(7, 26)
        Me.optSIDD.Name = "optSIDD"
        Me.optSIDD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSIDD.Size = New System.Drawing.Size(258, 17)
        Me.optSIDD.TabIndex = 15
        Me.optSIDD.TabStop = True
        Me.optSIDD.Text = "Heger Pressure Distribution"
        Me.optSIDD.UseVisualStyleBackColor = False
        '
        'fraShape
        '
        Me.fraShape.BackColor = System.Drawing.SystemColors.Control
        Me.fraShape.Controls.Add(Me.cbVOffset)
        Me.fraShape.Controls.Add(Me.cbSpring)
        Me.fraShape.Controls.Add(Me.cbHOffset)
        Me.fraShape.Controls.Add(Me.cbCrown)
        Me.fraShape.Controls.Add(Me.cbInner)
        Me.fraShape.Controls.Add(Me.Frame3)
        Me.fraShape.Controls.Add(Me.cbSpan)
        Me.fraShape.Controls.Add(Me.cbRise)
        Me.fraShape.Controls.Add(Me.txtEThick)
        Me.fraShape.Controls.Add(Me.txtCrown)
        Me.fraShape.Controls.Add(Me.txtHOffset)
        Me.fraShape.Controls.Add(Me.txtSpring)
        Me.fraShape.Controls.Add(Me.txtVOffset)
        Me.fraShape.Controls.Add(Me.txtInner)
        Me.fraShape.Controls.Add(Me.OptEllip)
        Me.fraShape.Controls.Add(Me.optCircular)
        Me.fraShape.Controls.Add(Me.cbEThick)
        Me.fraShape.Controls.Add(Me._lblUnit_6)
        Me.fraShape.Controls.Add(Me.Label2)
        Me.fraShape.Controls.Add(Me.Label1)
        Me.fraShape.Controls.Add(Me._lblUnit_1)
        Me.fraShape.Controls.Add(Me.lblCrown)
        Me.fraShape.Controls.Add(Me._lblUnit_3)
        Me.fraShape.Controls.Add(Me.lblEThick)
        Me.fraShape.Controls.Add(Me._lblUnit_0)
        Me.fraShape.Controls.Add(Me._lblUnit_5)
        Me.fraShape.Controls.Add(Me._lblUnit_4)
        Me.fraShape.Controls.Add(Me._lblUnit_2)
        Me.fraShape.Controls.Add(Me.lblSpring)
        Me.fraShape.Controls.Add(Me.lblHOffset)
        Me.fraShape.Controls.Add(Me.lblVOffset)
        Me.fraShape.Controls.Add(Me.lblInner)
        Me.fraShape.Controls.Add(Me.ShapeContainer2)
        Me.fraShape.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraShape.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraShape.Location = New System.Drawing.Point(8, 12)
        Me.fraShape.Name = "fraShape"
        Me.fraShape.Padding = New System.Windows.Forms.Padding(0)
        Me.fraShape.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraShape.Size = New System.Drawing.Size(353, 265)
        Me.fraShape.TabIndex = 26
        Me.fraShape.TabStop = False
        Me.fraShape.Text = "PIPE SHAPE:"
        '
        'cbVOffset
        '
        Me.cbVOffset.BackColor = System.Drawing.SystemColors.Window
        Me.cbVOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbVOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbVOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbVOffset.Location = New System.Drawing.Point(216, 64)
        Me.cbVOffset.Name = "cbVOffset"
        Me.cbVOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbVOffset.Size = New System.Drawing.Size(33, 22)
        Me.cbVOffset.TabIndex = 63
        Me.cbVOffset.Visible = False
        '
        'cbSpring
        '
        Me.cbSpring.BackColor = System.Drawing.SystemColors.Window
        Me.cbSpring.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSpring.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSpring.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbSpring.Location = New System.Drawing.Point(152, 64)
        Me.cbSpring.Name = "cbSpring"
        Me.cbSpring.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbSpring.Size = New System.Drawing.Size(33, 22)
        Me.cbSpring.TabIndex = 60
        Me.cbSpring.Visible = False
        '
        'cbHOffset
        '
        Me.cbHOffset.BackColor = System.Drawing.SystemColors.Window
        Me.cbHOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbHOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbHOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbHOffset.Location = New System.Drawing.Point(248, 64)
        Me.cbHOffset.Name = "cbHOffset"
        Me.cbHOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbHOffset.Size = New System.Drawing.Size(33, 22)
        Me.cbHOffset.TabIndex = 62
        Me.cbHOffset.Visible = False
        '
        'cbCrown
        '
        Me.cbCrown.BackColor = System.Drawing.SystemColors.Window
        Me.cbCrown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCrown.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCrown.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbCrown.Location = New System.Drawing.Point(184, 64)
        Me.cbCrown.Name = "cbCrown"
        Me.cbCrown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbCrown.Size = New System.Drawing.Size(33, 22)
        Me.cbCrown.TabIndex = 61
        Me.cbCrown.Visible = False
        '
        'cbInner
        '
        Me.cbInner.BackColor = System.Drawing.SystemColors.Window
        Me.cbInner.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbInner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbInner.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbInner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbInner.IntegralHeight = False
        Me.cbInner.Location = New System.Drawing.Point(231, 35)
        Me.cbInner.Name = "cbInner"
        Me.cbInner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbInner.Size = New System.Drawing.Size(81, 22)
        Me.cbInner.TabIndex = 58
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optHorizontal)
        Me.Frame3.Controls.Add(Me.optVertical)
        Me.Frame3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frame3.Location = New System.Drawing.Point(24, 88)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(257, 25)
        Me.Frame3.TabIndex = 54
        '
        'optHorizontal
        '
        Me.optHorizontal.BackColor = System.Drawing.SystemColors.Control
        Me.optHorizontal.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHorizontal.Enabled = False
        Me.optHorizontal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optHorizontal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHorizontal.Location = New System.Drawing.Point(40, 0)
        Me.optHorizontal.Name = "optHorizontal"
        Me.optHorizontal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHorizontal.Size = New System.Drawing.Size(105, 25)
        Me.optHorizontal.TabIndex = 56
        Me.optHorizontal.TabStop = True
        Me.optHorizontal.Text = "Horizontal"
        Me.optHorizontal.UseVisualStyleBackColor = False
        '
        'optVertical
        '
        Me.optVertical.BackColor = System.Drawing.SystemColors.Control
        Me.optVertical.Cursor = System.Windows.Forms.Cursors.Default
        Me.optVertical.Enabled = False
        Me.optVertical.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optVertical.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optVertical.Location = New System.Drawing.Point(147, 0)
        Me.optVertical.Name = "optVertical"
        Me.optVertical.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optVertical.Size = New System.Drawing.Size(81, 25)
        Me.optVertical.TabIndex = 55
        Me.optVertical.TabStop = True
        Me.optVertical.Text = "Vertical"
        Me.optVertical.UseVisualStyleBackColor = False
        Me.optVertical.Visible = False
        '
        'cbSpan
        '
        Me.cbSpan.BackColor = System.Drawing.SystemColors.Window
        Me.cbSpan.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSpan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSpan.Enabled = False
        Me.cbSpan.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSpan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbSpan.IntegralHeight = False
        Me.cbSpan.Location = New System.Drawing.Point(232, 120)
        Me.cbSpan.Name = "cbSpan"
        Me.cbSpan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbSpan.Size = New System.Drawing.Size(81, 22)
        Me.cbSpan.TabIndex = 51
        '
        'cbRise
        '
        Me.cbRise.BackColor = System.Drawing.SystemColors.Window
        Me.cbRise.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRise.Enabled = False
        Me.cbRise.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbRise.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbRise.IntegralHeight = False
        Me.cbRise.Location = New System.Drawing.Point(48, 120)
        Me.cbRise.Name = "cbRise"
        Me.cbRise.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbRise.Size = New System.Drawing.Size(81, 22)
        Me.cbRise.TabIndex = 50
        '
        'txtEThick
        '
        Me.txtEThick.AcceptsReturn = True
        Me.txtEThick.BackColor = System.Drawing.SystemColors.Window
        Me.txtEThick.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEThick.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEThick.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEThick.Location = New System.Drawing.Point(231, 235)
        Me.txtEThick.Name = "txtEThick"
        Me.txtEThick.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEThick.Size = New System.Drawing.Size(81, 20)
        Me.txtEThick.TabIndex = 9
        Me.txtEThick.Tag = "2"
        '
        'txtCrown
        '
        Me.txtCrown.AcceptsReturn = True
        Me.txtCrown.BackColor = System.Drawing.SystemColors.Window
        Me.txtCrown.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCrown.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCrown.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCrown.Location = New System.Drawing.Point(232, 165)
        Me.txtCrown.Name = "txtCrown"
        Me.txtCrown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCrown.Size = New System.Drawing.Size(81, 20)
        Me.txtCrown.TabIndex = 6
        Me.txtCrown.Tag = "2"
        '
        'txtHOffset
        '
        Me.txtHOffset.AcceptsReturn = True
        Me.txtHOffset.BackColor = System.Drawing.SystemColors.Window
        Me.txtHOffset.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtHOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtHOffset.Location = New System.Drawing.Point(232, 186)
        Me.txtHOffset.Name = "txtHOffset"
        Me.txtHOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtHOffset.Size = New System.Drawing.Size(81, 20)
        Me.txtHOffset.TabIndex = 7
        Me.txtHOffset.Tag = "2"
        '
        'txtSpring
        '
        Me.txtSpring.AcceptsReturn = True
        Me.txtSpring.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpring.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpring.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpring.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpring.Location = New System.Drawing.Point(232, 144)
        Me.txtSpring.Name = "txtSpring"
        Me.txtSpring.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpring.Size = New System.Drawing.Size(81, 20)
        Me.txtSpring.TabIndex = 5
        Me.txtSpring.Tag = "2"
        '
        'txtVOffset
        '
        Me.txtVOffset.AcceptsReturn = True
        Me.txtVOffset.BackColor = System.Drawing.SystemColors.Window
        Me.txtVOffset.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVOffset.Location = New System.Drawing.Point(232, 207)
        Me.txtVOffset.Name = "txtVOffset"
        Me.txtVOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVOffset.Size = New System.Drawing.Size(81, 20)
        Me.txtVOffset.TabIndex = 8
        Me.txtVOffset.Tag = "2"
        '
        'txtInner
        '
        Me.txtInner.AcceptsReturn = True
        Me.txtInner.BackColor = System.Drawing.SystemColors.Window
        Me.txtInner.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInner.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInner.Location = New System.Drawing.Point(240, 35)
        Me.txtInner.Name = "txtInner"
        Me.txtInner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInner.Size = New System.Drawing.Size(49, 20)
        Me.txtInner.TabIndex = 3
        Me.txtInner.Tag = "2"
        Me.txtInner.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtInner.Visible = False
        '
        'OptEllip
        '
        Me.OptEllip.BackColor = System.Drawing.SystemColors.Control
        Me.OptEllip.Cursor = System.Windows.Forms.Cursors.Default
        Me.OptEllip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptEllip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptEllip.Location = New System.Drawing.Point(8, 72)
        Me.OptEllip.Name = "OptEllip"
        Me.OptEllip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptEllip.Size = New System.Drawing.Size(97, 17)
        Me.OptEllip.TabIndex = 4
        Me.OptEllip.TabStop = True
        Me.OptEllip.Text = "ELLIPTICAL"
        Me.OptEllip.UseVisualStyleBackColor = False
        '
        'optCircular
        '
        Me.optCircular.BackColor = System.Drawing.SystemColors.Control
        Me.optCircular.Checked = True
        Me.optCircular.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCircular.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCircular.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCircular.Location = New System.Drawing.Point(8, 20)
        Me.optCircular.Name = "optCircular"
        Me.optCircular.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCircular.Size = New System.Drawing.Size(121, 17)
        Me.optCircular.TabIndex = 2
        Me.optCircular.TabStop = True
        Me.optCircular.Text = "CIRCULAR"
        Me.optCircular.UseVisualStyleBackColor = False
        '
        'cbEThick
        '
        Me.cbEThick.BackColor = System.Drawing.SystemColors.Window
        Me.cbEThick.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEThick.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEThick.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbEThick.Location = New System.Drawing.Point(280, 64)
        Me.cbEThick.Name = "cbEThick"
        Me.cbEThick.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbEThick.Size = New System.Drawing.Size(33, 22)
        Me.cbEThick.TabIndex = 57
        Me.cbEThick.Visible = False
        '
        '_lblUnit_6
        '
        Me._lblUnit_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_6, CType(6, Short))
        Me._lblUnit_6.Location = New System.Drawing.Point(315, 120)
        Me._lblUnit_6.Name = "_lblUnit_6"
        Me._lblUnit_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_6.Size = New System.Drawing.Size(34, 17)
        Me._lblUnit_6.TabIndex = 59
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Enabled = False
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(152, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Span:"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(8, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(33, 17)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Rise:"
        '
        '_lblUnit_1
        '
        Me._lblUnit_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_1, CType(1, Short))
        Me._lblUnit_1.Location = New System.Drawing.Point(315, 144)
        Me._lblUnit_1.Name = "_lblUnit_1"
        Me._lblUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_1.Size = New System.Drawing.Size(34, 17)
        Me._lblUnit_1.TabIndex = 48
        '
        'lblCrown
        '
        Me.lblCrown.BackColor = System.Drawing.SystemColors.Control
        Me.lblCrown.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCrown.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrown.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCrown.Location = New System.Drawing.Point(8, 167)
        Me.lblCrown.Name = "lblCrown"
        Me.lblCrown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCrown.Size = New System.Drawing.Size(217, 17)
        Me.lblCrown.TabIndex = 37
        Me.lblCrown.Text = "Pipe Inside Radius, Crown/Invert (R2)"
        '
        '_lblUnit_3
        '
        Me._lblUnit_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_3, CType(3, Short))
        Me._lblUnit_3.Location = New System.Drawing.Point(315, 187)
        Me._lblUnit_3.Name = "_lblUnit_3"
        Me._lblUnit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_3.Size = New System.Drawing.Size(34, 17)
        Me._lblUnit_3.TabIndex = 36
        '
        'lblEThick
        '
        Me.lblEThick.BackColor = System.Drawing.SystemColors.Control
        Me.lblEThick.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEThick.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEThick.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblEThick.Location = New System.Drawing.Point(8, 235)
        Me.lblEThick.Name = "lblEThick"
        Me.lblEThick.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEThick.Size = New System.Drawing.Size(129, 17)
        Me.lblEThick.TabIndex = 35
        Me.lblEThick.Text = "Pipe Wall Thickness:"
        '
        '_lblUnit_0
        '
        Me._lblUnit_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_0, CType(0, Short))
        Me._lblUnit_0.Location = New System.Drawing.Point(315, 40)
        Me._lblUnit_0.Name = "_lblUnit_0"
        Me._lblUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_0.Size = New System.Drawing.Size(34, 17)
        Me._lblUnit_0.TabIndex = 34
        '
        '_lblUnit_5
        '
        Me._lblUnit_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_5, CType(5, Short))
        Me._lblUnit_5.Location = New System.Drawing.Point(315, 235)
        Me._lblUnit_5.Name = "_lblUnit_5"
        Me._lblUnit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_5.Size = New System.Drawing.Size(34, 17)
        Me._lblUnit_5.TabIndex = 33
        '
        '_lblUnit_4
        '
        Me._lblUnit_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_4, CType(4, Short))
        Me._lblUnit_4.Location = New System.Drawing.Point(315, 209)
        Me._lblUnit_4.Name = "_lblUnit_4"
        Me._lblUnit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_4.Size = New System.Drawing.Size(34, 17)
        Me._lblUnit_4.TabIndex = 32
        '
        '_lblUnit_2
        '
        Me._lblUnit_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_2, CType(2, Short))
        Me._lblUnit_2.Location = New System.Drawing.Point(315, 166)
        Me._lblUnit_2.Name = "_lblUnit_2"
        Me._lblUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_2.Size = New System.Drawing.Size(34, 17)
        Me._lblUnit_2.TabIndex = 31
        '
        'lblSpring
        '
        Me.lblSpring.BackColor = System.Drawing.SystemColors.Control
        Me.lblSpring.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpring.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpring.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSpring.Location = New System.Drawing.Point(8, 147)
        Me.lblSpring.Name = "lblSpring"
        Me.lblSpring.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpring.Size = New System.Drawing.Size(201, 17)
        Me.lblSpring.TabIndex = 30
        Me.lblSpring.Text = "Pipe Inside Radius, Springline (R1)"
        '
        'lblHOffset
        '
        Me.lblHOffset.BackColor = System.Drawing.SystemColors.Control
        Me.lblHOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHOffset.Location = New System.Drawing.Point(8, 187)
        Me.lblHOffset.Name = "lblHOffset"
        Me.lblHOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHOffset.Size = New System.Drawing.Size(129, 17)
        Me.lblHOffset.TabIndex = 29
        Me.lblHOffset.Text = "Horizontal Offset (A)"
        '
        'lblVOffset
        '
        Me.lblVOffset.BackColor = System.Drawing.SystemColors.Control
        Me.lblVOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVOffset.Location = New System.Drawing.Point(8, 207)
        Me.lblVOffset.Name = "lblVOffset"
        Me.lblVOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVOffset.Size = New System.Drawing.Size(129, 17)
        Me.lblVOffset.TabIndex = 28
        Me.lblVOffset.Text = "Vertical Offset (B)"
        '
        'lblInner
        '
        Me.lblInner.BackColor = System.Drawing.SystemColors.Control
        Me.lblInner.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInner.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInner.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblInner.Location = New System.Drawing.Point(8, 40)
        Me.lblInner.Name = "lblInner"
        Me.lblInner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInner.Size = New System.Drawing.Size(129, 17)
        Me.lblInner.TabIndex = 27
        Me.lblInner.Text = "Pipe Inner Diameter:"
        '
        'cmdOptions
        '
        Me.cmdOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOptions.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdOptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOptions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOptions.Location = New System.Drawing.Point(684, 429)
        Me.cmdOptions.Name = "cmdOptions"
        Me.cmdOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOptions.Size = New System.Drawing.Size(88, 23)
        Me.cmdOptions.TabIndex = 20
        Me.cmdOptions.Text = "Cancel"
        Me.cmdOptions.UseVisualStyleBackColor = False
        '
        'cmdNextPage
        '
        Me.cmdNextPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNextPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNextPage.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextPage.Location = New System.Drawing.Point(590, 429)
        Me.cmdNextPage.Name = "cmdNextPage"
        Me.cmdNextPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNextPage.Size = New System.Drawing.Size(88, 23)
        Me.cmdNextPage.TabIndex = 19
        Me.cmdNextPage.Text = "&Ok"
        Me.cmdNextPage.UseVisualStyleBackColor = False
        '
        'picBox
        '
        Me.picBox.BackColor = System.Drawing.SystemColors.Control
        Me.picBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBox.Location = New System.Drawing.Point(368, 12)
        Me.picBox.Name = "picBox"
        Me.picBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picBox.Size = New System.Drawing.Size(404, 265)
        Me.picBox.TabIndex = 22
        Me.picBox.TabStop = False
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
        '
        'btnNext
        '
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnNext.Image = My.Resources.Resources.NavigateForward_6271
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNext.Location = New System.Drawing.Point(684, 424)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(88, 23)
        Me.btnNext.TabIndex = 52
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
        Me.btnPrevious.Location = New System.Drawing.Point(590, 424)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(88, 23)
        Me.btnPrevious.TabIndex = 51
        Me.btnPrevious.Text = "&Previous"
        Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrevious.UseVisualStyleBackColor = False
        '
        'frmInput1a
        '
        Me.AcceptButton = Me.cmdNextPage
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdOptions
        Me.ClientSize = New System.Drawing.Size(785, 459)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.fraShape)
        Me.Controls.Add(Me.cmdOptions)
        Me.Controls.Add(Me.cmdNextPage)
        Me.Controls.Add(Me.picBox)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpProvider1.SetHelpKeyword(Me, "Pipe_Properties.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(202, 97)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInput1a"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pipe Properties"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.fraShape.ResumeLayout(False)
        Me.fraShape.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        CType(Me.picBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMatUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
#End Region
End Class
