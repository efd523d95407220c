Module basHTMLHelp
    'HTML Help API
    '-------------------------------------
    'Handle (hwnd) can be set to a the 
    'appropriate window.
    '
    'Szfilename is the name of the 
    'compiled help file to access.
    '
    'CommandType is the 
    'command you want to execute. For 
    'example HH_DISPLAY_TOPIC.
    '
    'Data varies depending on CommandType.
    '--------------------------------------
    Public Declare Function HtmlHelp Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwnd As Integer, ByVal szFileName As String, ByVal dwCommand As Integer, ByVal dwData As Integer) As Integer

    ''' <summary>
    ''' Closes every HTML Help window this application has open.
    ''' </summary>
    Public Sub CloseHelpWindow()
        ' 18 is HH_CLOSE_ALL, which needs no window or file, so handle 0 and an empty name are
        ' passed.
        HtmlHelp(0, "", 18, 0)
    End Sub
End Module
