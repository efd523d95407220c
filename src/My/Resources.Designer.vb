Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's images, read from Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PipeCar_Redux.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _3EB() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_3EB"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Assembly_6212_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Assembly_6212_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NavigateBackwards_6270() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NavigateBackwards_6270"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NavigateForward_6271() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NavigateForward_6271"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PropertyIcon_24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PropertyIcon_24"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
