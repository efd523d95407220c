''' <summary>
''' The form-level help: F1 on a form that no control's HelpProvider answers opens the program's
''' help file. Each form's HelpProvider gives its controls their own topics, separately.
''' </summary>
Public Class HTMLHelp
    Public Const HelpFileName As String = "Renledex_Pipe_Help.chm"

    Private m_Form As Form

    Public Sub InitHelpWrapper(ByVal frm As Form)
        If m_Form IsNot Nothing Then RemoveHandler m_Form.HelpRequested, AddressOf Form_HelpRequested
        m_Form = frm
        AddHandler m_Form.HelpRequested, AddressOf Form_HelpRequested
    End Sub

    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As HelpEventArgs)
        If hlpevent.Handled Then Exit Sub
        Help.ShowHelp(m_Form, My.Application.Info.DirectoryPath & "\" & HelpFileName)
        hlpevent.Handled = True
    End Sub
End Class
