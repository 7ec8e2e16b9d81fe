#pragma warning disable 1591

namespace WSAFIPFEC.CPETest {
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// Starts consultarTiposGrano without blocking. Only auth is sent, with no solicitud
        /// object. The outcome arrives later through consultarTiposGranoCompleted, not as a return
        /// value. userState is handed back as UserState in the completion args, so a caller with
        /// several calls in flight can tell them apart.
        /// </summary>
        public void consultarTiposGranoAsync(Auth auth, object userState) {
            // The callback delegate is created on the first call and cached. Later calls reuse the
            // same instance instead of allocating a new one each time.
            if ((this.consultarTiposGranoOperationCompleted == null)) {
                this.consultarTiposGranoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarTiposGranoOperationCompleted);
            }
            // InvokeAsync returns at once. When the exchange ends, successful, failed or
            // cancelled, the framework calls the cached callback with an InvokeCompletedEventArgs.
            // The framework posts it through the synchronization context captured when the call
            // started, so in a UI app it runs on the starting thread.
            this.InvokeAsync("consultarTiposGrano", new object[] {
                        auth}, this.consultarTiposGranoOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives the framework's completion notice for consultarTiposGrano. arg is always an
        /// InvokeCompletedEventArgs, even though the delegate signature types it as object.
        /// </summary>
        private void OnconsultarTiposGranoOperationCompleted(object arg) {
            // If no one has attached to consultarTiposGranoCompleted, the result is dropped. This
            // includes any Error, so a failure goes unnoticed.
            if ((this.consultarTiposGranoCompleted != null)) {
                // This cast relies on InvokeAsync always passing InvokeCompletedEventArgs to its
                // callback.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are passed through unchanged, so the
                // handler must check Error and Cancelled before using the result. The sender is
                // this client instance.
                this.consultarTiposGranoCompleted(this, new consultarTiposGranoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Document/literal wrapped binding: the two arguments are wrapped in a
        /// ConsultarUltNroOrdenReq element and the reply is read from ConsultarUltNroOrdenResp. The
        /// first string is the SOAPAction header value sent with the request.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarUltNroOrden", RequestElementName="ConsultarUltNroOrdenReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarUltNroOrdenResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarUltNroOrdenRespuesta consultarUltNroOrden([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarUltNroOrdenSolicitud solicitud) {
            // Invoke serializes auth and solicitud in this order to match the parameter list,
            // sends the request and waits for the reply. A SOAP fault or transport failure is
            // raised here as an exception rather than returned.
            object[] results = this.Invoke("consultarUltNroOrden", new object[] {
                        auth,
                        solicitud});
            // results[0] holds the deserialized respuesta element, the only return value declared
            // for this operation.
            return ((ConsultarUltNroOrdenRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Convenience overload that passes a null userState, so the completion args carry
        /// UserState as null.
        /// </summary>
        public void consultarUltNroOrdenAsync(Auth auth, ConsultarUltNroOrdenSolicitud solicitud) {
            this.consultarUltNroOrdenAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Non-blocking form of consultarUltNroOrdenAsync. Both request objects are sent, and the
        /// outcome comes back through consultarUltNroOrdenCompleted together with userState.
        /// </summary>
        public void consultarUltNroOrdenAsync(Auth auth, ConsultarUltNroOrdenSolicitud solicitud, object userState) {
            // Creates the callback once and keeps it in consultarUltNroOrdenOperationCompleted for
            // every later call.
            if ((this.consultarUltNroOrdenOperationCompleted == null)) {
                this.consultarUltNroOrdenOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarUltNroOrdenOperationCompleted);
            }
            // The operation name must match the one on the synchronous method's attribute. The
            // framework uses it to find the SOAP metadata for the request and response elements.
            this.InvokeAsync("consultarUltNroOrden", new object[] {
                        auth,
                        solicitud}, this.consultarUltNroOrdenOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs when an asynchronous consultarUltNroOrden call finishes.
        /// </summary>
        private void OnconsultarUltNroOrdenOperationCompleted(object arg) {
            // With no subscriber, the reply or error is silently discarded.
            if ((this.consultarUltNroOrdenCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps the raw completion data in the operation-specific args type and raises the
                // event with this client as sender.
                this.consultarUltNroOrdenCompleted(this, new consultarUltNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Mapped to the InformarContingenciaReq/InformarContingenciaResp wrapper elements, using
        /// the same literal, wrapped style as the other operations here.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/informarContingencia", RequestElementName="InformarContingenciaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="InformarContingenciaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta informarContingencia([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] InformarContingenciaSolicitud solicitud) {
            // Exceptions from the SOAP exchange propagate to the caller unchanged.
            object[] results = this.Invoke("informarContingencia", new object[] {
                        auth,
                        solicitud});
            // The cast assumes the service returned a respuesta element that deserializes to
            // CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Same as the three-argument overload with a null userState.
        /// </summary>
        public void informarContingenciaAsync(Auth auth, InformarContingenciaSolicitud solicitud) {
            this.informarContingenciaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Starts informarContingencia in the background. The result is delivered to
        /// informarContingenciaCompleted.
        /// </summary>
        public void informarContingenciaAsync(Auth auth, InformarContingenciaSolicitud solicitud, object userState) {
            // The callback is cached on first use, so repeated calls share one delegate.
            if ((this.informarContingenciaOperationCompleted == null)) {
                this.informarContingenciaOperationCompleted = new System.Threading.SendOrPostCallback(this.OninformarContingenciaOperationCompleted);
            }
            // Returns without waiting; the reply is handled by
            // OninformarContingenciaOperationCompleted.
            this.InvokeAsync("informarContingencia", new object[] {
                        auth,
                        solicitud}, this.informarContingenciaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Turns the framework completion for informarContingencia into a typed event.
        /// </summary>
        private void OninformarContingenciaOperationCompleted(object arg) {
            // When nothing is subscribed, the result is ignored.
            if ((this.informarContingenciaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error and Cancelled are passed on unchanged, so handlers must check them before
                // reading the result.
                this.informarContingenciaCompleted(this, new informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Binds anularCPE to the AnularCPEReq request wrapper and the AnularCPEResp response
        /// wrapper.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/anularCPE", RequestElementName="AnularCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AnularCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta anularCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AnularCPESolicitud solicitud) {
            // Parameter order in this array follows the method signature, which the wrapped
            // serializer depends on.
            object[] results = this.Invoke("anularCPE", new object[] {
                        auth,
                        solicitud});
            // The returned CartaPorteRespuesta is the same shape used by the other state-changing
            // operations below.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Overload without state; the completion event sees a null UserState.
        /// </summary>
        public void anularCPEAsync(Auth auth, AnularCPESolicitud solicitud) {
            this.anularCPEAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Asynchronous anularCPE. The result reaches anularCPECompleted along with the supplied
        /// userState.
        /// </summary>
        public void anularCPEAsync(Auth auth, AnularCPESolicitud solicitud, object userState) {
            // Creates the completion delegate lazily; after the first call the field is always
            // set.
            if ((this.anularCPEOperationCompleted == null)) {
                this.anularCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnanularCPEOperationCompleted);
            }
            // Queues the request; this method never waits for the service.
            this.InvokeAsync("anularCPE", new object[] {
                        auth,
                        solicitud}, this.anularCPEOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion handler for asynchronous anularCPE calls.
        /// </summary>
        private void OnanularCPEOperationCompleted(object arg) {
            // If no handler is attached, the result is dropped without notice.
            if ((this.anularCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed args carry the raw Results array, plus any error, the cancel flag and
                // the caller's state.
                this.anularCPECompleted(this, new anularCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Maps to the AnularCPEEmisionDestinoDGReq/AnularCPEEmisionDestinoDGResp wrappers in the
        /// same namespace as the other operations.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/anularCPEEmisionDestinoDG", RequestElementName="AnularCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AnularCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta anularCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AnularCPEEmisionDestinoDGSolicitud solicitud) {
            // Throws on SOAP faults or network errors; no error result is returned.
            object[] results = this.Invoke("anularCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The first and only result element is cast to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Passes null as userState to the full overload.
        /// </summary>
        public void anularCPEEmisionDestinoDGAsync(Auth auth, AnularCPEEmisionDestinoDGSolicitud solicitud) {
            this.anularCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Non-blocking anularCPEEmisionDestinoDG. Completion is reported through
        /// anularCPEEmisionDestinoDGCompleted.
        /// </summary>
        public void anularCPEEmisionDestinoDGAsync(Auth auth, AnularCPEEmisionDestinoDGSolicitud solicitud, object userState) {
            // The delegate field is filled once, then reused by every later asynchronous call to
            // this operation.
            if ((this.anularCPEEmisionDestinoDGOperationCompleted == null)) {
                this.anularCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnanularCPEEmisionDestinoDGOperationCompleted);
            }
            // The operation name here must match the synchronous method so the framework can find
            // its SOAP binding.
            this.InvokeAsync("anularCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.anularCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Handles the end of an asynchronous anularCPEEmisionDestinoDG call.
        /// </summary>
        private void OnanularCPEEmisionDestinoDGOperationCompleted(object arg) {
            // Does nothing when the event has no subscribers.
            if ((this.anularCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the event with this client as sender and the repackaged completion data.
                this.anularCPEEmisionDestinoDGCompleted(this, new anularCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Request wrapper ConfirmarArriboCPEReq, response wrapper ConfirmarArriboCPEResp, with the
        /// reply under respuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmarArriboCPE", RequestElementName="ConfirmarArriboCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmarArriboCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmarArriboCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmarArriboSolicitud solicitud) {
            // Blocks the calling thread for the full network round trip.
            object[] results = this.Invoke("confirmarArriboCPE", new object[] {
                        auth,
                        solicitud});
            // Casts the single returned element to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Stateless convenience overload for confirmarArriboCPEAsync.
        /// </summary>
        public void confirmarArriboCPEAsync(Auth auth, ConfirmarArriboSolicitud solicitud) {
            this.confirmarArriboCPEAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Starts confirmarArriboCPE in the background. Results surface through
        /// confirmarArriboCPECompleted.
        /// </summary>
        public void confirmarArriboCPEAsync(Auth auth, ConfirmarArriboSolicitud solicitud, object userState) {
            // The callback is created on first use and cached in
            // confirmarArriboCPEOperationCompleted.
            if ((this.confirmarArriboCPEOperationCompleted == null)) {
                this.confirmarArriboCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmarArriboCPEOperationCompleted);
            }
            // Returns immediately; completion is routed to OnconfirmarArriboCPEOperationCompleted.
            this.InvokeAsync("confirmarArriboCPE", new object[] {
                        auth,
                        solicitud}, this.confirmarArriboCPEOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion handler for confirmarArriboCPE.
        /// </summary>
        private void OnconfirmarArriboCPEOperationCompleted(object arg) {
            // Without a subscriber, the outcome, including any error, is discarded.
            if ((this.confirmarArriboCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes the raw Results array and status fields to the typed args for the handler
                // to inspect.
                this.confirmarArriboCPECompleted(this, new confirmarArriboCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Binds rechazoCPE to its RechazoCPEReq/RechazoCPEResp wrapper elements.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazoCPE", RequestElementName="RechazoCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazoCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazoCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazoCPESolicitud solicitud) {
            // Any fault from the service surfaces here as an exception.
            object[] results = this.Invoke("rechazoCPE", new object[] {
                        auth,
                        solicitud});
            // The reply's respuesta element, deserialized, is the only item in results.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Delegates to the stateful overload with a null userState.
        /// </summary>
        public void rechazoCPEAsync(Auth auth, RechazoCPESolicitud solicitud) {
            this.rechazoCPEAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Starts rechazoCPE asynchronously. Unlike the operations above, its completion is
        /// delivered through rechazoCPECompletedHandler, so subscribers must attach to that member.
        /// </summary>
        public void rechazoCPEAsync(Auth auth, RechazoCPESolicitud solicitud, object userState) {
            // Creates the cached callback only when it has not been set yet.
            if ((this.rechazoCPEOperationCompleted == null)) {
                this.rechazoCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazoCPEOperationCompleted);
            }
            // Sends the request without waiting; the callback runs when the exchange finishes.
            this.InvokeAsync("rechazoCPE", new object[] {
                        auth,
                        solicitud}, this.rechazoCPEOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for rechazoCPE; reads rechazoCPECompletedHandler rather than a member named
        /// rechazoCPECompleted.
        /// </summary>
        private void OnrechazoCPEOperationCompleted(object arg) {
            // Nothing is raised when rechazoCPECompletedHandler has no subscriber.
            if ((this.rechazoCPECompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds rechazoCPECompletedEventArgs from the framework data and invokes the
                // handler with this client as sender.
                this.rechazoCPECompletedHandler(this, new rechazoCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Maps descargadoDestinoCPE to the DescargadoDestinoCPEReq/DescargadoDestinoCPEResp
        /// wrapper elements.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/descargadoDestinoCPE", RequestElementName="DescargadoDestinoCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DescargadoDestinoCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta descargadoDestinoCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DescargadoDestinoCPESolicitud solicitud) {
            // auth comes first and solicitud second, in the order the wrapper element expects.
            object[] results = this.Invoke("descargadoDestinoCPE", new object[] {
                        auth,
                        solicitud});
            // Returns the deserialized respuesta element.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Overload with no caller state.
        /// </summary>
        public void descargadoDestinoCPEAsync(Auth auth, DescargadoDestinoCPESolicitud solicitud) {
            this.descargadoDestinoCPEAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Asynchronous descargadoDestinoCPE. The outcome goes to
        /// descargadoDestinoCPECompletedHandler with the supplied userState.
        /// </summary>
        public void descargadoDestinoCPEAsync(Auth auth, DescargadoDestinoCPESolicitud solicitud, object userState) {
            // Lazy, one-time creation of the completion delegate.
            if ((this.descargadoDestinoCPEOperationCompleted == null)) {
                this.descargadoDestinoCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OndescargadoDestinoCPEOperationCompleted);
            }
            // Queues the SOAP request and returns at once.
            this.InvokeAsync("descargadoDestinoCPE", new object[] {
                        auth,
                        solicitud}, this.descargadoDestinoCPEOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives completion of descargadoDestinoCPE.
        /// </summary>
        private void OndescargadoDestinoCPEOperationCompleted(object arg) {
            // Skips notification when descargadoDestinoCPECompletedHandler is null.
            if ((this.descargadoDestinoCPECompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Hands Results, Error, Cancelled and UserState to the handler unchanged.
                this.descargadoDestinoCPECompletedHandler(this, new descargadoDestinoCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Request wrapper DescargadoDestinoCPEEmisionDestinoDGReq and response wrapper
        /// DescargadoDestinoCPEEmisionDestinoDGResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/descargadoDestinoCPEEmisionDestinoDG", RequestElementName="DescargadoDestinoCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DescargadoDestinoCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta descargadoDestinoCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud) {
            // The string must equal the operation name used by the asynchronous overload below, so
            // both reach the same binding.
            object[] results = this.Invoke("descargadoDestinoCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // A single result is expected; it is cast without a type check beyond the cast itself.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Forwards to the full overload with a null userState.
        /// </summary>
        public void descargadoDestinoCPEEmisionDestinoDGAsync(Auth auth, DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud) {
            this.descargadoDestinoCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Non-blocking descargadoDestinoCPEEmisionDestinoDG. The result reaches
        /// descargadoDestinoCPEEmisionDestinoDGCompletedHandler.
        /// </summary>
        public void descargadoDestinoCPEEmisionDestinoDGAsync(Auth auth, DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud, object userState) {
            // Builds the callback on the first asynchronous call and keeps it afterwards.
            if ((this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted == null)) {
                this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndescargadoDestinoCPEEmisionDestinoDGOperationCompleted);
            }
            // Starts the request and returns without waiting for the reply.
            this.InvokeAsync("descargadoDestinoCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion handler for descargadoDestinoCPEEmisionDestinoDG.
        /// </summary>
        private void OndescargadoDestinoCPEEmisionDestinoDGOperationCompleted(object arg) {
            // When no handler is attached, the result and any error are lost.
            if ((this.descargadoDestinoCPEEmisionDestinoDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the handler with the typed args built from the framework completion data.
                this.descargadoDestinoCPEEmisionDestinoDGCompletedHandler(this, new descargadoDestinoCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Binds aceptarEmisionDG to AceptarEmisionDGReq and AceptarEmisionDGResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/aceptarEmisionDG", RequestElementName="AceptarEmisionDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AceptarEmisionDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta aceptarEmisionDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AceptarEmisionDGSolicitud solicitud) {
            // Waits for the service and throws on faults or transport failures.
            object[] results = this.Invoke("aceptarEmisionDG", new object[] {
                        auth,
                        solicitud});
            // Returns the respuesta element as CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Stateless overload; UserState will be null on completion.
        /// </summary>
        public void aceptarEmisionDGAsync(Auth auth, AceptarEmisionDGSolicitud solicitud) {
            this.aceptarEmisionDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Starts aceptarEmisionDG in the background. Completion goes to
        /// aceptarEmisionDGCompletedHandler.
        /// </summary>
        public void aceptarEmisionDGAsync(Auth auth, AceptarEmisionDGSolicitud solicitud, object userState) {
            // The delegate is cached after the first call.
            if ((this.aceptarEmisionDGOperationCompleted == null)) {
                this.aceptarEmisionDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnaceptarEmisionDGOperationCompleted);
            }
            // Queues the request; the reply is handled by OnaceptarEmisionDGOperationCompleted.
            this.InvokeAsync("aceptarEmisionDG", new object[] {
                        auth,
                        solicitud}, this.aceptarEmisionDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs when an aceptarEmisionDG call finishes.
        /// </summary>
        private void OnaceptarEmisionDGOperationCompleted(object arg) {
            // Does nothing if the handler is not set.
            if ((this.aceptarEmisionDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes the completion data through unchanged in
                // aceptarEmisionDGCompletedEventArgs.
                this.aceptarEmisionDGCompletedHandler(this, new aceptarEmisionDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Binds rechazarEmisionDG to RechazarEmisionDGReq and RechazarEmisionDGResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazarEmisionDG", RequestElementName="RechazarEmisionDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazarEmisionDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazarEmisionDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazarEmisionDGSolicitud solicitud) {
            // The request array follows the signature order, with auth then solicitud.
            object[] results = this.Invoke("rechazarEmisionDG", new object[] {
                        auth,
                        solicitud});
            // Casts the single returned element.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the stateful overload with a null userState.
        /// </summary>
        public void rechazarEmisionDGAsync(Auth auth, RechazarEmisionDGSolicitud solicitud) {
            this.rechazarEmisionDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Non-blocking rechazarEmisionDG. The outcome is raised on
        /// rechazarEmisionDGCompletedHandler.
        /// </summary>
        public void rechazarEmisionDGAsync(Auth auth, RechazarEmisionDGSolicitud solicitud, object userState) {
            // One-time creation of the cached completion delegate.
            if ((this.rechazarEmisionDGOperationCompleted == null)) {
                this.rechazarEmisionDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazarEmisionDGOperationCompleted);
            }
            // Returns immediately after queuing the call.
            this.InvokeAsync("rechazarEmisionDG", new object[] {
                        auth,
                        solicitud}, this.rechazarEmisionDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion handler for rechazarEmisionDG.
        /// </summary>
        private void OnrechazarEmisionDGOperationCompleted(object arg) {
            // Skips raising when no one has subscribed.
            if ((this.rechazarEmisionDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The handler receives Error and Cancelled alongside the raw Results and must
                // check them itself.
                this.rechazarEmisionDGCompletedHandler(this, new rechazarEmisionDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Binds aceptarEmisionDestinoDG to AceptarEmisionDestinoDGReq and
        /// AceptarEmisionDestinoDGResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/aceptarEmisionDestinoDG", RequestElementName="AceptarEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AceptarEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta aceptarEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AceptarEmisionDestinoDGSolicitud solicitud) {
            // Holds the caller's thread until the response arrives or an exception is thrown.
            object[] results = this.Invoke("aceptarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The only result element is cast to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Convenience overload with a null userState.
        /// </summary>
        public void aceptarEmisionDestinoDGAsync(Auth auth, AceptarEmisionDestinoDGSolicitud solicitud) {
            this.aceptarEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Asynchronous aceptarEmisionDestinoDG, reported through
        /// aceptarEmisionDestinoDGCompletedHandler.
        /// </summary>
        public void aceptarEmisionDestinoDGAsync(Auth auth, AceptarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The callback is created on first use only.
            if ((this.aceptarEmisionDestinoDGOperationCompleted == null)) {
                this.aceptarEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnaceptarEmisionDestinoDGOperationCompleted);
            }
            // Sends without waiting; OnaceptarEmisionDestinoDGOperationCompleted runs later.
            this.InvokeAsync("aceptarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.aceptarEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion handler for aceptarEmisionDestinoDG.
        /// </summary>
        private void OnaceptarEmisionDestinoDGOperationCompleted(object arg) {
            // With no subscriber, nothing is raised and the result is dropped.
            if ((this.aceptarEmisionDestinoDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds the typed args from the four framework fields and raises the handler.
                this.aceptarEmisionDestinoDGCompletedHandler(this, new aceptarEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// Binds rechazarEmisionDestinoDG to RechazarEmisionDestinoDGReq and
        /// RechazarEmisionDestinoDGResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazarEmisionDestinoDG", RequestElementName="RechazarEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazarEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazarEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazarEmisionDestinoDGSolicitud solicitud) {
            // Faults from the service come back as exceptions from this call.
            object[] results = this.Invoke("rechazarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Returns the deserialized respuesta element.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Stateless form; completion arrives with UserState null.
        /// </summary>
        public void rechazarEmisionDestinoDGAsync(Auth auth, RechazarEmisionDestinoDGSolicitud solicitud) {
            this.rechazarEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Non-blocking rechazarEmisionDestinoDG. The result goes to
        /// rechazarEmisionDestinoDGCompletedHandler.
        /// </summary>
        public void rechazarEmisionDestinoDGAsync(Auth auth, RechazarEmisionDestinoDGSolicitud solicitud, object userState) {
            // Reuses the cached delegate after the first call.
            if ((this.rechazarEmisionDestinoDGOperationCompleted == null)) {
                this.rechazarEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazarEmisionDestinoDGOperationCompleted);
            }
            // Queues the request and returns at once.
            this.InvokeAsync("rechazarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.rechazarEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion handler for rechazarEmisionDestinoDG, the last operation in this part.
        /// </summary>
        private void OnrechazarEmisionDestinoDGOperationCompleted(object arg) {
            // Nothing happens when the handler is null.
            if ((this.rechazarEmisionDestinoDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the handler with this client as sender and the repackaged completion
                // data.
                this.rechazarEmisionDestinoDGCompletedHandler(this, new rechazarEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

    }

}

#pragma warning restore 1591
