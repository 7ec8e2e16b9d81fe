/*
 * Client-side proxy operations for a SOAP web service, built on SoapHttpClientProtocol, covering
 * authorisation, query, destination change, return to origin, diversion, final confirmation and
 * editing requests. Each operation sends an Auth object and an operation-specific solicitud as a
 * document/literal wrapped SOAP message and returns the element named "respuesta" from the
 * response. Most operations come in three forms: a blocking method, an asynchronous overload
 * without user state that forwards to one with user state, and a private callback that turns the
 * framework's completion data into a typed event. The asynchronous forms share a per-operation
 * SendOrPostCallback field that is created lazily on first use and reused afterwards.
 * editarCPEAutomotor has the blocking and asynchronous entry points but no completion callback in
 * this class.
 */
namespace WSAFIPFEC.CPE2 {
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    /// <remarks/>
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEAutomotorDG", RequestElementName="AutorizarCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorDGRespuesta autorizarCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarAutomotorDGSolicitud solicitud) {
            // Invoke finds the operation's SOAP metadata by this string, so it must stay equal to
            // the name of the method carrying the SoapDocumentMethod attribute. The array elements
            // map positionally onto the method's parameters, so auth must come first and solicitud
            // second. The call blocks until the response arrives, and a SOAP fault returned by the
            // service is raised as a SoapException instead of a return value.
            object[] results = this.Invoke("autorizarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // With the wrapped parameter style the response wrapper holds a single "respuesta"
            // element, which is deserialized into results[0]; the cast gives it the declared
            // return type.
            return ((DetalleAutomotorDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorDGAsync(Auth auth, AutorizarAutomotorDGSolicitud solicitud) {
            // Forwarding null as userState means the completion event reports a null UserState, so
            // callers with several calls in flight should use the three-argument overload to tell
            // the results apart.
            this.autorizarCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorDGAsync(Auth auth, AutorizarAutomotorDGSolicitud solicitud, object userState) {
            // The completion delegate is built only on the first asynchronous call and then kept
            // in the field, so later calls reuse the same instance instead of allocating a new one
            // each time.
            if ((this.autorizarCPEAutomotorDGOperationCompleted == null)) {
                // The delegate points at the private completion method below, which is the only
                // place the generic completion data is converted into this operation's typed
                // event.
                this.autorizarCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEAutomotorDGOperationCompleted);
            }
            // InvokeAsync returns at once; when the exchange ends, the stored callback is posted
            // with the outcome, and the userState passed here comes back unchanged as UserState in
            // the event arguments.
            this.InvokeAsync("autorizarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives the framework's completion object for an autorizarCPEAutomotorDG call and
        /// raises the typed completion event for it.
        /// </summary>
        private void OnautorizarCPEAutomotorDGOperationCompleted(object arg) {
            // When no handler is attached, the outcome is dropped silently, including any Error
            // from the call, so callers that need to see failures must subscribe before starting
            // the call.
            if ((this.autorizarCPEAutomotorDGCompleted != null)) {
                // The cast holds because this method is registered only as the callback handed to
                // InvokeAsync, which supplies InvokeCompletedEventArgs.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are copied into the typed arguments so a
                // subscriber can check Error and Cancelled before reading the result; the sender
                // is this proxy instance.
                this.autorizarCPEAutomotorDGCompleted(this, new autorizarCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEDuctosDG", RequestElementName="AutorizarCPEDuctosDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEDuctosDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleDuctosDGRespuesta autorizarCPEDuctosDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarDuctosDGSolicitud solicitud) {
            // Same pattern as the automotor DG authorisation, but with the ductos DG request type;
            // the string must match the method name and the array order must match auth then
            // solicitud.
            object[] results = this.Invoke("autorizarCPEDuctosDG", new object[] {
                        auth,
                        solicitud});
            // The first and only element of results is the deserialized "respuesta", cast to
            // DetalleDuctosDGRespuesta.
            return ((DetalleDuctosDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEDuctosDGAsync(Auth auth, AutorizarDuctosDGSolicitud solicitud) {
            // Supplies a null user state, so concurrent ductos DG calls started through this
            // overload cannot be distinguished in their completion events.
            this.autorizarCPEDuctosDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEDuctosDGAsync(Auth auth, AutorizarDuctosDGSolicitud solicitud, object userState) {
            // Lazy creation of the cached completion delegate for this operation; it is assigned
            // once and then reused for every later asynchronous call.
            if ((this.autorizarCPEDuctosDGOperationCompleted == null)) {
                // Binds the delegate to the ductos DG completion method so results reach the typed
                // autorizarCPEDuctosDGCompleted event.
                this.autorizarCPEDuctosDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEDuctosDGOperationCompleted);
            }
            // Starts the request without blocking; the outcome arrives later through the cached
            // callback together with the given userState.
            this.InvokeAsync("autorizarCPEDuctosDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEDuctosDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Converts the generic completion data of a ductos DG authorisation into its typed event.
        /// </summary>
        private void OnautorizarCPEDuctosDGOperationCompleted(object arg) {
            // No subscriber means the result or error of the call is discarded.
            if ((this.autorizarCPEDuctosDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // All four completion values are passed through unchanged; the subscriber receives
                // this proxy as the sender.
                this.autorizarCPEDuctosDGCompleted(this, new autorizarCPEDuctosDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEEmisionDestinoDG", RequestElementName="AutorizarCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleEmisionDestinoDGRespuesta autorizarCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarEmisionDestinoDGSolicitud solicitud) {
            // Sends the emisión destino DG authorisation; the operation name string ties this call
            // to the attributes on this method, so renaming one without the other breaks the
            // lookup.
            object[] results = this.Invoke("autorizarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // results[0] carries the deserialized "respuesta" element, cast to
            // DetalleEmisionDestinoDGRespuesta.
            return ((DetalleEmisionDestinoDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEEmisionDestinoDGAsync(Auth auth, AutorizarEmisionDestinoDGSolicitud solicitud) {
            // Delegates with a null user state to the overload that does the actual work.
            this.autorizarCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEEmisionDestinoDGAsync(Auth auth, AutorizarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The callback field is filled on first use only, so repeated asynchronous calls share
            // one delegate.
            if ((this.autorizarCPEEmisionDestinoDGOperationCompleted == null)) {
                this.autorizarCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEEmisionDestinoDGOperationCompleted);
            }
            // Queues the request and returns immediately; completion is reported through the
            // callback with this userState.
            this.InvokeAsync("autorizarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Turns the framework's completion object for emisión destino DG into the typed event.
        /// </summary>
        private void OnautorizarCPEEmisionDestinoDGOperationCompleted(object arg) {
            // If nothing is subscribed the outcome, including any error, is not surfaced anywhere.
            if ((this.autorizarCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps Results, Error, Cancelled and UserState into the typed arguments and
                // raises the event with this proxy as sender.
                this.autorizarCPEEmisionDestinoDGCompleted(this, new autorizarCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEAutomotor", RequestElementName="ConsultarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorRespuesta consultarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarAutomotorSolicitud solicitud) {
            // Query operation: the same auth and solicitud pair is sent, here with a
            // ConsultarAutomotorSolicitud, and the call blocks until the response arrives.
            object[] results = this.Invoke("consultarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The query answer is the deserialized "respuesta" element, typed as
            // DetalleAutomotorRespuesta.
            return ((DetalleAutomotorRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEAutomotorAsync(Auth auth, ConsultarAutomotorSolicitud solicitud) {
            // Passes null as user state; use the other overload to correlate several outstanding
            // queries.
            this.consultarCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEAutomotorAsync(Auth auth, ConsultarAutomotorSolicitud solicitud, object userState) {
            // Builds the query completion delegate once and keeps it for later calls.
            if ((this.consultarCPEAutomotorOperationCompleted == null)) {
                this.consultarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEAutomotorOperationCompleted);
            }
            // Begins the query asynchronously; the result comes back through the cached callback
            // along with userState.
            this.InvokeAsync("consultarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.consultarCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the typed query completion event from the generic completion data.
        /// </summary>
        private void OnconsultarCPEAutomotorOperationCompleted(object arg) {
            // Without a subscriber the query result is discarded.
            if ((this.consultarCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Copies the four completion values into the typed arguments for the subscriber.
                this.consultarCPEAutomotorCompleted(this, new consultarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEAutomotor", RequestElementName="NuevoDestinoDestinatarioCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioAutomotorSolicitud solicitud) {
            // Requests a new destination and recipient; the returned element deserializes into
            // CartaPorteRespuesta, the response type shared by this and the later
            // return-to-origin, diversion, confirmation and editing operations.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // results[0] is the "respuesta" element cast to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorAsync(Auth auth, NuevoDestinoDestinatarioAutomotorSolicitud solicitud) {
            // Forwards with a null user state.
            this.nuevoDestinoDestinatarioCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorAsync(Auth auth, NuevoDestinoDestinatarioAutomotorSolicitud solicitud, object userState) {
            // First asynchronous call creates the completion delegate; afterwards the stored
            // instance is reused.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEAutomotorOperationCompleted);
            }
            // Starts the request; completion is posted through the cached callback and carries
            // userState back.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Converts the completion data for the new-destination request into its typed event.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEAutomotorOperationCompleted(object arg) {
            // The outcome is dropped if no handler is attached.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes Results, Error, Cancelled and UserState through unchanged.
                this.nuevoDestinoDestinatarioCPEAutomotorCompleted(this, new nuevoDestinoDestinatarioCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEAutomotor", RequestElementName="RegresoOrigenCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenAutomotorSolicitud solicitud) {
            // Return-to-origin request for the automotor variant; the operation name string and
            // the argument order must stay aligned with this method's name and parameters.
            object[] results = this.Invoke("regresoOrigenCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The response's "respuesta" element is cast to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEAutomotorAsync(Auth auth, RegresoOrigenAutomotorSolicitud solicitud) {
            // Null user state is supplied for callers that do not need to correlate completions.
            this.regresoOrigenCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEAutomotorAsync(Auth auth, RegresoOrigenAutomotorSolicitud solicitud, object userState) {
            // The completion delegate is created lazily and cached in its own field for this
            // operation.
            if ((this.regresoOrigenCPEAutomotorOperationCompleted == null)) {
                this.regresoOrigenCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEAutomotorOperationCompleted);
            }
            // Non-blocking start; the result and userState return through the cached callback.
            this.InvokeAsync("regresoOrigenCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the typed return-to-origin completion event.
        /// </summary>
        private void OnregresoOrigenCPEAutomotorOperationCompleted(object arg) {
            // Any result or error is lost when no subscriber is attached.
            if ((this.regresoOrigenCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps the four completion values for the subscriber, with this proxy as sender.
                this.regresoOrigenCPEAutomotorCompleted(this, new regresoOrigenCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEAutomotorDG", RequestElementName="RegresoOrigenCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenAutomotorDGSolicitud solicitud) {
            // Return-to-origin for the automotor DG variant, sending a
            // RegresoOrigenAutomotorDGSolicitud.
            object[] results = this.Invoke("regresoOrigenCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // Cast of the single result element to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEAutomotorDGAsync(Auth auth, RegresoOrigenAutomotorDGSolicitud solicitud) {
            // Forwards with a null user state.
            this.regresoOrigenCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEAutomotorDGAsync(Auth auth, RegresoOrigenAutomotorDGSolicitud solicitud, object userState) {
            // Creates the callback for this DG operation only once; later calls reuse it.
            if ((this.regresoOrigenCPEAutomotorDGOperationCompleted == null)) {
                this.regresoOrigenCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEAutomotorDGOperationCompleted);
            }
            // Queues the DG return-to-origin request and returns at once.
            this.InvokeAsync("regresoOrigenCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Turns the completion data of the DG return-to-origin call into its typed event.
        /// </summary>
        private void OnregresoOrigenCPEAutomotorDGOperationCompleted(object arg) {
            // No subscriber means the outcome is not reported.
            if ((this.regresoOrigenCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // All completion values are passed through to the typed arguments.
                this.regresoOrigenCPEAutomotorDGCompleted(this, new regresoOrigenCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEFerroviariaDG", RequestElementName="RegresoOrigenCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenFerroviariaDGSolicitud solicitud) {
            // Return-to-origin for the ferroviaria DG variant, with its own request type but the
            // shared CartaPorteRespuesta result.
            object[] results = this.Invoke("regresoOrigenCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // results[0] holds the "respuesta" element, cast to the declared type.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEFerroviariaDGAsync(Auth auth, RegresoOrigenFerroviariaDGSolicitud solicitud) {
            // Null user state forwarding overload.
            this.regresoOrigenCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEFerroviariaDGAsync(Auth auth, RegresoOrigenFerroviariaDGSolicitud solicitud, object userState) {
            // The delegate is cached after the first asynchronous call.
            if ((this.regresoOrigenCPEFerroviariaDGOperationCompleted == null)) {
                this.regresoOrigenCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEFerroviariaDGOperationCompleted);
            }
            // Starts the ferroviaria DG request asynchronously; the callback brings back the
            // outcome and userState.
            this.InvokeAsync("regresoOrigenCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the completion through regresoOrigenCPEFerroviariaDGCompletedHandler, so
        /// subscribers must attach to that member for this operation.
        /// </summary>
        private void OnregresoOrigenCPEFerroviariaDGOperationCompleted(object arg) {
            // Without anything attached to that member the outcome is discarded.
            if ((this.regresoOrigenCPEFerroviariaDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The four completion values are wrapped in the typed arguments for this
                // operation.
                this.regresoOrigenCPEFerroviariaDGCompletedHandler(this, new regresoOrigenCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEEmisionDestinoDG", RequestElementName="RegresoOrigenCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenEmisionDestinoDGSolicitud solicitud) {
            // Return-to-origin for the emisión destino DG variant; the string must match this
            // method's name for Invoke to find its metadata.
            object[] results = this.Invoke("regresoOrigenCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The single result is cast to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEEmisionDestinoDGAsync(Auth auth, RegresoOrigenEmisionDestinoDGSolicitud solicitud) {
            // Forwards with a null user state.
            this.regresoOrigenCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEEmisionDestinoDGAsync(Auth auth, RegresoOrigenEmisionDestinoDGSolicitud solicitud, object userState) {
            // One-time creation of this operation's completion delegate.
            if ((this.regresoOrigenCPEEmisionDestinoDGOperationCompleted == null)) {
                this.regresoOrigenCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEEmisionDestinoDGOperationCompleted);
            }
            // Starts the request without blocking; the callback later carries the outcome with
            // userState.
            this.InvokeAsync("regresoOrigenCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion is raised through regresoOrigenCPEEmisionDestinoDGCompletedHandler, which is
        /// where subscribers must attach.
        /// </summary>
        private void OnregresoOrigenCPEEmisionDestinoDGOperationCompleted(object arg) {
            // The outcome is dropped when no handler is attached there.
            if ((this.regresoOrigenCPEEmisionDestinoDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are copied into the typed arguments.
                this.regresoOrigenCPEEmisionDestinoDGCompletedHandler(this, new regresoOrigenCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEAutomotor", RequestElementName="DesvioCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioAutomotorSolicitud solicitud) {
            // Diversion request for the automotor variant, sending a DesvioAutomotorSolicitud with
            // the shared Auth object.
            object[] results = this.Invoke("desvioCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The response element is cast to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void desvioCPEAutomotorAsync(Auth auth, DesvioAutomotorSolicitud solicitud) {
            // Null user state forwarding overload.
            this.desvioCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void desvioCPEAutomotorAsync(Auth auth, DesvioAutomotorSolicitud solicitud, object userState) {
            // The diversion callback is created on first use and then reused.
            if ((this.desvioCPEAutomotorOperationCompleted == null)) {
                this.desvioCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEAutomotorOperationCompleted);
            }
            // Starts the diversion request and returns immediately.
            this.InvokeAsync("desvioCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.desvioCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the diversion completion through desvioCPEAutomotorCompletedHandler.
        /// </summary>
        private void OndesvioCPEAutomotorOperationCompleted(object arg) {
            // Nothing is reported if that member has no subscriber.
            if ((this.desvioCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The four completion values reach the subscriber unchanged.
                this.desvioCPEAutomotorCompletedHandler(this, new desvioCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEAutomotor", RequestElementName="ConfirmacionDefinitivaCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionAutomotorSolicitud solicitud) {
            // Final confirmation for the automotor variant; the request type is
            // ConfirmacionAutomotorSolicitud and the call blocks until answered or faulted.
            object[] results = this.Invoke("confirmacionDefinitivaCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // results[0] is cast to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorAsync(Auth auth, ConfirmacionAutomotorSolicitud solicitud) {
            // Forwards with a null user state.
            this.confirmacionDefinitivaCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorAsync(Auth auth, ConfirmacionAutomotorSolicitud solicitud, object userState) {
            // The confirmation callback is created lazily and cached.
            if ((this.confirmacionDefinitivaCPEAutomotorOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEAutomotorOperationCompleted);
            }
            // Non-blocking start of the confirmation; the outcome returns through the callback.
            this.InvokeAsync("confirmacionDefinitivaCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the confirmation completion through
        /// confirmacionDefinitivaCPEAutomotorCompletedHandler.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEAutomotorOperationCompleted(object arg) {
            // The outcome is discarded when no handler is attached to that member.
            if ((this.confirmacionDefinitivaCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Completion values are wrapped for the subscriber with this proxy as sender.
                this.confirmacionDefinitivaCPEAutomotorCompletedHandler(this, new confirmacionDefinitivaCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEAutomotor", RequestElementName="EditarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaAutomotorSolicitud solicitud) {
            // Edits an active automotor record using an EditarActivaAutomotorSolicitud; argument
            // order and operation name follow the same rules as the other operations.
            object[] results = this.Invoke("editarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The result element is cast to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEAutomotorAsync(Auth auth, EditarActivaAutomotorSolicitud solicitud) {
            // Forwards with a null user state.
            this.editarCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEAutomotorAsync(Auth auth, EditarActivaAutomotorSolicitud solicitud, object userState) {
            // The edit callback field is filled on first use and reused by later calls.
            if ((this.editarCPEAutomotorOperationCompleted == null)) {
                // The delegate is bound to OneditarCPEAutomotorOperationCompleted, the method that
                // receives this operation's completion data.
                this.editarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEAutomotorOperationCompleted);
            }
            // Starts the edit request asynchronously, passing the cached callback and userState so
            // the outcome can later be matched to this call.
            this.InvokeAsync("editarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.editarCPEAutomotorOperationCompleted, userState);
        }
    }
}
