/*
 * Declares, on the SOAP/HTTP client proxy CpeService, one public completion event per remote
 * operation, each typed by its own matching CompletedEventHandler delegate. Callers subscribe with
 * += and unsubscribe with -=; because these are field-like events, only code inside CpeService can
 * raise them or read their handler lists.
 */
namespace WSAFIPFEC.CPE2TEST {
    
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// Until a handler is attached, the event's backing delegate is null, so any code raising
        /// it must check for null first. Attaching the same handler twice makes it run twice per
        /// raise, and one -= removes only one copy.
        /// </summary>
        public event anularCPEEmisionDestinoDGCompletedEventHandler anularCPEEmisionDestinoDGCompleted;
        
        public event confirmarArriboCPECompletedEventHandler confirmarArriboCPECompleted;
        
        public event rechazoCPECompletedEventHandler rechazoCPECompleted;
        
        public event descargadoDestinoCPECompletedEventHandler descargadoDestinoCPECompleted;
        
        public event descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler descargadoDestinoCPEEmisionDestinoDGCompleted;
        
        public event aceptarEmisionDGCompletedEventHandler aceptarEmisionDGCompleted;
        
        public event rechazarEmisionDGCompletedEventHandler rechazarEmisionDGCompleted;
        
        public event aceptarEmisionDestinoDGCompletedEventHandler aceptarEmisionDestinoDGCompleted;
        
        public event rechazarEmisionDestinoDGCompletedEventHandler rechazarEmisionDestinoDGCompleted;
        
        /// <summary>
        /// Subscribers to consultarCPEPorDestinoCompleted, like every event here, are called one
        /// after another in the order they were added, on whatever thread raises the event.
        /// </summary>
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
        /// Each delegate type, such as nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler,
        /// fixes the signature a subscriber's method must match; attaching a method with a
        /// different signature fails to compile.
        /// </summary>
        public event nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorDGCompleted;
    }
}
