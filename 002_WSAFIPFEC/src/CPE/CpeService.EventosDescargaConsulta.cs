/*
 * Declares the completion events of a SOAP web service client that derives from
 * SoapHttpClientProtocol: twenty-four events, one per service operation, covering arrival
 * confirmation, rejection, unloading at destination, acceptance and rejection of emissions,
 * queries, contingency closing, plant lookups, and railway, truck and duct documents. Each event
 * has its own delegate type named after its operation. Because CpeService is declared partial, the
 * compiler merges these events with any other declarations of the class into one type.
 */
namespace WSAFIPFEC.CPE {
    using System.Xml.Serialization;
    using System.Web.Services.Protocols;
    using System.Web.Services;
    
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        /// <summary>
        /// Handlers attach with += and detach with -=; while nothing is attached the event is null,
        /// so raising it without a null check would throw.
        /// </summary>
        public event confirmarArriboCPECompletedEventHandler confirmarArriboCPECompleted;
        
        public event rechazoCPECompletedEventHandler rechazoCPECompleted;
        
        public event descargadoDestinoCPECompletedEventHandler descargadoDestinoCPECompleted;
        
        /// <summary>
        /// DG variants have their own event and delegate type, so a handler on
        /// descargadoDestinoCPECompleted never receives this operation's results.
        /// </summary>
        public event descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler descargadoDestinoCPEEmisionDestinoDGCompleted;
        
        public event aceptarEmisionDGCompletedEventHandler aceptarEmisionDGCompleted;
        
        public event rechazarEmisionDGCompletedEventHandler rechazarEmisionDGCompleted;
        
        public event aceptarEmisionDestinoDGCompletedEventHandler aceptarEmisionDestinoDGCompleted;
        
        public event rechazarEmisionDestinoDGCompletedEventHandler rechazarEmisionDestinoDGCompleted;
        
        public event consultarCPEPorDestinoCompletedEventHandler consultarCPEPorDestinoCompleted;
        
        public event consultarCPEPPendientesDeResolucionCompletedEventHandler consultarCPEPPendientesDeResolucionCompleted;
        
        public event cerrarContingenciaCPECompletedEventHandler cerrarContingenciaCPECompleted;
        
        public event cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler cerrarContingenciaCPEEmisionDestinoDGCompleted;
        
        public event consultarPlantasCompletedEventHandler consultarPlantasCompleted;
        
        public event consultarPlantasDGCompletedEventHandler consultarPlantasDGCompleted;
        
        public event autorizarCPEFerroviariaCompletedEventHandler autorizarCPEFerroviariaCompleted;
        
        public event autorizarCPEFerroviariaDGCompletedEventHandler autorizarCPEFerroviariaDGCompleted;
        
        public event consultarCPEFerroviariaCompletedEventHandler consultarCPEFerroviariaCompleted;
        
        public event consultarCPEFerroviariaDGCompletedEventHandler consultarCPEFerroviariaDGCompleted;
        
        public event consultarCPEAutomotorDGCompletedEventHandler consultarCPEAutomotorDGCompleted;
        
        public event consultarCPEEmisionDestinoDGCompletedEventHandler consultarCPEEmisionDestinoDGCompleted;
        
        public event consultarCPEDuctosCompletedEventHandler consultarCPEDuctosCompleted;
        
        public event nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler nuevoDestinoDestinatarioCPEFerroviariaCompleted;
        
        public event nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler nuevoDestinoDestinatarioCPEFerroviariaDGCompleted;
        
        /// <summary>
        /// As a field-like event it is public to subscribe to, but only code inside CpeService can
        /// raise it.
        /// </summary>
        public event nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorDGCompleted;
    }
}
