' Options dialog shown from the input forms. Cancel closes it, and return-without-save hides the
' input forms. Both save buttons write the project's .pip file to the data directory and set the
' global output file name. Save-and-execute then runs Fortran_Main and shows mCallingForm again
' only if gbGoBackToInputForm ends true. mCallingForm is assigned outside this form and cleared on
' close.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmOptions
	Inherits System.Windows.Forms.Form
	
	Public mHTMLHelp As New HTMLHelp
	Public mCallingForm As System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdReturnNoSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturnNoSave.Click
		'Return to Main Menu without Saving
		
		Me.Hide()
		frmInput1a.Hide()
		frmInput2a.Hide()
		frmInput2b.Hide()
		frmInput2c.Hide()
		frmInput2d.Hide()
		Me.Close()
	End Sub
	
	Private Sub cmdSaveExecute_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveExecute.Click
		'Save Input and Execute PIPECAR
		Dim temp As Object
		Dim pFileName As String
		
		Me.Hide()
		pFileName = GetDataDir & frmMain.jobInfo.Project & ".pip"
		' A zero result from SavePIPFile ends the handler here, so the output name is not set and
		' the analysis does not run.
		If SavePIPFile(pFileName) = 0 Then
			Me.Close()
			Exit Sub
		End If
		temp = GetDataDir & frmMain.jobInfo.Project
		' The output name uses the same data-directory and project path as the .pip file, passed
		' through basename and given ".out".
		gOutputFile = basename(temp) & ".out"
		
		frmInput1a.Hide()
		frmInput2a.Hide()
		frmInput2b.Hide()
		frmInput2c.Hide()
		frmInput2d.Hide()
		
		Me.Hide()
		' Cleared before the run so that a true value left over from an earlier run cannot reshow
		' the calling form.
		gbGoBackToInputForm = False
		
		Call Fortran_Main()
		
		If gbGoBackToInputForm And (Not mCallingForm Is Nothing) Then
			mCallingForm.Show()
		End If
		Me.Close()
		
	End Sub
	
	Private Sub cmdSaveReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveReturn.Click
		Dim pFileName As String
		'Save Input and Return to Main Menu
		Dim temp As Object
		
		Me.Hide()
		pFileName = GetDataDir & frmMain.jobInfo.Project & ".pip"
		If SavePIPFile(pFileName) = 0 Then
			Me.Close()
			Exit Sub
		End If
		
		temp = GetDataDir & frmMain.jobInfo.Project
		gOutputFile = basename(temp) & ".out"
		
		frmInput1a.Hide()
		frmInput2a.Hide()
		frmInput2b.Hide()
		frmInput2c.Hide()
		frmInput2d.Hide()
		
		Me.Close()
		
	End Sub
	
	Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		mHTMLHelp.InitHelpWrapper(Me)
	End Sub
	
	Private Sub frmOptions_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Cleared so that the next use of this form does not reuse a stale calling-form reference.
		mCallingForm = Nothing
	End Sub
End Class
