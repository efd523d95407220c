' Stand-in for the IP2LibManaged licence library (instantPLUS), which can't be had here.
' It always refuses: the licence never opens, the product stays a trial, and no licence field,
' ID, password or activation is ever given out. Only the members the program calls are here.
Public Class IP2LibManaged
    ''' <summary>The code returned for every call: the licence could not be opened.</summary>
    Public Const ERROR_LICENSE_NOT_OPENED As Integer = -1

    Public Shared Function CallInstantPLUSEx(ByVal hWnd As IntPtr, ByVal flags As Integer, ByVal key As String, ByVal licenseFile As String, ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal i1 As Integer, ByVal i2 As Integer, ByVal i3 As Integer) As Integer
        Return ERROR_LICENSE_NOT_OPENED
    End Function

    Public Shared Function WR_Close(ByVal handle As Integer) As Integer
        Return ERROR_LICENSE_NOT_OPENED
    End Function

    Public Shared Function WR_IsTrial(ByVal handle As Integer) As Integer
        Return 1
    End Function

    Public Shared Function WR_LFGetString(ByVal handle As Integer, ByVal field As Integer, ByRef value As String) As Integer
        value = String.Empty
        Return ERROR_LICENSE_NOT_OPENED
    End Function

    Public Shared Function WR_LFSetString(ByVal handle As Integer, ByVal field As Integer, ByVal value As String) As Integer
        Return ERROR_LICENSE_NOT_OPENED
    End Function

    Public Shared Function WR_GetLicenseID(ByRef licenseID As Integer) As Integer
        licenseID = 0
        Return ERROR_LICENSE_NOT_OPENED
    End Function

    Public Shared Function WR_GetPassword(ByRef password As String) As Integer
        password = String.Empty
        Return ERROR_LICENSE_NOT_OPENED
    End Function

    Public Shared Function WR_GetProductID(ByVal handle As Integer, ByRef productID As Integer) As Integer
        productID = 0
        Return ERROR_LICENSE_NOT_OPENED
    End Function

    Public Shared Function WR_IsJustActivated(ByRef justActivated As Boolean) As Integer
        justActivated = False
        Return ERROR_LICENSE_NOT_OPENED
    End Function
End Class
