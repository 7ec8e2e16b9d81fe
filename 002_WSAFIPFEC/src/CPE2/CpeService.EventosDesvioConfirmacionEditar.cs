namespace WSAFIPFEC.CPE2 {
    using System.Xml.Serialization;
    using System.Web.Services.Protocols;
    using System.Web.Services;

    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted;

        /// <remarks/>
        public event regresoOrigenCPEFerroviariaCompletedEventHandler regresoOrigenCPEFerroviariaCompleted;

        /// <remarks/>
        public event desvioCPEFerroviariaCompletedEventHandler desvioCPEFerroviariaCompleted;

        /// <remarks/>
        public event desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompleted;

        /// <remarks/>
        public event desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompleted;

        /// <remarks/>
        public event confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompleted;

        /// <remarks/>
        public event confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompleted;

        /// <remarks/>
        public event confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompleted;

        /// <remarks/>
        public event confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompleted;

        /// <remarks/>
        public event consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompleted;

        /// <remarks/>
        public event editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompleted;

        /// <remarks/>
        public event editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompleted;

        /// <remarks/>
        public event editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompleted;

        /// <remarks/>
        public event editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompleted;

        /// <remarks/>
        public event editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompleted;

        /// <remarks/>
        public event autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompleted;

        /// <remarks/>
        public event autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompleted;

        /// <remarks/>
        public event autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompleted;

        /// <remarks/>
        public event autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompleted;

        /// <remarks/>
        public event consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompleted;

        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompleted;

        /// <remarks/>
        public event regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompleted;

        /// <remarks/>
        public event regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompleted;
    }
}
