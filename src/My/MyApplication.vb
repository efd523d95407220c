Namespace My
    Partial Friend Class MyApplication

        ''' <summary>
        ''' Under Mono, frmMain_Load runs before the main window exists, so the Close that follows a
        ''' refused licence disposes the form while Mono goes on making its window, which fails. The
        ''' program has closed as Load says, so that failure ends the run instead of reporting a crash.
        ''' </summary>
        Protected Overrides Function OnUnhandledException(ByVal e As ApplicationServices.UnhandledExceptionEventArgs) As Boolean
            If TypeOf e.Exception Is ObjectDisposedException AndAlso MainForm IsNot Nothing AndAlso MainForm.IsDisposed Then
                e.ExitApplication = True
                Return True
            End If
            Return MyBase.OnUnhandledException(e)
        End Function

    End Class
End Namespace
