/*
 * Wraps a set of remote SOAP operations as typed methods on the CpeService proxy, which derives
 * from SoapHttpClientProtocol. Each operation has a blocking method that hands auth and solicitud
 * to Invoke and casts the first element of the returned array. It also has two async overloads
 * that pass the same arguments to InvokeAsync with a lazily built SendOrPostCallback. When an
 * async call ends, the matching On...OperationCompleted method turns the untyped callback argument
 * into typed event args and raises that operation's handler field if it is set. The name string
 * given to Invoke or InvokeAsync must equal the proxy method carrying the
 * SoapDocumentMethodAttribute, because that name is how the SOAP action and element names are
 * looked up.
 */
namespace WSAFIPFEC.CPE {
    using System.Xml.Serialization;
    using System.CodeDom.Compiler;
    using System.ComponentModel;
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Web.Services.Description;
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// Blocking call. With Literal use and Wrapped style, auth and solicitud are written as
        /// unqualified child elements named after the parameters, inside a
        /// ConfirmacionDefinitivaCPEFerroviariaDGReq element. The reply's unqualified respuesta
        /// element, inside ConfirmacionDefinitivaCPEFerroviariaDGResp, is read back as
        /// CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEFerroviariaDG", RequestElementName="ConfirmacionDefinitivaCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionFerroviariaDGSolicitud solicitud) {
            // Invoke sends the request on the calling thread and waits for the reply. A SOAP fault
            // or a transport failure surfaces as an exception here rather than as a response
            // object.
            object[] results = this.Invoke("confirmacionDefinitivaCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // The return value sits at index 0 because the operation declares no out or ref
            // parameters. A null element passes the cast as null, so callers should check the
            // reply before using it.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Convenience overload. Passing null as userState means the completion event carries no
        /// token, so overlapping calls of this operation cannot be told apart in the handler.
        /// </summary>
        public void confirmacionDefinitivaCPEFerroviariaDGAsync(Auth auth, ConfirmacionFerroviariaDGSolicitud solicitud) {
            this.confirmacionDefinitivaCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        public void confirmacionDefinitivaCPEFerroviariaDGAsync(Auth auth, ConfirmacionFerroviariaDGSolicitud solicitud, object userState) {
            // The callback delegate is built on the first async call and stored in a field, so
            // later calls reuse the same SendOrPostCallback instead of allocating one per call.
            if ((this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted);
            }
            // InvokeAsync returns at once. When the call ends, the stored callback receives an
            // InvokeCompletedEventArgs, posted through the synchronization context that was
            // current when this method was called, such as a UI thread.
            this.InvokeAsync("confirmacionDefinitivaCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion bridge: converts the base class's untyped callback argument into the typed
        /// event for this one operation.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted(object arg) {
            // With no handler subscribed, the completion is discarded without notice, including
            // any error or cancellation.
            if ((this.confirmacionDefinitivaCPEFerroviariaDGCompletedHandler != null)) {
                // InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast matches
                // what the base class passes in.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are passed through unchanged, and the
                // sender is this proxy instance. How Results is exposed to subscribers is up to
                // the typed event args.
                this.confirmacionDefinitivaCPEFerroviariaDGCompletedHandler(this, new confirmacionDefinitivaCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Same wire shape as the ferroviaria confirmation, but the body is a
        /// ConfirmacionDefinitivaCPEAutomotorDGReq element carrying a
        /// ConfirmacionAutomotorDGSolicitud. The action, request and response element names and the
        /// namespace must match the service's contract.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEAutomotorDG", RequestElementName="ConfirmacionDefinitivaCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionAutomotorDGSolicitud solicitud) {
            // This string must equal this method's own name. Invoke finds the attribute metadata
            // by that name, so renaming the method without updating the string breaks the call at
            // run time.
            object[] results = this.Invoke("confirmacionDefinitivaCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // Index 0 again holds the unwrapped respuesta element, already deserialized as
            // CartaPorteRespuesta by the serializer.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Delegates to the three-argument overload with a null userState.
        /// </summary>
        public void confirmacionDefinitivaCPEAutomotorDGAsync(Auth auth, ConfirmacionAutomotorDGSolicitud solicitud) {
            this.confirmacionDefinitivaCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        public void confirmacionDefinitivaCPEAutomotorDGAsync(Auth auth, ConfirmacionAutomotorDGSolicitud solicitud, object userState) {
            // Lazy creation keeps one callback per operation for the lifetime of this proxy
            // instance.
            if ((this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted);
            }
            // The argument array order, auth then solicitud, must follow the method's parameter
            // order, because positions in the array are mapped onto the declared parameters when
            // the request is serialized.
            this.InvokeAsync("confirmacionDefinitivaCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Each operation has its own callback field and handler field, so completions of different
        /// operations never reach each other's subscribers.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted(object arg) {
            if ((this.confirmacionDefinitivaCPEAutomotorDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // UserState is the object given to the three-argument overload, or null when the
                // two-argument overload was used.
                this.confirmacionDefinitivaCPEAutomotorDGCompletedHandler(this, new confirmacionDefinitivaCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Confirmation for the ductos DG case. It takes a ConfirmacionDuctosDGSolicitud and, like
        /// the other confirmations, replies with CartaPorteRespuesta under the respuesta element.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEDuctosDG", RequestElementName="ConfirmacionDefinitivaCPEDuctosDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEDuctosDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEDuctosDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionDuctosDGSolicitud solicitud) {
            // Blocks until the reply arrives or the proxy's Timeout elapses. A timeout surfaces as
            // an exception, not as a null result.
            object[] results = this.Invoke("confirmacionDefinitivaCPEDuctosDG", new object[] {
                        auth,
                        solicitud});
            // The cast type must stay the same as the declared return type, because the serializer
            // builds the object from that declared type.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// The two-argument form is enough when only one call of this operation is outstanding at a
        /// time.
        /// </summary>
        public void confirmacionDefinitivaCPEDuctosDGAsync(Auth auth, ConfirmacionDuctosDGSolicitud solicitud) {
            this.confirmacionDefinitivaCPEDuctosDGAsync(auth, solicitud, null);
        }
        
        public void confirmacionDefinitivaCPEDuctosDGAsync(Auth auth, ConfirmacionDuctosDGSolicitud solicitud, object userState) {
            // The check and assignment happen on the caller's thread before the call is queued, so
            // the callback exists before any completion can be posted.
            if ((this.confirmacionDefinitivaCPEDuctosDGOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEDuctosDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEDuctosDGOperationCompleted);
            }
            // The operation name, the argument array and the stored callback are passed together.
            // The base class uses the name to find the same metadata the blocking method uses.
            this.InvokeAsync("confirmacionDefinitivaCPEDuctosDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEDuctosDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs on the posted context once the ductos DG confirmation finishes, whether it
        /// succeeded, failed or was cancelled.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEDuctosDGOperationCompleted(object arg) {
            if ((this.confirmacionDefinitivaCPEDuctosDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error and Cancelled are forwarded as reported, so a subscriber must inspect them
                // before trusting Results.
                this.confirmacionDefinitivaCPEDuctosDGCompletedHandler(this, new confirmacionDefinitivaCPEDuctosDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Query operation: the request wrapper is ConsultaCPEFerroviariaPorNroOperativoReq, and
        /// the reply is read as CartaPorteFerroviariaResumenRespuesta rather than the
        /// CartaPorteRespuesta used by the confirmations and edits.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultaCPEFerroviariaPorNroOperativo", RequestElementName="ConsultaCPEFerroviariaPorNroOperativoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultaCPEFerroviariaPorNroOperativoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteFerroviariaResumenRespuesta consultaCPEFerroviariaPorNroOperativo([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud) {
            // Same call pattern as the other operations. Only the name string and the request type
            // differ.
            object[] results = this.Invoke("consultaCPEFerroviariaPorNroOperativo", new object[] {
                        auth,
                        solicitud});
            // The cast targets the summary reply type. If the declared return type changes, this
            // cast must change with it.
            return ((CartaPorteFerroviariaResumenRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Passes null as userState to the full overload.
        /// </summary>
        public void consultaCPEFerroviariaPorNroOperativoAsync(Auth auth, ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud) {
            this.consultaCPEFerroviariaPorNroOperativoAsync(auth, solicitud, null);
        }
        
        public void consultaCPEFerroviariaPorNroOperativoAsync(Auth auth, ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud, object userState) {
            // First use creates the callback, and every later query call reuses it.
            if ((this.consultaCPEFerroviariaPorNroOperativoOperationCompleted == null)) {
                this.consultaCPEFerroviariaPorNroOperativoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultaCPEFerroviariaPorNroOperativoOperationCompleted);
            }
            // Queues the query and returns immediately. The result is delivered only through the
            // completion handler.
            this.InvokeAsync("consultaCPEFerroviariaPorNroOperativo", new object[] {
                        auth,
                        solicitud}, this.consultaCPEFerroviariaPorNroOperativoOperationCompleted, userState);
        }
        
        /// <summary>
        /// Converts the base class completion into
        /// consultaCPEFerroviariaPorNroOperativoCompletedEventArgs for subscribers.
        /// </summary>
        private void OnconsultaCPEFerroviariaPorNroOperativoOperationCompleted(object arg) {
            if ((this.consultaCPEFerroviariaPorNroOperativoCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The sender argument is this proxy, so one handler can serve several proxy
                // instances and still tell them apart.
                this.consultaCPEFerroviariaPorNroOperativoCompletedHandler(this, new consultaCPEFerroviariaPorNroOperativoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Edit operation for the ferroviaria case. It sends an EditarActivaFerroviariaSolicitud
        /// inside EditarCPEFerroviariaReq and reads the respuesta element as CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEFerroviaria", RequestElementName="EditarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaFerroviariaSolicitud solicitud) {
            // The name string ties this call to the attribute above. It must match the method name
            // exactly, including case.
            object[] results = this.Invoke("editarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Returns the deserialized reply at index 0 of the results array.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Forwards to the three-argument overload with no caller token.
        /// </summary>
        public void editarCPEFerroviariaAsync(Auth auth, EditarActivaFerroviariaSolicitud solicitud) {
            this.editarCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        public void editarCPEFerroviariaAsync(Auth auth, EditarActivaFerroviariaSolicitud solicitud, object userState) {
            // Lazily builds and caches the completion callback for this edit operation.
            if ((this.editarCPEFerroviariaOperationCompleted == null)) {
                this.editarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEFerroviariaOperationCompleted);
            }
            // Runs the edit in the background. Completion is posted back through the captured
            // context to the callback stored above.
            this.InvokeAsync("editarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the edit's completion event only when a handler is attached.
        /// </summary>
        private void OneditarCPEFerroviariaOperationCompleted(object arg) {
            if ((this.editarCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps the four completion values in editarCPEFerroviariaCompletedEventArgs and
                // passes them to the handler with this proxy as sender.
                this.editarCPEFerroviariaCompletedHandler(this, new editarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// DG variant of the ferroviaria edit. It uses EditarActivaDGFerroviariaSolicitud and the
        /// EditarCPEDGFerroviariaReq and EditarCPEDGFerroviariaResp elements.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGFerroviaria", RequestElementName="EditarCPEDGFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGFerroviariaSolicitud solicitud) {
            // Blocking send of auth and solicitud under the editarCPEDGFerroviaria operation name.
            object[] results = this.Invoke("editarCPEDGFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Element 0 is the CartaPorteRespuesta built from the respuesta element.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Null userState variant of the async call.
        /// </summary>
        public void editarCPEDGFerroviariaAsync(Auth auth, EditarActivaDGFerroviariaSolicitud solicitud) {
            this.editarCPEDGFerroviariaAsync(auth, solicitud, null);
        }
        
        public void editarCPEDGFerroviariaAsync(Auth auth, EditarActivaDGFerroviariaSolicitud solicitud, object userState) {
            // The callback field is filled once and reused by every later call on this instance.
            if ((this.editarCPEDGFerroviariaOperationCompleted == null)) {
                this.editarCPEDGFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGFerroviariaOperationCompleted);
            }
            // Queues the DG ferroviaria edit and returns without waiting.
            this.InvokeAsync("editarCPEDGFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion bridge for the DG ferroviaria edit.
        /// </summary>
        private void OneditarCPEDGFerroviariaOperationCompleted(object arg) {
            if ((this.editarCPEDGFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Subscribers receive editarCPEDGFerroviariaCompletedEventArgs carrying the reply,
                // any error, the cancel flag and the caller's token.
                this.editarCPEDGFerroviariaCompletedHandler(this, new editarCPEDGFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// DG edit for the automotor case, taking an EditarActivaDGAutomotorSolicitud and replying
        /// with CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGAutomotor", RequestElementName="EditarCPEDGAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGAutomotorSolicitud solicitud) {
            // Sends the request synchronously under the editarCPEDGAutomotor operation name.
            object[] results = this.Invoke("editarCPEDGAutomotor", new object[] {
                        auth,
                        solicitud});
            // Casts the single result to the declared reply type.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Two-argument form that supplies null as the token.
        /// </summary>
        public void editarCPEDGAutomotorAsync(Auth auth, EditarActivaDGAutomotorSolicitud solicitud) {
            this.editarCPEDGAutomotorAsync(auth, solicitud, null);
        }
        
        public void editarCPEDGAutomotorAsync(Auth auth, EditarActivaDGAutomotorSolicitud solicitud, object userState) {
            // Creates the completion callback on first use only.
            if ((this.editarCPEDGAutomotorOperationCompleted == null)) {
                this.editarCPEDGAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGAutomotorOperationCompleted);
            }
            // Starts the automotor DG edit asynchronously, with the shared callback and the
            // caller's token.
            this.InvokeAsync("editarCPEDGAutomotor", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Fires only when editarCPEDGAutomotorCompletedHandler is set. Otherwise the outcome is
        /// dropped.
        /// </summary>
        private void OneditarCPEDGAutomotorOperationCompleted(object arg) {
            if ((this.editarCPEDGAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Forwards the base completion values to the typed automotor DG edit event.
                this.editarCPEDGAutomotorCompletedHandler(this, new editarCPEDGAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// DG edit for the ductos case. The request wrapper is EditarCPEDGDuctosReq, carrying an
        /// EditarActivaDGDuctosSolicitud.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGDuctos", RequestElementName="EditarCPEDGDuctosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGDuctosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGDuctos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGDuctosSolicitud solicitud) {
            // Blocking call under the editarCPEDGDuctos name, with the arguments in parameter
            // order.
            object[] results = this.Invoke("editarCPEDGDuctos", new object[] {
                        auth,
                        solicitud});
            // Returns the CartaPorteRespuesta at index 0.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Null-token convenience overload.
        /// </summary>
        public void editarCPEDGDuctosAsync(Auth auth, EditarActivaDGDuctosSolicitud solicitud) {
            this.editarCPEDGDuctosAsync(auth, solicitud, null);
        }
        
        public void editarCPEDGDuctosAsync(Auth auth, EditarActivaDGDuctosSolicitud solicitud, object userState) {
            // Lazily creates the ductos DG edit callback and keeps it for reuse.
            if ((this.editarCPEDGDuctosOperationCompleted == null)) {
                this.editarCPEDGDuctosOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGDuctosOperationCompleted);
            }
            // Queues the ductos DG edit. The reply arrives through the callback, not as a return
            // value.
            this.InvokeAsync("editarCPEDGDuctos", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGDuctosOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion bridge for the ductos DG edit.
        /// </summary>
        private void OneditarCPEDGDuctosOperationCompleted(object arg) {
            if ((this.editarCPEDGDuctosCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds editarCPEDGDuctosCompletedEventArgs from the four values reported by the
                // base class.
                this.editarCPEDGDuctosCompletedHandler(this, new editarCPEDGDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Edit of an already confirmed carta de porte for the ferroviaria case. It sends
        /// EditarCPEConfirmadaFerroviariaSolicitud inside EditarCPEConfirmadaFerroviariaReq.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaFerroviaria", RequestElementName="EditarCPEConfirmadaFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEConfirmadaFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaFerroviariaSolicitud solicitud) {
            // Synchronous send under the editarCPEConfirmadaFerroviaria name. The string must stay
            // in step with the method name.
            object[] results = this.Invoke("editarCPEConfirmadaFerroviaria", new object[] {
                        auth,
                        solicitud});
            // The reply is read as the same CartaPorteRespuesta type used by the other edits.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Forwards with a null userState.
        /// </summary>
        public void editarCPEConfirmadaFerroviariaAsync(Auth auth, EditarCPEConfirmadaFerroviariaSolicitud solicitud) {
            this.editarCPEConfirmadaFerroviariaAsync(auth, solicitud, null);
        }
        
        public void editarCPEConfirmadaFerroviariaAsync(Auth auth, EditarCPEConfirmadaFerroviariaSolicitud solicitud, object userState) {
            // The callback is built once per proxy instance for this operation.
            if ((this.editarCPEConfirmadaFerroviariaOperationCompleted == null)) {
                this.editarCPEConfirmadaFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEConfirmadaFerroviariaOperationCompleted);
            }
            // Starts the confirmed-edit call in the background, with the stored callback.
            this.InvokeAsync("editarCPEConfirmadaFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEConfirmadaFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the confirmed-edit completion event when a handler is attached.
        /// </summary>
        private void OneditarCPEConfirmadaFerroviariaOperationCompleted(object arg) {
            if ((this.editarCPEConfirmadaFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes Results, Error, Cancelled and UserState through to
                // editarCPEConfirmadaFerroviariaCompletedEventArgs.
                this.editarCPEConfirmadaFerroviariaCompletedHandler(this, new editarCPEConfirmadaFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Authorization for the automotor case. The reply type is DetalleAutomotorRespuesta rather
        /// than CartaPorteRespuesta, and it is still read from the respuesta element inside
        /// AutorizarCPEAutomotorResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEAutomotor", RequestElementName="AutorizarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorRespuesta autorizarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarAutomotorSolicitud solicitud) {
            // Sends AutorizarAutomotorSolicitud with auth and waits for the reply.
            object[] results = this.Invoke("autorizarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The cast targets DetalleAutomotorRespuesta. It has to match the declared return
            // type, or the cast throws InvalidCastException.
            return ((DetalleAutomotorRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Null-token overload of the automotor authorization.
        /// </summary>
        public void autorizarCPEAutomotorAsync(Auth auth, AutorizarAutomotorSolicitud solicitud) {
            this.autorizarCPEAutomotorAsync(auth, solicitud, null);
        }
        
        public void autorizarCPEAutomotorAsync(Auth auth, AutorizarAutomotorSolicitud solicitud, object userState) {
            // One callback per operation, created on the first async authorization.
            if ((this.autorizarCPEAutomotorOperationCompleted == null)) {
                this.autorizarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEAutomotorOperationCompleted);
            }
            // Queues the authorization and returns at once.
            this.InvokeAsync("autorizarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion bridge for the automotor authorization.
        /// </summary>
        private void OnautorizarCPEAutomotorOperationCompleted(object arg) {
            if ((this.autorizarCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Subscribers get autorizarCPEAutomotorCompletedEventArgs. Results holds the
                // DetalleAutomotorRespuesta when the call succeeded.
                this.autorizarCPEAutomotorCompletedHandler(this, new autorizarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// DG authorization for the automotor case. It takes AutorizarAutomotorDGSolicitud and
        /// returns DetalleAutomotorDGRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEAutomotorDG", RequestElementName="AutorizarCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorDGRespuesta autorizarCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarAutomotorDGSolicitud solicitud) {
            // Blocking send under the autorizarCPEAutomotorDG name.
            object[] results = this.Invoke("autorizarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // Reads the DG-specific detail reply from index 0.
            return ((DetalleAutomotorDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Supplies null as userState.
        /// </summary>
        public void autorizarCPEAutomotorDGAsync(Auth auth, AutorizarAutomotorDGSolicitud solicitud) {
            this.autorizarCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        public void autorizarCPEAutomotorDGAsync(Auth auth, AutorizarAutomotorDGSolicitud solicitud, object userState) {
            // Creates and caches this operation's callback on first use.
            if ((this.autorizarCPEAutomotorDGOperationCompleted == null)) {
                this.autorizarCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEAutomotorDGOperationCompleted);
            }
            // Starts the DG authorization asynchronously.
            this.InvokeAsync("autorizarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion bridge for the automotor DG authorization.
        /// </summary>
        private void OnautorizarCPEAutomotorDGOperationCompleted(object arg) {
            if ((this.autorizarCPEAutomotorDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Forwards the completion values to autorizarCPEAutomotorDGCompletedEventArgs with
                // this proxy as sender.
                this.autorizarCPEAutomotorDGCompletedHandler(this, new autorizarCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// DG authorization for the ductos case. It takes AutorizarDuctosDGSolicitud and replies
        /// with DetalleDuctosDGRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEDuctosDG", RequestElementName="AutorizarCPEDuctosDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEDuctosDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleDuctosDGRespuesta autorizarCPEDuctosDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarDuctosDGSolicitud solicitud) {
            // Synchronous call under the autorizarCPEDuctosDG name. The argument order follows the
            // parameter list.
            object[] results = this.Invoke("autorizarCPEDuctosDG", new object[] {
                        auth,
                        solicitud});
            // Casts the single result to DetalleDuctosDGRespuesta.
            return ((DetalleDuctosDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Forwards to the full overload with a null token.
        /// </summary>
        public void autorizarCPEDuctosDGAsync(Auth auth, AutorizarDuctosDGSolicitud solicitud) {
            this.autorizarCPEDuctosDGAsync(auth, solicitud, null);
        }
        
        public void autorizarCPEDuctosDGAsync(Auth auth, AutorizarDuctosDGSolicitud solicitud, object userState) {
            // Builds the completion callback from OnautorizarCPEDuctosDGOperationCompleted on
            // first use.
            if ((this.autorizarCPEDuctosDGOperationCompleted == null)) {
                this.autorizarCPEDuctosDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEDuctosDGOperationCompleted);
            }
            // Queues the ductos DG authorization. The outcome is delivered through the stored
            // callback with the caller's userState.
            this.InvokeAsync("autorizarCPEDuctosDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEDuctosDGOperationCompleted, userState);
        }
    }
}
