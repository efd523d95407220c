' Wraps Windows shell calls: sending files to the Recycle Bin, showing the folder picker and
' turning the chosen item into a path, and naming the work file in the data folder. The declares
' use the ANSI "A" entry points, so strings are marshalled as ANSI text. ShellRecycle packs its
' arguments into one null-separated list for SHFileOperation. GetDirectory hands a BROWSEINFO to
' SHBrowseForFolder, reads the path into a fixed buffer and trims it with remchr0 from basUTIL.
#Region "Imports"

Imports System.Runtime.InteropServices

#End Region

Module basShellUtils

#Region "Windows API Declares"

    Private Declare Function GetTempPath Lib "kernel32" Alias "GetTempPathA" (ByVal nBufferLength As Integer, ByVal lpBuffer As String) As Integer
    Private Declare Function GetTempFileName Lib "kernel32" Alias "GetTempFileNameA" (ByVal lpszPath As String, ByVal lpPrefixString As String, ByVal wUnique As Integer, ByVal lpTempFileName As String) As Integer

    ''' <summary>
    ''' The API writes into the string it is given and does not grow it, so callers must pass a
    ''' buffer already big enough.
    ''' </summary>
    Declare Function SHGetPathFromIDList Lib "shell32.dll" Alias "SHGetPathFromIDListA" _
           (ByVal pidl As Integer, ByVal pszPath As String) As Integer
    Declare Function SHBrowseForFolder Lib "shell32.dll" Alias "SHBrowseForFolderA" (ByRef lpBrowseInfo As BROWSEINFO) As Integer
    Declare Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer

#End Region 'Windows API Declares

#Region "Common Dialog Constants"

    Public Const CSIDL_PERSONAL As Integer = 5

#End Region 'Common Dialog Constants

#Region "Constants"

    ''' <summary>
    ''' Shell file-operation codes; ShellRecycle combines the three FOF flags with Or.
    ''' </summary>
    Public Const FO_DELETE = &H3
    Public Const FOF_ALLOWUNDO = &H40
    Public Const FOF_SILENT = &H4
    Public Const FOF_NOCONFIRMATION = &H10

#End Region 'Constants

#Region "API Structures"

    ''' <summary>
    ''' Field order and types give the layout the shell reads, so fields must not be reordered or
    ''' retyped.
    ''' </summary>
    Public Structure SHFILEOPSTRUCT
        Dim hwnd As Integer
        Dim wFunc As Integer
        Dim pFrom As String
        Dim pTo As String
        Dim fFlags As Short
        Dim fAborted As Boolean
        Dim hNameMaps As Integer
        Dim sProgress As String
    End Structure

    Public Structure BROWSEINFO
        Public hOwner As Integer
        Public pidlRoot As Integer
        Public pszDisplayName As String
        Public lpszTitle As String
        Public ulFlags As Integer
        Public lpfn As Integer
        Public lParam As Integer
        Public iImage As Integer
    End Structure

#End Region 'API Structures

    Public Function ShellRecycle(ByVal ParamArray vntFileName() As Object)
        Dim i As Short
        Dim strTempFrom As String
        Dim shellop As SHFILEOPSTRUCT

        ' Each name is followed by a null and one more null ends the list, e.g. ("a.txt", "b.txt")
        ' gives "a.txt" & Chr(0) & "b.txt" & Chr(0) & Chr(0).
        For i = LBound(vntFileName) To UBound(vntFileName)
            strTempFrom = strTempFrom & vntFileName(i) & vbNullChar
        Next
        strTempFrom = strTempFrom + vbNullChar
        shellop.wFunc = FO_DELETE
        shellop.pFrom = strTempFrom
        ' ALLOWUNDO sends the files to the Recycle Bin instead of deleting them, and the other two
        ' flags stop confirmation prompts and the progress dialog.
        shellop.fFlags = FOF_ALLOWUNDO Or FOF_NOCONFIRMATION Or FOF_SILENT


        ' Returns SHFileOperation's result, where zero means success.
        ShellRecycle = SHFileOperation(shellop)
    End Function

    Public Function GetDirectory(Optional ByRef hOwner As Object = Nothing,
                                 Optional ByRef Msg As Object = Nothing) As String

        Dim bInf As BROWSEINFO = New BROWSEINFO
        Dim lpIDList As Integer
        Dim sPath As String

        ' A zero root starts the dialog at the desktop.
        bInf.pidlRoot = 0&

        If Not (IsNothing(hOwner)) Then
            bInf.hOwner = hOwner
        End If

        If IsNothing(Msg) Then
            bInf.lpszTitle = "Select a folder."
        Else
            bInf.lpszTitle = Msg
        End If

        bInf.ulFlags = 1

        lpIDList = SHBrowseForFolder(bInf)
        ' The 512-character buffer receives the path and a null, which remchr0 cuts off; if the
        ' dialog is cancelled or the item has no file-system path the call fails and "" is
        ' returned.
        sPath = Space(512)

        If SHGetPathFromIDList(lpIDList, sPath) Then
            GetDirectory = remchr0(sPath)
        Else
            GetDirectory = ""
        End If

    End Function

    Public Function CreateTempFile(ByRef sPrefix As String) As String

        ' sPrefix does not change the result, so every caller gets the same file name in the data
        ' folder.
        CreateTempFile = GetDataDir() & "\" & "3LB-Temp.pip"

    End Function
End Module
