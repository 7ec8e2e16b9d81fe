/*
 * Exposes the wscpe SOAP operations of CpeService as method pairs, each with a blocking call and
 * an event-based asynchronous call. Each blocking method hands an Auth value to Invoke, along with
 * either a request object or, for consultarDomiciliosPorCUIT, a long, or nothing more, for
 * consultarTiposGrano. Invoke serializes them under the request element and action named in that
 * method's SoapDocumentMethod attribute, and returns the deserialized respuesta element as
 * results[0]. The Async overloads lazily build and cache one SendOrPostCallback per operation and
 * pass it to InvokeAsync. When the call finishes, the matching On...OperationCompleted handler
 * wraps the InvokeCompletedEventArgs in a typed args object and raises that operation's Completed
 * event. Callers must subscribe to the event before starting an asynchronous call, or its outcome
 * is dropped.
 */
namespace WSAFIPFEC.CPE2TEST {

    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarDomiciliosPorCUIT", RequestElementName = "ConsultarDomiciliosPorCUITReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarDomiciliosPorCUITResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarDomiciliosPorCUITRespuesta consultarDomiciliosPorCUIT([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] long cuit) {
            // Invoke finds the proxy method by the name passed here, so the string must stay
            // identical to the C# method name. The array must list the arguments in declaration
            // order, auth then cuit. A SOAP fault or transport error is thrown from this call
            // rather than returned.
            object[] results = this.Invoke("consultarDomiciliosPorCUIT", new object[] {
                        auth,
                        cuit});
            // results[0] is the object the serializer read from the unqualified respuesta element,
            // and the cast matches the declared return type. Changing one without the other fails
            // here with an InvalidCastException.
            return ((ConsultarDomiciliosPorCUITRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarDomiciliosPorCUITAsync(Auth auth, long cuit) {
            // Passing a null userState means the caller cannot tell pending calls of this
            // operation apart in the Completed event, nor cancel one of them selectively.
            this.consultarDomiciliosPorCUITAsync(auth, cuit, null);
        }

        /// <remarks/>
        public void consultarDomiciliosPorCUITAsync(Auth auth, long cuit, object userState) {
            // The callback is built only on the first asynchronous call and then reused, so
            // repeated calls do not allocate a new delegate each time.
            if ((this.consultarDomiciliosPorCUITOperationCompleted == null)) {
                // Two threads racing through the null check only produce two equal delegates bound
                // to the same handler. The field keeps whichever assignment lands last.
                this.consultarDomiciliosPorCUITOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarDomiciliosPorCUITOperationCompleted);
            }
            // InvokeAsync returns at once. When the exchange ends, the cached callback is posted
            // back with an InvokeCompletedEventArgs, on the synchronization context that was
            // current when the call started. userState rides along unchanged, so a caller can
            // match each result to its request.
            this.InvokeAsync("consultarDomiciliosPorCUIT", new object[] {
                        auth,
                        cuit}, this.consultarDomiciliosPorCUITOperationCompleted, userState);
        }

        /// <summary>
        /// Runs once per finished asynchronous consultarDomiciliosPorCUIT call and translates the
        /// untyped completion payload into the operation's own event args.
        /// </summary>
        private void OnconsultarDomiciliosPorCUITOperationCompleted(object arg) {
            // With no subscriber, the result, any error and the cancellation flag are discarded
            // silently. A caller that subscribes after the call completes never sees that outcome.
            if ((this.consultarDomiciliosPorCUITCompleted != null)) {
                // The cast assumes InvokeAsync always passes InvokeCompletedEventArgs to this
                // callback. It runs only when someone is listening.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are copied in that order. A failed call
                // therefore reaches subscribers through the event args instead of as a thrown
                // exception.
                this.consultarDomiciliosPorCUITCompleted(this, new consultarDomiciliosPorCUITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarLocalidadesProductor", RequestElementName = "ConsultarLocalidadesProductorReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarLocalidadesProductorResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarLocalidadesProductorRespuesta consultarLocalidadesProductor([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarLocalidadesProductorSolicitud solicitud) {
            // Same pattern as consultarDomiciliosPorCUIT, but the second argument is a
            // ConsultarLocalidadesProductorSolicitud object. The serializer writes it as an
            // unqualified solicitud element inside ConsultarLocalidadesProductorReq.
            object[] results = this.Invoke("consultarLocalidadesProductor", new object[] {
                        auth,
                        solicitud});
            // The cast to ConsultarLocalidadesProductorRespuesta must agree with the response type
            // used by the typed event args for the asynchronous path.
            return ((ConsultarLocalidadesProductorRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarLocalidadesProductorAsync(Auth auth, ConsultarLocalidadesProductorSolicitud solicitud) {
            // Delegates to the three-argument overload with a null userState, so both overloads
            // share one completion path and one event.
            this.consultarLocalidadesProductorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultarLocalidadesProductorAsync(Auth auth, ConsultarLocalidadesProductorSolicitud solicitud, object userState) {
            // Lazily creates the cached completion delegate for this operation. Each operation
            // keeps its own field, so completions never cross between operations.
            if ((this.consultarLocalidadesProductorOperationCompleted == null)) {
                this.consultarLocalidadesProductorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarLocalidadesProductorOperationCompleted);
            }
            // The parameter array is built fresh for each call. A solicitud object that the caller
            // changes before the request is serialized may therefore be sent in its changed state.
            this.InvokeAsync("consultarLocalidadesProductor", new object[] {
                        auth,
                        solicitud}, this.consultarLocalidadesProductorOperationCompleted, userState);
        }

        /// <summary>
        /// Completion target for consultarLocalidadesProductorAsync. It repackages the payload just
        /// as the consultarDomiciliosPorCUIT handler does.
        /// </summary>
        private void OnconsultarLocalidadesProductorOperationCompleted(object arg) {
            // The event is checked for subscribers before the cast, so the conversion cost is paid
            // only when a listener exists.
            if ((this.consultarLocalidadesProductorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The consultarLocalidadesProductorCompletedEventArgs receives the raw Results
                // array. Reading the typed result is left to that args type.
                this.consultarLocalidadesProductorCompleted(this, new consultarLocalidadesProductorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarTiposGrano", RequestElementName = "ConsultarTiposGranoReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarTiposGranoResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarTiposGranoRespuesta consultarTiposGrano([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth) {
            // This operation sends only auth, so the array has one element. Adding a parameter to
            // the signature also requires adding it here, in the same position.
            object[] results = this.Invoke("consultarTiposGrano", new object[] {
                        auth});
            // The lookup returns a ConsultarTiposGranoRespuesta read from respuesta inside
            // ConsultarTiposGranoResp, the response element named in the attribute.
            return ((ConsultarTiposGranoRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarTiposGranoAsync(Auth auth) {
            // The single-argument form forwards with a null userState, like the other short
            // overloads.
            this.consultarTiposGranoAsync(auth, null);
        }

        /// <remarks/>
        public void consultarTiposGranoAsync(Auth auth, object userState) {
            // One SendOrPostCallback per operation, cached on first use and reused for every later
            // consultarTiposGranoAsync call on this instance.
            if ((this.consultarTiposGranoOperationCompleted == null)) {
                this.consultarTiposGranoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarTiposGranoOperationCompleted);
            }
            // Only auth is queued. The completion delegate and userState come back through
            // OnconsultarTiposGranoOperationCompleted.
            this.InvokeAsync("consultarTiposGrano", new object[] {
                        auth}, this.consultarTiposGranoOperationCompleted, userState);
        }

        /// <summary>
        /// Converts the completion payload for consultarTiposGrano into its typed event args.
        /// </summary>
        private void OnconsultarTiposGranoOperationCompleted(object arg) {
            // Without a subscriber, nothing is raised and the asynchronous outcome is lost.
            if ((this.consultarTiposGranoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The sender passed to subscribers is this proxy instance, which lets one handler
                // serve several proxies.
                this.consultarTiposGranoCompleted(this, new consultarTiposGranoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarUltNroOrden", RequestElementName = "ConsultarUltNroOrdenReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarUltNroOrdenResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarUltNroOrdenRespuesta consultarUltNroOrden([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarUltNroOrdenSolicitud solicitud) {
            // Sends auth and a ConsultarUltNroOrdenSolicitud under ConsultarUltNroOrdenReq. The
            // method name string must match this C# method for Invoke to find its SOAP metadata.
            object[] results = this.Invoke("consultarUltNroOrden", new object[] {
                        auth,
                        solicitud});
            // The return value is taken from the first and only element of results, because the
            // operation has no out or ref parameters.
            return ((ConsultarUltNroOrdenRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarUltNroOrdenAsync(Auth auth, ConsultarUltNroOrdenSolicitud solicitud) {
            // Short overload that supplies a null userState.
            this.consultarUltNroOrdenAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultarUltNroOrdenAsync(Auth auth, ConsultarUltNroOrdenSolicitud solicitud, object userState) {
            // Caches the completion delegate on first use, as the other operations do.
            if ((this.consultarUltNroOrdenOperationCompleted == null)) {
                this.consultarUltNroOrdenOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarUltNroOrdenOperationCompleted);
            }
            // userState is handed back untouched in the event args. Giving each pending call a
            // distinct userState keeps concurrent consultarUltNroOrdenAsync calls distinguishable.
            this.InvokeAsync("consultarUltNroOrden", new object[] {
                        auth,
                        solicitud}, this.consultarUltNroOrdenOperationCompleted, userState);
        }

        /// <summary>
        /// Completion target for consultarUltNroOrdenAsync.
        /// </summary>
        private void OnconsultarUltNroOrdenOperationCompleted(object arg) {
            // The event is skipped when nobody subscribed.
            if ((this.consultarUltNroOrdenCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error and Cancelled are forwarded, so subscribers must check them before reading
                // the result.
                this.consultarUltNroOrdenCompleted(this, new consultarUltNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/informarContingencia", RequestElementName = "InformarContingenciaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "InformarContingenciaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta informarContingencia([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] InformarContingenciaSolicitud solicitud) {
            // informarContingencia returns the shared CartaPorteRespuesta type, the same type
            // returned by the anular, confirmar, rechazo, descargado and aceptar operations that
            // follow.
            object[] results = this.Invoke("informarContingencia", new object[] {
                        auth,
                        solicitud});
            // CartaPorteRespuesta is the cast target even though the response element is
            // InformarContingenciaResp. Only the inner respuesta element is deserialized into the
            // result.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void informarContingenciaAsync(Auth auth, InformarContingenciaSolicitud solicitud) {
            // Forwards with a null userState.
            this.informarContingenciaAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void informarContingenciaAsync(Auth auth, InformarContingenciaSolicitud solicitud, object userState) {
            // The cached delegate keeps this operation's completions routed to
            // OninformarContingenciaOperationCompleted.
            if ((this.informarContingenciaOperationCompleted == null)) {
                this.informarContingenciaOperationCompleted = new System.Threading.SendOrPostCallback(this.OninformarContingenciaOperationCompleted);
            }
            // Queues the request and returns immediately. The outcome arrives only through the
            // informarContingenciaCompleted event.
            this.InvokeAsync("informarContingencia", new object[] {
                        auth,
                        solicitud}, this.informarContingenciaOperationCompleted, userState);
        }

        /// <summary>
        /// Wraps the informarContingencia completion in typed event args.
        /// </summary>
        private void OninformarContingenciaOperationCompleted(object arg) {
            // With no subscriber, the outcome is dropped.
            if ((this.informarContingenciaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // All four completion fields are passed through unchanged.
                this.informarContingenciaCompleted(this, new informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/informarContingenciaEmisionDestinoDG", RequestElementName = "InformarContingenciaEmisionDestinoDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "InformarContingenciaEmisionDestinoDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta informarContingenciaEmisionDestinoDG([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] InformarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // Uses the InformarContingenciaEmisionDestinoDGReq element and a solicitud of type
            // InformarContingenciaEmisionDestinoDGSolicitud, while the result shares the
            // CartaPorteRespuesta type.
            object[] results = this.Invoke("informarContingenciaEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Same CartaPorteRespuesta cast as informarContingencia, so code reading either result
            // can be shared.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void informarContingenciaEmisionDestinoDGAsync(Auth auth, InformarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // Null userState overload.
            this.informarContingenciaEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void informarContingenciaEmisionDestinoDGAsync(Auth auth, InformarContingenciaEmisionDestinoDGSolicitud solicitud, object userState) {
            // Lazily creates the completion delegate for informarContingenciaEmisionDestinoDG.
            if ((this.informarContingenciaEmisionDestinoDGOperationCompleted == null)) {
                this.informarContingenciaEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OninformarContingenciaEmisionDestinoDGOperationCompleted);
            }
            // The operation name passed here also selects the SoapDocumentMethod attribute on the
            // synchronous method. Renaming that method requires updating this string as well.
            this.InvokeAsync("informarContingenciaEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.informarContingenciaEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// Completion target for informarContingenciaEmisionDestinoDGAsync.
        /// </summary>
        private void OninformarContingenciaEmisionDestinoDGOperationCompleted(object arg) {
            // Nothing is raised without subscribers.
            if ((this.informarContingenciaEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds informarContingenciaEmisionDestinoDGCompletedEventArgs from the raw
                // completion payload.
                this.informarContingenciaEmisionDestinoDGCompleted(this, new informarContingenciaEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/anularCPE", RequestElementName = "AnularCPEReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "AnularCPEResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta anularCPE([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] AnularCPESolicitud solicitud) {
            // Sends auth and an AnularCPESolicitud. The answer comes back in the shared
            // CartaPorteRespuesta shape.
            object[] results = this.Invoke("anularCPE", new object[] {
                        auth,
                        solicitud});
            // The result is the object read from respuesta inside AnularCPEResp.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void anularCPEAsync(Auth auth, AnularCPESolicitud solicitud) {
            // Forwards with a null userState.
            this.anularCPEAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void anularCPEAsync(Auth auth, AnularCPESolicitud solicitud, object userState) {
            // The delegate is cached per operation, so this check is true only on the first
            // anularCPEAsync call.
            if ((this.anularCPEOperationCompleted == null)) {
                this.anularCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnanularCPEOperationCompleted);
            }
            // Returns before the service answers. Callers learn the result only from
            // anularCPECompleted.
            this.InvokeAsync("anularCPE", new object[] {
                        auth,
                        solicitud}, this.anularCPEOperationCompleted, userState);
        }

        /// <summary>
        /// Converts the anularCPE completion into typed event args.
        /// </summary>
        private void OnanularCPEOperationCompleted(object arg) {
            // With no subscriber, the outcome is discarded.
            if ((this.anularCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // A faulted call arrives here with Error set rather than throwing on the caller's
                // thread.
                this.anularCPECompleted(this, new anularCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/anularCPEEmisionDestinoDG", RequestElementName = "AnularCPEEmisionDestinoDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "AnularCPEEmisionDestinoDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta anularCPEEmisionDestinoDG([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] AnularCPEEmisionDestinoDGSolicitud solicitud) {
            // Request element AnularCPEEmisionDestinoDGReq carries auth and an
            // AnularCPEEmisionDestinoDGSolicitud.
            object[] results = this.Invoke("anularCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Shares the CartaPorteRespuesta result type with anularCPE.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void anularCPEEmisionDestinoDGAsync(Auth auth, AnularCPEEmisionDestinoDGSolicitud solicitud) {
            // Null userState overload.
            this.anularCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void anularCPEEmisionDestinoDGAsync(Auth auth, AnularCPEEmisionDestinoDGSolicitud solicitud, object userState) {
            // Lazily creates and caches the completion delegate.
            if ((this.anularCPEEmisionDestinoDGOperationCompleted == null)) {
                this.anularCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnanularCPEEmisionDestinoDGOperationCompleted);
            }
            // The string must match anularCPEEmisionDestinoDG exactly for InvokeAsync to resolve
            // its SOAP metadata.
            this.InvokeAsync("anularCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.anularCPEEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// Completion target for anularCPEEmisionDestinoDGAsync.
        /// </summary>
        private void OnanularCPEEmisionDestinoDGOperationCompleted(object arg) {
            // Skips raising the event when nobody listens.
            if ((this.anularCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed args receive Results, Error, Cancelled and UserState unchanged.
                this.anularCPEEmisionDestinoDGCompleted(this, new anularCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/confirmarArriboCPE", RequestElementName = "ConfirmarArriboCPEReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConfirmarArriboCPEResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmarArriboCPE([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmarArriboSolicitud solicitud) {
            // The solicitud type here is ConfirmarArriboSolicitud, whose name has no CPE suffix
            // unlike the method, but it is still serialized as an unqualified solicitud element.
            object[] results = this.Invoke("confirmarArriboCPE", new object[] {
                        auth,
                        solicitud});
            // Casts to the shared CartaPorteRespuesta type.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void confirmarArriboCPEAsync(Auth auth, ConfirmarArriboSolicitud solicitud) {
            // Forwards with a null userState.
            this.confirmarArriboCPEAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void confirmarArriboCPEAsync(Auth auth, ConfirmarArriboSolicitud solicitud, object userState) {
            // Cached per operation, as with the other Async methods.
            if ((this.confirmarArriboCPEOperationCompleted == null)) {
                this.confirmarArriboCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmarArriboCPEOperationCompleted);
            }
            // Queues the confirmarArriboCPE request. The result comes back through
            // OnconfirmarArriboCPEOperationCompleted.
            this.InvokeAsync("confirmarArriboCPE", new object[] {
                        auth,
                        solicitud}, this.confirmarArriboCPEOperationCompleted, userState);
        }

        /// <summary>
        /// Converts the confirmarArriboCPE completion into typed event args.
        /// </summary>
        private void OnconfirmarArriboCPEOperationCompleted(object arg) {
            // With no subscriber, the outcome is lost.
            if ((this.confirmarArriboCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Subscribers receive this proxy as the sender along with the forwarded completion
                // fields.
                this.confirmarArriboCPECompleted(this, new confirmarArriboCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/rechazoCPE", RequestElementName = "RechazoCPEReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "RechazoCPEResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazoCPE([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazoCPESolicitud solicitud) {
            // Sends auth and a RechazoCPESolicitud under RechazoCPEReq.
            object[] results = this.Invoke("rechazoCPE", new object[] {
                        auth,
                        solicitud});
            // Result type is the shared CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void rechazoCPEAsync(Auth auth, RechazoCPESolicitud solicitud) {
            // Null userState overload.
            this.rechazoCPEAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void rechazoCPEAsync(Auth auth, RechazoCPESolicitud solicitud, object userState) {
            // Creates the completion delegate once per proxy instance.
            if ((this.rechazoCPEOperationCompleted == null)) {
                this.rechazoCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazoCPEOperationCompleted);
            }
            // Returns immediately. The rechazoCPECompleted event delivers the outcome.
            this.InvokeAsync("rechazoCPE", new object[] {
                        auth,
                        solicitud}, this.rechazoCPEOperationCompleted, userState);
        }

        /// <summary>
        /// Completion target for rechazoCPEAsync.
        /// </summary>
        private void OnrechazoCPEOperationCompleted(object arg) {
            // Nothing is raised without subscribers.
            if ((this.rechazoCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds rechazoCPECompletedEventArgs from the forwarded payload.
                this.rechazoCPECompleted(this, new rechazoCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/descargadoDestinoCPE", RequestElementName = "DescargadoDestinoCPEReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "DescargadoDestinoCPEResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta descargadoDestinoCPE([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] DescargadoDestinoCPESolicitud solicitud) {
            // Sends auth and a DescargadoDestinoCPESolicitud under DescargadoDestinoCPEReq.
            object[] results = this.Invoke("descargadoDestinoCPE", new object[] {
                        auth,
                        solicitud});
            // Casts the respuesta element to the shared CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void descargadoDestinoCPEAsync(Auth auth, DescargadoDestinoCPESolicitud solicitud) {
            // Forwards with a null userState.
            this.descargadoDestinoCPEAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void descargadoDestinoCPEAsync(Auth auth, DescargadoDestinoCPESolicitud solicitud, object userState) {
            // Lazily caches the completion delegate.
            if ((this.descargadoDestinoCPEOperationCompleted == null)) {
                this.descargadoDestinoCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OndescargadoDestinoCPEOperationCompleted);
            }
            // The operation name, argument order and cached callback must all match this
            // operation, or the completion lands in the wrong handler.
            this.InvokeAsync("descargadoDestinoCPE", new object[] {
                        auth,
                        solicitud}, this.descargadoDestinoCPEOperationCompleted, userState);
        }

        /// <summary>
        /// Completion target for descargadoDestinoCPEAsync.
        /// </summary>
        private void OndescargadoDestinoCPEOperationCompleted(object arg) {
            // With no subscriber, the outcome is discarded.
            if ((this.descargadoDestinoCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed args wrap the raw completion values.
                this.descargadoDestinoCPECompleted(this, new descargadoDestinoCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/descargadoDestinoCPEEmisionDestinoDG", RequestElementName = "DescargadoDestinoCPEEmisionDestinoDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "DescargadoDestinoCPEEmisionDestinoDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta descargadoDestinoCPEEmisionDestinoDG([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud) {
            // Sends auth and a DescargadoDestinoCPEEmisionDestinoDGSolicitud under the
            // DescargadoDestinoCPEEmisionDestinoDGReq element.
            object[] results = this.Invoke("descargadoDestinoCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Result type is the shared CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void descargadoDestinoCPEEmisionDestinoDGAsync(Auth auth, DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud) {
            // Null userState overload.
            this.descargadoDestinoCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void descargadoDestinoCPEEmisionDestinoDGAsync(Auth auth, DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud, object userState) {
            // The delegate field is checked and filled on the first asynchronous call only.
            if ((this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted == null)) {
                this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndescargadoDestinoCPEEmisionDestinoDGOperationCompleted);
            }
            // Queues the request, and the outcome returns through
            // descargadoDestinoCPEEmisionDestinoDGCompleted.
            this.InvokeAsync("descargadoDestinoCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// Completion target for descargadoDestinoCPEEmisionDestinoDGAsync.
        /// </summary>
        private void OndescargadoDestinoCPEEmisionDestinoDGOperationCompleted(object arg) {
            // No event is raised when nobody has subscribed.
            if ((this.descargadoDestinoCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Forwards all four completion values into the typed args.
                this.descargadoDestinoCPEEmisionDestinoDGCompleted(this, new descargadoDestinoCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/aceptarEmisionDG", RequestElementName = "AceptarEmisionDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "AceptarEmisionDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta aceptarEmisionDG([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] AceptarEmisionDGSolicitud solicitud) {
            // Sends auth and an AceptarEmisionDGSolicitud under AceptarEmisionDGReq. The result is
            // again a CartaPorteRespuesta.
            object[] results = this.Invoke("aceptarEmisionDG", new object[] {
                        auth,
                        solicitud});
            // results[0] is cast to CartaPorteRespuesta, matching the return attribute's respuesta
            // element.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void aceptarEmisionDGAsync(Auth auth, AceptarEmisionDGSolicitud solicitud) {
            // Forwards with a null userState to the three-argument overload.
            this.aceptarEmisionDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void aceptarEmisionDGAsync(Auth auth, AceptarEmisionDGSolicitud solicitud, object userState) {
            // The cached delegate routes completions of aceptarEmisionDGAsync to
            // OnaceptarEmisionDGOperationCompleted.
            if ((this.aceptarEmisionDGOperationCompleted == null)) {
                this.aceptarEmisionDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnaceptarEmisionDGOperationCompleted);
            }
            // Returns immediately. The callback passed here determines where the completion is
            // reported.
            this.InvokeAsync("aceptarEmisionDG", new object[] {
                        auth,
                        solicitud}, this.aceptarEmisionDGOperationCompleted, userState);
        }
    }
}
