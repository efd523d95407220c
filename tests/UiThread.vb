Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs test code on one long-lived STA thread, the way the program runs on its UI thread: the
''' default form instances (My.Forms) belong to the thread that first asks for them.
''' </summary>
Public Module UiThread
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    Private m_Started As Boolean
    Private m_StartShown As New List(Of String)

    ''' <summary>The home that test.runsettings gives the test process, emptied before start.</summary>
    Public ReadOnly Home As String = MakeHome()

    Private Function MakeHome() As String
        Dim h As String = Environment.GetEnvironmentVariable("HOME")
        If Not h.EndsWith("pipecar-test-home") Then Throw New InvalidOperationException("Run the tests with test.runsettings.")
        If Directory.Exists(h) Then Directory.Delete(h, True)
        Directory.CreateDirectory(h)
        Return h
    End Function

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each job As Action In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Raises an event of a control or menu item (Click unless named) as the user's action does,
    ''' so that the Handles or AddHandler that joins it to the program runs.
    ''' </summary>
    Public Sub Raise(ByVal target As Object, Optional ByVal name As String = "Click", Optional ByVal args As EventArgs = Nothing)
        If args Is Nothing Then args = EventArgs.Empty
        target.GetType().GetMethod("On" & name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>
    ''' Runs body while answering every message box that opens with the given button, and returns
    ''' the texts of the boxes answered.
    ''' </summary>
    Public Function Answering(ByVal button As DialogResult, ByVal body As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using t As New Windows.Forms.Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           texts.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                           f.DialogResult = button
                                       End If
                                   Next
                               End Sub
            t.Start()
            body()
        End Using
        Return texts
    End Function

    ''' <summary>
    ''' Starts the program once as My.MyApplication does: frmMain is shown, its Load runs and the
    ''' licence check refuses. Returns the messages Load showed at that start.
    ''' </summary>
    Public Function StartProgram() As List(Of String)
        Run(Sub()
                If m_Started Then Exit Sub
                m_Started = True
                ' Load closes the form when the licence is refused; Mono then fails to create the
                ' handle of the disposed form, which ends Show.
                m_StartShown = Answering(DialogResult.OK, Sub() Assert.Throws(Of ObjectDisposedException)(Sub() PipeCar_Redux.My.Forms.frmMain.Show()))
                Application.DoEvents()
            End Sub)
        Return m_StartShown
    End Function

    ''' <summary>The data folder that start sets up, written as the program writes it.</summary>
    Public ReadOnly Property DataFolder As String
        Get
            Return PipeCar_Redux.My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Renledex Software\Renledex Pipe"
        End Get
    End Property

    ''' <summary>
    ''' Starts the program (once) and goes on behind the licence check: the refused start closed
    ''' frmMain, so the default instance that the forms use next gets the data folder Load gave it.
    ''' </summary>
    Public Sub StartBehindCheck()
        StartProgram()
        Run(Sub()
                With PipeCar_Redux.My.Forms.frmMain
                    If String.IsNullOrEmpty(.DataDir) Then .DataDir = DataFolder
                    ' Each test starts with no project open, as after start: a report or run files
                    ' left by another test would be recomputed by the dialogs that refresh a report.
                    .rtfView.Text = ""
                    PipeCar_Redux.Module1.gInputFile = Nothing
                    PipeCar_Redux.Module1.gOutputFile = Nothing
                End With
            End Sub)
    End Sub
End Module
