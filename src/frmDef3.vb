''' <summary>
''' Defaults dialog for the reinforcing cage: covers, reinforcing areas and spacings. It is
''' hidden rather than closed, like the other default pages.
''' </summary>
Friend Class frmDef3
    Public mHTMLHelp As New HTMLHelp

    Private Sub frmDef3_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        mHTMLHelp.InitHelpWrapper(Me)
        SetUnits()
    End Sub

    Public Sub SetUnits()
        lblInsideUnit.Text = conver(unit, 2)
        lblOutsideUnit.Text = conver(unit, 2)
        lblIRDAUnit.Text = conver(unit, 23)
        lblIRDAWTUnit.Text = conver(unit, 23)
        lblORDAUnit.Text = conver(unit, 23)
        lblORDAWTUnit.Text = conver(unit, 23)
        lblIRSAUnit.Text = conver(unit, 2)
        lblORSAUnit.Text = conver(unit, 2)
    End Sub

    Private Sub cmdNextPage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdNextPage.Click
        Dim retvalue As MsgBoxResult = MsgBox("Save Defaults", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question)
        If retvalue = MsgBoxResult.Yes Then
            SaveDefaults()
        ElseIf retvalue = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Me.Hide()
    End Sub

    Private Sub cmdPrevious_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrevious.Click
        frmDef2.Show(frmMain)
        Me.Hide()
    End Sub

    Private Sub cmdMainMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdMainMenu.Click
        Me.Hide()
    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtInside.KeyPress, txtOutside.KeyPress, txtIRDA.KeyPress, txtIRDAWT.KeyPress, txtORDA.KeyPress, txtORDAWT.KeyPress, txtIRSA.KeyPress, txtORSA.KeyPress
        EditPositiveReal(e, sender.Text, sender.SelectedText)
    End Sub
End Class
