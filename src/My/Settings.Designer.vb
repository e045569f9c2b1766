Namespace My

    ''' <summary>
    ''' The addresses of RAMQ's services, read from ZalveLio.exe.config (app.config); the defaults
    ''' point at the RAMQ stand-in from stubs/ on this machine.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8731/InscrPersAssu.asmx")> _
        Public ReadOnly Property ZalveLio_WebServiceRAMQ_Insc_InscrPersAssuGmf() As String
            Get
                Return CType(Me("ZalveLio_WebServiceRAMQ_Insc_InscrPersAssuGmf"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(), _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl), _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8731/ChangMotpsIdMachin.asmx")> _
        Public ReadOnly Property ZalveLio_WebServiceRAMQ_PW_ChangMotpsIdMachin() As String
            Get
                Return CType(Me("ZalveLio_WebServiceRAMQ_PW_ChangMotpsIdMachin"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.ZalveLio.My.MySettings
            Get
                Return Global.ZalveLio.My.MySettings.Default
            End Get
        End Property
    End Module

End Namespace
