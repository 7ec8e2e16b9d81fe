/*
 * Wraps eleven SOAP operations of a remote service in the CpeService client, each taking an Auth
 * and a request object, on top of the SoapHttpClientProtocol base class. Each operation comes as
 * one blocking method, which hands both arguments to Invoke and casts the first element of the
 * returned array, and two Async overloads that start InvokeAsync with a per-operation
 * SendOrPostCallback created on first use. When an async call ends, the base class passes an
 * InvokeCompletedEventArgs to that callback, which repackages it into operation-specific event
 * arguments and raises the operation's event. Handlers must be attached to that event before the
 * call finishes, because the result reaches the caller only through it.
 */
namespace WSAFIPFEC.CPE {
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// Binds the method to its SOAP action and wire layout. With Wrapped style and Literal use,
        /// the request body is a ConsultarCPEEmisionDestinoDGReq element in the service namespace
        /// holding unqualified auth and solicitud children. The reply's
        /// ConsultarCPEEmisionDestinoDGResp element carries an unqualified respuesta child, which
        /// the return attribute maps to the result. The XmlElementAttribute on each parameter sets
        /// no name, so renaming a C# parameter renames its element on the wire.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEEmisionDestinoDG", RequestElementName="ConsultarCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleEmisionDestinoDGRespuesta consultarCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarEmisionDestinoDGSolicitud solicitud) {
            // Invoke serializes the arguments in array order, sends the request to the client's
            // Url and blocks until the reply is parsed. A SOAP fault reply is thrown as a
            // SoapException, and transport failures also throw from here, so nothing is returned
            // in those cases.
            object[] results = this.Invoke("consultarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The results array holds the return value first, followed by any out or ref values,
            // and this operation has none. If results[0] is null, the cast yields null rather than
            // throwing, so callers should check the response before use.
            return ((DetalleEmisionDestinoDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Starts the call with no user state, so completion handlers see a null UserState and
        /// cannot use it to tell concurrent calls of this operation apart.
        /// </summary>
        public void consultarCPEEmisionDestinoDGAsync(Auth auth, ConsultarEmisionDestinoDGSolicitud solicitud) {
            this.consultarCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// userState is not sent to the service; it is handed back unchanged in the completion
        /// event, so a handler can match each completion to the call that started it.
        /// </summary>
        public void consultarCPEEmisionDestinoDGAsync(Auth auth, ConsultarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The callback delegate is built on the first async call of this operation on this
            // instance and reused after that, so it is allocated once per instance.
            if ((this.consultarCPEEmisionDestinoDGOperationCompleted == null)) {
                this.consultarCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEEmisionDestinoDGOperationCompleted);
            }
            // InvokeAsync returns at once. The base class captures the caller's synchronization
            // context, so the completion callback normally runs on the thread that started the
            // call, such as a UI thread, rather than on a worker thread.
            this.InvokeAsync("consultarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives the InvokeCompletedEventArgs the base class builds once the request succeeds,
        /// fails or is cancelled.
        /// </summary>
        private void OnconsultarCPEEmisionDestinoDGOperationCompleted(object arg) {
            // When consultarCPEEmisionDestinoDGCompleted is null, the completed result is dropped, including any error. A failed call
            // then gives no sign to the caller.
            if ((this.consultarCPEEmisionDestinoDGCompleted != null)) {
                // Results, Error, Cancelled and UserState are passed one by one into the
                // operation-specific arguments. Handlers should check Error and Cancelled before
                // reading the reply, because a failed or cancelled call carries no usable reply.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The event is raised with this client as sender, so one handler can serve several
                // CpeService instances.
                this.consultarCPEEmisionDestinoDGCompleted(this, new consultarCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Uses the same wrapped, literal layout as the other operations, but its reply type is
        /// DetalleDuctosDGRespuesta rather than CartaPorteRespuesta. A change to this operation's
        /// respuesta schema therefore touches that class and not the shared one.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEDuctos", RequestElementName="ConsultarCPEDuctosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEDuctosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleDuctosDGRespuesta consultarCPEDuctos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarDuctosSolicitud solicitud) {
            // The arguments are passed by position, so their order in this array must match the
            // parameter order of the signature. Invoke serializes the array against the method's
            // parameter list.
            object[] results = this.Invoke("consultarCPEDuctos", new object[] {
                        auth,
                        solicitud});
            // The cast must name the same type as the declared return, because the serializer
            // builds the reply object from the declared return type.
            return ((DetalleDuctosDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Same as the three-argument overload called with null state.
        /// </summary>
        public void consultarCPEDuctosAsync(Auth auth, ConsultarDuctosSolicitud solicitud) {
            this.consultarCPEDuctosAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Several calls may be outstanding on one instance. They share one callback delegate and
        /// one event, so userState is the only per-call value a handler receives.
        /// </summary>
        public void consultarCPEDuctosAsync(Auth auth, ConsultarDuctosSolicitud solicitud, object userState) {
            // Reading the field before assigning it keeps later calls from creating a second
            // delegate.
            if ((this.consultarCPEDuctosOperationCompleted == null)) {
                this.consultarCPEDuctosOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEDuctosOperationCompleted);
            }
            // Failures of the request itself do not throw here; they arrive later in the Error of
            // the completion arguments.
            this.InvokeAsync("consultarCPEDuctos", new object[] {
                        auth,
                        solicitud}, this.consultarCPEDuctosOperationCompleted, userState);
        }
        
        /// <summary>
        /// When consultarCPEDuctosCompleted is null, the result and any error are discarded.
        /// </summary>
        private void OnconsultarCPEDuctosOperationCompleted(object arg) {
            // The event is checked on every completion, so a handler attached after the call
            // started but before it finished still receives the result.
            if ((this.consultarCPEDuctosCompleted != null)) {
                // Results is the same kind of object array the blocking method reads, with the
                // DetalleDuctosDGRespuesta at index 0 when the call succeeded.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The handler runs synchronously inside this callback, on the captured context.
                this.consultarCPEDuctosCompleted(this, new consultarCPEDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// This operation and the eight after it all return CartaPorteRespuesta, so one response
        /// class is shared by nine operations, and a change to it affects every one of them.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEFerroviaria", RequestElementName="NuevoDestinoDestinatarioCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioFerroviariaSolicitud solicitud) {
            // The string given to Invoke must name this C# method, because Invoke uses it to find
            // the attribute data. The SOAP action sent on the wire comes from the attribute above.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Only a SOAP fault or a transport error throws. Any ordinary reply, whatever its
            // content, is returned here for the caller to inspect.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Starts the request without state.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEFerroviariaAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaSolicitud solicitud) {
            this.nuevoDestinoDestinatarioCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Returns before the request is answered. The caller learns the outcome only through the
        /// nuevoDestinoDestinatarioCPEFerroviariaCompleted event.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEFerroviariaAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaSolicitud solicitud, object userState) {
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEFerroviariaOperationCompleted);
            }
            // The operation name also labels the pending call, and the callback field passed
            // alongside it is how the base class reports back to this class.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// When nuevoDestinoDestinatarioCPEFerroviariaCompleted is null, the completion is not reported.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEFerroviariaOperationCompleted(object arg) {
            // Cancelled is set when the pending call was aborted through the base class, for
            // example by CancelAsync with the same userState. Handlers then get no reply.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.nuevoDestinoDestinatarioCPEFerroviariaCompleted(this, new nuevoDestinoDestinatarioCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The DG variant differs from the plain ferroviaria operation only in its request type and
        /// the element names in the attribute; both return CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEFerroviariaDG", RequestElementName="NuevoDestinoDestinatarioCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud) {
            // Blocks the calling thread for the whole round trip, bounded by the Timeout property
            // inherited from the base class.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // A null respuesta in the reply comes back as null here.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Equivalent to the three-argument overload with null state.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEFerroviariaDGAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud) {
            this.nuevoDestinoDestinatarioCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The request object is serialized when the base class sends it. Changing solicitud after
        /// this call returns but before sending has finished can change what is sent.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEFerroviariaDGAsync(Auth auth, NuevoDestinoDestinatarioFerroviariaDGSolicitud solicitud, object userState) {
            // Lazy creation of the delegate means an instance that never calls this overload never
            // allocates this callback.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted);
            }
            // The call is queued with the completion callback stored in the field, not created
            // anew each time, so every completion of this operation comes back through the same
            // method.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// When nuevoDestinoDestinatarioCPEFerroviariaDGCompleted is null, the completion, including an error, is dropped.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEFerroviariaDGOperationCompleted(object arg) {
            // Error holds the SoapException or network exception that the blocking method would
            // have thrown for the same request.
            if ((this.nuevoDestinoDestinatarioCPEFerroviariaDGCompleted != null)) {
                // The base class supplies InvokeCompletedEventArgs, and this cast depends on that.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The operation-specific arguments give handlers the reply as a
                // CartaPorteRespuesta.
                this.nuevoDestinoDestinatarioCPEFerroviariaDGCompleted(this, new nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The automotor DG operation shares the wrapped, literal layout; only its element names
        /// and the NuevoDestinoDestinatarioAutomotorDGSolicitud request type set it apart.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEAutomotorDG", RequestElementName="NuevoDestinoDestinatarioCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud) {
            // Auth is serialized first and solicitud second, matching the order the attribute's
            // wrapped request element expects.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // The single result sits at index 0.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Passes a null userState on to the full overload.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEAutomotorDGAsync(Auth auth, NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud) {
            this.nuevoDestinoDestinatarioCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Every async overload of this client follows the same pattern: create the callback once,
        /// then queue the request.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEAutomotorDGAsync(Auth auth, NuevoDestinoDestinatarioAutomotorDGSolicitud solicitud, object userState) {
            if ((this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted);
            }
            // The completion is routed to
            // OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted via the stored delegate.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// When nuevoDestinoDestinatarioCPEAutomotorDGCompleted is null, the completion is dropped.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEAutomotorDGOperationCompleted(object arg) {
            // A handler attached to this event receives completions from every async call of this
            // operation on this instance.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // UserState is handed back so the handler can tell which call finished.
                this.nuevoDestinoDestinatarioCPEAutomotorDGCompleted(this, new nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The request element name here ends in EmisionDestinoDG; the reply is still the shared
        /// CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEEmisionDestinoDG", RequestElementName="NuevoDestinoDestinatarioCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud) {
            // Runs synchronously, like every blocking method in this class.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Starts the call with null state.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(Auth auth, NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud) {
            this.nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// userState is returned to the handler unchanged and is never sent to the service.
        /// </summary>
        public void nuevoDestinoDestinatarioCPEEmisionDestinoDGAsync(Auth auth, NuevoDestinoDestinatarioEmisionDestinoDGSolicitud solicitud, object userState) {
            if ((this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted);
            }
            // Queues the request and returns immediately.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// When nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler is null, the completion is dropped.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEEmisionDestinoDGOperationCompleted(object arg) {
            // This operation's event is the member with the CompletedHandler suffix, as are those
            // of all five operations below it, so subscribers must use that name.
            if ((this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The event arguments wrap the results array holding the CartaPorteRespuesta.
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler(this, new nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The request type is RegresoOrigenFerroviariaSolicitud, serialized as the unqualified
        /// solicitud child of RegresoOrigenCPEFerroviariaReq.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEFerroviaria", RequestElementName="RegresoOrigenCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenFerroviariaSolicitud solicitud) {
            // Throws on a SOAP fault or transport failure instead of returning.
            object[] results = this.Invoke("regresoOrigenCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Overload with no state.
        /// </summary>
        public void regresoOrigenCPEFerroviariaAsync(Auth auth, RegresoOrigenFerroviariaSolicitud solicitud) {
            this.regresoOrigenCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The callback is created once, then reused by every later call.
        /// </summary>
        public void regresoOrigenCPEFerroviariaAsync(Auth auth, RegresoOrigenFerroviariaSolicitud solicitud, object userState) {
            if ((this.regresoOrigenCPEFerroviariaOperationCompleted == null)) {
                this.regresoOrigenCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEFerroviariaOperationCompleted);
            }
            // Results come back only through regresoOrigenCPEFerroviariaCompletedHandler.
            this.InvokeAsync("regresoOrigenCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// When regresoOrigenCPEFerroviariaCompletedHandler is null, the completion is dropped.
        /// </summary>
        private void OnregresoOrigenCPEFerroviariaOperationCompleted(object arg) {
            // The handler check runs when the completion arrives, not when the call starts.
            if ((this.regresoOrigenCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.regresoOrigenCPEFerroviariaCompletedHandler(this, new regresoOrigenCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The desvio ferroviaria operation has a non-DG request type, DesvioFerroviariaSolicitud,
        /// while its reply is the shared CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEFerroviaria", RequestElementName="DesvioCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioFerroviariaSolicitud solicitud) {
            // Blocks until the service replies or the Timeout elapses.
            object[] results = this.Invoke("desvioCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Starts the call with null state.
        /// </summary>
        public void desvioCPEFerroviariaAsync(Auth auth, DesvioFerroviariaSolicitud solicitud) {
            this.desvioCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Failures appear later in the completion event's Error, not as exceptions here.
        /// </summary>
        public void desvioCPEFerroviariaAsync(Auth auth, DesvioFerroviariaSolicitud solicitud, object userState) {
            if ((this.desvioCPEFerroviariaOperationCompleted == null)) {
                this.desvioCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEFerroviariaOperationCompleted);
            }
            this.InvokeAsync("desvioCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.desvioCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// When desvioCPEFerroviariaCompletedHandler is null, the completion is dropped.
        /// </summary>
        private void OndesvioCPEFerroviariaOperationCompleted(object arg) {
            // Raises desvioCPEFerroviariaCompletedHandler, if attached, with Error, Cancelled and
            // UserState from the base class.
            if ((this.desvioCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.desvioCPEFerroviariaCompletedHandler(this, new desvioCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The DG variant of the desvio ferroviaria operation takes DesvioFerroviariaDGSolicitud
        /// and wraps it in DesvioCPEFerroviariaDGReq.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEFerroviariaDG", RequestElementName="DesvioCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioFerroviariaDGSolicitud solicitud) {
            // The name passed here must stay equal to the method name.
            object[] results = this.Invoke("desvioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        public void desvioCPEFerroviariaDGAsync(Auth auth, DesvioFerroviariaDGSolicitud solicitud) {
            this.desvioCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The same lazy callback and queued-request sequence as the other operations.
        /// </summary>
        public void desvioCPEFerroviariaDGAsync(Auth auth, DesvioFerroviariaDGSolicitud solicitud, object userState) {
            if ((this.desvioCPEFerroviariaDGOperationCompleted == null)) {
                this.desvioCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEFerroviariaDGOperationCompleted);
            }
            this.InvokeAsync("desvioCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.desvioCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// When desvioCPEFerroviariaDGCompletedHandler is null, the completion is dropped.
        /// </summary>
        private void OndesvioCPEFerroviariaDGOperationCompleted(object arg) {
            // Completions for this operation go to desvioCPEFerroviariaDGCompletedHandler only.
            if ((this.desvioCPEFerroviariaDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.desvioCPEFerroviariaDGCompletedHandler(this, new desvioCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The automotor DG desvio operation uses DesvioAutomotorDGSolicitud and the shared
        /// CartaPorteRespuesta reply.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEAutomotorDG", RequestElementName="DesvioCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioAutomotorDGSolicitud solicitud) {
            // Sends auth and solicitud in signature order.
            object[] results = this.Invoke("desvioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        public void desvioCPEAutomotorDGAsync(Auth auth, DesvioAutomotorDGSolicitud solicitud) {
            this.desvioCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Any number of these calls may be queued, and each completes through the same callback.
        /// </summary>
        public void desvioCPEAutomotorDGAsync(Auth auth, DesvioAutomotorDGSolicitud solicitud, object userState) {
            if ((this.desvioCPEAutomotorDGOperationCompleted == null)) {
                this.desvioCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEAutomotorDGOperationCompleted);
            }
            this.InvokeAsync("desvioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.desvioCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// When desvioCPEAutomotorDGCompletedHandler is null, the completion is dropped.
        /// </summary>
        private void OndesvioCPEAutomotorDGOperationCompleted(object arg) {
            // The handler is read at completion time, so attaching it late but before the reply
            // arrives still works.
            if ((this.desvioCPEAutomotorDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.desvioCPEAutomotorDGCompletedHandler(this, new desvioCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Takes ConfirmacionFerroviariaSolicitud, whose name lacks the Definitiva part that
        /// appears in the operation and element names.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEFerroviaria", RequestElementName="ConfirmacionDefinitivaCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionFerroviariaSolicitud solicitud) {
            // Returns only after the reply is deserialized, or throws.
            object[] results = this.Invoke("confirmacionDefinitivaCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        public void confirmacionDefinitivaCPEFerroviariaAsync(Auth auth, ConfirmacionFerroviariaSolicitud solicitud) {
            this.confirmacionDefinitivaCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Same lazy callback setup; the request is queued and the method returns at once.
        /// </summary>
        public void confirmacionDefinitivaCPEFerroviariaAsync(Auth auth, ConfirmacionFerroviariaSolicitud solicitud, object userState) {
            if ((this.confirmacionDefinitivaCPEFerroviariaOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEFerroviariaOperationCompleted);
            }
            this.InvokeAsync("confirmacionDefinitivaCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// When confirmacionDefinitivaCPEFerroviariaCompletedHandler is null, the completion, including any error, is dropped.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEFerroviariaOperationCompleted(object arg) {
            // Delivers the reply, error or cancellation to
            // confirmacionDefinitivaCPEFerroviariaCompletedHandler with the caller's userState.
            if ((this.confirmacionDefinitivaCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEFerroviariaCompletedHandler(this, new confirmacionDefinitivaCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
