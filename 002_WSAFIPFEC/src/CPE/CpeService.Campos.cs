// Members of CPE's CpeService that its other files use and that no file declared:
// the delegate fields the completion events keep their handlers in, the completion
// events that the On...OperationCompleted methods raise, and the check the constructor
// makes on the URL.
namespace WSAFIPFEC.CPE {
    
    
    public partial class CpeService {
        
        /// <summary>
        /// Each of these fields holds the handlers for one operation's completed event. The
        /// matching On...OperationCompleted method reads it, and while it is null, that call's
        /// results, error and cancellation are discarded.
        /// </summary>
        private autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompletedHandler;
        
        private autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompletedHandler;
        
        private autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompletedHandler;
        
        private autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompletedHandler;
        
        private confirmacionDefinitivaCPEAutomotorCompletedEventHandler confirmacionDefinitivaCPEAutomotorCompletedHandler;
        
        private confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompletedHandler;
        
        private confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompletedHandler;
        
        private confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompletedHandler;
        
        private confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompletedHandler;
        
        private consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompletedHandler;
        
        private consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompletedHandler;
        
        private desvioCPEAutomotorCompletedEventHandler desvioCPEAutomotorCompletedHandler;
        
        private desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompletedHandler;
        
        private desvioCPEFerroviariaCompletedEventHandler desvioCPEFerroviariaCompletedHandler;
        
        private desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompletedHandler;
        
        /// <summary>
        /// The fields are kept per operation, so a handler stored in one field is never called when
        /// a different operation completes.
        /// </summary>
        private editarCPEAutomotorCompletedEventHandler editarCPEAutomotorCompletedHandler;
        
        private editarCPEConfirmadaAutomotorCompletedEventHandler editarCPEConfirmadaAutomotorCompletedHandler;
        
        private editarCPEConfirmadaDuctosCompletedEventHandler editarCPEConfirmadaDuctosCompletedHandler;
        
        private editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompletedHandler;
        
        private editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompletedHandler;
        
        private editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompletedHandler;
        
        private editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompletedHandler;
        
        private editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompletedHandler;
        
        private nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompletedHandler;
        
        private nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler;
        
        private regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompletedHandler;
        
        private regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompletedHandler;
        
        private regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompletedHandler;
        
        private regresoOrigenCPEFerroviariaCompletedEventHandler regresoOrigenCPEFerroviariaCompletedHandler;
        
        /// <summary>
        /// This field belongs to the dangerous-goods rail return operation and is separate from the
        /// plain rail field above it.
        /// </summary>
        private regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompletedHandler;
        
        /// <summary>
        /// Returns true only for an absolute URL whose host is localhost, in any letter case, on
        /// port 1024 or higher. Any other input yields false, except a string the Uri constructor
        /// rejects, which throws.
        /// </summary>
        private bool IsLocalFileSystemWebService(string url) {
            // Null and empty are checked first because the Uri constructor throws on both.
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            // This is reached for other hosts, and for localhost on ports below 1024, such as the
            // default 443 of an https URL.
            return false;
        }
    }
}
