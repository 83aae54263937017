'------------------------------------------------------------------------------
' My.Settings: the two SOAP service addresses, both on this machine.
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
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
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:55/Service1.asmx")>
        Public ReadOnly Property RSTLOGOURETIM_WebReference_Service1() As String
            Get
                Return CType(Me("RSTLOGOURETIM_WebReference_Service1"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://127.0.0.1:8089/FaturaTransferWs")>
        Public ReadOnly Property JALLEREN_tr_com_velrenia_bos_FaturaTransferWsImplService() As String
            Get
                Return CType(Me("JALLEREN_tr_com_velrenia_bos_FaturaTransferWsImplService"), String)
            End Get
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.JALLEREN.My.MySettings
            Get
                Return Global.JALLEREN.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
