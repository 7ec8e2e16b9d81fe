namespace WSAFIPFEC.Properties {

    [global::System.Runtime.CompilerServices.CompilerGeneratedAttribute()]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0")]
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase {

        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));

        public static Settings Default {
            get {
                return defaultInstance;
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wscpe/services/soap")]
        public string WSAFIPFEC_CPE_CpeService {
            get {
                return ((string)(this["WSAFIPFEC_CPE_CpeService"]));
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wscpe/services/soap")]
        public string WSAFIPFEC_CPETest_CpeService {
            get {
                return ((string)(this["WSAFIPFEC_CPETest_CpeService"]));
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://serviciosjava.afip.gob.ar/wscpe/services/soap")]
        public string WSAFIPFEC_CPE2_CpeService {
            get {
                return ((string)(this["WSAFIPFEC_CPE2_CpeService"]));
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wscpe/services/soap")]
        public string WSAFIPFEC_CPE2TEST_CpeService {
            get {
                return ((string)(this["WSAFIPFEC_CPE2TEST_CpeService"]));
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsfecred/FECredService")]
        public string WSAFIPFEC_FECTest_FECredService {
            get {
                return ((string)(this["WSAFIPFEC_FECTest_FECredService"]));
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsctg/services/CTGService_v4.0")]
        public string WSAFIPFEC_G4Test_CTGService_v40 {
            get {
                return ((string)(this["WSAFIPFEC_G4Test_CTGService_v40"]));
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://ws-aplicativos-reca.afip.gob.ar/sire/ws/v1/c2005/2005")]
        public string WSAFIPFEC_sri_C2005SoapService {
            get {
                return ((string)(this["WSAFIPFEC_sri_C2005SoapService"]));
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://fwshomo.afip.gov.ar/wsmtxca/services/MTXCAService")]
        public string WSAFIPFEC_FXTEST_MTXCAService {
            get {
                return ((string)(this["WSAFIPFEC_FXTEST_MTXCAService"]));
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        [global::System.Configuration.DefaultSettingValueAttribute("https://aws.afip.gov.ar/sr-padron/webservices/personaServiceA13")]
        public string WSAFIPFEC_WSPADRON13_PersonaServiceA13 {
            get {
                return ((string)(this["WSAFIPFEC_WSPADRON13_PersonaServiceA13"]));
            }
        }

    }
}
