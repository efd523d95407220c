<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInput2c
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
        Me.lblCageType = New System.Windows.Forms.Label()
        Me.cboCageType = New System.Windows.Forms.ComboBox()
        Me.lblAngle = New System.Windows.Forms.Label()
        Me.txtAngle = New System.Windows.Forms.TextBox()
        Me.lblCC1 = New System.Windows.Forms.Label()
        Me.txtCC1 = New System.Windows.Forms.TextBox()
        Me.lblCC2 = New System.Windows.Forms.Label()
        Me.txtCC2 = New System.Windows.Forms.TextBox()
        Me.lblRD1 = New System.Windows.Forms.Label()
        Me.txtRD1 = New System.Windows.Forms.TextBox()
        Me.lblRD2 = New System.Windows.Forms.Label()
        Me.txtRD2 = New System.Windows.Forms.TextBox()
        Me.lblRD3 = New System.Windows.Forms.Label()
        Me.txtRD3 = New System.Windows.Forms.TextBox()
        Me.lblRD4 = New System.Windows.Forms.Label()
        Me.txtRD4 = New System.Windows.Forms.TextBox()
        Me.lblRD5 = New System.Windows.Forms.Label()
        Me.txtRD5 = New System.Windows.Forms.TextBox()
        Me.lblMRS1 = New System.Windows.Forms.Label()
        Me.txtMRS1 = New System.Windows.Forms.TextBox()
        Me.lblMRS2 = New System.Windows.Forms.Label()
        Me.txtMRS2 = New System.Windows.Forms.TextBox()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCageType
        '
        Me.lblCageType.Location = New System.Drawing.Point(12, 15)
        Me.lblCageType.Name = "lblCageType"
        Me.lblCageType.Size = New System.Drawing.Size(120, 18)
        Me.lblCageType.Text = "Cage type:"
        '
        'cboCageType
        '
        Me.cboCageType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCageType.Items.AddRange(New Object() {"Double circular", "Single circular", "Single elliptical", "Double circular with mats", "Single circular and elliptical", "Double circular and elliptical"})
        Me.cboCageType.Location = New System.Drawing.Point(140, 12)
        Me.cboCageType.Name = "cboCageType"
        Me.cboCageType.Size = New System.Drawing.Size(260, 21)
        '
        'lblAngle
        '
        Me.lblAngle.Location = New System.Drawing.Point(12, 47)
        Me.lblAngle.Name = "lblAngle"
        Me.lblAngle.Size = New System.Drawing.Size(200, 18)
        Me.lblAngle.Text = "Elliptical cage misorientation:"
        '
        'txtAngle
        '
        Me.txtAngle.Text = "0"
        Me.txtAngle.Location = New System.Drawing.Point(220, 44)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.Size = New System.Drawing.Size(70, 20)
        '
        'lblCC1
        '
        Me.lblCC1.Location = New System.Drawing.Point(12, 74)
        Me.lblCC1.Name = "lblCC1"
        Me.lblCC1.Size = New System.Drawing.Size(200, 18)
        Me.lblCC1.Text = "Cover 1:"
        '
        'txtCC1
        '
        Me.txtCC1.Location = New System.Drawing.Point(220, 71)
        Me.txtCC1.Name = "txtCC1"
        Me.txtCC1.Size = New System.Drawing.Size(70, 20)
        '
        'lblCC2
        '
        Me.lblCC2.Location = New System.Drawing.Point(12, 101)
        Me.lblCC2.Name = "lblCC2"
        Me.lblCC2.Size = New System.Drawing.Size(200, 18)
        Me.lblCC2.Text = "Cover 2:"
        '
        'txtCC2
        '
        Me.txtCC2.Location = New System.Drawing.Point(220, 98)
        Me.txtCC2.Name = "txtCC2"
        Me.txtCC2.Size = New System.Drawing.Size(70, 20)
        '
        'lblRD1
        '
        Me.lblRD1.Location = New System.Drawing.Point(12, 128)
        Me.lblRD1.Name = "lblRD1"
        Me.lblRD1.Size = New System.Drawing.Size(200, 18)
        Me.lblRD1.Text = "Reinforcing area 1:"
        '
        'txtRD1
        '
        Me.txtRD1.Location = New System.Drawing.Point(220, 125)
        Me.txtRD1.Name = "txtRD1"
        Me.txtRD1.Size = New System.Drawing.Size(70, 20)
        '
        'lblRD2
        '
        Me.lblRD2.Location = New System.Drawing.Point(12, 155)
        Me.lblRD2.Name = "lblRD2"
        Me.lblRD2.Size = New System.Drawing.Size(200, 18)
        Me.lblRD2.Text = "Reinforcing area 2:"
        '
        'txtRD2
        '
        Me.txtRD2.Location = New System.Drawing.Point(220, 152)
        Me.txtRD2.Name = "txtRD2"
        Me.txtRD2.Size = New System.Drawing.Size(70, 20)
        '
        'lblRD3
        '
        Me.lblRD3.Location = New System.Drawing.Point(12, 182)
        Me.lblRD3.Name = "lblRD3"
        Me.lblRD3.Size = New System.Drawing.Size(200, 18)
        Me.lblRD3.Text = "Reinforcing area 3:"
        '
        'txtRD3
        '
        Me.txtRD3.Location = New System.Drawing.Point(220, 179)
        Me.txtRD3.Name = "txtRD3"
        Me.txtRD3.Size = New System.Drawing.Size(70, 20)
        '
        'lblRD4
        '
        Me.lblRD4.Location = New System.Drawing.Point(12, 209)
        Me.lblRD4.Name = "lblRD4"
        Me.lblRD4.Size = New System.Drawing.Size(200, 18)
        Me.lblRD4.Text = "Reinforcing area 4:"
        '
        'txtRD4
        '
        Me.txtRD4.Location = New System.Drawing.Point(220, 206)
        Me.txtRD4.Name = "txtRD4"
        Me.txtRD4.Size = New System.Drawing.Size(70, 20)
        '
        'lblRD5
        '
        Me.lblRD5.Location = New System.Drawing.Point(12, 236)
        Me.lblRD5.Name = "lblRD5"
        Me.lblRD5.Size = New System.Drawing.Size(200, 18)
        Me.lblRD5.Text = "Reinforcing area 5:"
        '
        'txtRD5
        '
        Me.txtRD5.Location = New System.Drawing.Point(220, 233)
        Me.txtRD5.Name = "txtRD5"
        Me.txtRD5.Size = New System.Drawing.Size(70, 20)
        '
        'lblMRS1
        '
        Me.lblMRS1.Location = New System.Drawing.Point(12, 263)
        Me.lblMRS1.Name = "lblMRS1"
        Me.lblMRS1.Size = New System.Drawing.Size(200, 18)
        Me.lblMRS1.Text = "Maximum reinforcing spacing 1:"
        '
        'txtMRS1
        '
        Me.txtMRS1.Location = New System.Drawing.Point(220, 260)
        Me.txtMRS1.Name = "txtMRS1"
        Me.txtMRS1.Size = New System.Drawing.Size(70, 20)
        '
        'lblMRS2
        '
        Me.lblMRS2.Location = New System.Drawing.Point(12, 290)
        Me.lblMRS2.Name = "lblMRS2"
        Me.lblMRS2.Size = New System.Drawing.Size(200, 18)
        Me.lblMRS2.Text = "Maximum reinforcing spacing 2:"
        '
        'txtMRS2
        '
        Me.txtMRS2.Location = New System.Drawing.Point(220, 287)
        Me.txtMRS2.Name = "txtMRS2"
        Me.txtMRS2.Size = New System.Drawing.Size(70, 20)
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(12, 322)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(90, 25)
        Me.btnPrevious.Text = "Previous"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(220, 322)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(90, 25)
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(316, 322)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(90, 25)
        Me.cmdCancel.Text = "Cancel"
        '
        'frmInput2c
        '
        Me.ClientSize = New System.Drawing.Size(420, 359)
        Me.Controls.Add(Me.lblCageType)
        Me.Controls.Add(Me.cboCageType)
        Me.Controls.Add(Me.lblAngle)
        Me.Controls.Add(Me.txtAngle)
        Me.Controls.Add(Me.lblCC1)
        Me.Controls.Add(Me.txtCC1)
        Me.Controls.Add(Me.lblCC2)
        Me.Controls.Add(Me.txtCC2)
        Me.Controls.Add(Me.lblRD1)
        Me.Controls.Add(Me.txtRD1)
        Me.Controls.Add(Me.lblRD2)
        Me.Controls.Add(Me.txtRD2)
        Me.Controls.Add(Me.lblRD3)
        Me.Controls.Add(Me.txtRD3)
        Me.Controls.Add(Me.lblRD4)
        Me.Controls.Add(Me.txtRD4)
        Me.Controls.Add(Me.lblRD5)
        Me.Controls.Add(Me.txtRD5)
        Me.Controls.Add(Me.lblMRS1)
        Me.Controls.Add(Me.txtMRS1)
        Me.Controls.Add(Me.lblMRS2)
        Me.Controls.Add(Me.txtMRS2)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInput2c"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reinforcement"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents lblCageType As System.Windows.Forms.Label
    Public WithEvents cboCageType As System.Windows.Forms.ComboBox
    Public WithEvents lblAngle As System.Windows.Forms.Label
    Public WithEvents txtAngle As System.Windows.Forms.TextBox
    Public WithEvents lblCC1 As System.Windows.Forms.Label
    Public WithEvents txtCC1 As System.Windows.Forms.TextBox
    Public WithEvents lblCC2 As System.Windows.Forms.Label
    Public WithEvents txtCC2 As System.Windows.Forms.TextBox
    Public WithEvents lblRD1 As System.Windows.Forms.Label
    Public WithEvents txtRD1 As System.Windows.Forms.TextBox
    Public WithEvents lblRD2 As System.Windows.Forms.Label
    Public WithEvents txtRD2 As System.Windows.Forms.TextBox
    Public WithEvents lblRD3 As System.Windows.Forms.Label
    Public WithEvents txtRD3 As System.Windows.Forms.TextBox
    Public WithEvents lblRD4 As System.Windows.Forms.Label
    Public WithEvents txtRD4 As System.Windows.Forms.TextBox
    Public WithEvents lblRD5 As System.Windows.Forms.Label
    Public WithEvents txtRD5 As System.Windows.Forms.TextBox
    Public WithEvents lblMRS1 As System.Windows.Forms.Label
    Public WithEvents txtMRS1 As System.Windows.Forms.TextBox
    Public WithEvents lblMRS2 As System.Windows.Forms.Label
    Public WithEvents txtMRS2 As System.Windows.Forms.TextBox
    Public WithEvents btnPrevious As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
End Class
