/*
 * A SOAP client proxy for a set of remote operations, each exposed three ways: a blocking call,
 * two fire-and-forget async overloads, and a private completion callback. The blocking method
 * packs the `Auth` and request objects into an argument array, passes them to the base class
 * `Invoke` under the operation's own name, and casts the first returned element to the typed
 * response. The async overload without a user state calls the one with it. That overload lazily
 * creates a cached `SendOrPostCallback` and calls `InvokeAsync`. When the call ends, the callback
 * wraps the outcome in a typed event-args object and raises the matching completed handler, if one
 * is attached.
 */
using System.Xml.Serialization;
using System.Web.Services;
using System.Web.Services.Protocols;
using System.ComponentModel;
namespace WSAFIPFEC.CPE {
    /// <remarks/>
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        

        /// <summary>
        /// Completion callback for the ductos DG operation. It receives the untyped outcome that
        /// `InvokeAsync` posts back and hands it to subscribers as strongly typed event args.
        /// </summary>
        private void OnautorizarCPEDuctosDGOperationCompleted(object arg) {
            // Copying the handler is unnecessary here, but the null test matters: with no
            // subscriber, the finished call's result, error and cancellation flag are silently
            // dropped rather than causing a `NullReferenceException`.
            if ((this.autorizarCPEDuctosDGCompletedHandler != null)) {
                // `InvokeAsync` always posts an `InvokeCompletedEventArgs` as the callback
                // argument. The cast therefore only fails if this method is wired to some other
                // source.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are passed through unchanged. Any
                // exception from the remote call reaches the subscriber through Error instead of
                // being thrown on this thread.
                this.autorizarCPEDuctosDGCompletedHandler(this, new autorizarCPEDuctosDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        /// <summary>
        /// The attribute fixes the wire format: a document/literal, wrapped SOAP message whose
        /// request and response wrapper element names and namespace must match the service contract
        /// exactly. Renaming them, or changing Use or ParameterStyle, produces requests the server
        /// rejects or responses that deserialize to null. The return attribute maps the unqualified
        /// `respuesta` child element to the result.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEEmisionDestinoDG", RequestElementName="AutorizarCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleEmisionDestinoDGRespuesta autorizarCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarEmisionDestinoDGSolicitud solicitud) {
            // The string passed to `Invoke` must equal this C# method's name, because the base
            // class uses it to find the method's SOAP metadata. The array order must follow the
            // parameter order, `auth` then `solicitud`, for the wrapper element to be serialized
            // correctly.
            object[] results = this.Invoke("autorizarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // `Invoke` returns one slot per return/out value. With no out parameters, slot 0 holds
            // the deserialized `respuesta` element, or null if it was absent. A SOAP fault is
            // thrown by `Invoke` as a `SoapException` before this cast is reached.
            return ((DetalleEmisionDestinoDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEEmisionDestinoDGAsync(Auth auth, AutorizarEmisionDestinoDGSolicitud solicitud) {
            // Uses null as the user state. Callers that start several overlapping calls and need
            // to tell their completions apart should use the three-argument overload.
            this.autorizarCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEEmisionDestinoDGAsync(Auth auth, AutorizarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The delegate is built only on the first async call and cached in the field. Later
            // calls reuse the same instance, so every completion for this operation is routed
            // through the one callback method below.
            if ((this.autorizarCPEEmisionDestinoDGOperationCompleted == null)) {
                this.autorizarCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEEmisionDestinoDGOperationCompleted);
            }
            // Returns without waiting. `InvokeAsync` sends the request in the background and later
            // posts the callback with the outcome through the synchronization context captured at
            // this call. In a UI app, that means the handler runs on the calling thread.
            this.InvokeAsync("autorizarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Bridges the untyped async completion for the destino DG emission authorization to its
        /// typed event, following the same pattern as every other callback in this class.
        /// </summary>
        private void OnautorizarCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.autorizarCPEEmisionDestinoDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed event args take the raw Results array. Subscribers reading the typed
                // result get slot 0 cast to the response type. Reading it when Error is set or
                // Cancelled is true is not meaningful.
                this.autorizarCPEEmisionDestinoDGCompletedHandler(this, new autorizarCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEAutomotor", RequestElementName="ConsultarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorRespuesta consultarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarAutomotorSolicitud solicitud) {
            // Query operation: sends the credentials plus the lookup request, and blocks the
            // calling thread until the response arrives or the client's Timeout elapses. A timeout
            // surfaces as a `WebException` from `Invoke`.
            object[] results = this.Invoke("consultarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The query returns its own detail response type instead of the shared
            // `CartaPorteRespuesta` used by the regreso, desvio, confirmacion and edit operations
            // in this class.
            return ((DetalleAutomotorRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarCPEAutomotorAsync(Auth auth, ConsultarAutomotorSolicitud solicitud) {
            // Delegates to the overload below with a null user state, so both entry points share
            // one callback setup path.
            this.consultarCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarCPEAutomotorAsync(Auth auth, ConsultarAutomotorSolicitud solicitud, object userState) {
            // The field test keeps one delegate per operation. Each operation has its own callback
            // field, so completions of different operations never go to the wrong typed event.
            if ((this.consultarCPEAutomotorOperationCompleted == null)) {
                this.consultarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEAutomotorOperationCompleted);
            }
            // The name string selects the SOAP metadata, just as in the blocking call. A typo here
            // would fail only when the async path runs, not at compile time.
            this.InvokeAsync("consultarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.consultarCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs when the automotor query finishes, whether it succeeded, failed or was cancelled.
        /// </summary>
        private void OnconsultarCPEAutomotorOperationCompleted(object arg) {
            if ((this.consultarCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Cancellation and errors are reported only through the event args. Nothing is
                // thrown here, so a subscriber that ignores Error sees a null or invalid result.
                this.consultarCPEAutomotorCompletedHandler(this, new consultarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEAutomotor", RequestElementName="NuevoDestinoDestinatarioCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioAutomotorSolicitud solicitud) {
            // Blocking call that changes the destination or recipient of an automotor document.
            // The request object is serialized as the `solicitud` element beside the `auth`
            // element inside the wrapper.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The cast assumes the response element deserialized to `CartaPorteRespuesta`. A null
            // slot casts to null without error, so callers must check for a missing response.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorAsync(Auth auth, NuevoDestinoDestinatarioAutomotorSolicitud solicitud) {
            // Null user state.
            this.nuevoDestinoDestinatarioCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void nuevoDestinoDestinatarioCPEAutomotorAsync(Auth auth, NuevoDestinoDestinatarioAutomotorSolicitud solicitud, object userState) {
            // This lazy initialization runs on the calling thread with no locking. Two threads
            // racing here would each create a delegate, and both point to the same method, so
            // either one works.
            if ((this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted == null)) {
                this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnnuevoDestinoDestinatarioCPEAutomotorOperationCompleted);
            }
            // Starts the destination-change request in the background with the cached callback and
            // the caller's user state.
            this.InvokeAsync("nuevoDestinoDestinatarioCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.nuevoDestinoDestinatarioCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the typed completion event for the destination-change operation.
        /// </summary>
        private void OnnuevoDestinoDestinatarioCPEAutomotorOperationCompleted(object arg) {
            if ((this.nuevoDestinoDestinatarioCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.nuevoDestinoDestinatarioCPEAutomotorCompletedHandler(this, new nuevoDestinoDestinatarioCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEAutomotor", RequestElementName="RegresoOrigenCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenAutomotorSolicitud solicitud) {
            // Blocking request that returns an automotor document to its origin. The operation
            // name, request type and response cast must all change together if the contract
            // changes.
            object[] results = this.Invoke("regresoOrigenCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // `CartaPorteRespuesta` is the shared response type for this operation and the later
            // regreso, desvio, confirmacion and edit operations, so code that reads it can be
            // reused across them.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEAutomotorAsync(Auth auth, RegresoOrigenAutomotorSolicitud solicitud) {
            // Forwards with a null user state.
            this.regresoOrigenCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEAutomotorAsync(Auth auth, RegresoOrigenAutomotorSolicitud solicitud, object userState) {
            // Creates and caches the callback only when it is not yet set.
            if ((this.regresoOrigenCPEAutomotorOperationCompleted == null)) {
                this.regresoOrigenCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEAutomotorOperationCompleted);
            }
            // The user state is carried through untouched and comes back in the completion args,
            // letting callers match a response to its request.
            this.InvokeAsync("regresoOrigenCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Turns the generic completion into the typed regreso-origen automotor event.
        /// </summary>
        private void OnregresoOrigenCPEAutomotorOperationCompleted(object arg) {
            if ((this.regresoOrigenCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.regresoOrigenCPEAutomotorCompletedHandler(this, new regresoOrigenCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEAutomotorDG", RequestElementName="RegresoOrigenCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenAutomotorDGSolicitud solicitud) {
            // DG variant of the automotor return-to-origin call. It uses its own request type and
            // wrapper element names but the same `CartaPorteRespuesta` response as the plain
            // variant.
            object[] results = this.Invoke("regresoOrigenCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEAutomotorDGAsync(Auth auth, RegresoOrigenAutomotorDGSolicitud solicitud) {
            // Null user state overload.
            this.regresoOrigenCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEAutomotorDGAsync(Auth auth, RegresoOrigenAutomotorDGSolicitud solicitud, object userState) {
            // Cached callback creation for the DG variant, kept separate from the non-DG automotor
            // callback.
            if ((this.regresoOrigenCPEAutomotorDGOperationCompleted == null)) {
                this.regresoOrigenCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEAutomotorDGOperationCompleted);
            }
            // Sends the DG return-to-origin request asynchronously.
            this.InvokeAsync("regresoOrigenCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion callback for the automotor DG return-to-origin.
        /// </summary>
        private void OnregresoOrigenCPEAutomotorDGOperationCompleted(object arg) {
            if ((this.regresoOrigenCPEAutomotorDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.regresoOrigenCPEAutomotorDGCompletedHandler(this, new regresoOrigenCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEFerroviariaDG", RequestElementName="RegresoOrigenCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenFerroviariaDGSolicitud solicitud) {
            // Rail variant of the DG return-to-origin call. The request type here is the
            // ferroviaria DG request. Passing an object of another class would break XML
            // serialization, because the proxy expects the declared parameter type.
            object[] results = this.Invoke("regresoOrigenCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEFerroviariaDGAsync(Auth auth, RegresoOrigenFerroviariaDGSolicitud solicitud) {
            // Null user state.
            this.regresoOrigenCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEFerroviariaDGAsync(Auth auth, RegresoOrigenFerroviariaDGSolicitud solicitud, object userState) {
            // One cached delegate per operation, created on first use.
            if ((this.regresoOrigenCPEFerroviariaDGOperationCompleted == null)) {
                this.regresoOrigenCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEFerroviariaDGOperationCompleted);
            }
            // Starts the rail DG return-to-origin call without blocking.
            this.InvokeAsync("regresoOrigenCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Dispatches the rail DG completion to its typed handler.
        /// </summary>
        private void OnregresoOrigenCPEFerroviariaDGOperationCompleted(object arg) {
            if ((this.regresoOrigenCPEFerroviariaDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.regresoOrigenCPEFerroviariaDGCompletedHandler(this, new regresoOrigenCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEEmisionDestinoDG", RequestElementName="RegresoOrigenCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenEmisionDestinoDGSolicitud solicitud) {
            // Return-to-origin for an emission-at-destination DG document. The blocking call
            // follows the same `Invoke`-then-cast pattern as the other operations.
            object[] results = this.Invoke("regresoOrigenCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void regresoOrigenCPEEmisionDestinoDGAsync(Auth auth, RegresoOrigenEmisionDestinoDGSolicitud solicitud) {
            // Forwards with a null user state.
            this.regresoOrigenCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void regresoOrigenCPEEmisionDestinoDGAsync(Auth auth, RegresoOrigenEmisionDestinoDGSolicitud solicitud, object userState) {
            // Lazily creates the callback delegate for this operation.
            if ((this.regresoOrigenCPEEmisionDestinoDGOperationCompleted == null)) {
                this.regresoOrigenCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnregresoOrigenCPEEmisionDestinoDGOperationCompleted);
            }
            // Queues the request, and the cached callback receives the result.
            this.InvokeAsync("regresoOrigenCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.regresoOrigenCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the typed completed event for the emission-at-destination return-to-origin
        /// operation.
        /// </summary>
        private void OnregresoOrigenCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.regresoOrigenCPEEmisionDestinoDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.regresoOrigenCPEEmisionDestinoDGCompletedHandler(this, new regresoOrigenCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEAutomotor", RequestElementName="DesvioCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioAutomotorSolicitud solicitud) {
            // Requests a diversion of an automotor document. Any transport or SOAP fault
            // propagates as an exception from `Invoke`, and no partial result is returned.
            object[] results = this.Invoke("desvioCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void desvioCPEAutomotorAsync(Auth auth, DesvioAutomotorSolicitud solicitud) {
            // Null user state.
            this.desvioCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void desvioCPEAutomotorAsync(Auth auth, DesvioAutomotorSolicitud solicitud, object userState) {
            // Callback cached after the first async diversion call.
            if ((this.desvioCPEAutomotorOperationCompleted == null)) {
                this.desvioCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEAutomotorOperationCompleted);
            }
            // Sends the diversion request asynchronously.
            this.InvokeAsync("desvioCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.desvioCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion callback for the diversion operation.
        /// </summary>
        private void OndesvioCPEAutomotorOperationCompleted(object arg) {
            if ((this.desvioCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Errors and cancellation reach the subscriber only through these args.
                this.desvioCPEAutomotorCompletedHandler(this, new desvioCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEAutomotor", RequestElementName="ConfirmacionDefinitivaCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionAutomotorSolicitud solicitud) {
            // Sends the final confirmation for an automotor document and blocks until the response
            // returns.
            object[] results = this.Invoke("confirmacionDefinitivaCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorAsync(Auth auth, ConfirmacionAutomotorSolicitud solicitud) {
            // Forwards with a null user state.
            this.confirmacionDefinitivaCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorAsync(Auth auth, ConfirmacionAutomotorSolicitud solicitud, object userState) {
            // Cached callback creation for the confirmation operation.
            if ((this.confirmacionDefinitivaCPEAutomotorOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEAutomotorOperationCompleted);
            }
            // Starts the confirmation request in the background.
            this.InvokeAsync("confirmacionDefinitivaCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the typed completion event for the final confirmation.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEAutomotorOperationCompleted(object arg) {
            if ((this.confirmacionDefinitivaCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEAutomotorCompletedHandler(this, new confirmacionDefinitivaCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEAutomotor", RequestElementName="EditarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaAutomotorSolicitud solicitud) {
            // Edits an active automotor document, using the `EditarActivaAutomotorSolicitud`
            // request type.
            object[] results = this.Invoke("editarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEAutomotorAsync(Auth auth, EditarActivaAutomotorSolicitud solicitud) {
            // Null user state.
            this.editarCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEAutomotorAsync(Auth auth, EditarActivaAutomotorSolicitud solicitud, object userState) {
            // Lazily caches the delegate for the edit operation.
            if ((this.editarCPEAutomotorOperationCompleted == null)) {
                this.editarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEAutomotorOperationCompleted);
            }
            // Sends the edit request asynchronously.
            this.InvokeAsync("editarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.editarCPEAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion callback for the automotor edit.
        /// </summary>
        private void OneditarCPEAutomotorOperationCompleted(object arg) {
            if ((this.editarCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEAutomotorCompletedHandler(this, new editarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaAutomotor", RequestElementName="EditarCPEConfirmadaAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEConfirmadaAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaAutomotorSolicitud solicitud) {
            // Edits an already confirmed automotor document. Its request type and wrapper element
            // names differ from the active-document edit above, so the two operations cannot be
            // swapped.
            object[] results = this.Invoke("editarCPEConfirmadaAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEConfirmadaAutomotorAsync(Auth auth, EditarCPEConfirmadaAutomotorSolicitud solicitud) {
            // Null user state.
            this.editarCPEConfirmadaAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEConfirmadaAutomotorAsync(Auth auth, EditarCPEConfirmadaAutomotorSolicitud solicitud, object userState) {
            // Cached callback creation, one per operation as elsewhere.
            if ((this.editarCPEConfirmadaAutomotorOperationCompleted == null)) {
                this.editarCPEConfirmadaAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEConfirmadaAutomotorOperationCompleted);
            }
            // Starts the confirmed-document edit in the background.
            this.InvokeAsync("editarCPEConfirmadaAutomotor", new object[] {
                        auth,
                        solicitud}, this.editarCPEConfirmadaAutomotorOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises the typed event for the confirmed automotor edit.
        /// </summary>
        private void OneditarCPEConfirmadaAutomotorOperationCompleted(object arg) {
            if ((this.editarCPEConfirmadaAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEConfirmadaAutomotorCompletedHandler(this, new editarCPEConfirmadaAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaDuctos", RequestElementName="EditarCPEConfirmadaDuctosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEConfirmadaDuctosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaDuctos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaDuctosSolicitud solicitud) {
            // Edits a confirmed ductos document, using the same `Invoke`-and-cast path as the
            // automotor version with a different request type.
            object[] results = this.Invoke("editarCPEConfirmadaDuctos", new object[] {
                        auth,
                        solicitud});
            // The cast yields the shared `CartaPorteRespuesta`. A null element gives null, and a
            // fault has already thrown.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEConfirmadaDuctosAsync(Auth auth, EditarCPEConfirmadaDuctosSolicitud solicitud) {
            // Forwards to the overload that takes a user state, passing null.
            this.editarCPEConfirmadaDuctosAsync(auth, solicitud, null);
        }
    }
}
