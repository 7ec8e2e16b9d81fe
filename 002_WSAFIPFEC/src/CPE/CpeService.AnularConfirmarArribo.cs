/*
 * Exposes a group of SOAP operations of the wscpe service as methods on the CpeService client,
 * each in a blocking form and an event-based asynchronous form. A blocking method passes its Auth
 * and request object to Invoke. Invoke serializes them into the request element named in the
 * method's SoapDocumentMethod attribute, sends it, and returns the deserialized respuesta element
 * in slot 0 of the result array. An Async method creates one SendOrPostCallback per operation on
 * first use, keeps it in a field that all later calls share, and hands it to InvokeAsync with the
 * caller's userState. When the call finishes, that callback re-raises the outcome through the
 * matching Completed event, so a handler must be attached before the call ends.
 */
namespace WSAFIPFEC.CPE {
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        /// <summary>
        /// The first argument is sent as the SOAPAction header. Wrapped style places the parameters
        /// inside a ConsultarLocalidadesProductorReq element in the wscpe namespace and reads the
        /// reply from ConsultarLocalidadesProductorResp. Literal use means XmlSerializer writes the
        /// objects as plain schema XML without SOAP encoding. Every one of these strings shapes the
        /// message on the wire, so an edit here changes what the service receives.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarLocalidadesProductor", RequestElementName="ConsultarLocalidadesProductorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarLocalidadesProductorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarLocalidadesProductorRespuesta consultarLocalidadesProductor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarLocalidadesProductorSolicitud solicitud) {
            // Invoke finds this method's serialization metadata by the name given here, so the
            // string has to equal the C# method name. The array order, auth then solicitud, fixes
            // the order of the child elements, and each is written unqualified as the parameter
            // attributes request. A SOAP fault surfaces as a SoapException and a transport failure
            // as a WebException, and neither is caught here.
            object[] results = this.Invoke("consultarLocalidadesProductor", new object[] {
                        auth,
                        solicitud});
            // Slot 0 of the result array holds the return value, which is the respuesta element
            // mapped by the return attribute. The operation has no out parameters, so no other
            // slot is read.
            return ((ConsultarLocalidadesProductorRespuesta)(results[0]));
        }

        /// <summary>
        /// This overload passes a null userState, so the completed event args carry a null
        /// UserState. A handler shared by several calls then cannot tell this call apart from the
        /// others.
        /// </summary>
        public void consultarLocalidadesProductorAsync(Auth auth, ConsultarLocalidadesProductorSolicitud solicitud) {
            this.consultarLocalidadesProductorAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState is carried unchanged to the completed event. It is also the key that
        /// CancelAsync takes to cancel this particular call.
        /// </summary>
        public void consultarLocalidadesProductorAsync(Auth auth, ConsultarLocalidadesProductorSolicitud solicitud, object userState) {
            // The delegate is built on the first async call and stored, so every later call of
            // this operation reuses the same callback instead of allocating a new one.
            if ((this.consultarLocalidadesProductorOperationCompleted == null)) {
                this.consultarLocalidadesProductorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarLocalidadesProductorOperationCompleted);
            }
            // InvokeAsync returns at once and the request runs in the background. The stored
            // callback is posted through the synchronization context that was current when this
            // method was called, so in a UI application the Completed event is raised on that UI
            // thread.
            this.InvokeAsync("consultarLocalidadesProductor", new object[] {
                        auth,
                        solicitud}, this.consultarLocalidadesProductorOperationCompleted, userState);
        }

        /// <summary>
        /// This runs once per finished async call, and arg is always the InvokeCompletedEventArgs
        /// built by InvokeAsync. When consultarLocalidadesProductorCompleted is null nothing is forwarded, so the result, any error and
        /// any cancellation are all dropped silently.
        /// </summary>
        private void OnconsultarLocalidadesProductorOperationCompleted(object arg) {
            if ((this.consultarLocalidadesProductorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are passed on as received, with this
                // client as sender. A subscriber therefore has to check Error and Cancelled itself
                // before using the result.
                this.consultarLocalidadesProductorCompleted(this, new consultarLocalidadesProductorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// This uses the same Wrapped, Literal binding as the other operations, but the
        /// ConsultarTiposGranoReq wrapper contains only the auth element.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarTiposGrano", RequestElementName="ConsultarTiposGranoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarTiposGranoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarTiposGranoRespuesta consultarTiposGrano([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth) {
            // The parameter array has one entry because this operation sends no request object.
            // Adding a parameter would mean changing this array, the signature and both Async
            // overloads together, since the serializer maps array entries to parameters by
            // position.
            object[] results = this.Invoke("consultarTiposGrano", new object[] {
                        auth});
            // The respuesta element is read as a ConsultarTiposGranoRespuesta, the type named in
            // this method's signature, and is returned as it is.
            return ((ConsultarTiposGranoRespuesta)(results[0]));
        }

        /// <summary>
        /// This overload takes only Auth and a null userState, which matches the single-parameter
        /// request of the blocking method.
        /// </summary>
        public void consultarTiposGranoAsync(Auth auth) {
            this.consultarTiposGranoAsync(auth, null);
        }

        /// <summary>
        /// userState comes straight after auth here, because this operation has no solicitud
        /// argument to sit between them.
        /// </summary>
        public void consultarTiposGranoAsync(Auth auth, object userState) {
            // The callback is created once and then reused, in the same way as for every other
            // operation of the client.
            if ((this.consultarTiposGranoOperationCompleted == null)) {
                this.consultarTiposGranoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarTiposGranoOperationCompleted);
            }
            // This call passes one parameter, auth. The callback stored just above receives the
            // outcome when the request finishes.
            this.InvokeAsync("consultarTiposGrano", new object[] {
                        auth}, this.consultarTiposGranoOperationCompleted, userState);
        }

        /// <summary>
        /// When consultarTiposGranoCompleted is null the outcome of the call, including any error, is discarded.
        /// </summary>
        private void OnconsultarTiposGranoOperationCompleted(object arg) {
            if ((this.consultarTiposGranoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The Results array is forwarded as received, and slot 0 carries the
                // ConsultarTiposGranoRespuesta when the call succeeded.
                this.consultarTiposGranoCompleted(this, new consultarTiposGranoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The request wrapper is ConsultarUltNroOrdenReq and the reply is
        /// ConsultarUltNroOrdenResp, both in the wscpe namespace. The SOAPAction value ends in
        /// consultarUltNroOrden.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarUltNroOrden", RequestElementName="ConsultarUltNroOrdenReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarUltNroOrdenResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarUltNroOrdenRespuesta consultarUltNroOrden([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarUltNroOrdenSolicitud solicitud) {
            // The operation name passed to Invoke matches this method's own name, which is what
            // lets Invoke find the attributes above. solicitud follows auth in the request body.
            object[] results = this.Invoke("consultarUltNroOrden", new object[] {
                        auth,
                        solicitud});
            // The return type here is the operation-specific ConsultarUltNroOrdenRespuesta, not
            // the CartaPorteRespuesta shared by the later operations.
            return ((ConsultarUltNroOrdenRespuesta)(results[0]));
        }

        /// <summary>
        /// This forwards to the three-argument overload with a null userState.
        /// </summary>
        public void consultarUltNroOrdenAsync(Auth auth, ConsultarUltNroOrdenSolicitud solicitud) {
            this.consultarUltNroOrdenAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState lets the caller match this completion with its own request, because the
        /// completed args return it unchanged.
        /// </summary>
        public void consultarUltNroOrdenAsync(Auth auth, ConsultarUltNroOrdenSolicitud solicitud, object userState) {
            // The null check means only the first async call of this operation creates the
            // delegate field.
            if ((this.consultarUltNroOrdenOperationCompleted == null)) {
                this.consultarUltNroOrdenOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarUltNroOrdenOperationCompleted);
            }
            // InvokeAsync gets the same method name and argument order as the blocking call, so
            // both paths send an identical request body.
            this.InvokeAsync("consultarUltNroOrden", new object[] {
                        auth,
                        solicitud}, this.consultarUltNroOrdenOperationCompleted, userState);
        }

        /// <summary>
        /// When consultarUltNroOrdenCompleted is null the completion is ignored, including any exception carried in Error.
        /// </summary>
        private void OnconsultarUltNroOrdenOperationCompleted(object arg) {
            if ((this.consultarUltNroOrdenCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The arguments are re-wrapped in consultarUltNroOrdenCompletedEventArgs so the
                // subscriber gets a typed args object instead of the raw InvokeCompletedEventArgs.
                this.consultarUltNroOrdenCompleted(this, new consultarUltNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// This is the first operation in the group whose reply type is CartaPorteRespuesta. Its
        /// wrapper elements are InformarContingenciaReq and InformarContingenciaResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/informarContingencia", RequestElementName="InformarContingenciaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="InformarContingenciaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta informarContingencia([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] InformarContingenciaSolicitud solicitud) {
            // The request object is an InformarContingenciaSolicitud and is sent after auth.
            // Invoke blocks the calling thread until the reply is parsed or an exception is
            // thrown.
            object[] results = this.Invoke("informarContingencia", new object[] {
                        auth,
                        solicitud});
            // The reply is read as CartaPorteRespuesta, the same type returned by anularCPE and
            // the other write operations that follow.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This overload passes a null userState to the full overload.
        /// </summary>
        public void informarContingenciaAsync(Auth auth, InformarContingenciaSolicitud solicitud) {
            this.informarContingenciaAsync(auth, solicitud, null);
        }

        /// <summary>
        /// The caller chooses userState. This class only passes it to InvokeAsync and never
        /// inspects it.
        /// </summary>
        public void informarContingenciaAsync(Auth auth, InformarContingenciaSolicitud solicitud, object userState) {
            // The callback field is set on the first call and left in place afterwards, so
            // repeated calls add no further allocations.
            if ((this.informarContingenciaOperationCompleted == null)) {
                this.informarContingenciaOperationCompleted = new System.Threading.SendOrPostCallback(this.OninformarContingenciaOperationCompleted);
            }
            // The request is queued with the stored callback. Any result or error reaches the
            // caller only through informarContingenciaCompleted.
            this.InvokeAsync("informarContingencia", new object[] {
                        auth,
                        solicitud}, this.informarContingenciaOperationCompleted, userState);
        }

        /// <summary>
        /// When informarContingenciaCompleted is null the outcome is dropped without notice.
        /// </summary>
        private void OninformarContingenciaOperationCompleted(object arg) {
            if ((this.informarContingenciaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The subscriber receives this client as sender, together with the Results, Error,
                // Cancelled and UserState of the finished call.
                this.informarContingenciaCompleted(this, new informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The SOAPAction and wrapper names here are AnularCPE, with AnularCPEReq for the request
        /// and AnularCPEResp for the reply. The body keeps the auth then solicitud layout used by
        /// the other operations.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/anularCPE", RequestElementName="AnularCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AnularCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta anularCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AnularCPESolicitud solicitud) {
            // An AnularCPESolicitud is serialized as the second child element, and the call blocks
            // until the reply arrives.
            object[] results = this.Invoke("anularCPE", new object[] {
                        auth,
                        solicitud});
            // The respuesta element is returned as a CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This overload starts the async call without a user state.
        /// </summary>
        public void anularCPEAsync(Auth auth, AnularCPESolicitud solicitud) {
            this.anularCPEAsync(auth, solicitud, null);
        }

        /// <summary>
        /// A distinct userState per outstanding call lets CancelAsync target this call and lets the
        /// Completed handler identify which call finished.
        /// </summary>
        public void anularCPEAsync(Auth auth, AnularCPESolicitud solicitud, object userState) {
            // The delegate is created lazily and cached, as for the other operations.
            if ((this.anularCPEOperationCompleted == null)) {
                this.anularCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnanularCPEOperationCompleted);
            }
            // This returns before the server answers. The outcome arrives later on the cached
            // callback.
            this.InvokeAsync("anularCPE", new object[] {
                        auth,
                        solicitud}, this.anularCPEOperationCompleted, userState);
        }

        /// <summary>
        /// When anularCPECompleted is null completions, including failures, are discarded.
        /// </summary>
        private void OnanularCPEOperationCompleted(object arg) {
            if ((this.anularCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The values are copied into anularCPECompletedEventArgs, and its sender argument
                // is this client.
                this.anularCPECompleted(this, new anularCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The wrapper elements are AnularCPEEmisionDestinoDGReq and AnularCPEEmisionDestinoDGResp,
        /// and the SOAPAction ends in anularCPEEmisionDestinoDG.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/anularCPEEmisionDestinoDG", RequestElementName="AnularCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AnularCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta anularCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AnularCPEEmisionDestinoDGSolicitud solicitud) {
            // The name passed here has to match the method name exactly, or Invoke cannot resolve
            // the attribute metadata for the call.
            object[] results = this.Invoke("anularCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // This returns the deserialized CartaPorteRespuesta from slot 0.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This is the convenience form with a null userState.
        /// </summary>
        public void anularCPEEmisionDestinoDGAsync(Auth auth, AnularCPEEmisionDestinoDGSolicitud solicitud) {
            this.anularCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState is echoed back in the completed args.
        /// </summary>
        public void anularCPEEmisionDestinoDGAsync(Auth auth, AnularCPEEmisionDestinoDGSolicitud solicitud, object userState) {
            // The cached callback is shared by every async call of this operation.
            if ((this.anularCPEEmisionDestinoDGOperationCompleted == null)) {
                this.anularCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnanularCPEEmisionDestinoDGOperationCompleted);
            }
            // The request is dispatched in the background, and anularCPEEmisionDestinoDGCompleted
            // later reports it.
            this.InvokeAsync("anularCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.anularCPEEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// When anularCPEEmisionDestinoDGCompleted is null the completion is dropped.
        /// </summary>
        private void OnanularCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.anularCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // All four completion values are passed through to the typed event args.
                this.anularCPEEmisionDestinoDGCompleted(this, new anularCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The operation is confirmarArriboCPE. Its request object type is
        /// ConfirmarArriboSolicitud, which does not carry a CPE suffix.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmarArriboCPE", RequestElementName="ConfirmarArriboCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmarArriboCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmarArriboCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmarArriboSolicitud solicitud) {
            // The request is sent with auth and the ConfirmarArriboSolicitud in that order, and
            // the thread waits for the reply.
            object[] results = this.Invoke("confirmarArriboCPE", new object[] {
                        auth,
                        solicitud});
            // The reply is read as a CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This delegates to the full overload with a null userState.
        /// </summary>
        public void confirmarArriboCPEAsync(Auth auth, ConfirmarArriboSolicitud solicitud) {
            this.confirmarArriboCPEAsync(auth, solicitud, null);
        }

        /// <summary>
        /// The caller-supplied userState is handed on to InvokeAsync unchanged.
        /// </summary>
        public void confirmarArriboCPEAsync(Auth auth, ConfirmarArriboSolicitud solicitud, object userState) {
            // The callback is built on first use and reused afterwards.
            if ((this.confirmarArriboCPEOperationCompleted == null)) {
                this.confirmarArriboCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmarArriboCPEOperationCompleted);
            }
            // The call is started without blocking, and its outcome is raised through
            // confirmarArriboCPECompleted.
            this.InvokeAsync("confirmarArriboCPE", new object[] {
                        auth,
                        solicitud}, this.confirmarArriboCPEOperationCompleted, userState);
        }

        /// <summary>
        /// When confirmarArriboCPECompleted is null the result and any error are discarded.
        /// </summary>
        private void OnconfirmarArriboCPEOperationCompleted(object arg) {
            if ((this.confirmarArriboCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The Results, Error, Cancelled and UserState of the finished call are forwarded
                // to the subscriber.
                this.confirmarArriboCPECompleted(this, new confirmarArriboCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The wrapper elements are RechazoCPEReq and RechazoCPEResp, with the matching SOAPAction
        /// for rechazoCPE.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazoCPE", RequestElementName="RechazoCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazoCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazoCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazoCPESolicitud solicitud) {
            // A RechazoCPESolicitud is sent after auth, and the call blocks until the reply or an
            // exception.
            object[] results = this.Invoke("rechazoCPE", new object[] {
                        auth,
                        solicitud});
            // The respuesta element is returned as a CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This overload passes a null userState.
        /// </summary>
        public void rechazoCPEAsync(Auth auth, RechazoCPESolicitud solicitud) {
            this.rechazoCPEAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState is returned in the completed args and is the value CancelAsync uses to select
        /// this call.
        /// </summary>
        public void rechazoCPEAsync(Auth auth, RechazoCPESolicitud solicitud, object userState) {
            // The delegate field is filled on the first async call only.
            if ((this.rechazoCPEOperationCompleted == null)) {
                this.rechazoCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazoCPEOperationCompleted);
            }
            // The request runs asynchronously, and the result reaches the caller through
            // rechazoCPECompleted.
            this.InvokeAsync("rechazoCPE", new object[] {
                        auth,
                        solicitud}, this.rechazoCPEOperationCompleted, userState);
        }

        /// <summary>
        /// When rechazoCPECompleted is null the completion is ignored.
        /// </summary>
        private void OnrechazoCPEOperationCompleted(object arg) {
            if ((this.rechazoCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The arguments are wrapped in rechazoCPECompletedEventArgs, with this client as
                // sender.
                this.rechazoCPECompleted(this, new rechazoCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The wrapper elements are DescargadoDestinoCPEReq and DescargadoDestinoCPEResp, and the
        /// SOAPAction ends in descargadoDestinoCPE.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/descargadoDestinoCPE", RequestElementName="DescargadoDestinoCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DescargadoDestinoCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta descargadoDestinoCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DescargadoDestinoCPESolicitud solicitud) {
            // A DescargadoDestinoCPESolicitud is serialized after auth.
            object[] results = this.Invoke("descargadoDestinoCPE", new object[] {
                        auth,
                        solicitud});
            // This returns the CartaPorteRespuesta read from the respuesta element.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This starts the async call with a null userState.
        /// </summary>
        public void descargadoDestinoCPEAsync(Auth auth, DescargadoDestinoCPESolicitud solicitud) {
            this.descargadoDestinoCPEAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState is passed through so the completion can be matched to this call.
        /// </summary>
        public void descargadoDestinoCPEAsync(Auth auth, DescargadoDestinoCPESolicitud solicitud, object userState) {
            // The callback is created lazily and cached for later calls.
            if ((this.descargadoDestinoCPEOperationCompleted == null)) {
                this.descargadoDestinoCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OndescargadoDestinoCPEOperationCompleted);
            }
            // The request is dispatched in the background, and completion is raised through
            // descargadoDestinoCPECompleted.
            this.InvokeAsync("descargadoDestinoCPE", new object[] {
                        auth,
                        solicitud}, this.descargadoDestinoCPEOperationCompleted, userState);
        }

        /// <summary>
        /// When descargadoDestinoCPECompleted is null the outcome is dropped.
        /// </summary>
        private void OndescargadoDestinoCPEOperationCompleted(object arg) {
            if ((this.descargadoDestinoCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The four completion values are forwarded unchanged to the typed event args.
                this.descargadoDestinoCPECompleted(this, new descargadoDestinoCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// This is the EmisionDestinoDG variant of descargadoDestinoCPE. It has its own SOAPAction,
        /// its own wrapper elements and its own request type.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/descargadoDestinoCPEEmisionDestinoDG", RequestElementName="DescargadoDestinoCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DescargadoDestinoCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta descargadoDestinoCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud) {
            // The operation name passed here must match this method's name for Invoke to locate
            // its attributes.
            object[] results = this.Invoke("descargadoDestinoCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The reply is read as a CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This is the convenience form with no userState.
        /// </summary>
        public void descargadoDestinoCPEEmisionDestinoDGAsync(Auth auth, DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud) {
            this.descargadoDestinoCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState is handed to InvokeAsync and returned in the completed args.
        /// </summary>
        public void descargadoDestinoCPEEmisionDestinoDGAsync(Auth auth, DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud, object userState) {
            // The delegate is cached on first use, as for every operation here.
            if ((this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted == null)) {
                this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndescargadoDestinoCPEEmisionDestinoDGOperationCompleted);
            }
            // The request is sent asynchronously, and
            // descargadoDestinoCPEEmisionDestinoDGCompleted reports the result.
            this.InvokeAsync("descargadoDestinoCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// When descargadoDestinoCPEEmisionDestinoDGCompleted is null the completion is dropped.
        /// </summary>
        private void OndescargadoDestinoCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.descargadoDestinoCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The completion values are copied into
                // descargadoDestinoCPEEmisionDestinoDGCompletedEventArgs.
                this.descargadoDestinoCPEEmisionDestinoDGCompleted(this, new descargadoDestinoCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The wrapper elements are AceptarEmisionDGReq and AceptarEmisionDGResp, and the
        /// SOAPAction ends in aceptarEmisionDG.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/aceptarEmisionDG", RequestElementName="AceptarEmisionDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AceptarEmisionDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta aceptarEmisionDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AceptarEmisionDGSolicitud solicitud) {
            // An AceptarEmisionDGSolicitud is sent after auth, and the call blocks until the
            // reply.
            object[] results = this.Invoke("aceptarEmisionDG", new object[] {
                        auth,
                        solicitud});
            // This returns the deserialized CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This overload passes a null userState.
        /// </summary>
        public void aceptarEmisionDGAsync(Auth auth, AceptarEmisionDGSolicitud solicitud) {
            this.aceptarEmisionDGAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState is forwarded to InvokeAsync untouched.
        /// </summary>
        public void aceptarEmisionDGAsync(Auth auth, AceptarEmisionDGSolicitud solicitud, object userState) {
            // The callback is built on first use and kept for later calls.
            if ((this.aceptarEmisionDGOperationCompleted == null)) {
                this.aceptarEmisionDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnaceptarEmisionDGOperationCompleted);
            }
            // The call is started in the background, and aceptarEmisionDGCompleted carries its
            // outcome.
            this.InvokeAsync("aceptarEmisionDG", new object[] {
                        auth,
                        solicitud}, this.aceptarEmisionDGOperationCompleted, userState);
        }

        /// <summary>
        /// When aceptarEmisionDGCompleted is null the result and any error are discarded.
        /// </summary>
        private void OnaceptarEmisionDGOperationCompleted(object arg) {
            if ((this.aceptarEmisionDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The Results, Error, Cancelled and UserState values are forwarded to the
                // subscriber.
                this.aceptarEmisionDGCompleted(this, new aceptarEmisionDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The wrapper elements are RechazarEmisionDGReq and RechazarEmisionDGResp, and the
        /// SOAPAction ends in rechazarEmisionDG.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazarEmisionDG", RequestElementName="RechazarEmisionDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazarEmisionDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazarEmisionDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazarEmisionDGSolicitud solicitud) {
            // A RechazarEmisionDGSolicitud is sent after auth.
            object[] results = this.Invoke("rechazarEmisionDG", new object[] {
                        auth,
                        solicitud});
            // The reply is returned as a CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This starts the async call with a null userState.
        /// </summary>
        public void rechazarEmisionDGAsync(Auth auth, RechazarEmisionDGSolicitud solicitud) {
            this.rechazarEmisionDGAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState is returned in the completed args and identifies this call to CancelAsync.
        /// </summary>
        public void rechazarEmisionDGAsync(Auth auth, RechazarEmisionDGSolicitud solicitud, object userState) {
            // The delegate is cached on the first call.
            if ((this.rechazarEmisionDGOperationCompleted == null)) {
                this.rechazarEmisionDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazarEmisionDGOperationCompleted);
            }
            // The request is dispatched asynchronously, and rechazarEmisionDGCompleted reports its
            // outcome.
            this.InvokeAsync("rechazarEmisionDG", new object[] {
                        auth,
                        solicitud}, this.rechazarEmisionDGOperationCompleted, userState);
        }

        /// <summary>
        /// When rechazarEmisionDGCompleted is null the completion is ignored.
        /// </summary>
        private void OnrechazarEmisionDGOperationCompleted(object arg) {
            if ((this.rechazarEmisionDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The values are re-wrapped in rechazarEmisionDGCompletedEventArgs, with this
                // client as sender.
                this.rechazarEmisionDGCompleted(this, new rechazarEmisionDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The wrapper elements are AceptarEmisionDestinoDGReq and AceptarEmisionDestinoDGResp, and
        /// the SOAPAction ends in aceptarEmisionDestinoDG.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/aceptarEmisionDestinoDG", RequestElementName="AceptarEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AceptarEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta aceptarEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AceptarEmisionDestinoDGSolicitud solicitud) {
            // An AceptarEmisionDestinoDGSolicitud is serialized after auth, and the call blocks
            // until the reply.
            object[] results = this.Invoke("aceptarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // This returns the respuesta element as a CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// This overload passes a null userState to the full overload.
        /// </summary>
        public void aceptarEmisionDestinoDGAsync(Auth auth, AceptarEmisionDestinoDGSolicitud solicitud) {
            this.aceptarEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <summary>
        /// userState travels to InvokeAsync and comes back in the completion raised by
        /// OnaceptarEmisionDestinoDGOperationCompleted.
        /// </summary>
        public void aceptarEmisionDestinoDGAsync(Auth auth, AceptarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The callback bound to OnaceptarEmisionDestinoDGOperationCompleted is created once
            // and then reused.
            if ((this.aceptarEmisionDestinoDGOperationCompleted == null)) {
                this.aceptarEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnaceptarEmisionDestinoDGOperationCompleted);
            }
            // The request is queued without blocking, and its outcome is delivered to the stored
            // callback.
            this.InvokeAsync("aceptarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.aceptarEmisionDestinoDGOperationCompleted, userState);
        }
    }
}
