/*
 * Exposes operations of the remote wscpe SOAP service as methods on the client proxy CpeService.
 * They cover detail queries for rail, road, emission-at-destination and pipeline waybills, plus
 * destination changes, return to origin and diversions. Each synchronous method hands its Auth and
 * request object to Invoke under the operation name, which serializes them into a wrapped literal
 * SOAP body, posts it and returns the deserialized reply as the first array element. Most
 * operations also have an Async pair that starts the same exchange without blocking, through a
 * per-operation SendOrPostCallback created on first use. When the exchange ends, a private handler
 * wraps the outcome in operation-specific event args and raises the matching Completed event, if
 * any handler is attached.
 */
namespace WSAFIPFEC.CPE2TEST {
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEFerroviariaDG", RequestElementName="ConsultarCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaDGRespuesta consultarCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarFerroviariaDGSolicitud solicitud) {
            // Values are bound to the declared parameters by position, so the array must list auth
            // before solicitud exactly as the method signature does. A SOAP fault from the service
            // makes Invoke throw a SoapException instead of returning, and network failures
            // surface as a WebException, so no partial result ever reaches the return line.
            object[] results = this.Invoke("consultarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // The wrapped ConsultarCPEFerroviariaDGResp element carries a single return value, the
            // unqualified "respuesta" element named by the return attribute, so only index 0 is
            // read and cast to the typed reply.
            return ((DetalleFerroviariaDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEFerroviariaDGAsync(Auth auth, ConsultarFerroviariaDGSolicitud solicitud) {
            // Passing null as userState means the Completed handler gets no token to tell this
            // call apart from other overlapping calls, and the call cannot be targeted
            // individually with CancelAsync(userState).
            this.consultarCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEFerroviariaDGAsync(Auth auth, ConsultarFerroviariaDGSolicitud solicitud, object userState) {
            // The delegate is built on first use and kept in the field, so every later async call
            // of this operation reuses the same callback instead of creating a new one.
            if ((this.consultarCPEFerroviariaDGOperationCompleted == null)) {
                this.consultarCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEFerroviariaDGOperationCompleted);
            }
            // InvokeAsync returns at once while the HTTP exchange runs in the background.
            // Completion is posted through the synchronization context current when the call
            // started, so in a UI application the handler below runs on the starting thread.
            // userState travels unchanged to the event args.
            this.InvokeAsync("consultarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives the framework's completion object once per finished async call and turns that
        /// untyped callback into the typed consultarCPEFerroviariaDGCompleted event.
        /// </summary>
        private void OnconsultarCPEFerroviariaDGOperationCompleted(object arg) {
            // With no subscriber the outcome, including any error, is discarded, so callers must
            // attach the event before starting the Async call to observe the result.
            if ((this.consultarCPEFerroviariaDGCompleted != null)) {
                // The framework passes an InvokeCompletedEventArgs to this callback, which is why
                // the object argument can be cast to it directly.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are forwarded as they are. When Error is
                // set or Cancelled is true, the results array carries no valid response, so
                // handlers should check those two members first.
                this.consultarCPEFerroviariaDGCompleted(this, new consultarCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEAutomotorDG", RequestElementName="ConsultarCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorDGRespuesta consultarCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarAutomotorDGSolicitud solicitud) {
            // Invoke finds the SOAP metadata for the call by this string, which must equal the C#
            // method name. Renaming the method without changing the string makes the call fail at
            // run time rather than at compile time.
            object[] results = this.Invoke("consultarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // The serializer reads the respuesta element out of the ConsultarCPEAutomotorDGResp
            // wrapper named in the attribute, and that value is what gets cast to
            // DetalleAutomotorDGRespuesta here.
            return ((DetalleAutomotorDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEAutomotorDGAsync(Auth auth, ConsultarAutomotorDGSolicitud solicitud) {
            // Forwards to the three-argument overload, so both entry points share one place where
            // the callback is set up.
            this.consultarCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEAutomotorDGAsync(Auth auth, ConsultarAutomotorDGSolicitud solicitud, object userState) {
            // Each operation keeps its own callback field and handler, so completions of different
            // operations never reach each other's events, even when they run at the same time.
            if ((this.consultarCPEAutomotorDGOperationCompleted == null)) {
                this.consultarCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEAutomotorDGOperationCompleted);
            }
            // The operation name and argument array mirror the synchronous call exactly; only the
            // way the result comes back differs.
            this.InvokeAsync("consultarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Same bridging as the rail query handler, but it raises consultarCPEAutomotorDGCompleted.
        /// </summary>
        private void OnconsultarCPEAutomotorDGOperationCompleted(object arg) {
            // Without a subscriber, a finished road query and any error it produced are dropped.
            if ((this.consultarCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The untyped Results array goes to the consultarCPEAutomotorDGCompletedEventArgs
                // constructor, which is built from the same four values as every other operation's
                // event args.
                this.consultarCPEAutomotorDGCompleted(this, new consultarCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEEmisionDestinoDG", RequestElementName="ConsultarCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleEmisionDestinoDGRespuesta consultarCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarEmisionDestinoDGSolicitud solicitud) {
            // The request is wrapped in ConsultarCPEEmisionDestinoDGReq. The auth and solicitud
            // child elements are written without a namespace prefix because each parameter's
            // XmlElement attribute sets an unqualified form.
            object[] results = this.Invoke("consultarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // A cast failure here would mean the reply did not match
            // DetalleEmisionDestinoDGRespuesta; the serializer otherwise yields that type for the
            // respuesta element.
            return ((DetalleEmisionDestinoDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEEmisionDestinoDGAsync(Auth auth, ConsultarEmisionDestinoDGSolicitud solicitud) {
            // A null userState leaves the Completed handler without a per-call token.
            this.consultarCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEEmisionDestinoDGAsync(Auth auth, ConsultarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The lazy initialization runs only on the first async call of this operation;
            // afterwards the cached delegate is reused.
            if ((this.consultarCPEEmisionDestinoDGOperationCompleted == null)) {
                this.consultarCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEEmisionDestinoDGOperationCompleted);
            }
            // The method returns before the reply arrives; the result is only available through
            // consultarCPEEmisionDestinoDGCompleted.
            this.InvokeAsync("consultarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Converts the completion object into consultarCPEEmisionDestinoDGCompletedEventArgs and
        /// raises the event.
        /// </summary>
        private void OnconsultarCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.consultarCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The sender passed to handlers is this proxy instance, so a handler can reach the
                // same client to chain another call.
                this.consultarCPEEmisionDestinoDGCompleted(this, new consultarCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEDuctos", RequestElementName="ConsultarCPEDuctosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEDuctosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleDuctosDGRespuesta consultarCPEDuctos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarDuctosSolicitud solicitud) {
            // The naming differs here: the operation name has no DG suffix, but the reply type is
            // DetalleDuctosDGRespuesta and the request type is ConsultarDuctosSolicitud. The
            // string still has to match the method name consultarCPEDuctos exactly.
            object[] results = this.Invoke("consultarCPEDuctos", new object[] {
                        auth,
                        solicitud});
            // The respuesta element from ConsultarCPEDuctosResp is the only returned value, hence
            // index 0.
            return ((DetalleDuctosDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEDuctosAsync(Auth auth, ConsultarDuctosSolicitud solicitud) {
            // Delegates with a null state to the overload below.
            this.consultarCPEDuctosAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEDuctosAsync(Auth auth, ConsultarDuctosSolicitud solicitud, object userState) {
            // The callback for the pipeline query is created once and then shared by all its async
            // calls.
            if ((this.consultarCPEDuctosOperationCompleted == null)) {
                this.consultarCPEDuctosOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEDuctosOperationCompleted);
            }
            // Starts the pipeline query in the background; the outcome comes back only through
            // consultarCPEDuctosCompleted.
            this.InvokeAsync("consultarCPEDuctos", new object[] {
                        auth,
                        solicitud}, this.consultarCPEDuctosOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises consultarCPEDuctosCompleted with the forwarded results, error, cancellation flag
        /// and user state.
        /// </summary>
        private void OnconsultarCPEDuctosOperationCompleted(object arg) {
            if ((this.consultarCPEDuctosCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The event args are built with the same four values used by every other handler.
                this.consultarCPEDuctosCompleted(this, new consultarCPEDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEFerroviaria", RequestElementName="NuevoDestinoDestinatarioCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioFerroviariaSolicitud solicitud) {
            // From this operation on, every operation in the class returns CartaPorteRespuesta, so
            // destination changes, returns and diversions can share one result-handling path. Only
            // the request type tells them apart, and here it is
            // NuevoDestinoDestinatarioFerroviariaSolicitud.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // The shared reply type means a wrong operation name would not show up as a cast
            // error, so the string above is the only thing selecting the remote action.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEFerroviariaAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaSolicitud solicitud) {
            // Forwards with no user state, like every other two-argument Async overload.
            this.nuevoDestinoDestinatarioCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEFerroviariaAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaSolicitud solicitud, object userState) {
            // The callback for this operation is built on first use and reused by later calls.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEFerroviariaOperationCompleted);
            }
            // The request goes out under nuevoDestinoDestinatarioCPEFerroviaria; completion
            // arrives through the cached callback.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Bridges completion of the rail destination change to its typed event.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEFerroviariaOperationCompleted(object arg) {
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Handlers receive nuevoDestinoDestinatarioCPEFerroviariaCompletedEventArgs
                // carrying the raw results array.
                this.nuevoDestinoDestinatarioCPEFerroviariaCompleted(this, new nuevoDestinoDestinatarioCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEFerroviariaDG", RequestElementName="NuevoDestinoDestinatarioCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud) {
            // This is the DG variant of the rail destination change. It differs only in the
            // request type NuevoDestinoDestinatarioFerroviariaDGSolicitud and the operation name,
            // so each variant needs its own method and cannot share the other's call.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // The reply is the same CartaPorteRespuesta as the non-DG variant.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEFerroviariaDGAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud) {
            // The null state leaves overlapping calls indistinguishable in the handler.
            this.nuevoDestinoDestinatarioCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEFerroviariaDGAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud, object userState) {
            // Cached delegate; created only on the first async call.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted);
            }
            // The operation name string must match the method name, which is why it carries the DG
            // suffix.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises nuevoDestinoDestinatarioCPEFerroviariaDGCompleted when a handler is attached and
        /// otherwise does nothing.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted(object arg) {
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error and Cancelled are forwarded, so a failed destination change surfaces in
                // the event rather than as an exception.
                this.nuevoDestinoDestinatarioCPEFerroviariaDGCompleted(this, new nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEAutomotorDG", RequestElementName="NuevoDestinoDestinatarioCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud) {
            // Road-transport destination change; the request is a
            // NuevoDestinoDestinatarioAutomotorDGSolicitud wrapped in
            // NuevoDestinoDestinatarioCPEAutomotorDGReq.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // Index 0 holds the deserialized respuesta element.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorDGAsync(Auth auth, NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud) {
            // Forwards to the overload below with a null state.
            this.nuevoDestinoDestinatarioCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorDGAsync(Auth auth, NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud, object userState) {
            // One delegate per operation, created lazily.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted);
            }
            // Starts the road destination change without blocking the caller.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Forwards completion data to nuevoDestinoDestinatarioCPEAutomotorDGCompleted.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted(object arg) {
            if ((this.nuevoDestinoDestinatarioCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The four completion values are passed through unchanged.
                this.nuevoDestinoDestinatarioCPEAutomotorDGCompleted(this, new nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEEmisionDestinoDG", RequestElementName="NuevoDestinoDestinatarioCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud) {
            // Destination change for an emission at destination, with request type
            // NuevoDestinoDestinatarioEmisionDestinoDGSolicitud and the shared CartaPorteRespuesta
            // reply.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Same single-value unwrap as every other synchronous method.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(Auth auth, NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud) {
            // A null userState is passed on to the full overload.
            this.nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(Auth auth, NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud, object userState) {
            // The delegate is built once and kept for later calls.
            if ((this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted);
            }
            // Background call; its result arrives only through the Completed event.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Turns the completion object into the typed event for this operation.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // UserState is the value given to the Async call, or null when the two-argument
                // overload was used.
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted(this, new nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEFerroviaria", RequestElementName="RegresoOrigenCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenFerroviariaSolicitud solicitud) {
            // Return-to-origin for a rail waybill; the RegresoOrigenFerroviariaSolicitud is sent
            // inside RegresoOrigenCPEFerroviariaReq.
            object[] results = this.Invoke("regresoOrigenCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // The outcome comes back as CartaPorteRespuesta, like the destination changes.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEFerroviariaAsync(Auth auth, RegresoOrigenFerroviariaSolicitud solicitud) {
            // Forwards with no state.
            this.regresoOrigenCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEFerroviariaAsync(Auth auth, RegresoOrigenFerroviariaSolicitud solicitud, object userState) {
            // This operation's completion callback is created once and cached.
            if ((this.regresoOrigenCPEFerroviariaOperationCompleted == null)) {
                this.regresoOrigenCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEFerroviariaOperationCompleted);
            }
            // Runs the return-to-origin request asynchronously under its own operation name.
            this.InvokeAsync("regresoOrigenCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises regresoOrigenCPEFerroviariaCompleted only when a handler is attached.
        /// </summary>
        private void OnregresoOrigenCPEFerroviariaOperationCompleted(object arg) {
            if ((this.regresoOrigenCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes on results, error, cancellation and state unchanged.
                this.regresoOrigenCPEFerroviariaCompleted(this, new regresoOrigenCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEFerroviaria", RequestElementName="DesvioCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioFerroviariaSolicitud solicitud) {
            // Rail diversion; it takes a DesvioFerroviariaSolicitud and returns the shared
            // CartaPorteRespuesta.
            object[] results = this.Invoke("desvioCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // The only return value sits at index 0.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void desvioCPEFerroviariaAsync(Auth auth, DesvioFerroviariaSolicitud solicitud) {
            // Two-argument overload; supplies a null state.
            this.desvioCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void desvioCPEFerroviariaAsync(Auth auth, DesvioFerroviariaSolicitud solicitud, object userState) {
            // One cached callback serves all async diversion calls.
            if ((this.desvioCPEFerroviariaOperationCompleted == null)) {
                this.desvioCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEFerroviariaOperationCompleted);
            }
            // Starts the diversion request in the background.
            this.InvokeAsync("desvioCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.desvioCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Bridges completion to desvioCPEFerroviariaCompleted.
        /// </summary>
        private void OndesvioCPEFerroviariaOperationCompleted(object arg) {
            if ((this.desvioCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // A failure arrives through Error in the event args, not as a thrown exception.
                this.desvioCPEFerroviariaCompleted(this, new desvioCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEFerroviariaDG", RequestElementName="DesvioCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioFerroviariaDGSolicitud solicitud) {
            // DG variant of the rail diversion, using DesvioFerroviariaDGSolicitud and the
            // operation name with the DG suffix.
            object[] results = this.Invoke("desvioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // Unwraps the single respuesta value into CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void desvioCPEFerroviariaDGAsync(Auth auth, DesvioFerroviariaDGSolicitud solicitud) {
            // Forwards with a null state.
            this.desvioCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void desvioCPEFerroviariaDGAsync(Auth auth, DesvioFerroviariaDGSolicitud solicitud, object userState) {
            // The delegate is created on the first async DG diversion and reused afterwards.
            if ((this.desvioCPEFerroviariaDGOperationCompleted == null)) {
                this.desvioCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEFerroviariaDGOperationCompleted);
            }
            // Sends the request without waiting for the reply.
            this.InvokeAsync("desvioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.desvioCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises desvioCPEFerroviariaDGCompleted when a handler is attached.
        /// </summary>
        private void OndesvioCPEFerroviariaDGOperationCompleted(object arg) {
            if ((this.desvioCPEFerroviariaDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed event args are built from the same four completion values.
                this.desvioCPEFerroviariaDGCompleted(this, new desvioCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEAutomotorDG", RequestElementName="DesvioCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioAutomotorDGSolicitud solicitud) {
            // Road diversion, sent as DesvioAutomotorDGSolicitud inside DesvioCPEAutomotorDGReq.
            // This operation is offered only as a blocking call, so callers that must not block
            // have to run it on their own worker.
            object[] results = this.Invoke("desvioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // Returns the deserialized respuesta element as CartaPorteRespuesta; faults have
            // already been thrown by Invoke.
            return ((CartaPorteRespuesta)(results[0]));
        }
    }
}
