' Partial designer half of a Windows Forms dialog that declares the pipe-shape, dimension and
' reinforcing-input controls, plus labels, a tooltip and a help provider. It also declares a
' ThreeEdgeBearing instance and several status fields. The constructor builds the controls, and
' Dispose releases the component container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frm3EB
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Field initializers, including ThreeEdgeBearingCalc, run right after MyBase.New, so that
	''' object already exists when InitializeComponent executes.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The component container is released only on an explicit Dispose, not during
        ' finalization.
        If Disposing Then
            ' components can stay Nothing when the designer added no non-control components.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always releases its handle and child controls.
        MyBase.Dispose(Disposing)
    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents fields bind their Handles-clause handlers only once InitializeComponent assigns
    ''' them.
    ''' </summary>
    Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdCalc As System.Windows.Forms.Button
	Public WithEvents cboPipeShape As System.Windows.Forms.ComboBox
	Public WithEvents txtInnerDiameter As System.Windows.Forms.TextBox
	Public WithEvents txtArchInvertRadius As System.Windows.Forms.TextBox
	Public WithEvents txtArchCrownRadius As System.Windows.Forms.TextBox
	Public WithEvents txtWallThickness As System.Windows.Forms.TextBox
	Public WithEvents txtInsideReinforcingCover As System.Windows.Forms.TextBox
	Public WithEvents txtOutsideReinforcingCover As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDetermineDLoad As System.Windows.Forms.Label
    Friend WithEvents lblInnerReinforcingAreaUnits As System.Windows.Forms.Label
    Friend WithEvents txtInnerReinforcingArea As System.Windows.Forms.TextBox
    Friend WithEvents lblSpecDLoadUnits As System.Windows.Forms.Label
    Friend WithEvents lblDLoadUltimateUnits As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
#End Region

    Public ThreeEdgeBearingCalc As New ThreeEdgeBearing

    ''' <summary>
    ''' bStillLoading starts False and hasHighlight is explicitly False, both matching the Boolean
    ''' default.
    ''' </summary>
    Dim bStillLoading As Boolean
    Dim hasHighlight As Boolean = False

    ''' <summary>
    ''' These counters start at zero, the default for Short and Integer.
    ''' </summary>
    Dim IOUT As Short
    Dim lCurMode As Integer
    Dim RDSGN As Integer
    Dim STINC As Integer
    Dim STSP2 As Integer

End Class
