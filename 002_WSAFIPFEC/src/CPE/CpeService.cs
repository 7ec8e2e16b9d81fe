namespace WSAFIPFEC.CPE {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="wscpeSOAP", Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private string xmimensaje;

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

        public string ultimoxmlrecibido {
            get {
                return this.xmimensaje;
            }
            set {
                this.xmimensaje = value;
            }
        }

        public CpeService() {
            this.Url = global::WSAFIPFEC.Properties.Settings.Default.WSAFIPFEC_CPE_CpeService;
            if ((this.IsLocalFileSystemWebService(this.Url) == true)) {
                this.UseDefaultCredentials = true;
                this.useDefaultCredentialsSetExplicitly = false;
            }
            else {
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }
        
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
        
        public new bool UseDefaultCredentials {
            get {
                return base.UseDefaultCredentials;
            }
            set {
                base.UseDefaultCredentials = value;
                this.useDefaultCredentialsSetExplicitly = true;
            }
        }

        public event dummyCompletedEventHandler dummyCompleted;

        public event consultarProvinciasCompletedEventHandler consultarProvinciasCompleted;

        public event consultarCPEDGPendienteActivacionCompletedEventHandler consultarCPEDGPendienteActivacionCompleted;

        public event consultarCPEEmitidasDestinoDGPendientesActivacionCompletedEventHandler consultarCPEEmitidasDestinoDGPendientesActivacionCompleted;

        public event consultarTiposEmbalajeCompletedEventHandler consultarTiposEmbalajeCompleted;

        public event consultarUnidadesMedidaCompletedEventHandler consultarUnidadesMedidaCompleted;

        public event consultarDerivadosGranariosCompletedEventHandler consultarDerivadosGranariosCompleted;

        public event consultarLocalidadesPorProvinciaCompletedEventHandler consultarLocalidadesPorProvinciaCompleted;

        public event consultarDomiciliosPorCUITCompletedEventHandler consultarDomiciliosPorCUITCompleted;

        public event consultarLocalidadesProductorCompletedEventHandler consultarLocalidadesProductorCompleted;

        public event consultarTiposGranoCompletedEventHandler consultarTiposGranoCompleted;

        public event consultarUltNroOrdenCompletedEventHandler consultarUltNroOrdenCompleted;

        public event informarContingenciaCompletedEventHandler informarContingenciaCompleted;

        public event anularCPECompletedEventHandler anularCPECompleted;

        public event anularCPEEmisionDestinoDGCompletedEventHandler anularCPEEmisionDestinoDGCompleted;
    }
}
