''' <summary>
''' The report choice read by Fortran_Main: 1 Summary, 2 Total Loads, 3 Applied Pressures,
''' 4 Computer Geometry, 0 when no report is chosen.
''' </summary>
Friend Class frmCalcOptions
    Public SelectedOption As Integer

    Public Sub cmdOkay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOkay.Click
        Dim options() As RadioButton = {_Option1_0, _Option1_1, _Option1_2, _Option1_3}
        SelectedOption = Array.FindIndex(options, Function(o) o.Checked) + 1
        Me.Hide()
    End Sub
End Class
