// Members of CPETest's CpeService that its other files use and that no file declared:
// the delegate fields the completion events keep their handlers in, the completion
// events that the On...OperationCompleted methods raise, and the check the constructor
// makes on the URL.
namespace WSAFIPFEC.CPETest {
    
    
    public partial class CpeService {
        
        /// <summary>
        /// Each private delegate field below holds the subscribers for one operation's completion
        /// and stays null until something subscribes. The matching On...OperationCompleted method
        /// reads the field when a non-blocking call ends. If the field is still null at that
        /// moment, the call's result, error and user state are dropped without notice.
        /// </summary>
        private aceptarEmisionDestinoDGCompletedEventHandler aceptarEmisionDestinoDGCompletedHandler;
        
        private aceptarEmisionDGCompletedEventHandler aceptarEmisionDGCompletedHandler;
        
        /// <summary>
        /// Read by OnautorizarCPEAutomotorOperationCompleted, which wraps the
        /// InvokeCompletedEventArgs in autorizarCPEAutomotorCompletedEventArgs before calling this
        /// delegate. If several handlers are combined here, each one is called in turn with the
        /// same args.
        /// </summary>
        private autorizarCPEAutomotorCompletedEventHandler autorizarCPEAutomotorCompletedHandler;
        
        private autorizarCPEAutomotorDGCompletedEventHandler autorizarCPEAutomotorDGCompletedHandler;
        
        private autorizarCPEDuctosDGCompletedEventHandler autorizarCPEDuctosDGCompletedHandler;
        
        private autorizarCPEEmisionDestinoDGCompletedEventHandler autorizarCPEEmisionDestinoDGCompletedHandler;
        
        private autorizarCPEFerroviariaCompletedEventHandler autorizarCPEFerroviariaCompletedHandler;
        
        private autorizarCPEFerroviariaDGCompletedEventHandler autorizarCPEFerroviariaDGCompletedHandler;
        
        private cerrarContingenciaCPECompletedEventHandler cerrarContingenciaCPECompletedHandler;
        
        private cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler cerrarContingenciaCPEEmisionDestinoDGCompletedHandler;
        
        /// <summary>
        /// The completion method passes its confirmacionDefinitivaCPEAutomotorDGCompletedEventArgs
        /// straight to this field, so the delegate type and the args type built for it must stay
        /// matched.
        /// </summary>
        private confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler confirmacionDefinitivaCPEAutomotorDGCompletedHandler;
        
        private confirmacionDefinitivaCPEDuctosDGCompletedEventHandler confirmacionDefinitivaCPEDuctosDGCompletedHandler;
        
        private confirmacionDefinitivaCPEFerroviariaCompletedEventHandler confirmacionDefinitivaCPEFerroviariaCompletedHandler;
        
        private confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler confirmacionDefinitivaCPEFerroviariaDGCompletedHandler;
        
        private consultaCPEFerroviariaPorNroOperativoCompletedEventHandler consultaCPEFerroviariaPorNroOperativoCompletedHandler;
        
        private consultarCPEAutomotorCompletedEventHandler consultarCPEAutomotorCompletedHandler;
        
        private consultarCPEAutomotorDGCompletedEventHandler consultarCPEAutomotorDGCompletedHandler;
        
        private consultarCPEDuctosCompletedEventHandler consultarCPEDuctosCompletedHandler;
        
        private consultarCPEEmisionDestinoDGCompletedEventHandler consultarCPEEmisionDestinoDGCompletedHandler;
        
        private consultarCPEFerroviariaCompletedEventHandler consultarCPEFerroviariaCompletedHandler;
        
        private consultarCPEFerroviariaDGCompletedEventHandler consultarCPEFerroviariaDGCompletedHandler;
        
        private consultarCPEPorDestinoCompletedEventHandler consultarCPEPorDestinoCompletedHandler;
        
        private consultarCPEPPendientesDeResolucionCompletedEventHandler consultarCPEPPendientesDeResolucionCompletedHandler;
        
        private consultarPlantasCompletedEventHandler consultarPlantasCompletedHandler;
        
        private consultarPlantasDGCompletedEventHandler consultarPlantasDGCompletedHandler;
        
        private descargadoDestinoCPECompletedEventHandler descargadoDestinoCPECompletedHandler;
        
        private descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler descargadoDestinoCPEEmisionDestinoDGCompletedHandler;
        
        private desvioCPEAutomotorDGCompletedEventHandler desvioCPEAutomotorDGCompletedHandler;
        
        private desvioCPEFerroviariaCompletedEventHandler desvioCPEFerroviariaCompletedHandler;
        
        private desvioCPEFerroviariaDGCompletedEventHandler desvioCPEFerroviariaDGCompletedHandler;
        
        /// <summary>
        /// Holds only the subscribers of the confirmed-rail edit. The plain rail edit reports
        /// through editarCPEFerroviariaCompletedHandler, so the two operations never share a
        /// subscriber list.
        /// </summary>
        private editarCPEConfirmadaFerroviariaCompletedEventHandler editarCPEConfirmadaFerroviariaCompletedHandler;
        
        private editarCPEDGAutomotorCompletedEventHandler editarCPEDGAutomotorCompletedHandler;
        
        private editarCPEDGDuctosCompletedEventHandler editarCPEDGDuctosCompletedHandler;
        
        private editarCPEDGFerroviariaCompletedEventHandler editarCPEDGFerroviariaCompletedHandler;
        
        private editarCPEFerroviariaCompletedEventHandler editarCPEFerroviariaCompletedHandler;
        
        private nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorCompletedHandler;
        
        private nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler;
        
        private nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler;
        
        private nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler;
        
        private nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler nuevoDestinoDestinatarioCPEFerroviariaDGCompletedHandler;
        
        private rechazarEmisionDestinoDGCompletedEventHandler rechazarEmisionDestinoDGCompletedHandler;
        
        private rechazarEmisionDGCompletedEventHandler rechazarEmisionDGCompletedHandler;
        
        private rechazoCPECompletedEventHandler rechazoCPECompletedHandler;
        
        private regresoOrigenCPEAutomotorCompletedEventHandler regresoOrigenCPEAutomotorCompletedHandler;
        
        private regresoOrigenCPEAutomotorDGCompletedEventHandler regresoOrigenCPEAutomotorDGCompletedHandler;
        
        private regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompletedHandler;
        
        private regresoOrigenCPEFerroviariaCompletedEventHandler regresoOrigenCPEFerroviariaCompletedHandler;
        
        private regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompletedHandler;
        
        /// <summary>
        /// Returns true only for an absolute URL whose host is localhost, in any letter case, and
        /// whose port is 1024 or above. Every other URL, and a null or empty one, gives false.
        /// </summary>
        private bool IsLocalFileSystemWebService(string url) {
            // Null and empty input are answered before the Uri is built, because the Uri
            // constructor throws on both.
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            // A relative or badly formed string still reaches this constructor and throws
            // UriFormatException, so the caller gets an exception rather than false for such
            // input.
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
}
