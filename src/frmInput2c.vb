''' <summary>
''' The reinforcing cage: its type (1 to 6) and the covers, areas and spacings that the type uses.
''' </summary>
Friend Class frmInput2c
    Dim hasHighlight As Boolean = False

    ''' <summary>
    ''' One row per cage type, one "caption:DEFDATA index" entry per box in the order of
    ''' CageBoxes. An empty entry leaves the box unused by that type. The boxes carry what
    ''' basCreateInputFile.SetSaveVars reads from them for the type; the indices are frmDef3's
    ''' covers (22, 23), diameters (24, 25), welded wire mats (36, 37) and spacings (26, 27).
    ''' </summary>
    Private ReadOnly CageLayout() As String = {
        "Inside cover:22|Outside cover:23|Inside cage diameter:24|Outside cage diameter:25||||Inside cage spacing:26|Outside cage spacing:27",
        "Cover:22||Cage diameter:24|||||Cage spacing:26|",
        "Inside cover:22|Outside cover:23|Elliptical cage diameter:24|||||Elliptical cage spacing:26|",
        "Inside cover:22|Outside cover:23|Inside cage diameter:24|Inside mat diameter at invert:36|Inside mat diameter at crown:36|Outside cage diameter:25|Outside mat diameter at springline:37|Inside cage spacing:26|Outside cage spacing:27",
        "Inside cover:22|Elliptical cage outside cover:23|Circular cage diameter:24|Elliptical cage diameter:25||||Circular cage spacing:26|Elliptical cage spacing:27",
        "Inside cover:22|Outside cover:23|Inside cage diameter:24|Outside cage diameter:25|Elliptical cage diameter:25|||Inside and elliptical cage spacing:26|Outside cage spacing:27"}

    Private Function CageBoxes() As TextBox()
        Return {txtCC1, txtCC2, txtRD1, txtRD2, txtRD3, txtRD4, txtRD5, txtMRS1, txtMRS2}
    End Function

    Private Function CageLabels() As Label()
        Return {lblCC1, lblCC2, lblRD1, lblRD2, lblRD3, lblRD4, lblRD5, lblMRS1, lblMRS2}
    End Function

    ''' <summary>
    ''' Types 1 to 6 are the list items in order; a type outside them clears the selection.
    ''' </summary>
    Public Sub SetCageType(ByVal iType As Integer)
        cboCageType.SelectedIndex = IIf(iType >= 1 And iType <= 6, iType - 1, -1)
    End Sub

    Public Function GetCageType() As Integer
        Return cboCageType.SelectedIndex + 1
    End Function

    ''' <summary>
    ''' Captions and units follow the cage type and unit system; the boxes the type does not use
    ''' are disabled. The angle applies to the elliptical cages (types 3, 5 and 6).
    ''' </summary>
    Public Sub SetFormVals()
        Dim entries() As String = Split(CageLayout(Math.Max(GetCageType(), 1) - 1), "|")
        For i As Integer = 0 To 8
            Dim bUsed As Boolean = entries(i) <> ""
            CageLabels(i).Text = IIf(bUsed, Split(entries(i), ":")(0) & " (" & Trim(conver(unit, 2)) & ")", "")
            CageLabels(i).Enabled = bUsed
            CageBoxes(i).Enabled = bUsed
        Next
        lblAngle.Text = "Elliptical cage misorientation (deg)"
        txtAngle.Enabled = (InStr("356", CStr(GetCageType())) > 0)
        lblAngle.Enabled = txtAngle.Enabled
    End Sub

    ''' <summary>
    ''' Fills the boxes the cage type uses with the reinforcing defaults (frmDef3), in the units
    ''' of the defaults file loaded. With no type chosen yet, the double circular cage is taken.
    ''' bOnlyBlank keeps what the boxes already hold; a new project passes False.
    ''' </summary>
    Public Sub LoadTHICKNESSDefaults(Optional ByVal bOnlyBlank As Boolean = True)
        If GetCageType() = 0 Then SetCageType(1)
        Dim entries() As String = Split(CageLayout(GetCageType() - 1), "|")
        For i As Integer = 0 To 8
            If entries(i) <> "" And (Not bOnlyBlank Or CageBoxes(i).Text = "") Then
                CageBoxes(i).Text = DEFDATA(CInt(Split(entries(i), ":")(1)))
            End If
        Next
    End Sub

    Private Sub cboCageType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCageType.SelectedIndexChanged
        If cboCageType.SelectedIndex = -1 Then Exit Sub
        SetFormVals()
        LoadTHICKNESSDefaults()
    End Sub

    Private Sub frmInput2c_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If GetCageType() = 0 Then LoadTHICKNESSDefaults()
    End Sub

    ''' <summary>
    ''' Previous is shown only in the wizard. Coming to this step hides the live-load step.
    ''' </summary>
    Private Sub frmInput2c_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        btnPrevious.Visible = (frmMain.eHow = "FileMenu" Or frmMain.eHow = "ToolBar")
        SetFormVals()
        If frmInput2b.Visible Then frmInput2b.Hide()
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        frmInput2b.Show(frmMain)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If SavePIPFile(GetDataDir() & "\tmp.pip") Then
            gOutputFile = GetDataDir() & "\tmp.out"
            frmMain.DisplayReport()
            frmMain.HideForm(Me)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.HideForm(Me)
    End Sub

    Private Sub txt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAngle.Enter, txtCC1.Enter, txtCC2.Enter, txtRD1.Enter, txtRD2.Enter, txtRD3.Enter, txtRD4.Enter, txtRD5.Enter, txtMRS1.Enter, txtMRS2.Enter
        HighlightText(sender)
    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtAngle.KeyPress, txtCC1.KeyPress, txtCC2.KeyPress, txtRD1.KeyPress, txtRD2.KeyPress, txtRD3.KeyPress, txtRD4.KeyPress, txtRD5.KeyPress, txtMRS1.KeyPress, txtMRS2.KeyPress
        EditPositiveReal(e, sender.Text, sender.SelectedText)
    End Sub

    ''' <summary>
    ''' The first click after entering a box selects its text again; Leave re-arms it.
    ''' </summary>
    Private Sub txt_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles txtAngle.MouseUp, txtCC1.MouseUp, txtCC2.MouseUp, txtRD1.MouseUp, txtRD2.MouseUp, txtRD3.MouseUp, txtRD4.MouseUp, txtRD5.MouseUp, txtMRS1.MouseUp, txtMRS2.MouseUp
        If Not hasHighlight Then
            HighlightText(sender)
            hasHighlight = True
        End If
    End Sub

    Private Sub txt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAngle.Leave, txtCC1.Leave, txtCC2.Leave, txtRD1.Leave, txtRD2.Leave, txtRD3.Leave, txtRD4.Leave, txtRD5.Leave, txtMRS1.Leave, txtMRS2.Leave
        hasHighlight = False
    End Sub
End Class
