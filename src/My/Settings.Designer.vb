Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The user settings of Settings.settings, kept per user and saved on exit.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
            If My.Application.SaveMySettingsOnExit Then
                My.Settings.Save()
            End If
        End Sub

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("None")>
        Public Property Agency() As String
            Get
                Return CType(Me("Agency"), String)
            End Get
            Set
                Me("Agency") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property CompanyName() As String
            Get
                Return CType(Me("CompanyName"), String)
            End Get
            Set
                Me("CompanyName") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Courier New")>
        Public Property DefaultFontFamily() As String
            Get
                Return CType(Me("DefaultFontFamily"), String)
            End Get
            Set
                Me("DefaultFontFamily") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("9")>
        Public Property DefaultFontSize() As Single
            Get
                Return CType(Me("DefaultFontSize"), Single)
            End Get
            Set
                Me("DefaultFontSize") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Summary")>
        Public Property DefaultReport() As String
            Get
                Return CType(Me("DefaultReport"), String)
            End Get
            Set
                Me("DefaultReport") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("Standard")>
        Public Property DefaultUnits() As String
            Get
                Return CType(Me("DefaultUnits"), String)
            End Get
            Set
                Me("DefaultUnits") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property DemoMode() As Boolean
            Get
                Return CType(Me("DemoMode"), Boolean)
            End Get
            Set
                Me("DemoMode") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property FileLocation() As String
            Get
                Return CType(Me("FileLocation"), String)
            End Get
            Set
                Me("FileLocation") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property LicenseID() As Integer
            Get
                Return CType(Me("LicenseID"), Integer)
            End Get
            Set
                Me("LicenseID") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("2000-01-01")>
        Public Property NextUpdateCheck() As Date
            Get
                Return CType(Me("NextUpdateCheck"), Date)
            End Get
            Set
                Me("NextUpdateCheck") = Value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.PipeCar_Redux.My.MySettings
            Get
                Return Global.PipeCar_Redux.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
