<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStirrup
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
        InitializeComponent()
        AddHandler cmdOK.Click, AddressOf cmdOK_Click
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode > Protected Overloads Overrides  Sub Dispose(Disposing As Boolean)
		If Disposing Then
            If Not components Is Nothing Then components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cboStart As System.Windows.Forms.TextBox
    Public WithEvents cmdPrevious As System.Windows.Forms.Button
    Public WithEvents cmdNextPage As System.Windows.Forms.Button
    Public WithEvents txtNumLines As System.Windows.Forms.TextBox
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents txtSpacing As System.Windows.Forms.TextBox
    Public WithEvents txtAV As System.Windows.Forms.TextBox
    Public WithEvents txtFV As System.Windows.Forms.TextBox
    Public WithEvents lblSectNo As System.Windows.Forms.Label
    Public WithEvents lblWallTooThin As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents lblSpacing As System.Windows.Forms.Label
    Public WithEvents lblAV As System.Windows.Forms.Label
    Public WithEvents lblFV As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStirrup))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboStart = New System.Windows.Forms.TextBox
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.cmdNextPage = New System.Windows.Forms.Button
        Me.txtNumLines = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.txtSpacing = New System.Windows.Forms.TextBox
        Me.txtAV = New System.Windows.Forms.TextBox
        Me.txtFV = New System.Windows.Forms.TextBox
        Me.lblSectNo = New System.Windows.Forms.Label
        Me.lblWallTooThin = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblSpacing = New System.Windows.Forms.Label
        Me.lblAV = New System.Windows.Forms.Label
        Me.lblFV = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.SuspendLayout()
        '
        'cboStart
        '
        Me.cboStart.AcceptsReturn = True
        Me.cboStart.BackColor = System.Drawing.SystemColors.Window
        Me.cboStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cboStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboStart.Location = New System.Drawing.Point(312, 128)
        Me.cboStart.MaxLength = 0
        Me.cboStart.Name = "cboStart"
        Me.cboStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboStart.Size = New System.Drawing.Size(81, 20)
        Me.cboStart.TabIndex = 13
        '
        'cmdPrevious
        '
        Me.cmdPrevious.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrevious.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrevious.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrevious.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrevious.Location = New System.Drawing.Point(168, 200)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrevious.Size = New System.Drawing.Size(113, 33)
        Me.cmdPrevious.TabIndex = 15
        Me.cmdPrevious.Text = "<<Prev. Section"
        Me.cmdPrevious.UseVisualStyleBackColor = False
        Me.cmdPrevious.Visible = False
        '
        'cmdNextPage
        '
        Me.cmdNextPage.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNextPage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNextPage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNextPage.Location = New System.Drawing.Point(280, 200)
        Me.cmdNextPage.Name = "cmdNextPage"
        Me.cmdNextPage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNextPage.Size = New System.Drawing.Size(105, 33)
        Me.cmdNextPage.TabIndex = 16
        Me.cmdNextPage.Text = "Next Section>>"
        Me.cmdNextPage.UseVisualStyleBackColor = False
        Me.cmdNextPage.Visible = False
        '
        'txtNumLines
        '
        Me.txtNumLines.AcceptsReturn = True
        Me.txtNumLines.BackColor = System.Drawing.SystemColors.Window
        Me.txtNumLines.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNumLines.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLines.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNumLines.Location = New System.Drawing.Point(312, 104)
        Me.txtNumLines.MaxLength = 0
        Me.txtNumLines.Name = "txtNumLines"
        Me.txtNumLines.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNumLines.Size = New System.Drawing.Size(81, 20)
        Me.txtNumLines.TabIndex = 9
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(384, 200)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(89, 33)
        Me.cmdOK.TabIndex = 17
        Me.cmdOK.Text = "Continue"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'txtSpacing
        '
        Me.txtSpacing.AcceptsReturn = True
        Me.txtSpacing.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpacing.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpacing.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpacing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpacing.Location = New System.Drawing.Point(312, 56)
        Me.txtSpacing.MaxLength = 0
        Me.txtSpacing.Name = "txtSpacing"
        Me.txtSpacing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpacing.Size = New System.Drawing.Size(81, 20)
        Me.txtSpacing.TabIndex = 4
        '
        'txtAV
        '
        Me.txtAV.AcceptsReturn = True
        Me.txtAV.BackColor = System.Drawing.SystemColors.Window
        Me.txtAV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAV.Location = New System.Drawing.Point(312, 80)
        Me.txtAV.MaxLength = 0
        Me.txtAV.Name = "txtAV"
        Me.txtAV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAV.Size = New System.Drawing.Size(81, 20)
        Me.txtAV.TabIndex = 7
        '
        'txtFV
        '
        Me.txtFV.AcceptsReturn = True
        Me.txtFV.BackColor = System.Drawing.SystemColors.Window
        Me.txtFV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFV.Location = New System.Drawing.Point(312, 32)
        Me.txtFV.MaxLength = 0
        Me.txtFV.Name = "txtFV"
        Me.txtFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFV.Size = New System.Drawing.Size(81, 20)
        Me.txtFV.TabIndex = 3
        '
        'lblSectNo
        '
        Me.lblSectNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSectNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSectNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSectNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSectNo.Location = New System.Drawing.Point(8, 8)
        Me.lblSectNo.Name = "lblSectNo"
        Me.lblSectNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSectNo.Size = New System.Drawing.Size(201, 17)
        Me.lblSectNo.TabIndex = 14
        Me.lblSectNo.Text = "Label1"
        '
        'lblWallTooThin
        '
        Me.lblWallTooThin.BackColor = System.Drawing.SystemColors.Control
        Me.lblWallTooThin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWallTooThin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWallTooThin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWallTooThin.Location = New System.Drawing.Point(24, 160)
        Me.lblWallTooThin.Name = "lblWallTooThin"
        Me.lblWallTooThin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWallTooThin.Size = New System.Drawing.Size(249, 33)
        Me.lblWallTooThin.TabIndex = 12
        Me.lblWallTooThin.Text = "WARNING: Stirrups are Required.  Wall is too thin for proper stirrup design.  Red" & _
            "esign is Required."
        Me.lblWallTooThin.Visible = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(24, 128)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(241, 19)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Stirrups Centered on"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(241, 19)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Required Number of Lines"
        '
        'lblSpacing
        '
        Me.lblSpacing.BackColor = System.Drawing.SystemColors.Control
        Me.lblSpacing.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSpacing.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpacing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSpacing.Location = New System.Drawing.Point(400, 56)
        Me.lblSpacing.Name = "lblSpacing"
        Me.lblSpacing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSpacing.Size = New System.Drawing.Size(65, 17)
        Me.lblSpacing.TabIndex = 8
        Me.lblSpacing.Text = "in."
        '
        'lblAV
        '
        Me.lblAV.BackColor = System.Drawing.SystemColors.Control
        Me.lblAV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAV.Location = New System.Drawing.Point(400, 80)
        Me.lblAV.Name = "lblAV"
        Me.lblAV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAV.Size = New System.Drawing.Size(65, 17)
        Me.lblAV.TabIndex = 6
        Me.lblAV.Text = "in.²/ft/line"
        '
        'lblFV
        '
        Me.lblFV.BackColor = System.Drawing.SystemColors.Control
        Me.lblFV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFV.Location = New System.Drawing.Point(400, 32)
        Me.lblFV.Name = "lblFV"
        Me.lblFV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFV.Size = New System.Drawing.Size(65, 17)
        Me.lblFV.TabIndex = 5
        Me.lblFV.Text = "ksi."
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(241, 19)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Stirrup Spacing (maximum=0.75fd)"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(241, 19)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Required Steel Area for Stirrups"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(245, 19)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Developable Stirrup Yield Stress"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Renledex_Pipe_Help.chm"
        '
        'frmStirrup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(480, 238)
        Me.ControlBox = False
        Me.Controls.Add(Me.cboStart)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdNextPage)
        Me.Controls.Add(Me.txtNumLines)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtSpacing)
        Me.Controls.Add(Me.txtAV)
        Me.Controls.Add(Me.txtFV)
        Me.Controls.Add(Me.lblSectNo)
        Me.Controls.Add(Me.lblWallTooThin)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblSpacing)
        Me.Controls.Add(Me.lblAV)
        Me.Controls.Add(Me.lblFV)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "Stirrups.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(275, 294)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStirrup"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pipecar - Stirrup Design"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region 
End Class
