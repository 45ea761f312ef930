Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>The program's resources (My/Resources.resx): its icon and pictures.</summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("JaltaNix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property AMS() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("AMS"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property AyudaOnLine() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AyudaOnLine"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reservas_online() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reservas_online"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FondoAM() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FondoAM"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
