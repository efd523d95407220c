' Declares the designer-side fields of a Windows Forms form: public control fields, a help object
' and two form-level flags. The constructor runs the base Form constructor and then
' InitializeComponent. Dispose releases the components container before the base class cleans up
' the form.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmInput2a
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets this class's methods handle these controls' events through Handles clauses.
    ''' </summary>
    Public WithEvents cbDesign As System.Windows.Forms.ComboBox
    Public WithEvents optSIDDDesign As System.Windows.Forms.RadioButton
    Public WithEvents txtLCWF As System.Windows.Forms.TextBox
    Public WithEvents txtRT As System.Windows.Forms.TextBox
    Public WithEvents btnNext As System.Windows.Forms.Button
    Public WithEvents btnPrevious As System.Windows.Forms.Button
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents txtEVm As System.Windows.Forms.TextBox
    Public WithEvents txtEV As System.Windows.Forms.TextBox
    Public WithEvents txtEVTm As System.Windows.Forms.TextBox
    Public WithEvents txtEVT As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents cmbInstType As System.Windows.Forms.ComboBox
    Public WithEvents cmbServiceLife As System.Windows.Forms.ComboBox
    Public WithEvents lblServiceLife As System.Windows.Forms.Label

#Region "Variables/Properties"
    'Create the object
    Public mHTMLHelp As New HTMLHelp
    Dim bFillDepthChanged As Boolean

    Dim hasHighlight As Boolean = False

#End Region

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form has to be constructed before InitializeComponent sets up controls on it.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, not finalization, so managed
        ' components are released only then.
        If Disposing Then
            ' The components container can be Nothing, and this check avoids a
            ' NullReferenceException.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base Form always performs its own cleanup.
        MyBase.Dispose(Disposing)
    End Sub

End Class
