<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLLP1
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Public WithEvents cbIPTF As System.Windows.Forms.ComboBox
    Public WithEvents txtIPTF As System.Windows.Forms.TextBox
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdDefault As System.Windows.Forms.Button
    Public WithEvents txtLANE As System.Windows.Forms.TextBox
    Public WithEvents txtLLDF As System.Windows.Forms.TextBox
    Public WithEvents cbDOT As System.Windows.Forms.ComboBox
    Public WithEvents txtTFW As System.Windows.Forms.TextBox
    Public WithEvents txtTFL As System.Windows.Forms.TextBox
    Public WithEvents txtDAL As System.Windows.Forms.TextBox
    Public WithEvents txtSAL As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_4 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _lblUnit_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLLP1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbIPTF = New System.Windows.Forms.ComboBox
        Me.txtIPTF = New System.Windows.Forms.TextBox
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdDefault = New System.Windows.Forms.Button
        Me.txtLANE = New System.Windows.Forms.TextBox
        Me.txtLLDF = New System.Windows.Forms.TextBox
        Me.cbDOT = New System.Windows.Forms.ComboBox
        Me.txtTFW = New System.Windows.Forms.TextBox
        Me.txtTFL = New System.Windows.Forms.TextBox
        Me.txtDAL = New System.Windows.Forms.TextBox
        Me.txtSAL = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me._lblUnit_4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me._lblUnit_3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me._lblUnit_2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me._lblUnit_1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._lblUnit_0 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblUnit = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.rbtnComputeDistFactor = New System.Windows.Forms.RadioButton()
        Me.rbtnUserInputDistFactor = New System.Windows.Forms.RadioButton()
        CType(Me.lblUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbIPTF
        '
        Me.cbIPTF.BackColor = System.Drawing.SystemColors.Window
        Me.cbIPTF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbIPTF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIPTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIPTF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbIPTF.Items.AddRange(New Object() {"DESIGN CODE", "USER INPUT", "PennDOT"})
        Me.cbIPTF.Location = New System.Drawing.Point(144, 244)
        Me.cbIPTF.Name = "cbIPTF"
        Me.cbIPTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbIPTF.Size = New System.Drawing.Size(121, 22)
        Me.cbIPTF.TabIndex = 15
        '
        'txtIPTF
        '
        Me.txtIPTF.AcceptsReturn = True
        Me.txtIPTF.BackColor = System.Drawing.SystemColors.Window
        Me.txtIPTF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIPTF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIPTF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIPTF.Location = New System.Drawing.Point(266, 244)
        Me.txtIPTF.MaxLength = 0
        Me.txtIPTF.Name = "txtIPTF"
        Me.txtIPTF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIPTF.Size = New System.Drawing.Size(33, 20)
        Me.txtIPTF.TabIndex = 16
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(152, 282)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(81, 25)
        Me.cmdClose.TabIndex = 18
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdDefault
        '
        Me.cmdDefault.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDefault.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDefault.Location = New System.Drawing.Point(56, 282)
        Me.cmdDefault.Name = "cmdDefault"
        Me.cmdDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDefault.Size = New System.Drawing.Size(81, 25)
        Me.cmdDefault.TabIndex = 17
        Me.cmdDefault.Text = "Default"
        Me.cmdDefault.UseVisualStyleBackColor = False
        '
        'txtLANE
        '
        Me.txtLANE.AcceptsReturn = True
        Me.txtLANE.BackColor = System.Drawing.SystemColors.Window
        Me.txtLANE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLANE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLANE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLANE.Location = New System.Drawing.Point(144, 120)
        Me.txtLANE.MaxLength = 0
        Me.txtLANE.Name = "txtLANE"
        Me.txtLANE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLANE.Size = New System.Drawing.Size(89, 20)
        Me.txtLANE.TabIndex = 9
        '
        'txtLLDF
        '
        Me.txtLLDF.AcceptsReturn = True
        Me.txtLLDF.BackColor = System.Drawing.SystemColors.Window
        Me.txtLLDF.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLLDF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLLDF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLLDF.Location = New System.Drawing.Point(144, 190)
        Me.txtLLDF.MaxLength = 0
        Me.txtLLDF.Name = "txtLLDF"
        Me.txtLLDF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLLDF.Size = New System.Drawing.Size(89, 20)
        Me.txtLLDF.TabIndex = 11
        '
        'cbDOT
        '
        Me.cbDOT.BackColor = System.Drawing.SystemColors.Window
        Me.cbDOT.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDOT.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDOT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbDOT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cbDOT.Items.AddRange(New Object() {"ACROSS PIPE", "ALONG PIPE AXIS"})
        Me.cbDOT.Location = New System.Drawing.Point(144, 214)
        Me.cbDOT.Name = "cbDOT"
        Me.cbDOT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbDOT.Size = New System.Drawing.Size(121, 22)
        Me.cbDOT.TabIndex = 13
        '
        'txtTFW
        '
        Me.txtTFW.AcceptsReturn = True
        Me.txtTFW.BackColor = System.Drawing.SystemColors.Window
        Me.txtTFW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTFW.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTFW.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTFW.Location = New System.Drawing.Point(144, 96)
        Me.txtTFW.MaxLength = 0
        Me.txtTFW.Name = "txtTFW"
        Me.txtTFW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTFW.Size = New System.Drawing.Size(89, 20)
        Me.txtTFW.TabIndex = 7
        '
        'txtTFL
        '
        Me.txtTFL.AcceptsReturn = True
        Me.txtTFL.BackColor = System.Drawing.SystemColors.Window
        Me.txtTFL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTFL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTFL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTFL.Location = New System.Drawing.Point(144, 72)
        Me.txtTFL.MaxLength = 0
        Me.txtTFL.Name = "txtTFL"
        Me.txtTFL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTFL.Size = New System.Drawing.Size(89, 20)
        Me.txtTFL.TabIndex = 5
        '
        'txtDAL
        '
        Me.txtDAL.AcceptsReturn = True
        Me.txtDAL.BackColor = System.Drawing.SystemColors.Window
        Me.txtDAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDAL.Location = New System.Drawing.Point(144, 40)
        Me.txtDAL.MaxLength = 0
        Me.txtDAL.Name = "txtDAL"
        Me.txtDAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDAL.Size = New System.Drawing.Size(89, 20)
        Me.txtDAL.TabIndex = 3
        '
        'txtSAL
        '
        Me.txtSAL.AcceptsReturn = True
        Me.txtSAL.BackColor = System.Drawing.SystemColors.Window
        Me.txtSAL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSAL.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSAL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSAL.Location = New System.Drawing.Point(144, 8)
        Me.txtSAL.MaxLength = 0
        Me.txtSAL.Name = "txtSAL"
        Me.txtSAL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSAL.Size = New System.Drawing.Size(89, 20)
        Me.txtSAL.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 246)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(89, 17)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Impact Factor:"
        '
        '_lblUnit_4
        '
        Me._lblUnit_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_4, CType(4, Short))
        Me._lblUnit_4.Location = New System.Drawing.Point(240, 120)
        Me._lblUnit_4.Name = "_lblUnit_4"
        Me._lblUnit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_4.Size = New System.Drawing.Size(41, 17)
        Me._lblUnit_4.TabIndex = 23
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 120)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(89, 17)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Lane Load:"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(113, 20)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Distribution Factor:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 214)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(113, 17)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Direction of Traffic"
        '
        '_lblUnit_3
        '
        Me._lblUnit_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_3, CType(3, Short))
        Me._lblUnit_3.Location = New System.Drawing.Point(240, 96)
        Me._lblUnit_3.Name = "_lblUnit_3"
        Me._lblUnit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_3.Size = New System.Drawing.Size(41, 17)
        Me._lblUnit_3.TabIndex = 22
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(121, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Tire Footprint Width:"
        '
        '_lblUnit_2
        '
        Me._lblUnit_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_2, CType(2, Short))
        Me._lblUnit_2.Location = New System.Drawing.Point(240, 72)
        Me._lblUnit_2.Name = "_lblUnit_2"
        Me._lblUnit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_2.Size = New System.Drawing.Size(41, 17)
        Me._lblUnit_2.TabIndex = 21
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(129, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tire Footprint Length:"
        '
        '_lblUnit_1
        '
        Me._lblUnit_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_1, CType(1, Short))
        Me._lblUnit_1.Location = New System.Drawing.Point(240, 40)
        Me._lblUnit_1.Name = "_lblUnit_1"
        Me._lblUnit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_1.Size = New System.Drawing.Size(41, 17)
        Me._lblUnit_1.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(105, 33)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Load Per Axle of Double Axle Load:"
        '
        '_lblUnit_0
        '
        Me._lblUnit_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblUnit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblUnit_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblUnit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnit.SetIndex(Me._lblUnit_0, CType(0, Short))
        Me._lblUnit_0.Location = New System.Drawing.Point(240, 8)
        Me._lblUnit_0.Name = "_lblUnit_0"
        Me._lblUnit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblUnit_0.Size = New System.Drawing.Size(41, 17)
        Me._lblUnit_0.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Single Axle Load:"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
        '
        'rbtnComputeDistFactor
        '
        Me.rbtnComputeDistFactor.AutoSize = True
        Me.rbtnComputeDistFactor.Location = New System.Drawing.Point(119, 146)
        Me.rbtnComputeDistFactor.Name = "rbtnComputeDistFactor"
        Me.rbtnComputeDistFactor.Size = New System.Drawing.Size(180, 18)
        Me.rbtnComputeDistFactor.TabIndex = 24
        Me.rbtnComputeDistFactor.Text = "Compute Distribution Factor"
        Me.rbtnComputeDistFactor.UseVisualStyleBackColor = True
        '
        'rbtnUserInputDistFactor
        '
        Me.rbtnUserInputDistFactor.AutoSize = True
        Me.rbtnUserInputDistFactor.Location = New System.Drawing.Point(119, 170)
        Me.rbtnUserInputDistFactor.Name = "rbtnUserInputDistFactor"
        Me.rbtnUserInputDistFactor.Size = New System.Drawing.Size(147, 18)
        Me.rbtnUserInputDistFactor.TabIndex = 25
        Me.rbtnUserInputDistFactor.Text = "Set Distribution Factor"
        Me.rbtnUserInputDistFactor.UseVisualStyleBackColor = True
        '
        'frmLLP1
        '
        Me.AcceptButton = Me.cmdClose
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(312, 319)
        Me.ControlBox = False
        Me.Controls.Add(Me.rbtnUserInputDistFactor)
        Me.Controls.Add(Me.rbtnComputeDistFactor)
        Me.Controls.Add(Me.cbIPTF)
        Me.Controls.Add(Me.txtIPTF)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDefault)
        Me.Controls.Add(Me.txtLANE)
        Me.Controls.Add(Me.txtLLDF)
        Me.Controls.Add(Me.cbDOT)
        Me.Controls.Add(Me.txtTFW)
        Me.Controls.Add(Me.txtTFL)
        Me.Controls.Add(Me.txtDAL)
        Me.Controls.Add(Me.txtSAL)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me._lblUnit_4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me._lblUnit_3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me._lblUnit_2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me._lblUnit_1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me._lblUnit_0)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "HIGHWAY_Live_Load_Parameters.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLLP1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "HIGHWAY Live Load Parameters"
        CType(Me.lblUnit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents rbtnComputeDistFactor As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnUserInputDistFactor As System.Windows.Forms.RadioButton
#End Region
End Class
