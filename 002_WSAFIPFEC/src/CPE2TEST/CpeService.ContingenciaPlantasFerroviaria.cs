/*
 * Calls a set of remote SOAP operations through the CpeService client, each in a blocking form and
 * an event-based asynchronous form. A blocking call packs auth and solicitud into an object array
 * and hands it to the inherited Invoke, which serializes them into the wrapped request element
 * named by the method's SoapDocumentMethodAttribute, posts it, and returns the deserialized
 * respuesta element as results[0]. An asynchronous call lazily creates and caches one
 * SendOrPostCallback per operation and passes it to InvokeAsync. When the call finishes, that
 * callback turns the InvokeCompletedEventArgs into typed event args and raises the operation's
 * Completed event. For each operation the operation-name string, the cached delegate field and the
 * Completed event must all refer to the same operation.
 */
namespace WSAFIPFEC.CPE2TEST {
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        /// <summary>
        /// Completion handler that follows the same pattern as the other On...OperationCompleted
        /// methods below. It receives the finished call's data as a plain object, narrows it to
        /// InvokeCompletedEventArgs and repackages it as aceptarEmisionDGCompletedEventArgs for
        /// subscribers.
        /// </summary>
        private void OnaceptarEmisionDGOperationCompleted(object arg) {
            // When aceptarEmisionDGCompleted is null nothing is raised, so the outcome of the call, including any error
            // it carries, is discarded without notice.
            if ((this.aceptarEmisionDGCompleted != null)) {
                // The cast relies on the callback being driven by InvokeAsync, which hands its
                // callback an InvokeCompletedEventArgs. Any other object passed in would throw
                // InvalidCastException here.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are forwarded unchanged, so the
                // subscriber must check Error and Cancelled itself before trusting the result. The
                // sender is this proxy instance.
                this.aceptarEmisionDGCompleted(this, new aceptarEmisionDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazarEmisionDG", RequestElementName="RechazarEmisionDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazarEmisionDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazarEmisionDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazarEmisionDGSolicitud solicitud) {
            // The string must equal this C# method's name exactly, because Invoke uses reflection
            // to find the method by that name and read its SoapDocumentMethodAttribute and
            // parameter metadata. Renaming one without the other breaks the call at run time. The
            // array must follow the parameter order, auth then solicitud, because the values are
            // matched to the parameters by position.
            object[] results = this.Invoke("rechazarEmisionDG", new object[] {
                        auth,
                        solicitud});
            // Invoke returns the method's return value at index 0, followed by any out parameters,
            // and this operation has none. A SOAP fault is thrown from Invoke instead, so this
            // cast runs only on a normal reply. A null in results[0] passes through the cast as
            // null.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void rechazarEmisionDGAsync(Auth auth, RechazarEmisionDGSolicitud solicitud) {
            // Passing null as userState makes UserState null in the completed event args, so a
            // caller running several rechazarEmisionDG calls at once cannot tell their completions
            // apart through this overload.
            this.rechazarEmisionDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void rechazarEmisionDGAsync(Auth auth, RechazarEmisionDGSolicitud solicitud, object userState) {
            // The delegate is built on the first asynchronous call on this proxy instance and
            // reused by every later call, so repeated calls do not allocate a new callback.
            if ((this.rechazarEmisionDGOperationCompleted == null)) {
                // Binding to the private handler is what routes the completion reported by
                // InvokeAsync back into the rechazarEmisionDGCompleted event.
                this.rechazarEmisionDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazarEmisionDGOperationCompleted);
            }
            // InvokeAsync returns at once, and the reply, error or cancellation arrives later
            // through the callback. An exception the blocking form would throw is delivered in the
            // Error property of the event args instead.
            this.InvokeAsync("rechazarEmisionDG", new object[] {
                        auth,
                        solicitud}, this.rechazarEmisionDGOperationCompleted, userState);
        }

        /// <summary>
        /// Runs once per finished rechazarEmisionDG call. It is posted through the asynchronous
        /// operation created when the call started, so it runs on the SynchronizationContext that
        /// was current then, for example the UI thread that started the call.
        /// </summary>
        private void OnrechazarEmisionDGOperationCompleted(object arg) {
            // When rechazarEmisionDGCompleted is null the completion is silently dropped, and any error it carries is
            // lost.
            if ((this.rechazarEmisionDGCompleted != null)) {
                // Results in this object is the same array the blocking form gets from Invoke,
                // with the CartaPorteRespuesta at index 0 when the call succeeded.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed args class is responsible for exposing Results[0] as a result. This
                // method only copies the four values across.
                this.rechazarEmisionDGCompleted(this, new rechazarEmisionDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/aceptarEmisionDestinoDG", RequestElementName="AceptarEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AceptarEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta aceptarEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AceptarEmisionDestinoDGSolicitud solicitud) {
            // The request goes out as an AceptarEmisionDestinoDGReq element with unqualified auth
            // and solicitud children. The SOAPAction header is taken from the action URI in the
            // attribute, and the Literal use means no SOAP encoding is applied.
            object[] results = this.Invoke("aceptarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The reply is read from the unqualified respuesta element inside
            // AceptarEmisionDestinoDGResp and typed as CartaPorteRespuesta, the same result type
            // rechazarEmisionDG returns.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void aceptarEmisionDestinoDGAsync(Auth auth, AceptarEmisionDestinoDGSolicitud solicitud) {
            // A convenience overload that forwards with a null state. All creation of the callback
            // stays in the three-argument overload.
            this.aceptarEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void aceptarEmisionDestinoDGAsync(Auth auth, AceptarEmisionDestinoDGSolicitud solicitud, object userState) {
            // A null field means no asynchronous aceptarEmisionDestinoDG call has yet been started
            // on this instance. Once the field is set, the branch is skipped for the life of the
            // proxy.
            if ((this.aceptarEmisionDestinoDGOperationCompleted == null)) {
                // Each operation has its own cached delegate, so the completion of this call can
                // only raise aceptarEmisionDestinoDGCompleted and never another operation's event.
                this.aceptarEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnaceptarEmisionDestinoDGOperationCompleted);
            }
            // The name passed here must match the blocking method's name for the same reflection
            // lookup Invoke performs. The callback and userState travel with the call until it
            // completes.
            this.InvokeAsync("aceptarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.aceptarEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// Converts the untyped completion into aceptarEmisionDestinoDGCompletedEventArgs and
        /// raises the event for this operation only.
        /// </summary>
        private void OnaceptarEmisionDestinoDGOperationCompleted(object arg) {
            // When aceptarEmisionDestinoDGCompleted is null the result of the call is discarded.
            if ((this.aceptarEmisionDestinoDGCompleted != null)) {
                // The cast is needed because SendOrPostCallback delivers its argument as object.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Cancelled is true when the call was cancelled before it finished. In that case
                // the subscriber should read neither the result nor any error.
                this.aceptarEmisionDestinoDGCompleted(this, new aceptarEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazarEmisionDestinoDG", RequestElementName="RechazarEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazarEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazarEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazarEmisionDestinoDGSolicitud solicitud) {
            // Invoke blocks the calling thread until the HTTP exchange ends or the proxy's Timeout
            // elapses, so a thread that must stay responsive should use the Async form below
            // instead.
            object[] results = this.Invoke("rechazarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Only index 0 is read. CartaPorteRespuesta is the result type shared by the accept,
            // reject and close operations shown here.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void rechazarEmisionDestinoDGAsync(Auth auth, RechazarEmisionDestinoDGSolicitud solicitud) {
            // Forwarding with null keeps a single place that creates the callback and starts the
            // call.
            this.rechazarEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void rechazarEmisionDestinoDGAsync(Auth auth, RechazarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The check-then-assign runs on the calling thread, and the resulting delegate is
            // reused for every later rechazarEmisionDestinoDG call on this instance.
            if ((this.rechazarEmisionDestinoDGOperationCompleted == null)) {
                // The delegate points at the private handler below, which holds the only link
                // between this request and the rechazarEmisionDestinoDGCompleted event.
                this.rechazarEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazarEmisionDestinoDGOperationCompleted);
            }
            // The same auth and solicitud order as the blocking form is required here, since both
            // paths serialize the array against this method's parameter metadata.
            this.InvokeAsync("rechazarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.rechazarEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// This handler is invoked with the completion data of a finished rechazarEmisionDestinoDG
        /// call and raises rechazarEmisionDestinoDGCompleted.
        /// </summary>
        private void OnrechazarEmisionDestinoDGOperationCompleted(object arg) {
            // When rechazarEmisionDestinoDGCompleted is null the completion is dropped.
            if ((this.rechazarEmisionDestinoDGCompleted != null)) {
                // Narrows the callback argument to read its Results, Error, Cancelled and
                // UserState properties.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // UserState is handed back exactly as given to the Async overload, which lets a
                // subscriber match this completion to the call that started it.
                this.rechazarEmisionDestinoDGCompleted(this, new rechazarEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEPorDestino", RequestElementName="ConsultarCPEPorDestinoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEPorDestinoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEPorDestinoRespuesta consultarCPEPorDestino([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEPorDestinoSolicitud solicitud) {
            // The return type declared on this method, ConsultarCPEPorDestinoRespuesta, is what
            // the serializer uses to read respuesta. The query reply therefore differs in shape
            // from the CartaPorteRespuesta returned by the accept and reject calls.
            object[] results = this.Invoke("consultarCPEPorDestino", new object[] {
                        auth,
                        solicitud});
            // If the reply cannot be deserialized into ConsultarCPEPorDestinoRespuesta, Invoke
            // throws before this line is reached.
            return ((ConsultarCPEPorDestinoRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarCPEPorDestinoAsync(Auth auth, ConsultarCPEPorDestinoSolicitud solicitud) {
            // With this overload, completions of concurrent consultarCPEPorDestino calls all carry
            // a null UserState.
            this.consultarCPEPorDestinoAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultarCPEPorDestinoAsync(Auth auth, ConsultarCPEPorDestinoSolicitud solicitud, object userState) {
            // Lazy creation means that a proxy that never uses the asynchronous form never
            // allocates this callback.
            if ((this.consultarCPEPorDestinoOperationCompleted == null)) {
                // Binds the cached callback to the completion handler for this operation.
                this.consultarCPEPorDestinoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEPorDestinoOperationCompleted);
            }
            // The call starts in the background. Its result, error or cancellation is delivered
            // later through consultarCPEPorDestinoCompleted.
            this.InvokeAsync("consultarCPEPorDestino", new object[] {
                        auth,
                        solicitud}, this.consultarCPEPorDestinoOperationCompleted, userState);
        }

        /// <summary>
        /// Runs on the captured SynchronizationContext once consultarCPEPorDestino finishes, and
        /// forwards the outcome to the matching event.
        /// </summary>
        private void OnconsultarCPEPorDestinoOperationCompleted(object arg) {
            // When consultarCPEPorDestinoCompleted is null the completion, including any error, is ignored.
            if ((this.consultarCPEPorDestinoCompleted != null)) {
                // Casts the posted object back to the completion args built by InvokeAsync.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results[0] holds the ConsultarCPEPorDestinoRespuesta on success. Error is set
                // instead when the call failed.
                this.consultarCPEPorDestinoCompleted(this, new consultarCPEPorDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEPPendientesDeResolucion", RequestElementName="ConsultarCPEPPendientesDeResolucionReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEPPendientesDeResolucionResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEPPendientesDeResolucionRespuesta consultarCPEPPendientesDeResolucion([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEPPendientesDeResolucionSolicitud solicitud) {
            // The operation name, request element and response element all use the same CPEP
            // spelling, and each must stay matched with the others and with the service for the
            // call to be routed and parsed.
            object[] results = this.Invoke("consultarCPEPPendientesDeResolucion", new object[] {
                        auth,
                        solicitud});
            // The cast yields the pending-resolution query's response type, read from the
            // respuesta element inside ConsultarCPEPPendientesDeResolucionResp.
            return ((ConsultarCPEPPendientesDeResolucionRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarCPEPPendientesDeResolucionAsync(Auth auth, ConsultarCPEPPendientesDeResolucionSolicitud solicitud) {
            // Forwards with a null state, so UserState in the event args is null.
            this.consultarCPEPPendientesDeResolucionAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultarCPEPPendientesDeResolucionAsync(Auth auth, ConsultarCPEPPendientesDeResolucionSolicitud solicitud, object userState) {
            // The delegate is created only if this is the first asynchronous
            // consultarCPEPPendientesDeResolucion call on the instance.
            if ((this.consultarCPEPPendientesDeResolucionOperationCompleted == null)) {
                // Ties the callback to the handler that raises
                // consultarCPEPPendientesDeResolucionCompleted.
                this.consultarCPEPPendientesDeResolucionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEPPendientesDeResolucionOperationCompleted);
            }
            // Starts the call without blocking. The cached callback receives the outcome when it
            // finishes.
            this.InvokeAsync("consultarCPEPPendientesDeResolucion", new object[] {
                        auth,
                        solicitud}, this.consultarCPEPPendientesDeResolucionOperationCompleted, userState);
        }

        /// <summary>
        /// Completion handler that converts the generic args into
        /// consultarCPEPPendientesDeResolucionCompletedEventArgs.
        /// </summary>
        private void OnconsultarCPEPPendientesDeResolucionOperationCompleted(object arg) {
            // When consultarCPEPPendientesDeResolucionCompleted is null the result is discarded.
            if ((this.consultarCPEPPendientesDeResolucionCompleted != null)) {
                // The argument arrives typed as object and must be cast before its fields can be
                // read.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // All four completion values are passed on without inspection, and interpreting
                // them is left to the subscriber.
                this.consultarCPEPPendientesDeResolucionCompleted(this, new consultarCPEPPendientesDeResolucionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/cerrarContingenciaCPE", RequestElementName="CerrarContingenciaCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="CerrarContingenciaCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta cerrarContingenciaCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] CerrarContingenciaFerroviariaSolicitud solicitud) {
            // The request parameter type is CerrarContingenciaFerroviariaSolicitud, while the wire
            // element is CerrarContingenciaCPEReq. The element name comes from the attribute, not
            // from the parameter's type, so renaming the class does not change the message.
            object[] results = this.Invoke("cerrarContingenciaCPE", new object[] {
                        auth,
                        solicitud});
            // Returns the CartaPorteRespuesta read from the respuesta element of
            // CerrarContingenciaCPEResp.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void cerrarContingenciaCPEAsync(Auth auth, CerrarContingenciaFerroviariaSolicitud solicitud) {
            // Forwards to the overload that accepts a state object, passing null.
            this.cerrarContingenciaCPEAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void cerrarContingenciaCPEAsync(Auth auth, CerrarContingenciaFerroviariaSolicitud solicitud, object userState) {
            // Like every operation here, this one keeps its own cached callback field, so two
            // different operations can be in flight at once without sharing a handler.
            if ((this.cerrarContingenciaCPEOperationCompleted == null)) {
                // The callback targets the handler that raises cerrarContingenciaCPECompleted.
                this.cerrarContingenciaCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OncerrarContingenciaCPEOperationCompleted);
            }
            // The same parameter array as the blocking call is serialized against the
            // cerrarContingenciaCPE metadata.
            this.InvokeAsync("cerrarContingenciaCPE", new object[] {
                        auth,
                        solicitud}, this.cerrarContingenciaCPEOperationCompleted, userState);
        }

        /// <summary>
        /// Raises cerrarContingenciaCPECompleted when the asynchronous close call finishes.
        /// </summary>
        private void OncerrarContingenciaCPEOperationCompleted(object arg) {
            // When cerrarContingenciaCPECompleted is null the completion is dropped.
            if ((this.cerrarContingenciaCPECompleted != null)) {
                // Casts the callback argument to read the completion values.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // A subscriber receives CartaPorteRespuesta through Results[0] only when Error is
                // null and Cancelled is false.
                this.cerrarContingenciaCPECompleted(this, new cerrarContingenciaCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/cerrarContingenciaCPEEmisionDestinoDG", RequestElementName="CerrarContingenciaCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="CerrarContingenciaCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta cerrarContingenciaCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] CerrarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // The request type is CerrarContingenciaEmisionDestinoDGSolicitud, and it is
            // serialized as the unqualified solicitud child of
            // CerrarContingenciaCPEEmisionDestinoDGReq.
            object[] results = this.Invoke("cerrarContingenciaCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The reply has the same CartaPorteRespuesta type as cerrarContingenciaCPE, even
            // though it uses a different response element.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void cerrarContingenciaCPEEmisionDestinoDGAsync(Auth auth, CerrarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // Uses a null state object for the asynchronous call.
            this.cerrarContingenciaCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void cerrarContingenciaCPEEmisionDestinoDGAsync(Auth auth, CerrarContingenciaEmisionDestinoDGSolicitud solicitud, object userState) {
            // Set on the first asynchronous call and reused after that.
            if ((this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted == null)) {
                // Points the cached callback at the handler for this operation.
                this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted);
            }
            // The operation name must match the blocking method's name character for character.
            this.InvokeAsync("cerrarContingenciaCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// Converts and raises the completion of cerrarContingenciaCPEEmisionDestinoDG.
        /// </summary>
        private void OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted(object arg) {
            // When cerrarContingenciaCPEEmisionDestinoDGCompleted is null the completion is dropped.
            if ((this.cerrarContingenciaCPEEmisionDestinoDGCompleted != null)) {
                // Reads the completion values from the generic args.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds the typed args from the same four values every handler here forwards.
                this.cerrarContingenciaCPEEmisionDestinoDGCompleted(this, new cerrarContingenciaCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarPlantas", RequestElementName="ConsultarPlantasReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarPlantasResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarPlantasRespuesta consultarPlantas([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarPlantasSolicitud solicitud) {
            // A query operation whose reply type, ConsultarPlantasRespuesta, is specific to it
            // rather than the CartaPorteRespuesta used by the accept, reject and close operations.
            object[] results = this.Invoke("consultarPlantas", new object[] {
                        auth,
                        solicitud});
            // The cast takes element 0, which the serializer filled from the respuesta element.
            return ((ConsultarPlantasRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarPlantasAsync(Auth auth, ConsultarPlantasSolicitud solicitud) {
            // Calls the full overload with a null userState.
            this.consultarPlantasAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultarPlantasAsync(Auth auth, ConsultarPlantasSolicitud solicitud, object userState) {
            // A null field means this proxy has not yet started an asynchronous consultarPlantas
            // call.
            if ((this.consultarPlantasOperationCompleted == null)) {
                // Creates the callback that routes completion to consultarPlantasCompleted.
                this.consultarPlantasOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarPlantasOperationCompleted);
            }
            // Starts the request in the background with the cached callback.
            this.InvokeAsync("consultarPlantas", new object[] {
                        auth,
                        solicitud}, this.consultarPlantasOperationCompleted, userState);
        }

        /// <summary>
        /// Handler for the end of an asynchronous consultarPlantas call.
        /// </summary>
        private void OnconsultarPlantasOperationCompleted(object arg) {
            // When consultarPlantasCompleted is null the result is ignored.
            if ((this.consultarPlantasCompleted != null)) {
                // The cast exposes the completion values held in the posted object.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results[0] carries the ConsultarPlantasRespuesta when the call succeeded.
                this.consultarPlantasCompleted(this, new consultarPlantasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarPlantasDG", RequestElementName="ConsultarPlantasDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarPlantasDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarPlantasDGRespuesta consultarPlantasDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarPlantasDGSolicitud solicitud) {
            // Shares the consultarPlantas pattern but uses separate request, response and result
            // types, ConsultarPlantasDGSolicitud and ConsultarPlantasDGRespuesta.
            object[] results = this.Invoke("consultarPlantasDG", new object[] {
                        auth,
                        solicitud});
            // Element 0 is read as ConsultarPlantasDGRespuesta.
            return ((ConsultarPlantasDGRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarPlantasDGAsync(Auth auth, ConsultarPlantasDGSolicitud solicitud) {
            // Forwards with a null state.
            this.consultarPlantasDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultarPlantasDGAsync(Auth auth, ConsultarPlantasDGSolicitud solicitud, object userState) {
            // Cached per instance, separately from the consultarPlantas callback.
            if ((this.consultarPlantasDGOperationCompleted == null)) {
                // Binds the callback to the consultarPlantasDG completion handler.
                this.consultarPlantasDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarPlantasDGOperationCompleted);
            }
            // Starts the asynchronous call without blocking the caller.
            this.InvokeAsync("consultarPlantasDG", new object[] {
                        auth,
                        solicitud}, this.consultarPlantasDGOperationCompleted, userState);
        }

        /// <summary>
        /// Raises consultarPlantasDGCompleted with the finished call's outcome.
        /// </summary>
        private void OnconsultarPlantasDGOperationCompleted(object arg) {
            // When consultarPlantasDGCompleted is null the completion is dropped.
            if ((this.consultarPlantasDGCompleted != null)) {
                // Casts the callback argument to read its values.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The four values are forwarded unchanged into the typed args.
                this.consultarPlantasDGCompleted(this, new consultarPlantasDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEFerroviaria", RequestElementName="AutorizarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaRespuesta autorizarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarFerroviariaSolicitud solicitud) {
            // The reply is a DetalleFerroviariaRespuesta, the same type consultarCPEFerroviaria
            // returns, so one piece of code can handle both the authorize and query results.
            object[] results = this.Invoke("autorizarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Element 0 holds the DetalleFerroviariaRespuesta read from respuesta.
            return ((DetalleFerroviariaRespuesta)(results[0]));
        }

        /// <remarks/>
        public void autorizarCPEFerroviariaAsync(Auth auth, AutorizarFerroviariaSolicitud solicitud) {
            // Passes null as the state, so concurrent autorizarCPEFerroviaria completions cannot
            // be told apart by UserState.
            this.autorizarCPEFerroviariaAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void autorizarCPEFerroviariaAsync(Auth auth, AutorizarFerroviariaSolicitud solicitud, object userState) {
            // Created once and reused for later autorizarCPEFerroviaria calls.
            if ((this.autorizarCPEFerroviariaOperationCompleted == null)) {
                // Connects the callback to the handler that raises
                // autorizarCPEFerroviariaCompleted.
                this.autorizarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEFerroviariaOperationCompleted);
            }
            // An error from the service comes back through Error in the event args rather than as
            // a thrown exception.
            this.InvokeAsync("autorizarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEFerroviariaOperationCompleted, userState);
        }

        /// <summary>
        /// Completion handler for autorizarCPEFerroviaria.
        /// </summary>
        private void OnautorizarCPEFerroviariaOperationCompleted(object arg) {
            // When autorizarCPEFerroviariaCompleted is null the outcome of the call is lost to the caller.
            if ((this.autorizarCPEFerroviariaCompleted != null)) {
                // Casts the argument so that its completion values can be read.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Forwards Results, Error, Cancelled and UserState to subscribers.
                this.autorizarCPEFerroviariaCompleted(this, new autorizarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEFerroviariaDG", RequestElementName="AutorizarCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaDGRespuesta autorizarCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarFerroviariaDGSolicitud solicitud) {
            // The DG form of the authorize call uses its own request and reply types,
            // AutorizarFerroviariaDGSolicitud and DetalleFerroviariaDGRespuesta.
            object[] results = this.Invoke("autorizarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // Reads element 0 as DetalleFerroviariaDGRespuesta.
            return ((DetalleFerroviariaDGRespuesta)(results[0]));
        }

        /// <remarks/>
        public void autorizarCPEFerroviariaDGAsync(Auth auth, AutorizarFerroviariaDGSolicitud solicitud) {
            // Forwards with a null userState.
            this.autorizarCPEFerroviariaDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void autorizarCPEFerroviariaDGAsync(Auth auth, AutorizarFerroviariaDGSolicitud solicitud, object userState) {
            // Lazily creates the callback, separately from the non-DG authorize call.
            if ((this.autorizarCPEFerroviariaDGOperationCompleted == null)) {
                // Binds the callback to the autorizarCPEFerroviariaDG handler.
                this.autorizarCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEFerroviariaDGOperationCompleted);
            }
            // Starts the call asynchronously with the cached callback.
            this.InvokeAsync("autorizarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEFerroviariaDGOperationCompleted, userState);
        }

        /// <summary>
        /// Raises autorizarCPEFerroviariaDGCompleted when the call ends.
        /// </summary>
        private void OnautorizarCPEFerroviariaDGOperationCompleted(object arg) {
            // When autorizarCPEFerroviariaDGCompleted is null the completion is dropped.
            if ((this.autorizarCPEFerroviariaDGCompleted != null)) {
                // Casts the callback argument to the completion args.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes the four values on unchanged.
                this.autorizarCPEFerroviariaDGCompleted(this, new autorizarCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEFerroviaria", RequestElementName="ConsultarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaRespuesta consultarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarFerroviariaSolicitud solicitud) {
            // The query takes a ConsultarFerroviariaSolicitud and returns the same
            // DetalleFerroviariaRespuesta produced by autorizarCPEFerroviaria.
            object[] results = this.Invoke("consultarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Element 0 is cast to DetalleFerroviariaRespuesta.
            return ((DetalleFerroviariaRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarCPEFerroviariaAsync(Auth auth, ConsultarFerroviariaSolicitud solicitud) {
            // Calls the full overload with a null state.
            this.consultarCPEFerroviariaAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultarCPEFerroviariaAsync(Auth auth, ConsultarFerroviariaSolicitud solicitud, object userState) {
            // The callback is cached on the first asynchronous consultarCPEFerroviaria call.
            if ((this.consultarCPEFerroviariaOperationCompleted == null)) {
                // Points the callback at this operation's completion handler.
                this.consultarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEFerroviariaOperationCompleted);
            }
            // Starts the query without blocking, and its outcome arrives through
            // consultarCPEFerroviariaCompleted.
            this.InvokeAsync("consultarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.consultarCPEFerroviariaOperationCompleted, userState);
        }

        /// <summary>
        /// Completion handler for consultarCPEFerroviaria.
        /// </summary>
        private void OnconsultarCPEFerroviariaOperationCompleted(object arg) {
            // When consultarCPEFerroviariaCompleted is null the result is ignored.
            if ((this.consultarCPEFerroviariaCompleted != null)) {
                // Casts the argument to read the completion values.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the typed event with the query's outcome, leaving the Error and Cancelled
                // checks to the subscriber.
                this.consultarCPEFerroviariaCompleted(this, new consultarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
