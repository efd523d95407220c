' Main application window that holds the project file path, the licensing state, and the menu and
' toolbar handlers. RunDRM is the licensing entry point. It opens the license library through
' OpenSoftwareKeyAPI, reads trial status, company name and license ID, and closes the library
' through CloseSoftwareKeyAPI. When no company name is stored locally, RunDRM posts a request
' through WebRequestPostData to the license web service, then asks the user with an input box if
' that fails. The shared eHow field is set by the job-information handlers just before they show
' that dialog.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports System.Windows.Forms

Imports devDept.Eyeshot.Entities
Imports devDept.Eyeshot.Labels
Imports devDept.Eyeshot.Nodes
Imports devDept.Eyeshot
Imports devDept.Graphics
Imports devDept.Geometry

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so that the designer controls exist before any handler or
    ''' later setup touches them.
    ''' </summary>
    Public Sub New()
    
        
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        
    End Sub

    ''' <summary>
    ''' The one job that frmJobInformation fills; the card file title is its Project.
    ''' </summary>
    Public jobInfo As JobInformation = frmJobInformation.jobInfo
    
    ''' <summary>
    ''' Shared, so one value serves every frmMain instance, and both job-information handlers
    ''' overwrite it before opening that dialog.
    ''' </summary>
    Public Shared eHow As String

    ''' <summary>
    ''' Reads and writes the public _DataDir field with no checks, so setting either one changes the
    ''' other.
    ''' </summary>
    Public Property DataDir() As String
        Get
            Return _DataDir
        End Get
        Set(ByVal value As String)
            _DataDir = value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return _FileName
        End Get
        Set(ByVal value As String)
            _FileName = value
        End Set
    End Property

    ''' <summary>
    ''' Public backing fields, so outside code can bypass the DataDir and FileName properties.
    ''' </summary>
    Public _DataDir As String
    Public _FileName As String

    Public _Wizard As Boolean

    Dim printFont As Font
    Private reader As StreamReader
    Dim CtrlIsDown As Boolean

