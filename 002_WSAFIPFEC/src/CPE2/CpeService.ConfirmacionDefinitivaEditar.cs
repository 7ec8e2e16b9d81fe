/*
 * Exposes remote SOAP operations through a partial client proxy class, each as a blocking call
 * plus a pair of callback-based calls. A blocking method puts auth and solicitud into an object
 * array, passes it to the base class Invoke under its own method name, and casts the first
 * returned element to the reply type. An async call builds a per-operation SendOrPostCallback
 * field the first time it runs, passes the same array and a caller state to InvokeAsync, and
 * returns at once. When the request ends, the base class calls that callback with an
 * InvokeCompletedEventArgs. The handler copies its results, error, cancel flag and state into
 * typed event args and raises the matching Completed event, but only if something has subscribed.
 */
namespace WSAFIPFEC.CPE2 {
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;

    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <remarks/>
        public void desvioCPEAutomotorDGAsync(Auth auth, DesvioAutomotorDGSolicitud solicitud) {
            // Passes null as the caller state. The base class CancelAsync finds a pending call by
            // its state object, so a call started this way has no state to cancel it by.
            this.desvioCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void desvioCPEAutomotorDGAsync(Auth auth, DesvioAutomotorDGSolicitud solicitud, object userState) {
            // The callback field is built only on the first async call of this operation and
            // reused for every later one. Each operation has its own field, so completions of
            // different operations never reach each other's handler.
            if ((this.desvioCPEAutomotorDGOperationCompleted == null)) {
                // The delegate points at the private handler below. InvokeAsync runs it when the
                // request ends, through the synchronization context captured when the call
                // started, so a call made on a UI thread raises its event back on that thread.
                this.desvioCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndesvioCPEAutomotorDGOperationCompleted);
            }
            // The string must match the name of a proxy method that carries the SOAP attribute,
            // because the base class looks up the operation's metadata by that name. The array
            // must follow that method's parameter order. A server fault or network failure is not
            // thrown to this caller; it shows up later in the Error of the completion args.
            this.InvokeAsync("desvioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.desvioCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Receives the base class's completion data typed as object. The cast below relies on
        /// InvokeAsync handing it an InvokeCompletedEventArgs.
        /// </summary>
        private void OndesvioCPEAutomotorDGOperationCompleted(object arg) {
            // With no subscriber, the outcome is dropped without notice, including any error.
            // Callers must attach to the Completed event before they start the call.
            if ((this.desvioCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results is the array the base class deserialized from the reply. It goes to the
                // typed args together with Error, Cancelled and UserState, so a subscriber can
                // tell which call finished. For example, two pending calls started with states "a"
                // and "b" raise two events, one with UserState "a" and one with UserState "b".
                this.desvioCPEAutomotorDGCompleted(this, new desvioCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEFerroviaria", RequestElementName="ConfirmacionDefinitivaCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionFerroviariaSolicitud solicitud) {
            // Blocks until the reply arrives. Because the parameter style is Wrapped, Invoke
            // writes auth and solicitud as unqualified child elements of the request element named
            // in the attribute. If the server answers with a fault, Invoke throws a SoapException
            // and nothing is returned.
            object[] results = this.Invoke("confirmacionDefinitivaCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Element 0 holds the deserialized respuesta element, which is the method's return
            // value. Out or ref parameters would follow it, and this method has none, so the array
            // holds that single item.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEFerroviariaAsync(Auth auth, ConfirmacionFerroviariaSolicitud solicitud) {
            // Convenience overload with a null state. A subscriber handling several of these calls
            // at once gets no state to tell their completions apart.
            this.confirmacionDefinitivaCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEFerroviariaAsync(Auth auth, ConfirmacionFerroviariaSolicitud solicitud, object userState) {
            // This check-and-create keeps one delegate per operation. Replacing the field after
            // first use would not affect calls already in flight, because each call received the
            // delegate when it started.
            if ((this.confirmacionDefinitivaCPEFerroviariaOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEFerroviariaOperationCompleted);
            }
            // Returns before the request completes. The reply is later deserialized the same way
            // the blocking method's Invoke does it, with element 0 holding the respuesta value
            // that the event args carry.
            this.InvokeAsync("confirmacionDefinitivaCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs after the request ends, on the thread chosen by the captured synchronization
        /// context, or on a thread-pool thread when that context is the default one.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEFerroviariaOperationCompleted(object arg) {
            if ((this.confirmacionDefinitivaCPEFerroviariaCompleted != null)) {
                // Cancelled and Error come from the base class. When either is set, the
                // deserialized Results should not be relied on.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The sender passed is this proxy instance, so one handler attached to several
                // proxies can tell which one completed.
                this.confirmacionDefinitivaCPEFerroviariaCompleted(this, new confirmacionDefinitivaCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEFerroviariaDG", RequestElementName="ConfirmacionDefinitivaCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionFerroviariaDGSolicitud solicitud) {
            // Follows the same request path as the blocking methods above. Only the request type
            // and the operation name differ, and that name also selects the SOAP action and
            // element names from the attribute.
            object[] results = this.Invoke("confirmacionDefinitivaCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // If the reply has no respuesta element, the deserializer leaves element 0 null. The
            // method then returns null instead of throwing, so callers should check the result
            // before reading its fields.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEFerroviariaDGAsync(Auth auth, ConfirmacionFerroviariaDGSolicitud solicitud) {
            // Delegates to the state-taking overload. Any exception thrown while the request is
            // being set up surfaces here; server faults do not.
            this.confirmacionDefinitivaCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEFerroviariaDGAsync(Auth auth, ConfirmacionFerroviariaDGSolicitud solicitud, object userState) {
            if ((this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted == null)) {
                // The handler bound here raises this operation's Completed event and no other.
                // Mixing up the handler names between operations would deliver results to the
                // wrong subscribers.
                this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted);
            }
            // The operation name and the argument array must match the blocking method above
            // exactly, or the base class cannot find the metadata it uses to build the request.
            this.InvokeAsync("confirmacionDefinitivaCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted, userState);
        }
        
        private void OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted(object arg) {
            // Skips building event args entirely when nobody listens, so an unobserved failure
            // leaves no trace.
            if ((this.confirmacionDefinitivaCPEFerroviariaDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEFerroviariaDGCompleted(this, new confirmacionDefinitivaCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEAutomotorDG", RequestElementName="ConfirmacionDefinitivaCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionAutomotorDGSolicitud solicitud) {
            // The request body is built from the types of the two arguments. A null solicitud is
            // still sent, as an empty or missing element, rather than being rejected here.
            object[] results = this.Invoke("confirmacionDefinitivaCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // The cast matches the declared return type. A reply of any other shape is caught by
            // the deserializer before this line is reached.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorDGAsync(Auth auth, ConfirmacionAutomotorDGSolicitud solicitud) {
            this.confirmacionDefinitivaCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorDGAsync(Auth auth, ConfirmacionAutomotorDGSolicitud solicitud, object userState) {
            // The field survives across calls on this proxy instance. A new proxy instance starts
            // with no delegate and builds its own.
            if ((this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted);
            }
            // The caller state travels unchanged to the completion args, so any object, such as a
            // request id, can be used to match the reply to its call.
            this.InvokeAsync("confirmacionDefinitivaCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted, userState);
        }
        
        private void OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted(object arg) {
            // Subscribers attached after the request finished miss this completion, because the
            // check happens only once, at this moment.
            if ((this.confirmacionDefinitivaCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEAutomotorDGCompleted(this, new confirmacionDefinitivaCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEDuctosDG", RequestElementName="ConfirmacionDefinitivaCPEDuctosDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEDuctosDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEDuctosDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionDuctosDGSolicitud solicitud) {
            // Like the other blocking methods, this call ties up the calling thread for the whole
            // round trip. UI code should use the async pair below instead.
            object[] results = this.Invoke("confirmacionDefinitivaCPEDuctosDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEDuctosDGAsync(Auth auth, ConfirmacionDuctosDGSolicitud solicitud) {
            // Uses a null state. Starting two of these calls concurrently gives both completions
            // the same null UserState.
            this.confirmacionDefinitivaCPEDuctosDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEDuctosDGAsync(Auth auth, ConfirmacionDuctosDGSolicitud solicitud, object userState) {
            if ((this.confirmacionDefinitivaCPEDuctosDGOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEDuctosDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEDuctosDGOperationCompleted);
            }
            // Uses the same operation string as the blocking method. The base class reads the SOAP
            // action and the element names from that method's attribute.
            this.InvokeAsync("confirmacionDefinitivaCPEDuctosDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEDuctosDGOperationCompleted, userState);
        }
        
        private void OnconfirmacionDefinitivaCPEDuctosDGOperationCompleted(object arg) {
            // The event is read once into the condition and then invoked. A subscriber that
            // detaches in between is still called for this completion.
            if ((this.confirmacionDefinitivaCPEDuctosDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEDuctosDGCompleted(this, new confirmacionDefinitivaCPEDuctosDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultaCPEFerroviariaPorNroOperativo", RequestElementName="ConsultaCPEFerroviariaPorNroOperativoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultaCPEFerroviariaPorNroOperativoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteFerroviariaResumenRespuesta consultaCPEFerroviariaPorNroOperativo([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud) {
            // This operation returns a different reply type from its neighbours. The cast below
            // must name that same type, or an InvalidCastException is thrown at run time.
            object[] results = this.Invoke("consultaCPEFerroviariaPorNroOperativo", new object[] {
                        auth,
                        solicitud});
            // Returns the resumen reply exactly as deserialized. The proxy applies no further
            // checks to it.
            return ((CartaPorteFerroviariaResumenRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultaCPEFerroviariaPorNroOperativoAsync(Auth auth, ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud) {
            // Forwards with a null state to the overload that wires the shared callback.
            this.consultaCPEFerroviariaPorNroOperativoAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultaCPEFerroviariaPorNroOperativoAsync(Auth auth, ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud, object userState) {
            if ((this.consultaCPEFerroviariaPorNroOperativoOperationCompleted == null)) {
                this.consultaCPEFerroviariaPorNroOperativoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultaCPEFerroviariaPorNroOperativoOperationCompleted);
            }
            this.InvokeAsync("consultaCPEFerroviariaPorNroOperativo", new object[] {
                        auth,
                        solicitud}, this.consultaCPEFerroviariaPorNroOperativoOperationCompleted, userState);
        }
        
        private void OnconsultaCPEFerroviariaPorNroOperativoOperationCompleted(object arg) {
            // The typed args built below are of this operation's own event args class. Their
            // result carries the resumen reply type, not the common one.
            if ((this.consultaCPEFerroviariaPorNroOperativoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultaCPEFerroviariaPorNroOperativoCompleted(this, new consultaCPEFerroviariaPorNroOperativoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEFerroviaria", RequestElementName="EditarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaFerroviariaSolicitud solicitud) {
            // The request uses the EditarActivaFerroviariaSolicitud type. The operation name
            // string must stay in step with this method's name if either is renamed.
            object[] results = this.Invoke("editarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEFerroviariaAsync(Auth auth, EditarActivaFerroviariaSolicitud solicitud) {
            this.editarCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEFerroviariaAsync(Auth auth, EditarActivaFerroviariaSolicitud solicitud, object userState) {
            // The delegate is created once per instance and bound to this operation's handler
            // only.
            if ((this.editarCPEFerroviariaOperationCompleted == null)) {
                this.editarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEFerroviariaOperationCompleted);
            }
            this.InvokeAsync("editarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEFerroviariaOperationCompleted, userState);
        }
        
        private void OneditarCPEFerroviariaOperationCompleted(object arg) {
            if ((this.editarCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // All four values from the base class are passed through unchanged. The proxy adds
                // no retry or error translation of its own.
                this.editarCPEFerroviariaCompleted(this, new editarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGFerroviaria", RequestElementName="EditarCPEDGFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGFerroviariaSolicitud solicitud) {
            // Blocking call for this operation. A transport error propagates from Invoke as an
            // exception to the caller.
            object[] results = this.Invoke("editarCPEDGFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEDGFerroviariaAsync(Auth auth, EditarActivaDGFerroviariaSolicitud solicitud) {
            this.editarCPEDGFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEDGFerroviariaAsync(Auth auth, EditarActivaDGFerroviariaSolicitud solicitud, object userState) {
            if ((this.editarCPEDGFerroviariaOperationCompleted == null)) {
                this.editarCPEDGFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGFerroviariaOperationCompleted);
            }
            // The array order, auth first and solicitud second, must follow the parameter order of
            // the blocking method with the same name.
            this.InvokeAsync("editarCPEDGFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGFerroviariaOperationCompleted, userState);
        }
        
        private void OneditarCPEDGFerroviariaOperationCompleted(object arg) {
            if ((this.editarCPEDGFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The event is raised on the context captured at call time, never directly on the
                // network thread when a UI context was present.
                this.editarCPEDGFerroviariaCompleted(this, new editarCPEDGFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGAutomotor", RequestElementName="EditarCPEDGAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGAutomotorSolicitud solicitud) {
            // The reply is cast to the shared type used by the confirmacionDefinitiva and editar
            // operations in this class.
            object[] results = this.Invoke("editarCPEDGAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEDGAutomotorAsync(Auth auth, EditarActivaDGAutomotorSolicitud solicitud) {
            this.editarCPEDGAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEDGAutomotorAsync(Auth auth, EditarActivaDGAutomotorSolicitud solicitud, object userState) {
            if ((this.editarCPEDGAutomotorOperationCompleted == null)) {
                this.editarCPEDGAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGAutomotorOperationCompleted);
            }
            // Starts the request and returns. The completion is delivered only through this
            // operation's callback field set just above.
            this.InvokeAsync("editarCPEDGAutomotor", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGAutomotorOperationCompleted, userState);
        }
        
        private void OneditarCPEDGAutomotorOperationCompleted(object arg) {
            if ((this.editarCPEDGAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEDGAutomotorCompleted(this, new editarCPEDGAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGDuctos", RequestElementName="EditarCPEDGDuctosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGDuctosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGDuctos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGDuctosSolicitud solicitud) {
            // Blocking call. Its result is whatever the server placed in the unqualified respuesta
            // element of the wrapped reply.
            object[] results = this.Invoke("editarCPEDGDuctos", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEDGDuctosAsync(Auth auth, EditarActivaDGDuctosSolicitud solicitud) {
            this.editarCPEDGDuctosAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEDGDuctosAsync(Auth auth, EditarActivaDGDuctosSolicitud solicitud, object userState) {
            if ((this.editarCPEDGDuctosOperationCompleted == null)) {
                // Bound once and reused, so repeated async calls on the same proxy share this
                // delegate while keeping their own states.
                this.editarCPEDGDuctosOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGDuctosOperationCompleted);
            }
            this.InvokeAsync("editarCPEDGDuctos", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGDuctosOperationCompleted, userState);
        }
        
        private void OneditarCPEDGDuctosOperationCompleted(object arg) {
            if ((this.editarCPEDGDuctosCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Completion for this operation is reported only through its own Completed event.
                // A subscriber to another operation's event never sees it.
                this.editarCPEDGDuctosCompleted(this, new editarCPEDGDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaFerroviaria", RequestElementName="EditarCPEConfirmadaFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEConfirmadaFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaFerroviariaSolicitud solicitud) {
            // The request type here is EditarCPEConfirmadaFerroviariaSolicitud, which is distinct
            // from the Activa request types used by the editar operations above.
            object[] results = this.Invoke("editarCPEConfirmadaFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEConfirmadaFerroviariaAsync(Auth auth, EditarCPEConfirmadaFerroviariaSolicitud solicitud) {
            this.editarCPEConfirmadaFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEConfirmadaFerroviariaAsync(Auth auth, EditarCPEConfirmadaFerroviariaSolicitud solicitud, object userState) {
            if ((this.editarCPEConfirmadaFerroviariaOperationCompleted == null)) {
                this.editarCPEConfirmadaFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEConfirmadaFerroviariaOperationCompleted);
            }
            // As with every async starter here, the outcome is not returned. The method's only
            // effect visible to the caller is the later event.
            this.InvokeAsync("editarCPEConfirmadaFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEConfirmadaFerroviariaOperationCompleted, userState);
        }
        
        private void OneditarCPEConfirmadaFerroviariaOperationCompleted(object arg) {
            if ((this.editarCPEConfirmadaFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEConfirmadaFerroviariaCompleted(this, new editarCPEConfirmadaFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEAutomotor", RequestElementName="AutorizarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorRespuesta autorizarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarAutomotorSolicitud solicitud) {
            // This operation's reply is deserialized into DetalleAutomotorRespuesta, not the
            // shared type used by the confirmacionDefinitiva and editar calls above.
            object[] results = this.Invoke("autorizarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The cast must be kept in step with the declared return type if the reply type ever
            // changes.
            return ((DetalleAutomotorRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorAsync(Auth auth, AutorizarAutomotorSolicitud solicitud) {
            this.autorizarCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorAsync(Auth auth, AutorizarAutomotorSolicitud solicitud, object userState) {
            // The callback field for this operation is created on first use, like the others in
            // this class.
            if ((this.autorizarCPEAutomotorOperationCompleted == null)) {
                this.autorizarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEAutomotorOperationCompleted);
            }
            this.InvokeAsync("autorizarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEAutomotorOperationCompleted, userState);
        }
        
        private void OnautorizarCPEAutomotorOperationCompleted(object arg) {
            if ((this.autorizarCPEAutomotorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds the autorizar-specific event args. A subscriber reads the
                // DetalleAutomotorRespuesta from them after first checking Error and Cancelled.
                this.autorizarCPEAutomotorCompleted(this, new autorizarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
