#pragma warning disable 1591

namespace WSAFIPFEC.CPETest {
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="wscpeSOAP", Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback dummyOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarProvinciasOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEDGPendienteActivacionOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarTiposEmbalajeOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarUnidadesMedidaOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarDerivadosGranariosOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarLocalidadesPorProvinciaOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarDomiciliosPorCUITOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarLocalidadesProductorOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarTiposGranoOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarUltNroOrdenOperationCompleted;
        
        private System.Threading.SendOrPostCallback informarContingenciaOperationCompleted;
        
        private System.Threading.SendOrPostCallback anularCPEOperationCompleted;
        
        private System.Threading.SendOrPostCallback anularCPEEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback confirmarArriboCPEOperationCompleted;
        
        private System.Threading.SendOrPostCallback rechazoCPEOperationCompleted;
        
        private System.Threading.SendOrPostCallback descargadoDestinoCPEOperationCompleted;
        
        private System.Threading.SendOrPostCallback descargadoDestinoCPEEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback aceptarEmisionDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback rechazarEmisionDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback aceptarEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback rechazarEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEPorDestinoOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEPPendientesDeResolucionOperationCompleted;
        
        private System.Threading.SendOrPostCallback cerrarContingenciaCPEOperationCompleted;
        
        private System.Threading.SendOrPostCallback cerrarContingenciaCPEEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarPlantasOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarPlantasDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback autorizarCPEFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback autorizarCPEFerroviariaDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEFerroviariaDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEAutomotorDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEDuctosOperationCompleted;
        
        private System.Threading.SendOrPostCallback nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback regresoOrigenCPEFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback desvioCPEFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback desvioCPEFerroviariaDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback desvioCPEAutomotorDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback confirmacionDefinitivaCPEFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback confirmacionDefinitivaCPEFerroviariaDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback confirmacionDefinitivaCPEAutomotorDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback confirmacionDefinitivaCPEDuctosDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultaCPEFerroviariaPorNroOperativoOperationCompleted;
        
        private System.Threading.SendOrPostCallback editarCPEFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback editarCPEDGFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback editarCPEDGAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback editarCPEDGDuctosOperationCompleted;
        
        private System.Threading.SendOrPostCallback editarCPEConfirmadaFerroviariaOperationCompleted;
        
        private System.Threading.SendOrPostCallback autorizarCPEAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback autorizarCPEAutomotorDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback autorizarCPEDuctosDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback autorizarCPEEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback consultarCPEAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback nuevoDestinoDestinatarioCPEAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback regresoOrigenCPEAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback regresoOrigenCPEAutomotorDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback regresoOrigenCPEFerroviariaDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback regresoOrigenCPEEmisionDestinoDGOperationCompleted;
        
        private System.Threading.SendOrPostCallback desvioCPEAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback confirmacionDefinitivaCPEAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback editarCPEAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback editarCPEConfirmadaAutomotorOperationCompleted;
        
        private System.Threading.SendOrPostCallback editarCPEConfirmadaDuctosOperationCompleted;
        
        private bool useDefaultCredentialsSetExplicitly;
        
        private string xmimensaje;
        
        /// <remarks/>
        public CpeService() {
            this.Url = global::WSAFIPFEC.Properties.Settings.Default.WSAFIPFEC_CPETest_CpeService;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        /// <remarks/>
        public new string Url {
            get {
                return base.Url;
            }
            set {
                if ((((this.IsLocalFileSystemWebService(base.Url) == true) 
                            && (this.useDefaultCredentialsSetExplicitly == false)) 
                            && (this.IsLocalFileSystemWebService(value) == false))) {
                    base.UseDefaultCredentials = false;
                }
                base.Url = value;
            }
        }
        
        /// <remarks/>
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
        /// <remarks/>
        public event dummyCompletedEventHandler dummyCompleted;
        
        /// <remarks/>
        public event consultarProvinciasCompletedEventHandler consultarProvinciasCompleted;
        
        /// <remarks/>
        public event consultarCPEDGPendienteActivacionCompletedEventHandler consultarCPEDGPendienteActivacionCompleted;
        
        /// <remarks/>
        public event consultarCPEEmitidasDestinoDGPendientesActivacionCompletedEventHandler consultarCPEEmitidasDestinoDGPendientesActivacionCompleted;
        
        /// <remarks/>
        public event consultarTiposEmbalajeCompletedEventHandler consultarTiposEmbalajeCompleted;
        
        /// <remarks/>
        public event consultarUnidadesMedidaCompletedEventHandler consultarUnidadesMedidaCompleted;
        
        /// <remarks/>
        public event consultarDerivadosGranariosCompletedEventHandler consultarDerivadosGranariosCompleted;
        
        /// <remarks/>
        public event consultarLocalidadesPorProvinciaCompletedEventHandler consultarLocalidadesPorProvinciaCompleted;
        
        /// <remarks/>
        public event consultarDomiciliosPorCUITCompletedEventHandler consultarDomiciliosPorCUITCompleted;
        
        /// <remarks/>
        public event consultarLocalidadesProductorCompletedEventHandler consultarLocalidadesProductorCompleted;
        
        /// <remarks/>
        public event consultarTiposGranoCompletedEventHandler consultarTiposGranoCompleted;
        
        /// <remarks/>
        public event consultarUltNroOrdenCompletedEventHandler consultarUltNroOrdenCompleted;
        
        /// <remarks/>
        public event informarContingenciaCompletedEventHandler informarContingenciaCompleted;
        
        /// <remarks/>
        public event anularCPECompletedEventHandler anularCPECompleted;
        
        /// <remarks/>
        public event anularCPEEmisionDestinoDGCompletedEventHandler anularCPEEmisionDestinoDGCompleted;
        
        /// <remarks/>
        public event confirmarArriboCPECompletedEventHandler confirmarArriboCPECompleted;
    }
}

#pragma warning restore 1591
