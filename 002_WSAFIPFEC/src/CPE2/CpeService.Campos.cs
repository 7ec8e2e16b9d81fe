// Members of CPE2's CpeService that its other files use and that no file declared:
// the delegate fields the completion events keep their handlers in, the completion
// events that the On...OperationCompleted methods raise, and the check the constructor
// makes on the URL.
namespace WSAFIPFEC.CPE2 {
    
    
    public partial class CpeService {
        
        private confirmacionDefinitivaCPEAutomotorCompletedEventHandler confirmacionDefinitivaCPEAutomotorCompletedHandler;
        
        private desvioCPEAutomotorCompletedEventHandler desvioCPEAutomotorCompletedHandler;
        
        private editarCPEAutomotorCompletedEventHandler editarCPEAutomotorCompletedHandler;
        
        private editarCPEConfirmadaAutomotorCompletedEventHandler editarCPEConfirmadaAutomotorCompletedHandler;
        
        private editarCPEConfirmadaDuctosCompletedEventHandler editarCPEConfirmadaDuctosCompletedHandler;
        
        private editarCPEDGConfirmadaAutomotorCompletedEventHandler editarCPEDGConfirmadaAutomotorCompletedHandler;
        
        private editarCPEDGConfirmadaFerroviariaCompletedEventHandler editarCPEDGConfirmadaFerroviariaCompletedHandler;
        
        private regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompletedHandler;
        
        private regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompletedHandler;
        
        private bool IsLocalFileSystemWebService(string url) {
            if (((url == null) 
                        || (url == string.Empty))) {
                return false;
            }
            System.Uri wsUri = new System.Uri(url);
            if (((wsUri.Port >= 1024) 
                        && (string.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) == 0))) {
                return true;
            }
            return false;
        }
    }
}
