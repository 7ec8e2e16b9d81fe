// Members of CPETest's CpeService that its other files use and that no file declared:
// the delegate fields the completion events keep their handlers in, the completion
// events that the On...OperationCompleted methods raise, and the check the constructor
// makes on the URL.
namespace WSAFIPFEC.CPETest {
    
    
    public partial class CpeService {
        
        private aceptarEmisionDestinoDGCompletedEventHandler x;
        
        private aceptarEmisionDGCompletedEventHandler v;
        
        private autorizarCPEAutomotorCompletedEventHandler bf;
        
        private autorizarCPEAutomotorDGCompletedEventHandler bg;
        
        private autorizarCPEDuctosDGCompletedEventHandler bh;
        
        private autorizarCPEEmisionDestinoDGCompletedEventHandler bi;
        
        private autorizarCPEFerroviariaCompletedEventHandler af;
        
        private autorizarCPEFerroviariaDGCompletedEventHandler ag;
        
        private cerrarContingenciaCPECompletedEventHandler ab;
        
        private cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler ac;
        
        private confirmacionDefinitivaCPEAutomotorDGCompletedEventHandler ax;
        
        private confirmacionDefinitivaCPEDuctosDGCompletedEventHandler ay;
        
        private confirmacionDefinitivaCPEFerroviariaCompletedEventHandler av;
        
        private confirmacionDefinitivaCPEFerroviariaDGCompletedEventHandler aw;
        
        private consultaCPEFerroviariaPorNroOperativoCompletedEventHandler az;
        
        private consultarCPEAutomotorCompletedEventHandler bj;
        
        private consultarCPEAutomotorDGCompletedEventHandler aj;
        
        private consultarCPEDuctosCompletedEventHandler al;
        
        private consultarCPEEmisionDestinoDGCompletedEventHandler ak;
        
        private consultarCPEFerroviariaCompletedEventHandler ah;
        
        private consultarCPEFerroviariaDGCompletedEventHandler ai;
        
        private consultarCPEPorDestinoCompletedEventHandler z;
        
        private consultarCPEPPendientesDeResolucionCompletedEventHandler aa;
        
        private consultarPlantasCompletedEventHandler ad;
        
        private consultarPlantasDGCompletedEventHandler ae;
        
        private descargadoDestinoCPECompletedEventHandler s;
        
        private descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler u;
        
        private desvioCPEAutomotorDGCompletedEventHandler au;
        
        private desvioCPEFerroviariaCompletedEventHandler ar;
        
        private desvioCPEFerroviariaDGCompletedEventHandler at;
        
        private editarCPEConfirmadaFerroviariaCompletedEventHandler be;
        
        private editarCPEDGAutomotorCompletedEventHandler bc;
        
        private editarCPEDGDuctosCompletedEventHandler bd;
        
        private editarCPEDGFerroviariaCompletedEventHandler bb;
        
        private editarCPEFerroviariaCompletedEventHandler ba;
        
        private nuevoDestinoDestinatarioCPEAutomotorCompletedEventHandler bk;
        
        private nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler ao;
        
        private nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler ap;
        
        private nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler am;
        
        private nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler an;
        
        private rechazarEmisionDestinoDGCompletedEventHandler y;
        
        private rechazarEmisionDGCompletedEventHandler w;
        
        private rechazoCPECompletedEventHandler r;
        
        private regresoOrigenCPEAutomotorCompletedEventHandler bl;
        
        private regresoOrigenCPEAutomotorDGCompletedEventHandler bm;
        
        private regresoOrigenCPEEmisionDestinoDGCompletedEventHandler bo;
        
        private regresoOrigenCPEFerroviariaCompletedEventHandler aq;
        
        private regresoOrigenCPEFerroviariaDGCompletedEventHandler bn;
        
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
