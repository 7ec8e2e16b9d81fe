// Members of CPE's CpeService that the callers use or that its other files start and
// that no file of this folder held. Each operation has the request and reply elements of
// the same wscpe operation in the sibling folders.
namespace WSAFIPFEC.CPE {
    using System.Web.Services.Description;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    public partial class CpeService {
        
        /// <remarks/>
        public void editarCPEConfirmadaDuctosAsync(Auth auth, EditarCPEConfirmadaDuctosSolicitud solicitud, object userState) {
            if ((this.editarCPEConfirmadaDuctosOperationCompleted == null)) {
                this.editarCPEConfirmadaDuctosOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEConfirmadaDuctosOperationCompleted);
            }
            this.InvokeAsync("editarCPEConfirmadaDuctos", new object[] {
                        auth,
                        solicitud}, this.editarCPEConfirmadaDuctosOperationCompleted, userState);
        }
        
        private void OneditarCPEConfirmadaDuctosOperationCompleted(object arg) {
            if ((this.editarCPEConfirmadaDuctosCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEConfirmadaDuctosCompletedHandler(this, new editarCPEConfirmadaDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
