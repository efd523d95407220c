Partial Class frm3EB
    Inherits System.Windows.Forms.Form

    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents lblArchInvertRadius As System.Windows.Forms.Label
    Public WithEvents lblArchCrownRadius As System.Windows.Forms.Label
    Public WithEvents _lblInches_0 As System.Windows.Forms.Label
    Public WithEvents _lblInches_1 As System.Windows.Forms.Label
    Public WithEvents _lblInches_2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _lblInches_3 As System.Windows.Forms.Label
    Public WithEvents _lblInches_4 As System.Windows.Forms.Label
    Public WithEvents _lblInches_5 As System.Windows.Forms.Label
    Public WithEvents fraPipeGeometry As System.Windows.Forms.GroupBox
    Public WithEvents optReqReinforcing As System.Windows.Forms.RadioButton
    Public WithEvents optDLoadCap As System.Windows.Forms.RadioButton
    Public WithEvents fraFinish As System.Windows.Forms.GroupBox
    Public WithEvents txtCx As System.Windows.Forms.TextBox
    Public WithEvents txtCs As System.Windows.Forms.TextBox
    Public WithEvents txtPhiR As System.Windows.Forms.TextBox
    Public WithEvents txtPhiD As System.Windows.Forms.TextBox
    Public WithEvents txtPhiC As System.Windows.Forms.TextBox
    Public WithEvents txtPhiF As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents lbl0_01InchCrack As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents fraDesignCoef As System.Windows.Forms.GroupBox
    Public WithEvents txtMaxStirrupSpacing As System.Windows.Forms.TextBox
    Public WithEvents txtDevelopableStirrupStrength As System.Windows.Forms.TextBox
    Public WithEvents _lblPSI_3 As System.Windows.Forms.Label
    Public WithEvents _lblInches_7 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents fraStirrupCrit As System.Windows.Forms.GroupBox
    Public WithEvents cboType3 As System.Windows.Forms.ComboBox
    Public WithEvents cboReinforcingType As System.Windows.Forms.ComboBox
    Public WithEvents txtCircumReinforcingSpacing As System.Windows.Forms.TextBox
    Public WithEvents txtNoOfReinforcingLayers As System.Windows.Forms.TextBox
    Public WithEvents txtConcreteStrength As System.Windows.Forms.TextBox
    Public WithEvents cboDesignCriteria As System.Windows.Forms.ComboBox
End Class
