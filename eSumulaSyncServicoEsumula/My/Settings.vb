Option Strict On
Option Explicit On

Namespace My

    ''' <summary>
    ''' The library's settings: the address of the wsgrey service. A program using the library may set
    ''' another one in its config file (applicationSettings, section eSumulaSync.ServicoEsumula.My.MySettings).
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8090/wsgrey.asmx")>
        Public ReadOnly Property ESumulaSync_ServicoEsumula_wsgrey() As String
            Get
                Return CType(Me("ESumulaSync_ServicoEsumula_wsgrey"), String)
            End Get
        End Property
    End Class

End Namespace
