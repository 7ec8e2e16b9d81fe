/*
 * Client calls for a set of SOAP operations on CpeService, plus event accessors for several other
 * operations whose handlers live in backing fields. Each operation follows one pattern. A blocking
 * method passes its arguments to Invoke and casts the first result to the response type. Two Async
 * overloads start a non-blocking call; the shorter one forwards a null user state to the longer
 * one. A private completion method receives InvokeCompletedEventArgs and raises the operation's
 * Completed event with its own args type. Each async call needs the operation's SendOrPostCallback
 * field, which is created on first use and reused afterward.
 */
namespace WSAFIPFEC.CPE2 {
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    /// <remarks/>
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <remarks/>
        public event regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompleted {
            // Handlers are combined into the delegate held in regresoOrigenCPEFerroviariaDGCompletedHandler, so a handler added twice is
            // called twice and must be removed twice.
            add { this.regresoOrigenCPEFerroviariaDGCompletedHandler += value; }
            // Removing a handler that was never added leaves regresoOrigenCPEFerroviariaDGCompletedHandler unchanged and throws nothing.
            remove { this.regresoOrigenCPEFerroviariaDGCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompleted {
            // This accessor pair and the ones below follow the same combine and remove rules as
            // the one above, each on its own field.
            add { this.regresoOrigenCPEEmisionDestinoDGCompletedHandler += value; }
            // Passing a null handler to remove is harmless, because subtracting null from a
            // delegate leaves it as it was.
            remove { this.regresoOrigenCPEEmisionDestinoDGCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event desvioCPEAutomotorCompletedEventHandler desvioCPEAutomotorCompleted {
            add { this.desvioCPEAutomotorCompletedHandler += value; }
            // Each event here has its own backing field, so removing a handler from one event
            // never affects the handler list of another.
            remove { this.desvioCPEAutomotorCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event confirmacionDefinitivaCPEAutomotorCompletedEventHandler confirmacionDefinitivaCPEAutomotorCompleted {
            add { this.confirmacionDefinitivaCPEAutomotorCompletedHandler += value; }
            remove { this.confirmacionDefinitivaCPEAutomotorCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event editarCPEAutomotorCompletedEventHandler editarCPEAutomotorCompleted {
            add { this.editarCPEAutomotorCompletedHandler += value; }
            remove { this.editarCPEAutomotorCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event editarCPEConfirmadaAutomotorCompletedEventHandler editarCPEConfirmadaAutomotorCompleted {
            add { this.editarCPEConfirmadaAutomotorCompletedHandler += value; }
            remove { this.editarCPEConfirmadaAutomotorCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event editarCPEDGConfirmadaAutomotorCompletedEventHandler editarCPEDGConfirmadaAutomotorCompleted {
            add { this.editarCPEDGConfirmadaAutomotorCompletedHandler += value; }
            remove { this.editarCPEDGConfirmadaAutomotorCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event editarCPEDGConfirmadaFerroviariaCompletedEventHandler editarCPEDGConfirmadaFerroviariaCompleted {
            add { this.editarCPEDGConfirmadaFerroviariaCompletedHandler += value; }
            remove { this.editarCPEDGConfirmadaFerroviariaCompletedHandler -= value; }
        }
        
        /// <remarks/>
        public event editarCPEConfirmadaDuctosCompletedEventHandler editarCPEConfirmadaDuctosCompleted {
            add { this.editarCPEConfirmadaDuctosCompletedHandler += value; }
            remove { this.editarCPEConfirmadaDuctosCompletedHandler -= value; }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/dummy", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Bare)]
        [return: System.Xml.Serialization.XmlElementAttribute("DummyResp", Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
        public DummyResponse dummy() {
            // Invoke finds the SOAP settings by the method name string, so the string must match
            // this C# method's name. Dummy uses Bare style with no parameters, so the request body
            // is empty and the reply is read from the DummyResp element. The call blocks until the
            // reply arrives, and a SOAP fault surfaces as an exception.
            object[] results = this.Invoke("dummy", new object[0]);
            // Invoke returns the return value first in the results array, followed by any out
            // values. This operation has none, so the array holds only the DummyResponse.
            return ((DummyResponse)(results[0]));
        }
        
        /// <remarks/>
        public void dummyAsync() {
            // Passing null as the user state means the completion args carry no caller token to
            // tell concurrent dummy calls apart.
            this.dummyAsync(null);
        }
        
        /// <remarks/>
        public void dummyAsync(object userState) {
            // The callback is built only the first time an async dummy call is made. Every later
            // call reuses the same delegate, and all of them complete through
            // OndummyOperationCompleted.
            if ((this.dummyOperationCompleted == null)) {
                this.dummyOperationCompleted = new System.Threading.SendOrPostCallback(this.OndummyOperationCompleted);
            }
            // InvokeAsync returns at once without waiting for the reply. The result comes back
            // later through dummyOperationCompleted, carrying the userState passed here.
            this.InvokeAsync("dummy", new object[0], this.dummyOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs once for each finished dummyAsync call, whether it succeeded, failed or was
        /// cancelled. The outcome is read from the args rather than thrown.
        /// </summary>
        private void OndummyOperationCompleted(object arg) {
            // When dummyCompleted holds no handler, the completion is dropped along with any error in it, so a
            // failed call that nobody observes goes unreported.
            if ((this.dummyCompleted != null)) {
                // The callback is declared as taking object, so the argument must be cast back to
                // the completion args that InvokeAsync supplies.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are copied unchanged into the
                // operation's own args type. Handlers must check Error and Cancelled themselves
                // before using the result. The client itself is passed as the sender.
                this.dummyCompleted(this, new dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarProvincias", RequestElementName="ConsultarProvinciasReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarProvinciasResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarProvinciasRespuesta consultarProvincias([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth) {
            // In Wrapped style, the auth object is written as an unqualified child of a
            // ConsultarProvinciasReq element in the service namespace. The array order must match
            // the parameter order declared on the method.
            object[] results = this.Invoke("consultarProvincias", new object[] {
                        auth});
            // The respuesta element inside ConsultarProvinciasResp is deserialized and returned as
            // the first element, then cast to its declared type.
            return ((ConsultarProvinciasRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarProvinciasAsync(Auth auth) {
            // Forwards to the overload below with a null user state, so the caller gets no token
            // back in the completion args.
            this.consultarProvinciasAsync(auth, null);
        }
        
        /// <remarks/>
        public void consultarProvinciasAsync(Auth auth, object userState) {
            // The callback is created lazily, once per client instance, and shared by every later
            // consultarProvinciasAsync call on this object.
            if ((this.consultarProvinciasOperationCompleted == null)) {
                this.consultarProvinciasOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarProvinciasOperationCompleted);
            }
            // The same auth array as in the blocking call is sent, but the method returns
            // immediately. Completion is delivered through the stored callback together with
            // userState.
            this.InvokeAsync("consultarProvincias", new object[] {
                        auth}, this.consultarProvinciasOperationCompleted, userState);
        }
        
        /// <summary>
        /// Turns the raw completion for a provinces query into the typed
        /// consultarProvinciasCompleted event, including failed and cancelled calls.
        /// </summary>
        private void OnconsultarProvinciasOperationCompleted(object arg) {
            // As with the other completions, a missing handler in consultarProvinciasCompleted means the result and any
            // error are discarded.
            if ((this.consultarProvinciasCompleted != null)) {
                // Casts the untyped callback argument back to the completion args built by
                // InvokeAsync for this call.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarProvinciasCompleted(this, new consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEDGPendienteActivacion", RequestElementName="ConsultarCPEDGPendienteActivacionReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEDGPendienteActivacionResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEDGPendienteActivacionRespuesta consultarCPEDGPendienteActivacion([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEDGPendienteActivacionSolicitud solicitud) {
            // Both parameters go inside ConsultarCPEDGPendienteActivacionReq as unqualified auth
            // and solicitud elements. Swapping their order in this array would no longer match the
            // method's declared parameters.
            object[] results = this.Invoke("consultarCPEDGPendienteActivacion", new object[] {
                        auth,
                        solicitud});
            // Only the return value is expected back, so it is the single entry read at index zero
            // and cast to the response type.
            return ((ConsultarCPEDGPendienteActivacionRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEDGPendienteActivacionAsync(Auth auth, ConsultarCPEDGPendienteActivacionSolicitud solicitud) {
            // Delegates to the three-argument overload with a null user state, passing both the
            // auth and the request object along.
            this.consultarCPEDGPendienteActivacionAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEDGPendienteActivacionAsync(Auth auth, ConsultarCPEDGPendienteActivacionSolicitud solicitud, object userState) {
            // Lazily creates and caches the callback. Every async call to this operation on the
            // same client shares it.
            if ((this.consultarCPEDGPendienteActivacionOperationCompleted == null)) {
                this.consultarCPEDGPendienteActivacionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEDGPendienteActivacionOperationCompleted);
            }
            // The argument array here must match the blocking call's order, auth first and
            // solicitud second, because both are serialized against the same method signature.
            this.InvokeAsync("consultarCPEDGPendienteActivacion", new object[] {
                        auth,
                        solicitud}, this.consultarCPEDGPendienteActivacionOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives the outcome of a consultarCPEDGPendienteActivacionAsync call, whether it
        /// succeeded, failed or was cancelled.
        /// </summary>
        private void OnconsultarCPEDGPendienteActivacionOperationCompleted(object arg) {
            // No handler in consultarCPEDGPendienteActivacionCompleted means the completion, including any error, is dropped.
            if ((this.consultarCPEDGPendienteActivacionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps the raw results, error, cancellation flag and user state in the
                // operation's own args type before raising the event to its handlers.
                this.consultarCPEDGPendienteActivacionCompleted(this, new consultarCPEDGPendienteActivacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEEmitidasDestinoDGPendientesA" +
            "ctivacion", RequestElementName="ConsultarCPEEmitidasDestinoDGPendientesActivacionReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEEmitidasDestinoDGPendientesActivacionResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta consultarCPEEmitidasDestinoDGPendientesActivacion([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud solicitud) {
            // The operation name string passed to Invoke must stay identical to this method's
            // name, even though the SOAP action in the attribute is split across two concatenated
            // string parts.
            object[] results = this.Invoke("consultarCPEEmitidasDestinoDGPendientesActivacion", new object[] {
                        auth,
                        solicitud});
            // The reply's respuesta element is the first and only result and is cast to
            // ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.
            return ((ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEEmitidasDestinoDGPendientesActivacionAsync(Auth auth, ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud solicitud) {
            // Forwards auth and solicitud to the overload below with a null user state.
            this.consultarCPEEmitidasDestinoDGPendientesActivacionAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEEmitidasDestinoDGPendientesActivacionAsync(Auth auth, ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud solicitud, object userState) {
            // Created on the first async call and cached in its field, so later calls skip
            // building a new delegate.
            if ((this.consultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted == null)) {
                this.consultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted);
            }
            // Returns without waiting. The stored callback later receives the completion, and
            // userState comes back unchanged in the event args.
            this.InvokeAsync("consultarCPEEmitidasDestinoDGPendientesActivacion", new object[] {
                        auth,
                        solicitud}, this.consultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion point for consultarCPEEmitidasDestinoDGPendientesActivacionAsync, reached
        /// after success, failure or cancellation alike.
        /// </summary>
        private void OnconsultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted(object arg) {
            // No handler in consultarCPEEmitidasDestinoDGPendientesActivacionCompleted means the completion is discarded without being observed.
            if ((this.consultarCPEEmitidasDestinoDGPendientesActivacionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the typed event, with this client as the sender and the completion values
                // copied field by field.
                this.consultarCPEEmitidasDestinoDGPendientesActivacionCompleted(this, new consultarCPEEmitidasDestinoDGPendientesActivacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarTiposEmbalaje", RequestElementName="ConsultarTiposEmbalajeReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarTiposEmbalajeResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarTiposEmbalajeRespuesta consultarTiposEmbalaje([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth) {
            // A single unqualified auth element is wrapped in ConsultarTiposEmbalajeReq. The call
            // blocks until the reply arrives or a fault is raised as an exception.
            object[] results = this.Invoke("consultarTiposEmbalaje", new object[] {
                        auth});
            // Casts the deserialized respuesta, which Invoke places first in the results array.
            return ((ConsultarTiposEmbalajeRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarTiposEmbalajeAsync(Auth auth) {
            // Forwards to the overload below with a null user state.
            this.consultarTiposEmbalajeAsync(auth, null);
        }
        
        /// <remarks/>
        public void consultarTiposEmbalajeAsync(Auth auth, object userState) {
            // The callback is made once and reused, so all async packaging-type queries on this
            // client complete through the same method.
            if ((this.consultarTiposEmbalajeOperationCompleted == null)) {
                this.consultarTiposEmbalajeOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarTiposEmbalajeOperationCompleted);
            }
            // Starts the call without blocking. The outcome arrives later through
            // consultarTiposEmbalajeOperationCompleted.
            this.InvokeAsync("consultarTiposEmbalaje", new object[] {
                        auth}, this.consultarTiposEmbalajeOperationCompleted, userState);
        }
        
        /// <summary>
        /// Adapts the raw completion of a packaging-type query into the
        /// consultarTiposEmbalajeCompleted event.
        /// </summary>
        private void OnconsultarTiposEmbalajeOperationCompleted(object arg) {
            // No handler in consultarTiposEmbalajeCompleted means the result and any error are discarded.
            if ((this.consultarTiposEmbalajeCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState pass straight through into the typed
                // args. Handlers must check for an error before reading the result.
                this.consultarTiposEmbalajeCompleted(this, new consultarTiposEmbalajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarUnidadesMedida", RequestElementName="ConsultarUnidadesMedidaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarUnidadesMedidaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarUnidadesMedidaRespuesta consultarUnidadesMedida([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth) {
            // Sends auth alone, wrapped in ConsultarUnidadesMedidaReq, and waits for
            // ConsultarUnidadesMedidaResp.
            object[] results = this.Invoke("consultarUnidadesMedida", new object[] {
                        auth});
            // The respuesta element is the first result and is cast to
            // ConsultarUnidadesMedidaRespuesta.
            return ((ConsultarUnidadesMedidaRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarUnidadesMedidaAsync(Auth auth) {
            // Uses a null user state, so concurrent calls made this way cannot be told apart in
            // their completion args.
            this.consultarUnidadesMedidaAsync(auth, null);
        }
        
        /// <remarks/>
        public void consultarUnidadesMedidaAsync(Auth auth, object userState) {
            // Caches the completion delegate on first use, which avoids allocating a new one for
            // every async call.
            if ((this.consultarUnidadesMedidaOperationCompleted == null)) {
                this.consultarUnidadesMedidaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarUnidadesMedidaOperationCompleted);
            }
            // Returns at once. The reply, a fault or a cancellation is reported later through the
            // cached callback.
            this.InvokeAsync("consultarUnidadesMedida", new object[] {
                        auth}, this.consultarUnidadesMedidaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives every completion of consultarUnidadesMedidaAsync and turns it into the typed
        /// event.
        /// </summary>
        private void OnconsultarUnidadesMedidaOperationCompleted(object arg) {
            // No handler in consultarUnidadesMedidaCompleted means the completion is dropped.
            if ((this.consultarUnidadesMedidaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds the typed args from the four completion values and raises the event, with
                // this client as the sender.
                this.consultarUnidadesMedidaCompleted(this, new consultarUnidadesMedidaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarDerivadosGranarios", RequestElementName="ConsultarDerivadosGranariosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarDerivadosGranariosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarDerivadosGranariosRespuesta consultarDerivadosGranarios([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth) {
            // Only auth is sent, as an unqualified child of ConsultarDerivadosGranariosReq, and
            // the call blocks until the response arrives.
            object[] results = this.Invoke("consultarDerivadosGranarios", new object[] {
                        auth});
            // Returns the deserialized respuesta, taken from index zero of the results array.
            return ((ConsultarDerivadosGranariosRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarDerivadosGranariosAsync(Auth auth) {
            // Forwards to the overload below with a null user state.
            this.consultarDerivadosGranariosAsync(auth, null);
        }
        
        /// <remarks/>
        public void consultarDerivadosGranariosAsync(Auth auth, object userState) {
            // The callback is created once per client instance and reused for every later async
            // call to this operation.
            if ((this.consultarDerivadosGranariosOperationCompleted == null)) {
                this.consultarDerivadosGranariosOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarDerivadosGranariosOperationCompleted);
            }
            // Non-blocking start of the call. The completion comes back through
            // consultarDerivadosGranariosOperationCompleted along with userState.
            this.InvokeAsync("consultarDerivadosGranarios", new object[] {
                        auth}, this.consultarDerivadosGranariosOperationCompleted, userState);
        }
        
        /// <summary>
        /// Adapts the raw completion of consultarDerivadosGranariosAsync into its typed Completed
        /// event.
        /// </summary>
        private void OnconsultarDerivadosGranariosOperationCompleted(object arg) {
            // No handler in consultarDerivadosGranariosCompleted means the completion is dropped.
            if ((this.consultarDerivadosGranariosCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error and Cancelled are copied through rather than thrown, so a failed call
                // shows up here only as args with Error set.
                this.consultarDerivadosGranariosCompleted(this, new consultarDerivadosGranariosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarLocalidadesPorProvincia", RequestElementName="ConsultarLocalidadesPorProvinciaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarLocalidadesPorProvinciaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarLocalidadesPorProvinciaRespuesta consultarLocalidadesPorProvincia([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarLocalidadesPorProvinciaSolicitud solicitud) {
            // Auth and solicitud are wrapped in ConsultarLocalidadesPorProvinciaReq in that order,
            // matching the method's declared parameters, and the call waits for the reply.
            object[] results = this.Invoke("consultarLocalidadesPorProvincia", new object[] {
                        auth,
                        solicitud});
            // The respuesta element from ConsultarLocalidadesPorProvinciaResp is the single result
            // and is cast to its response type.
            return ((ConsultarLocalidadesPorProvinciaRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarLocalidadesPorProvinciaAsync(Auth auth, ConsultarLocalidadesPorProvinciaSolicitud solicitud) {
            // Passes auth and solicitud on with a null user state.
            this.consultarLocalidadesPorProvinciaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarLocalidadesPorProvinciaAsync(Auth auth, ConsultarLocalidadesPorProvinciaSolicitud solicitud, object userState) {
            // Lazily builds the callback once and keeps it, so every async locality query on this
            // client completes through the same method.
            if ((this.consultarLocalidadesPorProvinciaOperationCompleted == null)) {
                this.consultarLocalidadesPorProvinciaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarLocalidadesPorProvinciaOperationCompleted);
            }
            // Uses the same argument order as the blocking call. The method returns immediately,
            // and the outcome arrives later through the cached callback.
            this.InvokeAsync("consultarLocalidadesPorProvincia", new object[] {
                        auth,
                        solicitud}, this.consultarLocalidadesPorProvinciaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Final step of consultarLocalidadesPorProvinciaAsync, reached whether the call succeeded,
        /// failed or was cancelled.
        /// </summary>
        private void OnconsultarLocalidadesPorProvinciaOperationCompleted(object arg) {
            // No handler in consultarLocalidadesPorProvinciaCompleted means the completion, including any error, is discarded.
            if ((this.consultarLocalidadesPorProvinciaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the typed event with the raw completion values wrapped in
                // consultarLocalidadesPorProvinciaCompletedEventArgs, with this client as the
                // sender.
                this.consultarLocalidadesPorProvinciaCompleted(this, new consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
