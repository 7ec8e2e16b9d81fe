/*
 * Exposes twelve operations of a remote SOAP service as methods of the CpeService proxy. Four
 * query operations each return their own detail type, and eight operations that change a
 * destination, return a load to origin or divert it all return CartaPorteRespuesta. Each operation
 * has a blocking method that passes an Auth and a request object to Invoke and casts the first
 * result. Every operation except desvioCPEAutomotorDG also has an event-based trio: a short Async
 * overload that forwards a null user state, a full overload that creates a cached
 * SendOrPostCallback on first use and calls InvokeAsync, and a private completion method that
 * re-wraps the outcome and raises the public Completed event. The attributes fix the SOAPAction,
 * the wrapper element names and the namespace, and the parameters become unqualified elements
 * named after the C# parameters, so renaming a method or parameter changes the XML on the wire.
 */
namespace WSAFIPFEC.CPE2 {
    using System.Diagnostics;
    using System.Xml.Serialization;
    using System.Web.Services.Protocols;
    using System.ComponentModel;
    using System.Web.Services;
    
    
    /// <remarks/>
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEFerroviariaDG", RequestElementName="ConsultarCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaDGRespuesta consultarCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarFerroviariaDGSolicitud solicitud) {
            // Invoke looks this method up by the given name, reads its SoapDocumentMethod
            // attribute to wrap auth and solicitud (in this array order) in a
            // ConsultarCPEFerroviariaDGReq element, posts it to Url and blocks until the reply
            // arrives. A SOAP fault surfaces here as an exception, not as a return value, and the
            // string must match the method name exactly.
            object[] results = this.Invoke("consultarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // Index 0 of the result array holds the deserialized respuesta element. The cast
            // yields null if that element was absent from the reply.
            return ((DetalleFerroviariaDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEFerroviariaDGAsync(Auth auth, ConsultarFerroviariaDGSolicitud solicitud) {
            // Because userState is null, the Completed event carries no tag, so the results of
            // overlapping calls cannot be matched to the requests that produced them.
            this.consultarCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEFerroviariaDGAsync(Auth auth, ConsultarFerroviariaDGSolicitud solicitud, object userState) {
            // The delegate is built on the first async call and kept in the field, so every later
            // call reuses one callback instance for this operation.
            if ((this.consultarCPEFerroviariaDGOperationCompleted == null)) {
                // The callback is bound to this instance, so completions always go back to the
                // proxy that started the call.
                this.consultarCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEFerroviariaDGOperationCompleted);
            }
            // InvokeAsync returns at once. The string names the blocking method, whose attributes
            // define the message, so the async path depends on that method keeping its name and
            // attributes. On completion, the callback is posted through the synchronization
            // context that is current at this call.
            this.InvokeAsync("consultarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives the outcome of every consultarCPEFerroviariaDG InvokeAsync call made on this
        /// instance, including failed and cancelled ones.
        /// </summary>
        private void OnconsultarCPEFerroviariaDGOperationCompleted(object arg) {
            // With no subscriber, the outcome is dropped without notice, including any Error, so a
            // fault in an unobserved async call is never seen.
            if ((this.consultarCPEFerroviariaDGCompleted != null)) {
                // The argument arrives typed as object because SendOrPostCallback takes an object,
                // and InvokeAsync always supplies InvokeCompletedEventArgs.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are copied one to one. A handler
                // therefore needs to check Error and Cancelled before using the response.
                this.consultarCPEFerroviariaDGCompleted(this, new consultarCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEAutomotorDG", RequestElementName="ConsultarCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorDGRespuesta consultarCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarAutomotorDGSolicitud solicitud) {
            // Same exchange as the rail query, but with the ConsultarCPEAutomotorDGReq wrapper and
            // its own SOAPAction. Only the attribute values distinguish the operations on the
            // wire.
            object[] results = this.Invoke("consultarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // A reply whose respuesta element is missing comes back as null here, not as an
            // exception.
            return ((DetalleAutomotorDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEAutomotorDGAsync(Auth auth, ConsultarAutomotorDGSolicitud solicitud) {
            // Convenience overload: equivalent to calling the full overload with a null userState.
            this.consultarCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEAutomotorDGAsync(Auth auth, ConsultarAutomotorDGSolicitud solicitud, object userState) {
            // The callback field for this operation is separate from the one for the rail query,
            // so each operation's completions reach only its own event.
            if ((this.consultarCPEAutomotorDGOperationCompleted == null)) {
                this.consultarCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEAutomotorDGOperationCompleted);
            }
            // Returns before any network traffic completes. Success and failure are reported only
            // through consultarCPEAutomotorDGCompleted.
            this.InvokeAsync("consultarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Bridges the framework callback to the typed consultarCPEAutomotorDGCompleted event.
        /// </summary>
        private void OnconsultarCPEAutomotorDGOperationCompleted(object arg) {
            // If no handler is subscribed, nothing is raised and the result is lost.
            if ((this.consultarCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed event args carry the same four values the framework produced, with no
                // extra processing.
                this.consultarCPEAutomotorDGCompleted(this, new consultarCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEEmisionDestinoDG", RequestElementName="ConsultarCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleEmisionDestinoDGRespuesta consultarCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarEmisionDestinoDGSolicitud solicitud) {
            // Sends auth and solicitud as the two children of ConsultarCPEEmisionDestinoDGReq,
            // named after the C# parameters because the XmlElement attributes give no explicit
            // names.
            object[] results = this.Invoke("consultarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The response element is always named respuesta, as fixed by the return attribute.
            // Its type is what decides how the reply is deserialized.
            return ((DetalleEmisionDestinoDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEEmisionDestinoDGAsync(Auth auth, ConsultarEmisionDestinoDGSolicitud solicitud) {
            // Forwards with a null user state, the same as the other short overloads.
            this.consultarCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEEmisionDestinoDGAsync(Auth auth, ConsultarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The null check makes creation lazy, so a proxy that only uses the blocking methods
            // never allocates this delegate.
            if ((this.consultarCPEEmisionDestinoDGOperationCompleted == null)) {
                this.consultarCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEEmisionDestinoDGOperationCompleted);
            }
            // The completion callback and userState are handed to the framework, which passes
            // userState back unchanged in the completed arguments.
            this.InvokeAsync("consultarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        private void OnconsultarCPEEmisionDestinoDGOperationCompleted(object arg) {
            // Both the synchronous and asynchronous paths end at the same remote operation, but
            // only this path reports through an event.
            if ((this.consultarCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps the framework outcome in consultarCPEEmisionDestinoDGCompletedEventArgs so
                // that handlers receive a type specific to this operation.
                this.consultarCPEEmisionDestinoDGCompleted(this, new consultarCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEDuctos", RequestElementName="ConsultarCPEDuctosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEDuctosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleDuctosDGRespuesta consultarCPEDuctos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarDuctosSolicitud solicitud) {
            // The pipeline query uses the ConsultarCPEDuctosReq wrapper. Its request and response
            // types have no DG variant, and the method name itself has no DG suffix, although it
            // returns DetalleDuctosDGRespuesta.
            object[] results = this.Invoke("consultarCPEDuctos", new object[] {
                        auth,
                        solicitud});
            // The cast target must match the type the serializer built from the response mapping,
            // or the cast throws InvalidCastException.
            return ((DetalleDuctosDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEDuctosAsync(Auth auth, ConsultarDuctosSolicitud solicitud) {
            // Delegates to the three-argument overload with a null userState.
            this.consultarCPEDuctosAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEDuctosAsync(Auth auth, ConsultarDuctosSolicitud solicitud, object userState) {
            // Creates the callback for this operation only once, on the first asynchronous call.
            if ((this.consultarCPEDuctosOperationCompleted == null)) {
                this.consultarCPEDuctosOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEDuctosOperationCompleted);
            }
            // Non-blocking: the outcome arrives later through
            // OnconsultarCPEDuctosOperationCompleted.
            this.InvokeAsync("consultarCPEDuctos", new object[] {
                        auth,
                        solicitud}, this.consultarCPEDuctosOperationCompleted, userState);
        }
        
        private void OnconsultarCPEDuctosOperationCompleted(object arg) {
            // Raises the public event only when at least one handler is attached.
            if ((this.consultarCPEDuctosCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The original UserState is passed through, so callers who supplied one can
                // correlate the reply with its request.
                this.consultarCPEDuctosCompleted(this, new consultarCPEDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEFerroviaria", RequestElementName="NuevoDestinoDestinatarioCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioFerroviariaSolicitud solicitud) {
            // First of the eight operations that return CartaPorteRespuesta. This one sends
            // NuevoDestinoDestinatarioFerroviariaSolicitud inside the
            // NuevoDestinoDestinatarioCPEFerroviariaReq element.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Several operations share this return type, so the type alone does not show which
            // request produced a given response.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEFerroviariaAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaSolicitud solicitud) {
            // Short form with a null userState.
            this.nuevoDestinoDestinatarioCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEFerroviariaAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaSolicitud solicitud, object userState) {
            // Lazily creates and caches the completion delegate for the rail destination-change
            // call.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEFerroviariaOperationCompleted);
            }
            // The request and Auth objects are referenced by the pending call until it completes,
            // so changing them before then can alter what is sent.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs once per completed asynchronous destination-change call on the rail service.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEFerroviariaOperationCompleted(object arg) {
            // A missing handler means the CartaPorteRespuesta and any error are discarded.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes all four framework values into the operation-specific event args.
                this.nuevoDestinoDestinatarioCPEFerroviariaCompleted(this, new nuevoDestinoDestinatarioCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEFerroviariaDG", RequestElementName="NuevoDestinoDestinatarioCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud) {
            // The DG variant of the rail destination change differs from the previous one only in
            // its request type, wrapper element and SOAPAction. The response type is the same.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // The same cast as the non-DG variant, so both calls return the same
            // CartaPorteRespuesta shape.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEFerroviariaDGAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud) {
            // Null userState: completions of concurrent calls carry no tag to tell them apart.
            this.nuevoDestinoDestinatarioCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEFerroviariaDGAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud, object userState) {
            // The delegate cached here serves every later
            // nuevoDestinoDestinatarioCPEFerroviariaDGAsync call on this instance.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted);
            }
            // The string names the synchronous DG method, whose attributes define the message that
            // is sent.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted, userState);
        }
        
        private void OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted(object arg) {
            // If no handler is registered, the completed call leaves no trace.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Creates nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventArgs from the raw
                // outcome and raises the event with this proxy as sender.
                this.nuevoDestinoDestinatarioCPEFerroviariaDGCompleted(this, new nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEAutomotorDG", RequestElementName="NuevoDestinoDestinatarioCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud) {
            // Road-transport destination change: the NuevoDestinoDestinatarioAutomotorDGSolicitud
            // is sent inside the NuevoDestinoDestinatarioCPEAutomotorDGReq wrapper.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // The first result element becomes the CartaPorteRespuesta, or null if the reply
            // contained no respuesta element.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorDGAsync(Auth auth, NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud) {
            // Forwards to the full overload with no user state.
            this.nuevoDestinoDestinatarioCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorDGAsync(Auth auth, NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud, object userState) {
            // Creates the cached callback on first use and keeps it for later calls.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted);
            }
            // Returns immediately. The result is delivered through
            // nuevoDestinoDestinatarioCPEAutomotorDGCompleted.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted, userState);
        }
        
        private void OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted(object arg) {
            // Checks the event for subscribers before converting the framework arguments.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Hands the error and cancellation flags to the handler unchanged, so it must
                // inspect them before reading the response.
                this.nuevoDestinoDestinatarioCPEAutomotorDGCompleted(this, new nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEEmisionDestinoDG" +
            "", RequestElementName="NuevoDestinoDestinatarioCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud) {
            // The SOAPAction in the attribute above is written as two string literals joined by an
            // empty string, and the resulting constant is the same as a single literal. The body
            // is wrapped in NuevoDestinoDestinatarioCPEEmisionDestinoDGReq.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The cast to CartaPorteRespuesta is the same as for the other destination-change
            // operations.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(Auth auth, NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud) {
            // Short overload with a null userState.
            this.nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(Auth auth, NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud, object userState) {
            // The cached callback for this operation is created on first use.
            if ((this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted);
            }
            // The framework invokes the cached callback when the exchange ends, whether it
            // succeeded, failed or was cancelled.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        private void OnnuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted(object arg) {
            // With no subscriber, the result is dropped without notice.
            if ((this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Repackages the outcome into
                // nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventArgs and raises the
                // event.
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted(this, new nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEFerroviaria", RequestElementName="RegresoOrigenCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenFerroviariaSolicitud solicitud) {
            // Return-to-origin on the rail service. RegresoOrigenFerroviariaSolicitud is sent in
            // the RegresoOrigenCPEFerroviariaReq element, and the reply is the shared
            // CartaPorteRespuesta.
            object[] results = this.Invoke("regresoOrigenCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Index 0 is the only result the method returns, because the operation has no out
            // parameters.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEFerroviariaAsync(Auth auth, RegresoOrigenFerroviariaSolicitud solicitud) {
            // Calls the full overload with a null userState.
            this.regresoOrigenCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEFerroviariaAsync(Auth auth, RegresoOrigenFerroviariaSolicitud solicitud, object userState) {
            // Builds the completion delegate once and caches it in the field.
            if ((this.regresoOrigenCPEFerroviariaOperationCompleted == null)) {
                this.regresoOrigenCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEFerroviariaOperationCompleted);
            }
            // Starts the exchange and returns at once. The event reports the outcome.
            this.InvokeAsync("regresoOrigenCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEFerroviariaOperationCompleted, userState);
        }
        
        private void OnregresoOrigenCPEFerroviariaOperationCompleted(object arg) {
            // The outcome is discarded unless a handler is attached.
            if ((this.regresoOrigenCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Copies Results, Error, Cancelled and UserState into the typed args for
                // regresoOrigenCPEFerroviariaCompleted.
                this.regresoOrigenCPEFerroviariaCompleted(this, new regresoOrigenCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEFerroviaria", RequestElementName="DesvioCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioFerroviariaSolicitud solicitud) {
            // Rail diversion: DesvioFerroviariaSolicitud is sent in the DesvioCPEFerroviariaReq
            // wrapper.
            object[] results = this.Invoke("desvioCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // The diversion reply has the same CartaPorteRespuesta type as the destination-change
            // and return-to-origin replies.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void desvioCPEFerroviariaAsync(Auth auth, DesvioFerroviariaSolicitud solicitud) {
            // Forwards with no user state.
            this.desvioCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void desvioCPEFerroviariaAsync(Auth auth, DesvioFerroviariaSolicitud solicitud, object userState) {
            // The delegate is created lazily, and the first async diversion call allocates it.
            if ((this.desvioCPEFerroviariaOperationCompleted == null)) {
                this.desvioCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEFerroviariaOperationCompleted);
            }
            // InvokeAsync uses the synchronous method's attributes, so its message is identical to
            // the one desvioCPEFerroviaria sends.
            this.InvokeAsync("desvioCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.desvioCPEFerroviariaOperationCompleted, userState);
        }
        
        private void OndesvioCPEFerroviariaOperationCompleted(object arg) {
            // An unobserved completion, including a fault, is silently ignored.
            if ((this.desvioCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises desvioCPEFerroviariaCompleted with the unmodified framework outcome.
                this.desvioCPEFerroviariaCompleted(this, new desvioCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEFerroviariaDG", RequestElementName="DesvioCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioFerroviariaDGSolicitud solicitud) {
            // The DG variant of the rail diversion uses its own request type, wrapper element and
            // SOAPAction. The response type is the same.
            object[] results = this.Invoke("desvioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // Null is returned when the reply carries no respuesta element.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void desvioCPEFerroviariaDGAsync(Auth auth, DesvioFerroviariaDGSolicitud solicitud) {
            // Short overload: the userState is null.
            this.desvioCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void desvioCPEFerroviariaDGAsync(Auth auth, DesvioFerroviariaDGSolicitud solicitud, object userState) {
            // The cached callback is shared by every async DG rail diversion call on this proxy
            // instance.
            if ((this.desvioCPEFerroviariaDGOperationCompleted == null)) {
                this.desvioCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEFerroviariaDGOperationCompleted);
            }
            // Returns immediately. desvioCPEFerroviariaDGCompleted reports the result later.
            this.InvokeAsync("desvioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.desvioCPEFerroviariaDGOperationCompleted, userState);
        }
        
        private void OndesvioCPEFerroviariaDGOperationCompleted(object arg) {
            // No subscriber means no notification, and any error is lost.
            if ((this.desvioCPEFerroviariaDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps the four framework values in desvioCPEFerroviariaDGCompletedEventArgs.
                this.desvioCPEFerroviariaDGCompleted(this, new desvioCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEAutomotorDG", RequestElementName="DesvioCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioAutomotorDGSolicitud solicitud) {
            // Road diversion: DesvioAutomotorDGSolicitud is sent in the DesvioCPEAutomotorDGReq
            // wrapper. Unlike the other operations here, it has only this blocking form, so
            // callers must run it off any thread that must stay responsive.
            object[] results = this.Invoke("desvioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // The result is the eighth CartaPorteRespuesta-returning call. Any SOAP fault has
            // already been thrown by Invoke before this cast runs.
            return ((CartaPorteRespuesta)(results[0]));
        }
    }
}
