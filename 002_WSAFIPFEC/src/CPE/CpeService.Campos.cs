// Members of CPE's CpeService that its other files use and that no file declared:
// the delegate fields the completion events keep their handlers in, the completion
// events that the On...OperationCompleted methods raise, and the check the constructor
// makes on the URL.
namespace WSAFIPFEC.CPE {
    
    
    public partial class CpeService {
        
        private autorizarCPEAutomotorCompletedEventHandler kv;
        
        private autorizarCPEAutomotorDGCompletedEventHandler kw;
        
        private autorizarCPEDuctosDGCompletedEventHandler kx;
        
        private autorizarCPEEmisionDestinoDGCompletedEventHandler ky;
        
        private confirmacionDefinitivaCPEAutomotorCompletedEventHandler lg;
        
        private confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler kn;
        
        private confirmacionDefinitivaCPEDuctosDGCompletedEventHandler ko;
        
        private confirmacionDefinitivaCPEFerroviariaCompletedEventHandler kl;
        
        private confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler km;
        
        private consultaCPEFerroviariaPorNroOperativoCompletedEventHandler kp;
        
        private consultarCPEAutomotorCompletedEventHandler kz;
        
        private desvioCPEAutomotorCompletedEventHandler lf;
        
        private desvioCPEAutomotorDGCompletedEventHandler kk;
        
        private desvioCPEFerroviariaCompletedEventHandler ki;
        
        private desvioCPEFerroviariaDGCompletedEventHandler kj;
        
        private editarCPEAutomotorCompletedEventHandler lh;
        
        private editarCPEConfirmadaAutomotorCompletedEventHandler li;
        
        private editarCPEConfirmadaDuctosCompletedEventHandler lj;
        
        private editarCPEConfirmadaFerroviariaCompletedEventHandler ku;
        
        private editarCPEDGAutomotorCompletedEventHandler ks;
        
        private editarCPEDGDuctosCompletedEventHandler kt;
        
        private editarCPEDGFerroviariaCompletedEventHandler kr;
        
        private editarCPEFerroviariaCompletedEventHandler kq;
        
        private nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler la;
        
        private nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler kg;
        
        private regresoOrigenCPEAutomotorCompletedEventHandler lb;
        
        private regresoOrigenCPEAutomotorDGCompletedEventHandler lc;
        
        private regresoOrigenCPEEmisionDestinoDGCompletedEventHandler le;
        
        private regresoOrigenCPEFerroviariaCompletedEventHandler kh;
        
        private regresoOrigenCPEFerroviariaDGCompletedEventHandler ld;
        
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
