/*
 * Adds eleven SOAP operations of the wscpe service to the CpeService client proxy: one ducts query
 * that returns a DetalleDuctosDGRespuesta, and ten rail, road and DG operations that each return a
 * CartaPorteRespuesta. Each operation follows one pattern. A synchronous method sends an Auth and
 * a request object through Invoke and casts the reply. Two Async overloads start the same request
 * through InvokeAsync. A private On…OperationCompleted callback turns the finished call into typed
 * event args and passes them to that operation's CompletedHandler. Each operation owns two fields:
 * a lazily built SendOrPostCallback and the handler that receives results. A caller wanting
 * background results sets the handler before the reply arrives.
 */
namespace WSAFIPFEC.CPETest
{

    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol
    {
        
        /// <summary>
        /// Synchronous ducts query that sends auth and solicitud as one SOAP request and blocks
        /// until the reply is parsed. The attribute fixes the wire shape: the given SOAPAction, a
        /// literal body wrapped in ConsultarCPEDuctosReq under the wscpe namespace, and a reply
        /// read from ConsultarCPEDuctosResp whose child respuesta becomes the return value. The
        /// unqualified forms write the auth and solicitud elements without that namespace. A SOAP
        /// fault from the server is thrown as a SoapException, not returned.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEDuctos", RequestElementName="ConsultarCPEDuctosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEDuctosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleDuctosDGRespuesta consultarCPEDuctos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarDuctosSolicitud solicitud) {
            // The string must equal this method's own name, because Invoke finds the attributed
            // method, and so its SOAP mapping, by that name. Renaming one without the other breaks
            // the call. The array order matches the parameter order the mapping expects.
            object[] results = this.Invoke("consultarCPEDuctos", new object[] {
                        auth,
                        solicitud});
            // Slot 0 holds the deserialized respuesta element, since the operation has no out
            // parameters. A null there casts to null, so callers get null rather than an
            // exception.
            return ((DetalleDuctosDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Passes a null userState, so the completion carries no token that tells concurrent ducts
        /// queries apart, and CancelAsync cannot single this call out by state.
        /// </summary>
        public void consultarCPEDuctosAsync(Auth auth, ConsultarDuctosSolicitud solicitud) {
            this.consultarCPEDuctosAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Returns at once and never throws for server faults or transport errors. Those land in
        /// the Error of the event args that OnconsultarCPEDuctosOperationCompleted hands to
        /// consultarCPEDuctosCompletedHandler.
        /// </summary>
        public void consultarCPEDuctosAsync(Auth auth, ConsultarDuctosSolicitud solicitud, object userState) {
            // Builds the callback on first use and keeps it in
            // consultarCPEDuctosOperationCompleted, so later calls on this client reuse the same
            // delegate instead of allocating one per request.
            if ((this.consultarCPEDuctosOperationCompleted == null)) {
                this.consultarCPEDuctosOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEDuctosOperationCompleted);
            }
            // InvokeAsync captures the caller's synchronization context and posts the callback
            // back to it when the call ends, for example to a UI thread. userState travels through
            // unchanged and is the key CancelAsync matches.
            this.InvokeAsync("consultarCPEDuctos", new object[] {
                        auth,
                        solicitud}, this.consultarCPEDuctosOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs once per finished InvokeAsync call, whether it succeeded, failed or was cancelled,
        /// and converts the untyped completion into the ducts-specific args type.
        /// </summary>
        private void OnconsultarCPEDuctosOperationCompleted(object arg) {
            // When consultarCPEDuctosCompletedHandler is null the result and any Error are dropped with no notice. A background
            // call started before consultarCPEDuctosCompletedHandler is set is silently lost.
            if ((this.consultarCPEDuctosCompletedHandler != null)) {
                // InvokeAsync posts an InvokeCompletedEventArgs, and the cast recovers its
                // Results, Error, Cancelled and UserState.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // All four values pass through unchanged. Results is still the raw object array,
                // and a non-null Error or a true Cancelled means the handler must not read the
                // result.
                this.consultarCPEDuctosCompletedHandler(this, new consultarCPEDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Synchronous nuevoDestinoDestinatarioCPEFerroviaria call. It uses the same
        /// wrapped-literal mapping as the ducts query, with
        /// NuevoDestinoDestinatarioCPEFerroviariaReq and NuevoDestinoDestinatarioCPEFerroviariaResp
        /// as wrappers, but reads respuesta as a CartaPorteRespuesta. That reply type is shared by
        /// every operation in this class part except the ducts query.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEFerroviaria", RequestElementName="NuevoDestinoDestinatarioCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioFerroviariaSolicitud solicitud) {
            // The operation name passed here must stay identical to the method name, because
            // Invoke resolves the SOAP mapping through it.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Slot 0 is the deserialized respuesta. Faults never reach this line because Invoke
            // throws first.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Null-userState shortcut to the three-argument overload below.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEFerroviariaAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaSolicitud solicitud) {
            this.nuevoDestinoDestinatarioCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Background form of the call. Its outcome reaches callers only through
        /// nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEFerroviariaAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaSolicitud solicitud, object userState) {
            // Created once per client instance and reused for every later call of this operation.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEFerroviariaOperationCompleted);
            }
            // The request array is serialized exactly as in the synchronous path. Only the sending
            // and the dispatch of the completion differ.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted, userState);
        }
        
        private void OnnuevoDestinoDestinatarioCPEFerroviariaOperationCompleted(object arg) {
            // As with consultarCPEDuctosCompletedHandler, a null nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler discards the completion and its Error.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps the completion in this operation's own args type, so handlers for
                // different operations cannot receive each other's results.
                this.nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler(this, new nuevoDestinoDestinatarioCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// DG form of the rail call. Only the solicitud type,
        /// NuevoDestinoDestinatarioFerroviariaDGSolicitud, and the DG wrapper element names differ,
        /// and the reply is still a CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEFerroviariaDG", RequestElementName="NuevoDestinoDestinatarioCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud) {
            // The name must match nuevoDestinoDestinatarioCPEFerroviariaDG exactly; a shared
            // prefix with the non-DG method is not enough.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // Reads the single result, with the same null behaviour as the non-DG variant.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Passes a null userState, so this call cannot be told apart from, or cancelled separately
        /// from, other pending calls that use a null state.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEFerroviariaDGAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud) {
            this.nuevoDestinoDestinatarioCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Completion flows to OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted and
        /// then to its own handler, not to the non-DG rail handler.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEFerroviariaDGAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud, object userState) {
            // Lazily built, so no delegate exists for this operation until its first background
            // call.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted);
            }
            // A server fault is not thrown here. It returns later as Error in the event args.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted, userState);
        }
        
        private void OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted(object arg) {
            // A null nuevoDestinoDestinatarioCPEFerroviariaDGCompletedHandler discards the completion.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Forwards Results, Error, Cancelled and UserState as received, with no inspection
                // of the reply.
                this.nuevoDestinoDestinatarioCPEFerroviariaDGCompletedHandler(this, new nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Road DG call. The request is a NuevoDestinoDestinatarioAutomotorDGSolicitud, sent inside
        /// NuevoDestinoDestinatarioCPEAutomotorDGReq with the same literal, wrapped,
        /// unqualified-parameter rules as the other operations.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEAutomotorDG", RequestElementName="NuevoDestinoDestinatarioCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud) {
            // The string ties this call to the attribute above. A mismatch makes Invoke fail
            // before anything is sent.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // The cast succeeds as long as the respuesta element deserialized as a
            // CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Convenience overload that passes no userState.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEAutomotorDGAsync(Auth auth, NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud) {
            this.nuevoDestinoDestinatarioCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Non-blocking road DG call. The caller keeps running and learns the outcome only through
        /// nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEAutomotorDGAsync(Auth auth, NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud, object userState) {
            // Shares the create-once rule of every other OperationCompleted field in this class.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted);
            }
            // userState reaches the handler untouched, so it can carry any caller context needed
            // to match this reply to its request.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted, userState);
        }
        
        private void OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted(object arg) {
            // A null nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler discards the completion.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds the road-DG args type from the generic completion, keeping a cancelled
                // call marked as Cancelled.
                this.nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler(this, new nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Issuance-at-destination DG variant. Its body type is
        /// NuevoDestinoDestinatarioEmisionDestinoDGSolicitud, and its wrappers carry the
        /// EmisionDestinoDG suffix.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEEmisionDestinoDG", RequestElementName="NuevoDestinoDestinatarioCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud) {
            // The name string must keep the EmisionDestinoDG suffix to resolve this method's
            // mapping and not another nuevoDestino variant.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Returns slot 0 as the shared CartaPorteRespuesta type.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Delegates with a null userState.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(Auth auth, NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud) {
            this.nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Background version that posts its result to
        /// nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler on the captured context.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(Auth auth, NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud, object userState) {
            if ((this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted);
            }
            // The request objects are handed to InvokeAsync by reference, so changing them before
            // serialization happens could alter what is sent.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        private void OnnuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted(object arg) {
            // A null nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler discards the completion.
            if ((this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Translates the completion into the EmisionDestinoDG args, keeping Error for a
                // failed call.
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler(this, new nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Synchronous regresoOrigenCPEFerroviaria call that sends a
        /// RegresoOrigenFerroviariaSolicitud and returns the CartaPorteRespuesta parsed from
        /// RegresoOrigenCPEFerroviariaResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEFerroviaria", RequestElementName="RegresoOrigenCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenFerroviariaSolicitud solicitud) {
            // Invoke blocks the calling thread for the whole network round trip.
            object[] results = this.Invoke("regresoOrigenCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Slot 0 is the only value the wrapped response yields.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Null-state overload of the background call.
        /// </summary>
        public void regresoOrigenCPEFerroviariaAsync(Auth auth, RegresoOrigenFerroviariaSolicitud solicitud) {
            this.regresoOrigenCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Starts the regresoOrigen request without blocking. The result, an error or a
        /// cancellation arrives through regresoOrigenCPEFerroviariaCompletedHandler.
        /// </summary>
        public void regresoOrigenCPEFerroviariaAsync(Auth auth, RegresoOrigenFerroviariaSolicitud solicitud, object userState) {
            if ((this.regresoOrigenCPEFerroviariaOperationCompleted == null)) {
                this.regresoOrigenCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEFerroviariaOperationCompleted);
            }
            // Same serialization as the synchronous method, using the callback field built just
            // above.
            this.InvokeAsync("regresoOrigenCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEFerroviariaOperationCompleted, userState);
        }
        
        private void OnregresoOrigenCPEFerroviariaOperationCompleted(object arg) {
            // A null regresoOrigenCPEFerroviariaCompletedHandler discards the completion.
            if ((this.regresoOrigenCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Hands the handler the raw completion values in the regresoOrigen-specific args
                // type.
                this.regresoOrigenCPEFerroviariaCompletedHandler(this, new regresoOrigenCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Synchronous desvioCPEFerroviaria call, with a DesvioFerroviariaSolicitud body and a
        /// CartaPorteRespuesta reply. Transport and SOAP faults surface as exceptions.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEFerroviaria", RequestElementName="DesvioCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioFerroviariaSolicitud solicitud) {
            // The operation name must match this method's name for Invoke to find its attribute.
            object[] results = this.Invoke("desvioCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Casts the deserialized respuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Forwards with a null userState.
        /// </summary>
        public void desvioCPEFerroviariaAsync(Auth auth, DesvioFerroviariaSolicitud solicitud) {
            this.desvioCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Background desvioCPEFerroviaria call. Its outcome goes only to
        /// desvioCPEFerroviariaCompletedHandler.
        /// </summary>
        public void desvioCPEFerroviariaAsync(Auth auth, DesvioFerroviariaSolicitud solicitud, object userState) {
            if ((this.desvioCPEFerroviariaOperationCompleted == null)) {
                this.desvioCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEFerroviariaOperationCompleted);
            }
            // The completion is posted through desvioCPEFerroviariaOperationCompleted, which
            // routes it to OndesvioCPEFerroviariaOperationCompleted.
            this.InvokeAsync("desvioCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.desvioCPEFerroviariaOperationCompleted, userState);
        }
        
        private void OndesvioCPEFerroviariaOperationCompleted(object arg) {
            // A null desvioCPEFerroviariaCompletedHandler discards the completion.
            if ((this.desvioCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Creates the desvio-specific args from the four completion values.
                this.desvioCPEFerroviariaCompletedHandler(this, new desvioCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// DG form of desvioCPEFerroviaria. It takes a DesvioFerroviariaDGSolicitud and maps to the
        /// DesvioCPEFerroviariaDGReq and DesvioCPEFerroviariaDGResp wrappers.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEFerroviariaDG", RequestElementName="DesvioCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioFerroviariaDGSolicitud solicitud) {
            // Invoke looks up the DG mapping by this exact name.
            object[] results = this.Invoke("desvioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // Same CartaPorteRespuesta result as the non-DG desvio.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Null-state overload.
        /// </summary>
        public void desvioCPEFerroviariaDGAsync(Auth auth, DesvioFerroviariaDGSolicitud solicitud) {
            this.desvioCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Routes its completion separately from the non-DG desvio, through its own callback field
        /// and handler.
        /// </summary>
        public void desvioCPEFerroviariaDGAsync(Auth auth, DesvioFerroviariaDGSolicitud solicitud, object userState) {
            if ((this.desvioCPEFerroviariaDGOperationCompleted == null)) {
                this.desvioCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEFerroviariaDGOperationCompleted);
            }
            // Sends asynchronously. Errors surface only in the completion.
            this.InvokeAsync("desvioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.desvioCPEFerroviariaDGOperationCompleted, userState);
        }
        
        private void OndesvioCPEFerroviariaDGOperationCompleted(object arg) {
            // A null desvioCPEFerroviariaDGCompletedHandler discards the completion.
            if ((this.desvioCPEFerroviariaDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Forwards the completion to desvioCPEFerroviariaDGCompletedHandler in its own
                // args type.
                this.desvioCPEFerroviariaDGCompletedHandler(this, new desvioCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Road DG desvio call that sends a DesvioAutomotorDGSolicitud inside
        /// DesvioCPEAutomotorDGReq and blocks for the CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEAutomotorDG", RequestElementName="DesvioCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioAutomotorDGSolicitud solicitud) {
            // The name string must track the method name exactly.
            object[] results = this.Invoke("desvioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // Returns the respuesta from slot 0.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Passes a null userState.
        /// </summary>
        public void desvioCPEAutomotorDGAsync(Auth auth, DesvioAutomotorDGSolicitud solicitud) {
            this.desvioCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Background road DG desvio. The result is delivered on the context captured when the call
        /// starts.
        /// </summary>
        public void desvioCPEAutomotorDGAsync(Auth auth, DesvioAutomotorDGSolicitud solicitud, object userState) {
            if ((this.desvioCPEAutomotorDGOperationCompleted == null)) {
                this.desvioCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEAutomotorDGOperationCompleted);
            }
            // Same argument array as the synchronous path.
            this.InvokeAsync("desvioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.desvioCPEAutomotorDGOperationCompleted, userState);
        }
        
        private void OndesvioCPEAutomotorDGOperationCompleted(object arg) {
            // A null desvioCPEAutomotorDGCompletedHandler discards the completion.
            if ((this.desvioCPEAutomotorDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Packs Results, Error, Cancelled and UserState into
                // desvioCPEAutomotorDGCompletedEventArgs.
                this.desvioCPEAutomotorDGCompletedHandler(this, new desvioCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Synchronous final confirmation for rail, which sends a ConfirmacionFerroviariaSolicitud.
        /// A SoapException here means the server rejected the request, not that a
        /// CartaPorteRespuesta was returned.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEFerroviaria", RequestElementName="ConfirmacionDefinitivaCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionFerroviariaSolicitud solicitud) {
            // Invoke resolves the confirmacionDefinitivaCPEFerroviaria mapping by this name.
            object[] results = this.Invoke("confirmacionDefinitivaCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Slot 0 is the parsed confirmation reply.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Null-state overload.
        /// </summary>
        public void confirmacionDefinitivaCPEFerroviariaAsync(Auth auth, ConfirmacionFerroviariaSolicitud solicitud) {
            this.confirmacionDefinitivaCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Background confirmation. The caller learns the outcome only from
        /// confirmacionDefinitivaCPEFerroviariaCompletedHandler.
        /// </summary>
        public void confirmacionDefinitivaCPEFerroviariaAsync(Auth auth, ConfirmacionFerroviariaSolicitud solicitud, object userState) {
            if ((this.confirmacionDefinitivaCPEFerroviariaOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEFerroviariaOperationCompleted);
            }
            // The request is serialized just as in the blocking call.
            this.InvokeAsync("confirmacionDefinitivaCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEFerroviariaOperationCompleted, userState);
        }
        
        private void OnconfirmacionDefinitivaCPEFerroviariaOperationCompleted(object arg) {
            // A null confirmacionDefinitivaCPEFerroviariaCompletedHandler discards the completion.
            if ((this.confirmacionDefinitivaCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Delivers the confirmation completion, including any Error, in its typed args.
                this.confirmacionDefinitivaCPEFerroviariaCompletedHandler(this, new confirmacionDefinitivaCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// DG form of the rail final confirmation. It takes a ConfirmacionFerroviariaDGSolicitud
        /// and maps to the ConfirmacionDefinitivaCPEFerroviariaDGReq and
        /// ConfirmacionDefinitivaCPEFerroviariaDGResp wrappers.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEFerroviariaDG", RequestElementName="ConfirmacionDefinitivaCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionFerroviariaDGSolicitud solicitud) {
            // The name must include the DG suffix to select this mapping.
            object[] results = this.Invoke("confirmacionDefinitivaCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // Casts the respuesta to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Forwards with no userState.
        /// </summary>
        public void confirmacionDefinitivaCPEFerroviariaDGAsync(Auth auth, ConfirmacionFerroviariaDGSolicitud solicitud) {
            this.confirmacionDefinitivaCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Starts the DG confirmation in the background. The completion goes to
        /// OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted.
        /// </summary>
        public void confirmacionDefinitivaCPEFerroviariaDGAsync(Auth auth, ConfirmacionFerroviariaDGSolicitud solicitud, object userState) {
            // Built on first use and reused afterwards, like the other callback fields.
            if ((this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted);
            }
            // userState passes through to the handler and to CancelAsync matching.
            this.InvokeAsync("confirmacionDefinitivaCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted, userState);
        }
        
        private void OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted(object arg) {
            // A null confirmacionDefinitivaCPEFerroviariaDGCompletedHandler discards the completion, including a failed confirmation, which the caller
            // would then never see.
            if ((this.confirmacionDefinitivaCPEFerroviariaDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the DG confirmation handler with the raw Results array, Error, Cancelled
                // flag and UserState.
                this.confirmacionDefinitivaCPEFerroviariaDGCompletedHandler(this, new confirmacionDefinitivaCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