#Region "DRM Support with Incode instantPLUS"
    ''' <summary>
    ''' These start in the unlicensed demo state. RunDRM reports its results through ByRef
    ''' parameters, not through these fields.
    ''' </summary>
    Public m_bDemoMode As Boolean = True
    Public m_bJustActivated As Boolean = False
    Public m_sCompanyName As String = String.Empty
    Public m_iLicenseID As Integer = 0
    Public m_iUpgrade As Integer = 0
    Public m_iTotalPagesToPrint As Integer = 0
    Public m_iPagePrinting As Integer = 0

    ''' <summary>
    ''' Posts postData as a form-urlencoded body and returns the trimmed response text. It returns
    ''' "" when writing the request body throws or reading the response stream throws.
    ''' </summary>
    Public Function WebRequestPostData(ByVal url As String, ByVal postData As String) As String
        'we need a number of imports to make this work the System.Net, System.Text, System.IO, System.Security.Cryptography namespace's.

        Dim request As WebRequest = WebRequest.Create(url)
        request.ContentType = "application/x-www-form-urlencoded"
        request.Method = "POST"
        ' Encoding.ASCII turns each non-ASCII character into '?', so the body length always equals
        ' the character count.
        Dim toPost As Byte() = Encoding.ASCII.GetBytes(postData)
        ' Must match the bytes written below; for example, "xml=<a/>" gives 8.
        request.ContentLength = toPost.Length

        Try
            Using str As Stream = request.GetRequestStream()
                str.Write(toPost, 0, toPost.Length)
            End Using
        Catch
            Return ""
        End Try

        ' The Using block disposes the response even when a Return inside it leaves early.
        Using response As WebResponse = request.GetResponse()
            Try
                Using responseStream As New StreamReader(response.GetResponseStream())
                    Return responseStream.ReadToEnd().Trim()
                End Using
            Catch
                Return ""
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Recent-file list and its limit of six entries.
    ''' </summary>
    Private m_clsMRU As New List(Of String)
    Private Const m_MaxMRU As Integer = 6
    Public m_bDirectDesignOpen As Boolean = False
    Public m_bThreeEdgeDesignOpen As Boolean = False
    Public ThreeEdgeBearingCalc As New ThreeEdgeBearing

    ''' <summary>
    ''' The license XML file is looked for in the folder of the running executable. Success requires
    ''' the call to return exactly 51577; any other code gives False.
    ''' </summary>
    Public Function OpenSoftwareKeyAPI() As Boolean
        Dim LicenseFilePath As String = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), "Renledex Pipe License.xml")

        If IP2LibManaged.CallInstantPLUSEx(Me.Handle, 0, "YOUR_LICENSE_KEY_HERE", LicenseFilePath, String.Empty, String.Empty, String.Empty, 0, 0, 0) <> 51577 Then
            Return False 'Could not open DRM license
        End If

        Return True
    End Function

    ''' <summary>
    ''' Closes the license session opened with the same 0 handle that the other library calls use.
    ''' </summary>
    Public Sub CloseSoftwareKeyAPI()
        IP2LibManaged.WR_Close(0)
    End Sub

    ''' <summary>
    ''' Output values are reset first so that every exit leaves known values. It returns False only
    ''' when the license library cannot be opened; a trial license still returns True.
    ''' </summary>
    Public Function RunDRM(ByRef bJustActivated As Boolean, ByRef iLicenseID As Integer, ByRef sCompanyName As String, ByRef bDemoMode As Boolean, ByRef iUpgradeOption As Integer, ByRef sErrorMessage As String) As Boolean

        sCompanyName = "Company name not found"
        bDemoMode = True
        iUpgradeOption = 0
        iLicenseID = 0
        bJustActivated = False
        sErrorMessage = ""

        ' A False Boolean converts to 0, so this branch runs when opening fails.
        If OpenSoftwareKeyAPI() = 0 Then
            sErrorMessage = "Could not open DRM license."
            Return False
        End If

        ' Trial mode is reported only when WR_IsTrial returns 1.
        bDemoMode = IP2LibManaged.WR_IsTrial(0) = 1

        If bDemoMode = True Then
            sCompanyName = "DEMO LICENSE, NOT FOR ACTUAL USE!"
        Else
            Dim sCoName As String = String.Empty
            Dim sKey As String = String.Empty

            ' Or evaluates both sides. The web lookup runs when reading stored slot 10 returns -1
            ' or yields an empty name.
            If IP2LibManaged.WR_LFGetString(0, 10, sCoName) = -1 Or sCoName = String.Empty Then
                'get company name from LicenceID via soft key webservice
                Dim sPassword As String = String.Empty
                Dim iProductID As Integer = 0
                Dim iLicenceID2 As Integer = 0

                ' License ID, password and product ID are read here only to build the web request
                ' below.
                IP2LibManaged.WR_GetLicenseID(iLicenceID2)
                IP2LibManaged.WR_GetPassword(sPassword)
                IP2LibManaged.WR_GetProductID(0, iProductID)

                Dim m_url As String = "https://secure.softwarekey.com/solo/webservices/XmlLicenseService.asmx/InfoCheckS"

                'we need a number of imports to make this work the System.Net, System.Text, System.IO, System.Security.Cryptography namespace's.
                Dim m_param As String = "xml=" & "<LicenseInfoCheck xmlns=" & """" & "" & """" & ">" & _
                " <LicenseID>" & iLicenceID2.ToString & "</LicenseID> " & _
                " <Password>" & sPassword.ToString & "</Password> " & _
                " <ProductID>" & iProductID.ToString & "</ProductID> " & _
                " </LicenseInfoCheck>"

                ' The body is "xml=" followed by raw XML with no URL encoding of the values.
                Dim ResultXMLString As String = WebRequestPostData(m_url, m_param)

                ' The company name is the text between the first "<Company>" and the last
                ' "</Company>" in the response.
                Dim ResopnseString1 As String = "<Company>"
                Dim ResopnseString2 As String = "</Company>"

                ' Example: for "<a><Company>Acme</Company></a>", L1Pos is 3, npos is 3+9=12, L2Pos
                ' is 16, so the substring of length 4 is "Acme". An empty response gives -1 for
                ' both tags.
                Dim L1Pos As Integer = ResultXMLString.IndexOf(ResopnseString1)
                Dim L2Pos As Integer = ResultXMLString.LastIndexOf(ResopnseString2)

                If L1Pos = -1 Then
                    sKey = "fail"
                End If
                If L2Pos = -1 Then
                    sKey = "fail"
                End If

                Dim npos As Integer = L1Pos + ResopnseString1.Length

                ' This also catches an empty or reversed pair. "<Company></Company>" gives npos
                ' equal to L2Pos, so the lookup fails.
                If npos >= L2Pos Then
                    sKey = "fail"
                End If

                ' The substring is taken only when no check above has marked the result as failed.
                If sKey.IndexOf("fail") = -1 Then
                    sKey = ResultXMLString.Substring(npos, L2Pos - npos)
                End If

                ' On success, the name is written back to slot 10, so a later run finds it locally
                ' at the first check and skips the web request.
                If sKey.IndexOf("fail") = -1 Then
                    sCompanyName = sKey
                    If IP2LibManaged.WR_LFSetString(0, 10, sKey.ToString) = -1 Then
                        'shouldn't happen
                    End If
                Else
                    ' The prompt appears at screen position 100,100. An empty entry, or Cancel,
                    ' which also returns "", leaves "Company name not found" in place.
                    Dim sCoInput As String = InputBox("Please enter a company name.", "Company Name", "", 100, 100)

                    If sCoInput <> "" Then
                        sCompanyName = sCoInput
                        If IP2LibManaged.WR_LFSetString(0, 10, sCompanyName.ToString) = -1 Then
                            'should also not happen
                        End If
                    End If
                End If
            Else
                ' A name already stored in the license file is used with no network request.
                sCompanyName = sCoName
            End If
        End If

        'Get the license ID number associated with this software package.
        IP2LibManaged.WR_GetLicenseID(iLicenseID)

        'find out if currently licensed software was just activated
        IP2LibManaged.WR_IsJustActivated(bJustActivated)
        ' The library is closed before the successful return, after the license ID and activation
        ' flag have been read.
        CloseSoftwareKeyAPI()

        Return True

    End Function
#End Region

    ''' <summary>
    ''' Application.Exit closes every open form, not just this one.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Shows the frmJobInformation default instance modally, owned by this window.
    ''' </summary>
    Private Sub tbJobInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbJobInformation.Click
        eHow = "InputMenu"
        frmJobInformation.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Unlike the toolbar button, this handler also sets Owner and centers the dialog on this
    ''' window before showing it.
    ''' </summary>
    Private Sub JobInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JobInformationToolStripMenuItem.Click
        eHow = "InputMenu"
        frmJobInformation.Owner = Me
        frmJobInformation.StartPosition = FormStartPosition.CenterParent
        frmJobInformation.ShowDialog(Me)

        
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on these designer controls is what lets the Handles clauses above attach the
    ''' click handlers.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tbNewProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbOpenProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbSaveProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbPrintProject As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbPrintPreview As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbJobInformation As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CloseProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JobInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PipePropertiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalysisOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibrariesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResultsGraphsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DRenderingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopicsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QCDocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutPipeCarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument

End Class
