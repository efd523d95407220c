<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDef3
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInside = New System.Windows.Forms.Label()
        Me.txtInside = New System.Windows.Forms.TextBox()
        Me.lblInsideUnit = New System.Windows.Forms.Label()
        Me.lblOutside = New System.Windows.Forms.Label()
        Me.txtOutside = New System.Windows.Forms.TextBox()
        Me.lblOutsideUnit = New System.Windows.Forms.Label()
        Me.lblIRDA = New System.Windows.Forms.Label()
        Me.txtIRDA = New System.Windows.Forms.TextBox()
        Me.lblIRDAUnit = New System.Windows.Forms.Label()
        Me.lblIRDAWT = New System.Windows.Forms.Label()
        Me.txtIRDAWT = New System.Windows.Forms.TextBox()
        Me.lblIRDAWTUnit = New System.Windows.Forms.Label()
        Me.lblORDA = New System.Windows.Forms.Label()
        Me.txtORDA = New System.Windows.Forms.TextBox()
        Me.lblORDAUnit = New System.Windows.Forms.Label()
        Me.lblORDAWT = New System.Windows.Forms.Label()
        Me.txtORDAWT = New System.Windows.Forms.TextBox()
        Me.lblORDAWTUnit = New System.Windows.Forms.Label()
        Me.lblIRSA = New System.Windows.Forms.Label()
        Me.txtIRSA = New System.Windows.Forms.TextBox()
        Me.lblIRSAUnit = New System.Windows.Forms.Label()
        Me.lblORSA = New System.Windows.Forms.Label()
        Me.txtORSA = New System.Windows.Forms.TextBox()
        Me.lblORSAUnit = New System.Windows.Forms.Label()
        Me.cmdPrevious = New System.Windows.Forms.Button()
        Me.cmdNextPage = New System.Windows.Forms.Button()
        Me.cmdMainMenu = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblInside
        '
        Me.lblInside.Location = New System.Drawing.Point(12, 19)
        Me.lblInside.Name = "lblInside"
        Me.lblInside.Size = New System.Drawing.Size(230, 18)
        Me.lblInside.Text = "Inside cover:"
        '
        'txtInside
        '
        Me.txtInside.Location = New System.Drawing.Point(250, 16)
        Me.txtInside.Name = "txtInside"
        Me.txtInside.Size = New System.Drawing.Size(70, 20)
        Me.txtInside.TabIndex = 0
        Me.txtInside.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInsideUnit
        '
        Me.lblInsideUnit.Location = New System.Drawing.Point(326, 19)
        Me.lblInsideUnit.Name = "lblInsideUnit"
        Me.lblInsideUnit.Size = New System.Drawing.Size(90, 18)
        '
        'lblOutside
        '
        Me.lblOutside.Location = New System.Drawing.Point(12, 47)
        Me.lblOutside.Name = "lblOutside"
        Me.lblOutside.Size = New System.Drawing.Size(230, 18)
        Me.lblOutside.Text = "Outside cover:"
        '
        'txtOutside
        '
        Me.txtOutside.Location = New System.Drawing.Point(250, 44)
        Me.txtOutside.Name = "txtOutside"
        Me.txtOutside.Size = New System.Drawing.Size(70, 20)
        Me.txtOutside.TabIndex = 1
        Me.txtOutside.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOutsideUnit
        '
        Me.lblOutsideUnit.Location = New System.Drawing.Point(326, 47)
        Me.lblOutsideUnit.Name = "lblOutsideUnit"
        Me.lblOutsideUnit.Size = New System.Drawing.Size(90, 18)
        '
        'lblIRDA
        '
        Me.lblIRDA.Location = New System.Drawing.Point(12, 75)
        Me.lblIRDA.Name = "lblIRDA"
        Me.lblIRDA.Size = New System.Drawing.Size(230, 18)
        Me.lblIRDA.Text = "Inside reinforcing diameter or area:"
        '
        'txtIRDA
        '
        Me.txtIRDA.Location = New System.Drawing.Point(250, 72)
        Me.txtIRDA.Name = "txtIRDA"
        Me.txtIRDA.Size = New System.Drawing.Size(70, 20)
        Me.txtIRDA.TabIndex = 2
        Me.txtIRDA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIRDAUnit
        '
        Me.lblIRDAUnit.Location = New System.Drawing.Point(326, 75)
        Me.lblIRDAUnit.Name = "lblIRDAUnit"
        Me.lblIRDAUnit.Size = New System.Drawing.Size(90, 18)
        '
        'lblIRDAWT
        '
        Me.lblIRDAWT.Location = New System.Drawing.Point(12, 103)
        Me.lblIRDAWT.Name = "lblIRDAWT"
        Me.lblIRDAWT.Size = New System.Drawing.Size(230, 18)
        Me.lblIRDAWT.Text = "Inside reinforcing area, welded wire:"
        '
        'txtIRDAWT
        '
        Me.txtIRDAWT.Location = New System.Drawing.Point(250, 100)
        Me.txtIRDAWT.Name = "txtIRDAWT"
        Me.txtIRDAWT.Size = New System.Drawing.Size(70, 20)
        Me.txtIRDAWT.TabIndex = 3
        Me.txtIRDAWT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIRDAWTUnit
        '
        Me.lblIRDAWTUnit.Location = New System.Drawing.Point(326, 103)
        Me.lblIRDAWTUnit.Name = "lblIRDAWTUnit"
        Me.lblIRDAWTUnit.Size = New System.Drawing.Size(90, 18)
        '
        'lblORDA
        '
        Me.lblORDA.Location = New System.Drawing.Point(12, 131)
        Me.lblORDA.Name = "lblORDA"
        Me.lblORDA.Size = New System.Drawing.Size(230, 18)
        Me.lblORDA.Text = "Outside reinforcing diameter or area:"
        '
        'txtORDA
        '
        Me.txtORDA.Location = New System.Drawing.Point(250, 128)
        Me.txtORDA.Name = "txtORDA"
        Me.txtORDA.Size = New System.Drawing.Size(70, 20)
        Me.txtORDA.TabIndex = 4
        Me.txtORDA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblORDAUnit
        '
        Me.lblORDAUnit.Location = New System.Drawing.Point(326, 131)
        Me.lblORDAUnit.Name = "lblORDAUnit"
        Me.lblORDAUnit.Size = New System.Drawing.Size(90, 18)
        '
        'lblORDAWT
        '
        Me.lblORDAWT.Location = New System.Drawing.Point(12, 159)
        Me.lblORDAWT.Name = "lblORDAWT"
        Me.lblORDAWT.Size = New System.Drawing.Size(230, 18)
        Me.lblORDAWT.Text = "Outside reinforcing area, welded wire:"
        '
        'txtORDAWT
        '
        Me.txtORDAWT.Location = New System.Drawing.Point(250, 156)
        Me.txtORDAWT.Name = "txtORDAWT"
        Me.txtORDAWT.Size = New System.Drawing.Size(70, 20)
        Me.txtORDAWT.TabIndex = 5
        Me.txtORDAWT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblORDAWTUnit
        '
        Me.lblORDAWTUnit.Location = New System.Drawing.Point(326, 159)
        Me.lblORDAWTUnit.Name = "lblORDAWTUnit"
        Me.lblORDAWTUnit.Size = New System.Drawing.Size(90, 18)
        '
        'lblIRSA
        '
        Me.lblIRSA.Location = New System.Drawing.Point(12, 187)
        Me.lblIRSA.Name = "lblIRSA"
        Me.lblIRSA.Size = New System.Drawing.Size(230, 18)
        Me.lblIRSA.Text = "Inside reinforcing spacing:"
        '
        'txtIRSA
        '
        Me.txtIRSA.Location = New System.Drawing.Point(250, 184)
        Me.txtIRSA.Name = "txtIRSA"
        Me.txtIRSA.Size = New System.Drawing.Size(70, 20)
        Me.txtIRSA.TabIndex = 6
        Me.txtIRSA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblIRSAUnit
        '
        Me.lblIRSAUnit.Location = New System.Drawing.Point(326, 187)
        Me.lblIRSAUnit.Name = "lblIRSAUnit"
        Me.lblIRSAUnit.Size = New System.Drawing.Size(90, 18)
        '
        'lblORSA
        '
        Me.lblORSA.Location = New System.Drawing.Point(12, 215)
        Me.lblORSA.Name = "lblORSA"
        Me.lblORSA.Size = New System.Drawing.Size(230, 18)
        Me.lblORSA.Text = "Outside reinforcing spacing:"
        '
        'txtORSA
        '
        Me.txtORSA.Location = New System.Drawing.Point(250, 212)
        Me.txtORSA.Name = "txtORSA"
        Me.txtORSA.Size = New System.Drawing.Size(70, 20)
        Me.txtORSA.TabIndex = 7
        Me.txtORSA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblORSAUnit
        '
        Me.lblORSAUnit.Location = New System.Drawing.Point(326, 215)
        Me.lblORSAUnit.Name = "lblORSAUnit"
        Me.lblORSAUnit.Size = New System.Drawing.Size(90, 18)
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Location = New System.Drawing.Point(12, 250)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(90, 25)
        Me.cmdPrevious.TabIndex = 8
        Me.cmdPrevious.Text = "Previous"
        '
        'cmdNextPage
        '
        Me.cmdNextPage.Location = New System.Drawing.Point(230, 250)
        Me.cmdNextPage.Name = "cmdNextPage"
        Me.cmdNextPage.Size = New System.Drawing.Size(90, 25)
        Me.cmdNextPage.TabIndex = 9
        Me.cmdNextPage.Text = "OK"
        '
        'cmdMainMenu
        '
        Me.cmdMainMenu.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdMainMenu.Location = New System.Drawing.Point(326, 250)
        Me.cmdMainMenu.Name = "cmdMainMenu"
        Me.cmdMainMenu.Size = New System.Drawing.Size(90, 25)
        Me.cmdMainMenu.TabIndex = 10
        Me.cmdMainMenu.Text = "Cancel"
        '
        'frmDef3
        '
        Me.AcceptButton = Me.cmdNextPage
        Me.CancelButton = Me.cmdMainMenu
        Me.ClientSize = New System.Drawing.Size(428, 287)
        Me.Controls.Add(Me.lblInside)
        Me.Controls.Add(Me.txtInside)
        Me.Controls.Add(Me.lblInsideUnit)
        Me.Controls.Add(Me.lblOutside)
        Me.Controls.Add(Me.txtOutside)
        Me.Controls.Add(Me.lblOutsideUnit)
        Me.Controls.Add(Me.lblIRDA)
        Me.Controls.Add(Me.txtIRDA)
        Me.Controls.Add(Me.lblIRDAUnit)
        Me.Controls.Add(Me.lblIRDAWT)
        Me.Controls.Add(Me.txtIRDAWT)
        Me.Controls.Add(Me.lblIRDAWTUnit)
        Me.Controls.Add(Me.lblORDA)
        Me.Controls.Add(Me.txtORDA)
        Me.Controls.Add(Me.lblORDAUnit)
        Me.Controls.Add(Me.lblORDAWT)
        Me.Controls.Add(Me.txtORDAWT)
        Me.Controls.Add(Me.lblORDAWTUnit)
        Me.Controls.Add(Me.lblIRSA)
        Me.Controls.Add(Me.txtIRSA)
        Me.Controls.Add(Me.lblIRSAUnit)
        Me.Controls.Add(Me.lblORSA)
        Me.Controls.Add(Me.txtORSA)
        Me.Controls.Add(Me.lblORSAUnit)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.cmdNextPage)
        Me.Controls.Add(Me.cmdMainMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDef3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reinforcing Defaults"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents lblInside As System.Windows.Forms.Label
    Public WithEvents txtInside As System.Windows.Forms.TextBox
    Public WithEvents lblInsideUnit As System.Windows.Forms.Label
    Public WithEvents lblOutside As System.Windows.Forms.Label
    Public WithEvents txtOutside As System.Windows.Forms.TextBox
    Public WithEvents lblOutsideUnit As System.Windows.Forms.Label
    Public WithEvents lblIRDA As System.Windows.Forms.Label
    Public WithEvents txtIRDA As System.Windows.Forms.TextBox
    Public WithEvents lblIRDAUnit As System.Windows.Forms.Label
    Public WithEvents lblIRDAWT As System.Windows.Forms.Label
    Public WithEvents txtIRDAWT As System.Windows.Forms.TextBox
    Public WithEvents lblIRDAWTUnit As System.Windows.Forms.Label
    Public WithEvents lblORDA As System.Windows.Forms.Label
    Public WithEvents txtORDA As System.Windows.Forms.TextBox
    Public WithEvents lblORDAUnit As System.Windows.Forms.Label
    Public WithEvents lblORDAWT As System.Windows.Forms.Label
    Public WithEvents txtORDAWT As System.Windows.Forms.TextBox
    Public WithEvents lblORDAWTUnit As System.Windows.Forms.Label
    Public WithEvents lblIRSA As System.Windows.Forms.Label
    Public WithEvents txtIRSA As System.Windows.Forms.TextBox
    Public WithEvents lblIRSAUnit As System.Windows.Forms.Label
    Public WithEvents lblORSA As System.Windows.Forms.Label
    Public WithEvents txtORSA As System.Windows.Forms.TextBox
    Public WithEvents lblORSAUnit As System.Windows.Forms.Label
    Public WithEvents cmdPrevious As System.Windows.Forms.Button
    Public WithEvents cmdNextPage As System.Windows.Forms.Button
    Public WithEvents cmdMainMenu As System.Windows.Forms.Button
End Class
