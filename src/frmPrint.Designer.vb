<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrint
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
	Public WithEvents cmdGoBackToInput As System.Windows.Forms.Button
	Public WithEvents cmdLast As System.Windows.Forms.Button
	Public WithEvents cmdPrev As System.Windows.Forms.Button
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents cmdFirst As System.Windows.Forms.Button
	Public WithEvents HScroll1 As System.Windows.Forms.HScrollBar
	Public WithEvents cmdDone As System.Windows.Forms.Button
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents VScroll1 As System.Windows.Forms.VScrollBar
	Public WithEvents Print_Win As System.Windows.Forms.PictureBox
	Public WithEvents Stat_Win As System.Windows.Forms.Panel
    Friend WithEvents txtReport As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrint))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdGoBackToInput = New System.Windows.Forms.Button
        Me.cmdLast = New System.Windows.Forms.Button
        Me.cmdPrev = New System.Windows.Forms.Button
        Me.cmdNext = New System.Windows.Forms.Button
        Me.cmdFirst = New System.Windows.Forms.Button
        Me.HScroll1 = New System.Windows.Forms.HScrollBar
        Me.cmdDone = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.VScroll1 = New System.Windows.Forms.VScrollBar
        Me.Stat_Win = New System.Windows.Forms.Panel
        Me.txtReport = New System.Windows.Forms.TextBox
        Me.Print_Win = New System.Windows.Forms.PictureBox
        Me.Stat_Win.SuspendLayout()
        CType(Me.Print_Win, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdGoBackToInput
        '
        Me.cmdGoBackToInput.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGoBackToInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGoBackToInput.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGoBackToInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGoBackToInput.Location = New System.Drawing.Point(344, 448)
        Me.cmdGoBackToInput.Name = "cmdGoBackToInput"
        Me.cmdGoBackToInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGoBackToInput.Size = New System.Drawing.Size(97, 33)
        Me.cmdGoBackToInput.TabIndex = 4
        Me.cmdGoBackToInput.Text = "Return to   Input Form"
        Me.cmdGoBackToInput.UseVisualStyleBackColor = False
        '
        'cmdLast
        '
        Me.cmdLast.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLast.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLast.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLast.Location = New System.Drawing.Point(168, 452)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLast.Size = New System.Drawing.Size(49, 21)
        Me.cmdLast.TabIndex = 3
        Me.cmdLast.Text = "Last"
        Me.cmdLast.UseVisualStyleBackColor = False
        '
        'cmdPrev
        '
        Me.cmdPrev.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrev.Location = New System.Drawing.Point(64, 452)
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrev.Size = New System.Drawing.Size(49, 21)
        Me.cmdPrev.TabIndex = 1
        Me.cmdPrev.Text = "Prev"
        Me.cmdPrev.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(116, 452)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNext.Size = New System.Drawing.Size(49, 21)
        Me.cmdNext.TabIndex = 2
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cmdFirst
        '
        Me.cmdFirst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFirst.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFirst.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFirst.Location = New System.Drawing.Point(12, 452)
        Me.cmdFirst.Name = "cmdFirst"
        Me.cmdFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFirst.Size = New System.Drawing.Size(49, 21)
        Me.cmdFirst.TabIndex = 0
        Me.cmdFirst.Text = "First"
        Me.cmdFirst.UseVisualStyleBackColor = False
        '
        'HScroll1
        '
        Me.HScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HScroll1.LargeChange = 1
        Me.HScroll1.Location = New System.Drawing.Point(0, 424)
        Me.HScroll1.Maximum = 32767
        Me.HScroll1.Name = "HScroll1"
        Me.HScroll1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScroll1.Size = New System.Drawing.Size(633, 17)
        Me.HScroll1.TabIndex = 10
        Me.HScroll1.TabStop = True
        Me.HScroll1.Visible = False
        '
        'cmdDone
        '
        Me.cmdDone.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDone.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdDone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDone.Location = New System.Drawing.Point(552, 448)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDone.Size = New System.Drawing.Size(93, 33)
        Me.cmdDone.TabIndex = 6
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseVisualStyleBackColor = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(448, 448)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(97, 33)
        Me.cmdPrint.TabIndex = 5
        Me.cmdPrint.Text = "Print This Output File"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'VScroll1
        '
        Me.VScroll1.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScroll1.LargeChange = 1
        Me.VScroll1.Location = New System.Drawing.Point(632, 0)
        Me.VScroll1.Maximum = 32767
        Me.VScroll1.Name = "VScroll1"
        Me.VScroll1.Size = New System.Drawing.Size(17, 425)
        Me.VScroll1.TabIndex = 7
        Me.VScroll1.TabStop = True
        Me.VScroll1.Visible = False
        '
        'Stat_Win
        '
        Me.Stat_Win.BackColor = System.Drawing.SystemColors.Control
        Me.Stat_Win.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Stat_Win.Controls.Add(Me.txtReport)
        Me.Stat_Win.Controls.Add(Me.Print_Win)
        Me.Stat_Win.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stat_Win.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stat_Win.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Stat_Win.Location = New System.Drawing.Point(0, 0)
        Me.Stat_Win.Name = "Stat_Win"
        Me.Stat_Win.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stat_Win.Size = New System.Drawing.Size(633, 425)
        Me.Stat_Win.TabIndex = 8
        '
        'txtReport
        '
        Me.txtReport.Font = New System.Drawing.Font("Lucida Console", 9.0!)
        Me.txtReport.Location = New System.Drawing.Point(10, 10)
        Me.txtReport.Multiline = True
        Me.txtReport.Name = "txtReport"
        Me.txtReport.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReport.Size = New System.Drawing.Size(616, 429)
        Me.txtReport.TabIndex = 10
        '
        'Print_Win
        '
        Me.Print_Win.BackColor = System.Drawing.SystemColors.Control
        Me.Print_Win.Cursor = System.Windows.Forms.Cursors.Default
        Me.Print_Win.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Print_Win.Location = New System.Drawing.Point(62, 387)
        Me.Print_Win.Name = "Print_Win"
        Me.Print_Win.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Print_Win.Size = New System.Drawing.Size(564, 31)
        Me.Print_Win.TabIndex = 9
        Me.Print_Win.TabStop = False
        Me.Print_Win.Visible = False
        '
        'frmPrint
        '
        Me.AcceptButton = Me.cmdDone
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdDone
        Me.ClientSize = New System.Drawing.Size(650, 484)
        Me.Controls.Add(Me.cmdGoBackToInput)
        Me.Controls.Add(Me.cmdLast)
        Me.Controls.Add(Me.cmdPrev)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.cmdFirst)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.VScroll1)
        Me.Controls.Add(Me.Stat_Win)
        Me.Controls.Add(Me.HScroll1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrint"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pipecar - Output"
        Me.Stat_Win.ResumeLayout(False)
        Me.Stat_Win.PerformLayout()
        CType(Me.Print_Win, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
