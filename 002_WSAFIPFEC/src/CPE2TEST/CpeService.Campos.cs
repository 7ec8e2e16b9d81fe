// Members of CPE2TEST's CpeService that its other files use and that no file declared:
// the delegate fields the completion events keep their handlers in, the completion
// events that the On...OperationCompleted methods raise, and the check the constructor
// makes on the URL.
namespace WSAFIPFEC.CPE2TEST {
    
    
    public partial class CpeService {
        
        
        public event confirmacionDefinitivaCPEAutomotorCompletedEventHandler confirmacionDefinitivaCPEAutomotorCompleted;
        
        public event desvioCPEAutomotorCompletedEventHandler desvioCPEAutomotorCompleted;
        
        public event regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompleted;
        
        public event regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompleted;
        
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
