/*
 * Wraps operations of the remote wscpe SOAP service as methods of the CpeService client, each
 * offered in a blocking form and an event-based asynchronous form. A blocking call hands an Auth
 * object and an operation-specific solicitud to the inherited Invoke, which serializes them into
 * the request wrapper named by the method's SoapDocumentMethodAttribute, waits for the reply and
 * returns the deserialized "respuesta" element. An asynchronous call goes through InvokeAsync with
 * a per-operation SendOrPostCallback field, created on first use. The matching
 * On...OperationCompleted handler turns the raw completion into typed event args and raises the
 * operation's Completed event. Authorization and consultation calls return Detalle... types, while
 * the other operations return CartaPorteRespuesta.
 */
using System.Xml.Serialization;
using System.Web.Services.Protocols;
using System.Web.Services;
using System.ComponentModel;

namespace WSAFIPFEC.CPE2TEST {
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEAutomotorDG", RequestElementName="AutorizarCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public DetalleAutomotorDGRespuesta autorizarCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarAutomotorDGSolicitud solicitud) {
            // Invoke finds the SOAP mapping for this call by the name passed here, so the string
            // must stay identical to this method's name. It then serializes auth and solicitud, in
            // array order, as children of AutorizarCPEAutomotorDGReq, posts the request to the
            // client's Url and blocks until the reply arrives. A SOAP fault surfaces as a
            // SoapException and a transport failure as an exception from the HTTP layer, so
            // nothing is returned in those cases.
            object[] results = this.Invoke("autorizarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // With the Wrapped parameter style, the reply holds a single "respuesta" element,
            // which Invoke deserializes into results[0]. The cast is to the declared return type.
            // A reply without that element leaves null here, and the null is passed straight back.
            return ((DetalleAutomotorDGRespuesta)(results[0]));
        }

        /// <remarks/>
        public void autorizarCPEAutomotorDGAsync(Auth auth, AutorizarAutomotorDGSolicitud solicitud) {
            // Passing null as userState gives the call no token, so it cannot be singled out later
            // through CancelAsync, and the completed event reports a null UserState.
            this.autorizarCPEAutomotorDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void autorizarCPEAutomotorDGAsync(Auth auth, AutorizarAutomotorDGSolicitud solicitud, object userState) {
            // The completion delegate is built on the first asynchronous call and kept in a field,
            // so later calls on the same instance reuse one SendOrPostCallback instead of
            // allocating a new one each time.
            if ((this.autorizarCPEAutomotorDGOperationCompleted == null)) {
                this.autorizarCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEAutomotorDGOperationCompleted);
            }
            // InvokeAsync returns at once and the request runs in the background. When it
            // finishes, the stored callback is posted through the synchronization context captured
            // at this call, so a call started on a UI thread completes on that thread. A non-null
            // userState must be unique among this client's pending calls, or InvokeAsync rejects
            // it with an ArgumentException.
            this.InvokeAsync("autorizarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEAutomotorDGOperationCompleted, userState);
        }

        /// <summary>
        /// Links the untyped callback to the public typed event: it receives the raw completion
        /// object from InvokeAsync and repackages it for subscribers of
        /// autorizarCPEAutomotorDGCompleted.
        /// </summary>
        private void OnautorizarCPEAutomotorDGOperationCompleted(object arg) {
            // With no subscriber, the outcome, including any error, is dropped without a trace.
            // The asynchronous overloads report failures in no other way.
            if ((this.autorizarCPEAutomotorDGCompleted != null)) {
                // InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                // whether the call succeeded, failed or was cancelled.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are copied across unchanged. The sender
                // is this client, so one handler shared by several clients can tell them apart.
                this.autorizarCPEAutomotorDGCompleted(this, new autorizarCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEDuctosDG", RequestElementName="AutorizarCPEDuctosDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEDuctosDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public DetalleDuctosDGRespuesta autorizarCPEDuctosDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarDuctosDGSolicitud solicitud) {
            // Follows the same blocking path as autorizarCPEAutomotorDG, but the payload is an
            // AutorizarDuctosDGSolicitud wrapped in AutorizarCPEDuctosDGReq. The operation string
            // again has to match this method's name for Invoke to find its SOAP attributes.
            object[] results = this.Invoke("autorizarCPEDuctosDG", new object[] {
                        auth,
                        solicitud});
            // The "respuesta" element is read as a DetalleDuctosDGRespuesta. Callers get null if
            // the service omits it.
            return ((DetalleDuctosDGRespuesta)(results[0]));
        }

        /// <remarks/>
        public void autorizarCPEDuctosDGAsync(Auth auth, AutorizarDuctosDGSolicitud solicitud) {
            // Convenience overload. A null userState leaves the call anonymous, so it cannot be
            // cancelled on its own.
            this.autorizarCPEDuctosDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void autorizarCPEDuctosDGAsync(Auth auth, AutorizarDuctosDGSolicitud solicitud, object userState) {
            // Each operation has its own callback field, so a Ductos completion is never routed to
            // another operation's handler.
            if ((this.autorizarCPEDuctosDGOperationCompleted == null)) {
                this.autorizarCPEDuctosDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEDuctosDGOperationCompleted);
            }
            // Runs without blocking, and completion is posted through the context that was current
            // at this point. Two pending calls that share one non-null userState are refused.
            this.InvokeAsync("autorizarCPEDuctosDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEDuctosDGOperationCompleted, userState);
        }

        /// <summary>
        /// The SOAP infrastructure calls this on the captured context once the request has
        /// finished.
        /// </summary>
        private void OnautorizarCPEDuctosDGOperationCompleted(object arg) {
            // Completions that arrive while nobody subscribes to autorizarCPEDuctosDGCompleted are
            // discarded, errors included.
            if ((this.autorizarCPEDuctosDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // An exception from the call arrives in invokeArgs.Error rather than being thrown,
                // so it reaches subscribers only through this event.
                this.autorizarCPEDuctosDGCompleted(this, new autorizarCPEDuctosDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEEmisionDestinoDG", RequestElementName="AutorizarCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public DetalleEmisionDestinoDGRespuesta autorizarCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarEmisionDestinoDGSolicitud solicitud) {
            // Serializes auth and an AutorizarEmisionDestinoDGSolicitud into
            // AutorizarCPEEmisionDestinoDGReq and waits for the reply. A fault or a network error
            // is thrown to the caller.
            object[] results = this.Invoke("autorizarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The single wrapped result is cast to DetalleEmisionDestinoDGRespuesta, the type
            // XmlSerializer built from "respuesta".
            return ((DetalleEmisionDestinoDGRespuesta)(results[0]));
        }

        /// <remarks/>
        public void autorizarCPEEmisionDestinoDGAsync(Auth auth, AutorizarEmisionDestinoDGSolicitud solicitud) {
            // Delegates with a null userState, which makes the completed event's UserState null.
            this.autorizarCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void autorizarCPEEmisionDestinoDGAsync(Auth auth, AutorizarEmisionDestinoDGSolicitud solicitud, object userState) {
            // Lazily binds the field to OnautorizarCPEEmisionDestinoDGOperationCompleted. After
            // that, the field is reused for every later asynchronous call of this operation.
            if ((this.autorizarCPEEmisionDestinoDGOperationCompleted == null)) {
                this.autorizarCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEEmisionDestinoDGOperationCompleted);
            }
            // The arguments are packed in the same order as the blocking overload, because the
            // request serialization depends on that order.
            this.InvokeAsync("autorizarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// Receives the raw completion for autorizarCPEEmisionDestinoDG on the context captured by
        /// InvokeAsync.
        /// </summary>
        private void OnautorizarCPEEmisionDestinoDGOperationCompleted(object arg) {
            // Skips raising the event when there are no handlers, so the result is lost.
            if ((this.autorizarCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Forwards the completion fields unchanged, including the caller's userState, so
                // handlers can match the result to the call that started it.
                this.autorizarCPEEmisionDestinoDGCompleted(this, new autorizarCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEAutomotor", RequestElementName="ConsultarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public DetalleAutomotorRespuesta consultarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarAutomotorSolicitud solicitud) {
            // A consultation goes through the same Invoke path as the authorizations, using
            // ConsultarCPEAutomotorReq as the request wrapper and a ConsultarAutomotorSolicitud as
            // its payload.
            object[] results = this.Invoke("consultarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // Unlike the Detalle...DGRespuesta results above, this operation yields a
            // DetalleAutomotorRespuesta, taken from the only slot of the result array.
            return ((DetalleAutomotorRespuesta)(results[0]));
        }

        /// <remarks/>
        public void consultarCPEAutomotorAsync(Auth auth, ConsultarAutomotorSolicitud solicitud) {
            // Starts the consultation with no state token, so it cannot be cancelled on its own.
            this.consultarCPEAutomotorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultarCPEAutomotorAsync(Auth auth, ConsultarAutomotorSolicitud solicitud, object userState) {
            // The delegate is created only once per client instance. Later consultations reuse it.
            if ((this.consultarCPEAutomotorOperationCompleted == null)) {
                this.consultarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEAutomotorOperationCompleted);
            }
            // Returns before the reply arrives. The result reaches callers only through
            // consultarCPEAutomotorCompleted.
            this.InvokeAsync("consultarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.consultarCPEAutomotorOperationCompleted, userState);
        }

        /// <summary>
        /// Completion path for consultarCPEAutomotor, run by the infrastructure after the request
        /// ends.
        /// </summary>
        private void OnconsultarCPEAutomotorOperationCompleted(object arg) {
            // Without a subscriber, the consultation result and any error are dropped.
            if ((this.consultarCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Wraps the raw outcome in consultarCPEAutomotorCompletedEventArgs and raises the
                // event with this client as sender.
                this.consultarCPEAutomotorCompleted(this, new consultarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEAutomotor", RequestElementName="NuevoDestinoDestinatarioCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioAutomotorSolicitud solicitud) {
            // Sends a NuevoDestinoDestinatarioAutomotorSolicitud inside
            // NuevoDestinoDestinatarioCPEAutomotorReq. As in every blocking method here, Invoke
            // resolves the mapping by the name string, so renaming the method alone breaks the
            // call.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // This and the remaining operations all return CartaPorteRespuesta, taken from
            // "respuesta" in the wrapped reply.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorAsync(Auth auth, NuevoDestinoDestinatarioAutomotorSolicitud solicitud) {
            // Null userState: anonymous and not individually cancellable.
            this.nuevoDestinoDestinatarioCPEAutomotorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorAsync(Auth auth, NuevoDestinoDestinatarioAutomotorSolicitud solicitud, object userState) {
            // The callback field is set up on first use and reused afterwards.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEAutomotorOperationCompleted);
            }
            // Posts completion through the captured context. A duplicate non-null userState among
            // pending calls is rejected.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted, userState);
        }

        /// <summary>
        /// Converts the raw InvokeCompletedEventArgs for nuevoDestinoDestinatarioCPEAutomotor into
        /// its typed event args.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEAutomotorOperationCompleted(object arg) {
            // Only subscribed handlers see the outcome. Otherwise it is discarded.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.nuevoDestinoDestinatarioCPEAutomotorCompleted(this, new nuevoDestinoDestinatarioCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEAutomotor", RequestElementName="RegresoOrigenCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CartaPorteRespuesta regresoOrigenCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenAutomotorSolicitud solicitud) {
            // regresoOrigenCPEAutomotor and regresoOrigenCPEAutomotorDG below take different
            // request types and send different SOAP actions, so picking the wrong method sends a
            // different operation even though both return CartaPorteRespuesta.
            object[] results = this.Invoke("regresoOrigenCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // Returns the deserialized CartaPorteRespuesta, or null when the reply has no
            // "respuesta" element.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void regresoOrigenCPEAutomotorAsync(Auth auth, RegresoOrigenAutomotorSolicitud solicitud) {
            // Forwards to the three-argument overload with a null state token.
            this.regresoOrigenCPEAutomotorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void regresoOrigenCPEAutomotorAsync(Auth auth, RegresoOrigenAutomotorSolicitud solicitud, object userState) {
            // Binds this operation's own completion handler once per instance.
            if ((this.regresoOrigenCPEAutomotorOperationCompleted == null)) {
                this.regresoOrigenCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEAutomotorOperationCompleted);
            }
            // Non-blocking. Errors are delivered to regresoOrigenCPEAutomotorCompleted instead of
            // being thrown here.
            this.InvokeAsync("regresoOrigenCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEAutomotorOperationCompleted, userState);
        }

        /// <summary>
        /// Runs on the captured context after a regresoOrigenCPEAutomotor request completes.
        /// </summary>
        private void OnregresoOrigenCPEAutomotorOperationCompleted(object arg) {
            // Without a subscriber, the completion is ignored.
            if ((this.regresoOrigenCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes the outcome through unchanged, inside
                // regresoOrigenCPEAutomotorCompletedEventArgs.
                this.regresoOrigenCPEAutomotorCompleted(this, new regresoOrigenCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEAutomotorDG", RequestElementName="RegresoOrigenCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CartaPorteRespuesta regresoOrigenCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenAutomotorDGSolicitud solicitud) {
            // Same return type as regresoOrigenCPEAutomotor, but the payload is a
            // RegresoOrigenAutomotorDGSolicitud wrapped in RegresoOrigenCPEAutomotorDGReq.
            object[] results = this.Invoke("regresoOrigenCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // Casts the single wrapped result to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void regresoOrigenCPEAutomotorDGAsync(Auth auth, RegresoOrigenAutomotorDGSolicitud solicitud) {
            // Uses no state token, so UserState is null on completion.
            this.regresoOrigenCPEAutomotorDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void regresoOrigenCPEAutomotorDGAsync(Auth auth, RegresoOrigenAutomotorDGSolicitud solicitud, object userState) {
            // Lazily creates the delegate that InvokeAsync calls back for this operation.
            if ((this.regresoOrigenCPEAutomotorDGOperationCompleted == null)) {
                this.regresoOrigenCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEAutomotorDGOperationCompleted);
            }
            // Returns immediately. The outcome arrives through
            // regresoOrigenCPEAutomotorDGCompleted.
            this.InvokeAsync("regresoOrigenCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEAutomotorDGOperationCompleted, userState);
        }

        /// <summary>
        /// Completion path for regresoOrigenCPEAutomotorDG.
        /// </summary>
        private void OnregresoOrigenCPEAutomotorDGOperationCompleted(object arg) {
            // A completion with no handlers attached is dropped, errors included.
            if ((this.regresoOrigenCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the typed event with the copied result, error, cancellation flag and user
                // state.
                this.regresoOrigenCPEAutomotorDGCompleted(this, new regresoOrigenCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEFerroviariaDG", RequestElementName="RegresoOrigenCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CartaPorteRespuesta regresoOrigenCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenFerroviariaDGSolicitud solicitud) {
            // Sends a RegresoOrigenFerroviariaDGSolicitud as RegresoOrigenCPEFerroviariaDGReq and
            // blocks until the reply or an exception arrives.
            object[] results = this.Invoke("regresoOrigenCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // The reply's "respuesta" element becomes the returned CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void regresoOrigenCPEFerroviariaDGAsync(Auth auth, RegresoOrigenFerroviariaDGSolicitud solicitud) {
            // Anonymous asynchronous start, with userState set to null.
            this.regresoOrigenCPEFerroviariaDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void regresoOrigenCPEFerroviariaDGAsync(Auth auth, RegresoOrigenFerroviariaDGSolicitud solicitud, object userState) {
            // Builds this operation's callback only on its first asynchronous use.
            if ((this.regresoOrigenCPEFerroviariaDGOperationCompleted == null)) {
                this.regresoOrigenCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEFerroviariaDGOperationCompleted);
            }
            // Completion is marshalled to the context captured here, not to the background thread
            // that ran the request.
            this.InvokeAsync("regresoOrigenCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEFerroviariaDGOperationCompleted, userState);
        }

        /// <summary>
        /// Receives the raw completion for regresoOrigenCPEFerroviariaDG.
        /// </summary>
        private void OnregresoOrigenCPEFerroviariaDGOperationCompleted(object arg) {
            // Does nothing when no one listens, so the outcome is lost.
            if ((this.regresoOrigenCPEFerroviariaDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Forwards the copied fields in regresoOrigenCPEFerroviariaDGCompletedEventArgs.
                this.regresoOrigenCPEFerroviariaDGCompleted(this, new regresoOrigenCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEEmisionDestinoDG", RequestElementName="RegresoOrigenCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CartaPorteRespuesta regresoOrigenCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenEmisionDestinoDGSolicitud solicitud) {
            // Wraps a RegresoOrigenEmisionDestinoDGSolicitud in
            // RegresoOrigenCPEEmisionDestinoDGReq and waits for the service's answer.
            object[] results = this.Invoke("regresoOrigenCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Returns the single deserialized CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void regresoOrigenCPEEmisionDestinoDGAsync(Auth auth, RegresoOrigenEmisionDestinoDGSolicitud solicitud) {
            // Starts the call with a null state token.
            this.regresoOrigenCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void regresoOrigenCPEEmisionDestinoDGAsync(Auth auth, RegresoOrigenEmisionDestinoDGSolicitud solicitud, object userState) {
            // Creates the completion delegate once and keeps it for reuse.
            if ((this.regresoOrigenCPEEmisionDestinoDGOperationCompleted == null)) {
                this.regresoOrigenCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEEmisionDestinoDGOperationCompleted);
            }
            // Returns at once. Errors appear only in the completed event's Error.
            this.InvokeAsync("regresoOrigenCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEEmisionDestinoDGOperationCompleted, userState);
        }

        /// <summary>
        /// Handler that InvokeAsync posts to when regresoOrigenCPEEmisionDestinoDG finishes.
        /// </summary>
        private void OnregresoOrigenCPEEmisionDestinoDGOperationCompleted(object arg) {
            // Without subscribers, the completion is discarded.
            if ((this.regresoOrigenCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the typed event with the completion data unchanged.
                this.regresoOrigenCPEEmisionDestinoDGCompleted(this, new regresoOrigenCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEAutomotor", RequestElementName="DesvioCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CartaPorteRespuesta desvioCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioAutomotorSolicitud solicitud) {
            // Sends a DesvioAutomotorSolicitud inside DesvioCPEAutomotorReq. The name string must
            // keep matching this method for Invoke's lookup.
            object[] results = this.Invoke("desvioCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The wrapped "respuesta" element is returned as a CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void desvioCPEAutomotorAsync(Auth auth, DesvioAutomotorSolicitud solicitud) {
            // Null userState, so the call cannot be cancelled on its own.
            this.desvioCPEAutomotorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void desvioCPEAutomotorAsync(Auth auth, DesvioAutomotorSolicitud solicitud, object userState) {
            // Binds OndesvioCPEAutomotorOperationCompleted on the first asynchronous call only.
            if ((this.desvioCPEAutomotorOperationCompleted == null)) {
                this.desvioCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEAutomotorOperationCompleted);
            }
            // Non-blocking. The result is delivered later through desvioCPEAutomotorCompleted.
            this.InvokeAsync("desvioCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.desvioCPEAutomotorOperationCompleted, userState);
        }

        /// <summary>
        /// Completion handler for desvioCPEAutomotor, run on the captured context.
        /// </summary>
        private void OndesvioCPEAutomotorOperationCompleted(object arg) {
            // With no handler attached, the outcome is dropped.
            if ((this.desvioCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes results, error, cancellation and user state through in
                // desvioCPEAutomotorCompletedEventArgs.
                this.desvioCPEAutomotorCompleted(this, new desvioCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEAutomotor", RequestElementName="ConfirmacionDefinitivaCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionAutomotorSolicitud solicitud) {
            // Sends a ConfirmacionAutomotorSolicitud as ConfirmacionDefinitivaCPEAutomotorReq. A
            // SOAP fault from the service is thrown as a SoapException instead of being returned.
            object[] results = this.Invoke("confirmacionDefinitivaCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // Casts the single wrapped result to CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorAsync(Auth auth, ConfirmacionAutomotorSolicitud solicitud) {
            // Delegates to the full overload with a null state token.
            this.confirmacionDefinitivaCPEAutomotorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorAsync(Auth auth, ConfirmacionAutomotorSolicitud solicitud, object userState) {
            // The completion delegate is created once per client and then reused.
            if ((this.confirmacionDefinitivaCPEAutomotorOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEAutomotorOperationCompleted);
            }
            // Returns immediately, and completion is posted through the context captured here.
            this.InvokeAsync("confirmacionDefinitivaCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEAutomotorOperationCompleted, userState);
        }

        /// <summary>
        /// Receives the raw completion for confirmacionDefinitivaCPEAutomotor.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEAutomotorOperationCompleted(object arg) {
            // Outcomes with no subscriber are discarded.
            if ((this.confirmacionDefinitivaCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Raises the typed event with the fields copied unchanged and this client as
                // sender.
                this.confirmacionDefinitivaCPEAutomotorCompleted(this, new confirmacionDefinitivaCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEAutomotor", RequestElementName="EditarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public CartaPorteRespuesta editarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaAutomotorSolicitud solicitud) {
            // Sends an EditarActivaAutomotorSolicitud wrapped in EditarCPEAutomotorReq and blocks
            // until the reply or an exception arrives.
            object[] results = this.Invoke("editarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // Returns the CartaPorteRespuesta deserialized from "respuesta", or null if the
            // service sends no such element.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <remarks/>
        public void editarCPEAutomotorAsync(Auth auth, EditarActivaAutomotorSolicitud solicitud) {
            // Anonymous start with a null userState, so completion reports no state token.
            this.editarCPEAutomotorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void editarCPEAutomotorAsync(Auth auth, EditarActivaAutomotorSolicitud solicitud, object userState) {
            // Lazily binds the callback field for editarCPEAutomotor. Later calls on this instance
            // reuse it.
            if ((this.editarCPEAutomotorOperationCompleted == null)) {
                this.editarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEAutomotorOperationCompleted);
            }
            // Non-blocking. As with every asynchronous overload here, the argument order matches
            // the blocking method, and a duplicate non-null userState among pending calls is
            // refused.
            this.InvokeAsync("editarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.editarCPEAutomotorOperationCompleted, userState);
        }
    }
}
