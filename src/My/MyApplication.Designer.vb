Option Strict On
Option Explicit On


Namespace My
    
    Partial Friend Class MyApplication
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = true
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub
        
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.frmMain
        End Sub

        ''' <summary>
        '''     This function utilized the ExceptionCatcher class to see what crashed where and why. Also consider
        '''     this to be the top-level of exception handling IE catches all un-caught exceptions from the 
        '''     entire program.
        ''' </summary>
        ''' <param name="sender">The parent object that has been generated this UnHandledException</param>
        ''' <param name="e">The exception itself</param>
        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            If MessageBox.Show("PipeCar encounterd an error and will have to close." & vbCrLf & "Would you like to send a crash report to Renledex Software?", "Program Error", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                Dim Msn As New ExceptionCatcher("Project File", vbNull, e.Exception)
                Msn.ShowDialog()
            End If
            My.Forms.frmMain.Close()
        End Sub
    End Class
End Namespace
