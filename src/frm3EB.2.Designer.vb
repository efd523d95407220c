Partial Friend Class frm3EB
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents txtReinforcingUltimateStress As System.Windows.Forms.TextBox
	Public WithEvents txtReinforcingYieldStress As System.Windows.Forms.TextBox
    Public WithEvents _lblPSI_2 As System.Windows.Forms.Label
    Public WithEvents _lblPSI_1 As System.Windows.Forms.Label
    Public WithEvents _lblPSI_0 As System.Windows.Forms.Label
    Public WithEvents _lblInches_6 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents fraMaterialProperties As System.Windows.Forms.GroupBox
    Public WithEvents txtJobDescription As System.Windows.Forms.TextBox
    Public WithEvents optSI As System.Windows.Forms.RadioButton
    Public WithEvents optIP As System.Windows.Forms.RadioButton
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents fraUnits As System.Windows.Forms.GroupBox
    Public WithEvents lblInches As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents lblPSI As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
