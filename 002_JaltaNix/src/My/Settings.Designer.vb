Option Strict On
Option Explicit On

Namespace My

    ''' <summary>The program's settings: defaults here, changed in AmAccesos.exe.config.</summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        ''' <summary>Address of the online help.</summary>
        <Global.System.Configuration.UserScopedSettingAttribute(), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost/AyudaOnline/")> _
        Public Property AyudaOnline() As String
            Get
                Return CType(Me("AyudaOnline"), String)
            End Get
            Set(ByVal value As String)
                Me("AyudaOnline") = value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.JaltaNix.My.MySettings
            Get
                Return Global.JaltaNix.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
