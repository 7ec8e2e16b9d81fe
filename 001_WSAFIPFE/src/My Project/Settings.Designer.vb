Option Strict On
Option Explicit On

Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0"),
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://wswhomo.afip.gov.ar/wsfe/service.asmx")>
        Public ReadOnly Property WSAFIPFE_afipTest_Service() As String
            Get
                Return CType(Me("WSAFIPFE_afipTest_Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://wswhomo.afip.gov.ar/wsfev1/service.asmx")>
        Public ReadOnly Property WSAFIPFE_f1AFIPTest_Service() As String
            Get
                Return CType(Me("WSAFIPFE_f1AFIPTest_Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://wswhomo.afip.gov.ar/WSCDC/service.asmx")>
        Public ReadOnly Property WSAFIPFE_ccTest_Service() As String
            Get
                Return CType(Me("WSAFIPFE_ccTest_Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://servicios1.afip.gov.ar/WSCDC/service.asmx")>
        Public ReadOnly Property WSAFIPFE_ccAFIP_Service() As String
            Get
                Return CType(Me("WSAFIPFE_ccAFIP_Service"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsfecred/FECredService")>
        Public ReadOnly Property WSAFIPFE_afipTestFEC_FECredService() As String
            Get
                Return CType(Me("WSAFIPFE_afipTestFEC_FECredService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wsfecred/FECredService")>
        Public ReadOnly Property WSAFIPFE_afipFEC_FECredService() As String
            Get
                Return CType(Me("WSAFIPFE_afipFEC_FECredService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA10")>
        Public ReadOnly Property WSAFIPFE_afipPadronTest_PersonaServiceA10() As String
            Get
                Return CType(Me("WSAFIPFE_afipPadronTest_PersonaServiceA10"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA10")>
        Public ReadOnly Property WSAFIPFE_afipPadron_PersonaServiceA10() As String
            Get
                Return CType(Me("WSAFIPFE_afipPadron_PersonaServiceA10"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA4")>
        Public ReadOnly Property WSAFIPFE_afipPadronTest4_PersonaServiceA4() As String
            Get
                Return CType(Me("WSAFIPFE_afipPadronTest4_PersonaServiceA4"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA4")>
        Public ReadOnly Property WSAFIPFE_afipPadron4_PersonaServiceA4() As String
            Get
                Return CType(Me("WSAFIPFE_afipPadron4_PersonaServiceA4"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://awshomo.afip.gov.ar/sr-padron/webservices/personaServiceA5")>
        Public ReadOnly Property WSAFIPFE_afipPadronTest5_PersonaServiceA5() As String
            Get
                Return CType(Me("WSAFIPFE_afipPadronTest5_PersonaServiceA5"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA5")>
        Public ReadOnly Property WSAFIPFE_afipPadron5_PersonaServiceA5() As String
            Get
                Return CType(Me("WSAFIPFE_afipPadron5_PersonaServiceA5"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://awshomo.afip.gov.ar/sr-parametros/webservices/parameterServiceA100")>
        Public ReadOnly Property WSAFIPFE_afipPadronTest100_ParameterServiceA100() As String
            Get
                Return CType(Me("WSAFIPFE_afipPadronTest100_ParameterServiceA100"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://aws.afip.gov.ar/sr-parametros/webservices/parameterServiceA100")>
        Public ReadOnly Property WSAFIPFE_afippadron100_ParameterServiceA100() As String
            Get
                Return CType(Me("WSAFIPFE_afippadron100_ParameterServiceA100"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v1.1")>
        Public ReadOnly Property WSAFIPFE_g1AFIPTest_CTGService_v1_0() As String
            Get
                Return CType(Me("WSAFIPFE_g1AFIPTest_CTGService_v1_0"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wsctg/services/CTGService_v1.1")>
        Public ReadOnly Property WSAFIPFE_g1AFIP_CTGService_v1_0() As String
            Get
                Return CType(Me("WSAFIPFE_g1AFIP_CTGService_v1_0"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v3.0")>
        Public ReadOnly Property WSAFIPFE_g2AFIPTest_CTGService_v3_0() As String
            Get
                Return CType(Me("WSAFIPFE_g2AFIPTest_CTGService_v3_0"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wsctg/services/CTGService_v3.0")>
        Public ReadOnly Property WSAFIPFE_g2AFIP_CTGService_v3_0() As String
            Get
                Return CType(Me("WSAFIPFE_g2AFIP_CTGService_v3_0"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v4.0")>
        Public ReadOnly Property WSAFIPFE_g4AFIPTest_CTGService_v4_0() As String
            Get
                Return CType(Me("WSAFIPFE_g4AFIPTest_CTGService_v4_0"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wslpg/LpgService")>
        Public ReadOnly Property WSAFIPFE_lpgAFIPTest_LpgService() As String
            Get
                Return CType(Me("WSAFIPFE_lpgAFIPTest_LpgService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wslpg/LpgService")>
        Public ReadOnly Property WSAFIPFE_lpgAFIP_LpgService() As String
            Get
                Return CType(Me("WSAFIPFE_lpgAFIP_LpgService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wslsp/LspService")>
        Public ReadOnly Property WSAFIPFE_lspAFIPTest_LspService() As String
            Get
                Return CType(Me("WSAFIPFE_lspAFIPTest_LspService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wslsp/LspService")>
        Public ReadOnly Property WSAFIPFE_lspAFIP_LspService() As String
            Get
                Return CType(Me("WSAFIPFE_lspAFIP_LspService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wslum/LumService")>
        Public ReadOnly Property WSAFIPFE_lumAFIPTest_LumService() As String
            Get
                Return CType(Me("WSAFIPFE_lumAFIPTest_LumService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wslum/LumService")>
        Public ReadOnly Property WSAFIPFE_lumAFIP_LumService() As String
            Get
                Return CType(Me("WSAFIPFE_lumAFIP_LumService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wscoc/COCService")>
        Public ReadOnly Property WSAFIPFE_ocAFIPTest_COCService() As String
            Get
                Return CType(Me("WSAFIPFE_ocAFIPTest_COCService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsremazucar/RemAzucarService")>
        Public ReadOnly Property WSAFIPFE_raAFIPTest_RemAzucarService() As String
            Get
                Return CType(Me("WSAFIPFE_raAFIPTest_RemAzucarService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wsremazucar/RemAzucarService")>
        Public ReadOnly Property WSAFIPFE_raAFIP_RemAzucarService() As String
            Get
                Return CType(Me("WSAFIPFE_raAFIP_RemAzucarService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsremcarne/RemCarneService")>
        Public ReadOnly Property WSAFIPFE_rcAFIPTest_RemCarneService() As String
            Get
                Return CType(Me("WSAFIPFE_rcAFIPTest_RemCarneService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wsremcarne/RemCarneService")>
        Public ReadOnly Property WSAFIPFE_rcAFIP_RemCarneService() As String
            Get
                Return CType(Me("WSAFIPFE_rcAFIP_RemCarneService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsremharina/RemHarinaService")>
        Public ReadOnly Property WSAFIPFE_rhAFIPTest_RemHarinaService() As String
            Get
                Return CType(Me("WSAFIPFE_rhAFIPTest_RemHarinaService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wsremharina/RemHarinaService")>
        Public ReadOnly Property WSAFIPFE_rhAFIP_RemHarinaService() As String
            Get
                Return CType(Me("WSAFIPFE_rhAFIP_RemHarinaService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsrgiva/services/RegimenPercepcionIVAService")>
        Public ReadOnly Property WSAFIPFE_rpAFIPTest_RegimenPercepcionIVAService() As String
            Get
                Return CType(Me("WSAFIPFE_rpAFIPTest_RegimenPercepcionIVAService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsct/CTService")>
        Public ReadOnly Property WSAFIPFE_turismoTest_CTService() As String
            Get
                Return CType(Me("WSAFIPFE_turismoTest_CTService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wsct/CTService")>
        Public ReadOnly Property WSAFIPFE_turismo_CTService() As String
            Get
                Return CType(Me("WSAFIPFE_turismo_CTService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsicdb/IcdbService")>
        Public ReadOnly Property WSAFIPFE_valtevelAFIPTest_IcdbService() As String
            Get
                Return CType(Me("WSAFIPFE_valtevelAFIPTest_IcdbService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:8000/valrolio/servicio/call/soap")>
        Public ReadOnly Property WSAFIPFE_wtestvalrolio_ValrolioService() As String
            Get
                Return CType(Me("WSAFIPFE_wtestvalrolio_ValrolioService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("http://www.valrolio.example/valrolio/servicio/call/soap")>
        Public ReadOnly Property WSAFIPFE_wvalrolio_ValrolioService() As String
            Get
                Return CType(Me("WSAFIPFE_wvalrolio_ValrolioService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://servicios.pami.org.ar/trazamed.WebService")>
        Public ReadOnly Property WSAFIPFE_anmatTest_WebService() As String
            Get
                Return CType(Me("WSAFIPFE_anmatTest_WebService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://servicios.pami.org.ar/trazamed.WebService")>
        Public ReadOnly Property WSAFIPFE_panmatTest_WebService() As String
            Get
                Return CType(Me("WSAFIPFE_panmatTest_WebService"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://servicios.pami.org.ar/trazamed.WebServiceSDRN")>
        Public ReadOnly Property WSAFIPFE_sPamiTest_WebServiceSDRN() As String
            Get
                Return CType(Me("WSAFIPFE_sPamiTest_WebServiceSDRN"), String)
            End Get
        End Property

        <Global.System.Configuration.ApplicationScopedSettingAttribute(),
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),
         Global.System.Configuration.DefaultSettingValueAttribute("https://servicios.pami.org.ar/trazamed.WebServiceSenasa")>
        Public ReadOnly Property WSAFIPFE_ssenasatest_WebServiceSenasa() As String
            Get
                Return CType(Me("WSAFIPFE_ssenasatest_WebServiceSenasa"), String)
            End Get
        End Property

    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.WSAFIPFE.My.MySettings
            Get
                Return Global.WSAFIPFE.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
