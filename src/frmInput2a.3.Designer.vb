Partial Friend Class frmInput2a
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents txtBAFPWR As System.Windows.Forms.TextBox
    Public WithEvents txtBA As System.Windows.Forms.TextBox
    Public WithEvents txtLA As System.Windows.Forms.TextBox
    Public WithEvents txtSSIC_RLS As System.Windows.Forms.TextBox
    Public WithEvents txtDF_RLS As System.Windows.Forms.TextBox
    Public WithEvents _lblUMUnit_18 As System.Windows.Forms.Label
    Public WithEvents _lblUMUnit_12 As System.Windows.Forms.Label
    Public WithEvents _lblUMUnit_11 As System.Windows.Forms.Label
    Public WithEvents _lblUMUnit_9 As System.Windows.Forms.Label
    Public WithEvents lblBAFPWR As System.Windows.Forms.Label
    Public WithEvents lblBA As System.Windows.Forms.Label
    Public WithEvents lblLA As System.Windows.Forms.Label
    Public WithEvents lblSSIC_RLS As System.Windows.Forms.Label
    Public WithEvents lblDF_RLS As System.Windows.Forms.Label
    Public WithEvents fraInstConRLS As System.Windows.Forms.GroupBox
    Public WithEvents optNo As System.Windows.Forms.RadioButton
    Public WithEvents optYes As System.Windows.Forms.RadioButton
    Public WithEvents txtHAF As System.Windows.Forms.TextBox
    Public WithEvents txtVAF As System.Windows.Forms.TextBox
    Public WithEvents txtHEF As System.Windows.Forms.TextBox
    Public WithEvents _lblUMUnit_20 As System.Windows.Forms.Label
    Public WithEvents lblHAF As System.Windows.Forms.Label
    Public WithEvents lblVAF As System.Windows.Forms.Label
    Public WithEvents lblQuestion As System.Windows.Forms.Label
    Public WithEvents lblHEF As System.Windows.Forms.Label
    Public WithEvents lblInstType As System.Windows.Forms.Label
    Public WithEvents fraInstConSIDD As System.Windows.Forms.GroupBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents lblUMUnit As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region
End Class
