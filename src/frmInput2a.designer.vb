Partial Class frmInput2a
    Inherits System.Windows.Forms.Form

    Public WithEvents txtDT As System.Windows.Forms.TextBox
    Public WithEvents txtFlexure As System.Windows.Forms.TextBox
    Public WithEvents lblLCWF As System.Windows.Forms.Label
    Public WithEvents lblRT As System.Windows.Forms.Label
    Public WithEvents lblDT As System.Windows.Forms.Label
    Public WithEvents lblFlexure As System.Windows.Forms.Label
    Public WithEvents fraSRF As System.Windows.Forms.GroupBox
    Public WithEvents txtIPTm As System.Windows.Forms.TextBox
    Public WithEvents txtLLTm As System.Windows.Forms.TextBox
    Public WithEvents txtLLMSm As System.Windows.Forms.TextBox
    Public WithEvents txtDLTm As System.Windows.Forms.TextBox
    Public WithEvents txtDLMSm As System.Windows.Forms.TextBox
    Public WithEvents txtIPT As System.Windows.Forms.TextBox
    Public WithEvents txtLLT As System.Windows.Forms.TextBox
    Public WithEvents txtLLMS As System.Windows.Forms.TextBox
    Public WithEvents txtDLT As System.Windows.Forms.TextBox
    Public WithEvents txtDLMS As System.Windows.Forms.TextBox
    Public WithEvents lblModifier As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblIPT As System.Windows.Forms.Label
    Public WithEvents lblLLT As System.Windows.Forms.Label
    Public WithEvents lblLLMS As System.Windows.Forms.Label
    Public WithEvents lblDLT As System.Windows.Forms.Label
    Public WithEvents lblDLMS As System.Windows.Forms.Label
    Public WithEvents fraLFM As System.Windows.Forms.GroupBox
    Public WithEvents txtSPF As System.Windows.Forms.TextBox
    Public WithEvents txtRTPF As System.Windows.Forms.TextBox
    Public WithEvents lblSPF As System.Windows.Forms.Label
    Public WithEvents lblRTPF As System.Windows.Forms.Label
    Public WithEvents fraPF As System.Windows.Forms.GroupBox
    Public WithEvents cmdNextPage As System.Windows.Forms.Button
    Public WithEvents cmdPrevious As System.Windows.Forms.Button
    Public WithEvents txtDF_ULS As System.Windows.Forms.TextBox
End Class
