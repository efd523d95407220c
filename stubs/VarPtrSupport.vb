' Stand-in for VarPtrSupport (the VB6 upgrade helper that gives a variable's address).
' Managed code has no fixed address for a variable; this pins the value and gives the address
' of its pinned copy, which is only valid for the call. Only GetArrayDimensions calls it.
Imports System.Runtime.InteropServices

Public Class VarPtrSupport
    Public Shared Function VarPtr(ByVal o As Object) As Integer
        Dim h As GCHandle = GCHandle.Alloc(o, GCHandleType.Pinned)
        Try
            Return h.AddrOfPinnedObject().ToInt32()
        Finally
            h.Free()
        End Try
    End Function
End Class
