// Members of CPE2's CpeService that the callers use or that its other files start and
// that no file of this folder held. Each operation has the request and reply elements of
// the same wscpe operation in the sibling folders.
namespace WSAFIPFEC.CPE2 {
    using System.Web.Services.Description;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    public partial class CpeService {
        
        /// <summary>
        /// Reads and writes the xmimensaje field directly, so a value stored here is the same
        /// string that any member reading xmimensaje sees, and the reverse.
        /// </summary>
        public string ultimoxmlrecibido {
            get {
                return this.xmimensaje;
            }
            set {
                this.xmimensaje = value;
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaAutomotor", RequestElementName="EditarCPEConfirmadaAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEConfirmadaAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaAutomotorSolicitud solicitud) {
            // Invoke serializes the arguments by position, so auth must come before solicitud to
            // match the order of this method's parameters; a SOAP fault from the service is raised
            // as an exception rather than returned.
            object[] results = this.Invoke("editarCPEConfirmadaAutomotor", new object[] {
                        auth,
                        solicitud});
            // The first result holds the reply's respuesta element, mapped to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Completion callback for the asynchronous editarCPEAutomotor call; arg is the
        /// InvokeCompletedEventArgs for that call.
        /// </summary>
        private void OneditarCPEAutomotorOperationCompleted(object arg) {
            // With no handler subscribed, the result and any error are dropped without notice.
            if ((this.editarCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes on the results, error, cancel flag and user state unchanged, with this
                // service as sender.
                this.editarCPEAutomotorCompletedHandler(this, new editarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
