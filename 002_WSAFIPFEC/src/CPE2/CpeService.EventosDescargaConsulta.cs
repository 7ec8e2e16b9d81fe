/*
 * Declares twenty-five public completion events on a SOAP client proxy class built on
 * SoapHttpClientProtocol, each named after a web-service operation with the suffix Completed, so
 * callers can receive the results of asynchronous calls. Because the class is partial, these
 * declarations join its other members when compiled. Nothing here raises the events or defines
 * their handler delegate types. Callers attach handlers with += before starting the matching call.
 */
namespace WSAFIPFEC.CPE2 {
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        /// <summary>
        /// Each field-like event holds a multicast delegate that stays null until the first handler
        /// is attached, so any code raising it must check for null first. Handlers added with +=
        /// run in the order they were attached.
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
        /// Each event has its own handler type named after it. Delegates of different types do not
        /// convert to one another, so a handler made for one operation cannot be attached to
        /// another even when the signatures match.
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
        /// A handler that stays attached keeps its target object reachable for as long as this
        /// proxy instance lives, so subscribers should detach it with -= once they no longer need
        /// the result.
        /// </summary>
        public event nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorDGCompleted;
    }
}
