''' <summary>
''' Holds job information
''' </summary>
Public Class JobInformation
    ''' <summary>
    ''' Name of the project (ideally matches project folder name on disk)
    ''' </summary>
    Public Property Project() As Object
        Get
            Return _Project
        End Get
        Set(ByVal value As Object)
            ' The value is stored as text through CStr, so a number assigned here reads back as a
            ' string, and a value with no string conversion, such as DBNull, throws
            ' InvalidCastException.
            _Project = CStr(value)
        End Set
    End Property
    Private _Project As String
    Public Property Task() As String
        Get
            Return _Task
        End Get
        Set(ByVal value As String)
            _Task = value
        End Set
    End Property
    Private _Task As String
    Public Property Client() As String
        Get
            Return _Client
        End Get
        Set(ByVal value As String)
            _Client = value
        End Set
    End Property
    Private _Client As String
    Public Property JobNumber() As String
        Get
            Return _JobNumber
        End Get
        Set(ByVal value As String)
            _JobNumber = value
        End Set
    End Property
    Private _JobNumber As String
    Public Property Designer() As String
        Get
            Return _Designer
        End Get
        Set(ByVal value As String)
            _Designer = value
        End Set
    End Property
    Private _Designer As String

    ''' <summary>
    ''' Every field starts as an empty string, set through the property setters, so a new job read
    ''' before it is filled gives "" rather than Nothing.
    ''' </summary>
    Public Sub New()
        Project = ""
        Task = ""
        Client = ""
        JobNumber = ""
        Designer = ""
    End Sub
End Class
