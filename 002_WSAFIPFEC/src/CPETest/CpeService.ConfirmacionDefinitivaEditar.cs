/*
 * Gives the CpeService SOAP client one blocking method and two non-blocking overloads for each of
 * several CPE operations: definitive confirmations, a lookup by operative number, edits and
 * authorizations. Each blocking method passes its own name and an array holding auth and solicitud
 * to Invoke, which sends a wrapped, literal request, waits for the reply, and returns the first
 * result cast to the operation's response type. The non-blocking overloads pass the same array to
 * InvokeAsync, together with a per-operation SendOrPostCallback field that is created on first use
 * and kept on the instance. When a call ends, that callback wraps the InvokeCompletedEventArgs in
 * the operation's own event args and passes them to the matching ...CompletedHandler field, if a
 * handler is set.
 */
namespace WSAFIPFEC.CPETest
{
    /// <remarks/>
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEAutomotorDG", RequestElementName="ConfirmacionDefinitivaCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionAutomotorDGSolicitud solicitud) {
            // Invoke uses this string to find the method on the class and read its
            // SoapDocumentMethod attribute, so the string must stay equal to the C# method name.
            // The array must list auth first and solicitud second, because the values are paired
            // with the parameters by position. A SOAP fault from the service is thrown here as a
            // SoapException, and a transport failure as a WebException.
            object[] results = this.Invoke("confirmacionDefinitivaCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // results holds the return value at index 0, followed by any out parameters. This
            // operation has none, so only element 0 is read and cast to CartaPorteRespuesta, the
            // element the response calls respuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        /// <summary>
        /// Starts the call without blocking and passes null as userState, so the completion handler
        /// cannot tell this call apart from other calls started through this overload.
        /// </summary>
        public void confirmacionDefinitivaCPEAutomotorDGAsync(Auth auth, ConfirmacionAutomotorDGSolicitud solicitud) {
            this.confirmacionDefinitivaCPEAutomotorDGAsync(auth, solicitud, null);
        }

        public void confirmacionDefinitivaCPEAutomotorDGAsync(Auth auth, ConfirmacionAutomotorDGSolicitud solicitud, object userState) {
            // The callback is built on the first non-blocking call and reused after that. It
            // points at OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted, the only place
            // where this operation's completion reaches its subscribers.
            if ((this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted);
            }
            // InvokeAsync returns at once. When the reply arrives, the callback is posted through
            // the synchronization context captured at this call, so a call started on a UI thread
            // gets its handler run on that thread. userState is carried unchanged into the
            // completion args.
            this.InvokeAsync("confirmacionDefinitivaCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted, userState);
        }

        /// <summary>
        /// Runs when the non-blocking call ends, whether it succeeded, failed or was cancelled. If
        /// no handler is subscribed, nothing happens, so any exception held in Error is lost
        /// without notice.
        /// </summary>
        private void OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted(object arg) {
            if ((this.confirmacionDefinitivaCPEAutomotorDGCompletedHandler != null)) {
                // InvokeAsync posts an InvokeCompletedEventArgs to the callback it was given, so
                // the cast holds for callbacks set up by the Async overload above.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState are copied into the operation's own args
                // in that order. The handler receives this proxy as the sender, so one handler can
                // serve several proxy instances.
                this.confirmacionDefinitivaCPEAutomotorDGCompletedHandler(this, new confirmacionDefinitivaCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEDuctosDG", RequestElementName="ConfirmacionDefinitivaCPEDuctosDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEDuctosDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEDuctosDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionDuctosDGSolicitud solicitud) {
            // Only the operation name and the request type, ConfirmacionDuctosDGSolicitud, differ
            // from the automotor confirmation above. The result is the same CartaPorteRespuesta.
            object[] results = this.Invoke("confirmacionDefinitivaCPEDuctosDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }

        public void confirmacionDefinitivaCPEDuctosDGAsync(Auth auth, ConfirmacionDuctosDGSolicitud solicitud) {
            // Forwards to the three-argument overload, which does all the work. This overload adds
            // only a null userState, so any change to how the call is started belongs in the other
            // overload.
            this.confirmacionDefinitivaCPEDuctosDGAsync(auth, solicitud, null);
        }

        public void confirmacionDefinitivaCPEDuctosDGAsync(Auth auth, ConfirmacionDuctosDGSolicitud solicitud, object userState) {
            if ((this.confirmacionDefinitivaCPEDuctosDGOperationCompleted == null)) {
                this.confirmacionDefinitivaCPEDuctosDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmacionDefinitivaCPEDuctosDGOperationCompleted);
            }
            // A new object array is built for each call, so the parameters of one pending call are
            // never mixed with those of the next.
            this.InvokeAsync("confirmacionDefinitivaCPEDuctosDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEDuctosDGOperationCompleted, userState);
        }

        private void OnconfirmacionDefinitivaCPEDuctosDGOperationCompleted(object arg) {
            // The handler field is read when the call ends, not when it starts. A handler
            // subscribed after the call began still receives this completion, and one removed
            // before the call ends does not.
            if ((this.confirmacionDefinitivaCPEDuctosDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEDuctosDGCompletedHandler(this, new confirmacionDefinitivaCPEDuctosDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultaCPEFerroviariaPorNroOperativo", RequestElementName="ConsultaCPEFerroviariaPorNroOperativoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultaCPEFerroviariaPorNroOperativoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteFerroviariaResumenRespuesta consultaCPEFerroviariaPorNroOperativo([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud) {
            // This lookup returns CartaPorteFerroviariaResumenRespuesta rather than
            // CartaPorteRespuesta. The cast below and the method's declared return type must name
            // the same class.
            object[] results = this.Invoke("consultaCPEFerroviariaPorNroOperativo", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteFerroviariaResumenRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultaCPEFerroviariaPorNroOperativoAsync(Auth auth, ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud) {
            this.consultaCPEFerroviariaPorNroOperativoAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultaCPEFerroviariaPorNroOperativoAsync(Auth auth, ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud, object userState) {
            // Each operation has its own callback field, so the completions of different
            // operations never reach each other's handlers, even when several calls are pending at
            // once.
            if ((this.consultaCPEFerroviariaPorNroOperativoOperationCompleted == null)) {
                this.consultaCPEFerroviariaPorNroOperativoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultaCPEFerroviariaPorNroOperativoOperationCompleted);
            }
            // The SendOrPostCallback passed here is what turns the library's general completion
            // notice into this operation's typed event.
            this.InvokeAsync("consultaCPEFerroviariaPorNroOperativo", new object[] {
                        auth,
                        solicitud}, this.consultaCPEFerroviariaPorNroOperativoOperationCompleted, userState);
        }
        
        private void OnconsultaCPEFerroviariaPorNroOperativoOperationCompleted(object arg) {
            if ((this.consultaCPEFerroviariaPorNroOperativoCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Builds consultaCPEFerroviariaPorNroOperativoCompletedEventArgs. Its Results
                // array holds the same single element that the blocking method casts.
                this.consultaCPEFerroviariaPorNroOperativoCompletedHandler(this, new consultaCPEFerroviariaPorNroOperativoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEFerroviaria", RequestElementName="EditarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaFerroviariaSolicitud solicitud) {
            // Sends an EditarActivaFerroviariaSolicitud under the name editarCPEFerroviaria. The
            // confirmed-rail edit further down uses a different request type and operation name,
            // so a call cannot be redirected from one to the other by changing the argument alone.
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
            // The field is shared by every non-blocking editarCPEFerroviaria call on this
            // instance, and only the userState tells those calls apart.
            if ((this.editarCPEFerroviariaOperationCompleted == null)) {
                this.editarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEFerroviariaOperationCompleted);
            }
            this.InvokeAsync("editarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEFerroviariaOperationCompleted, userState);
        }
        
        private void OneditarCPEFerroviariaOperationCompleted(object arg) {
            if ((this.editarCPEFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEFerroviariaCompletedHandler(this, new editarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGFerroviaria", RequestElementName="EditarCPEDGFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGFerroviariaSolicitud solicitud) {
            // The DG rail, automotor and ducts edits that follow each send their own
            // EditarActivaDG...Solicitud type under their own operation name. All three come back
            // as CartaPorteRespuesta.
            object[] results = this.Invoke("editarCPEDGFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEDGFerroviariaAsync(Auth auth, EditarActivaDGFerroviariaSolicitud solicitud) {
            // A convenience overload. Callers that need to match each completion to its request
            // should use the three-argument form and pass a distinct userState.
            this.editarCPEDGFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void editarCPEDGFerroviariaAsync(Auth auth, EditarActivaDGFerroviariaSolicitud solicitud, object userState) {
            if ((this.editarCPEDGFerroviariaOperationCompleted == null)) {
                this.editarCPEDGFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGFerroviariaOperationCompleted);
            }
            this.InvokeAsync("editarCPEDGFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGFerroviariaOperationCompleted, userState);
        }
        
        private void OneditarCPEDGFerroviariaOperationCompleted(object arg) {
            // When set, the handler receives editarCPEDGFerroviariaCompletedEventArgs. When it is
            // not set, the result of the rail DG edit is dropped.
            if ((this.editarCPEDGFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEDGFerroviariaCompletedHandler(this, new editarCPEDGFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGAutomotor", RequestElementName="EditarCPEDGAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGAutomotorSolicitud solicitud) {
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
            // If two threads start this call at the same moment on a new instance, both may build
            // a callback. Each callback points at the same completion method, so every call still
            // ends there.
            if ((this.editarCPEDGAutomotorOperationCompleted == null)) {
                this.editarCPEDGAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGAutomotorOperationCompleted);
            }
            // The array holds the two body parameters in the order of the signature, the same
            // layout the blocking editarCPEDGAutomotor passes to Invoke.
            this.InvokeAsync("editarCPEDGAutomotor", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGAutomotorOperationCompleted, userState);
        }
        
        private void OneditarCPEDGAutomotorOperationCompleted(object arg) {
            if ((this.editarCPEDGAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEDGAutomotorCompletedHandler(this, new editarCPEDGAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGDuctos", RequestElementName="EditarCPEDGDuctosReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEDGDuctosResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGDuctos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGDuctosSolicitud solicitud) {
            // Invoke blocks the calling thread until the reply arrives or the proxy's Timeout
            // passes. In the timeout case a WebException is thrown.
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
                this.editarCPEDGDuctosOperationCompleted = new System.Threading.SendOrPostCallback(this.OneditarCPEDGDuctosOperationCompleted);
            }
            this.InvokeAsync("editarCPEDGDuctos", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGDuctosOperationCompleted, userState);
        }
        
        private void OneditarCPEDGDuctosOperationCompleted(object arg) {
            // The args pass on Error and Cancelled next to Results, so a handler has to check them
            // before it uses the response of the ducts edit.
            if ((this.editarCPEDGDuctosCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEDGDuctosCompletedHandler(this, new editarCPEDGDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaFerroviaria", RequestElementName="EditarCPEConfirmadaFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEConfirmadaFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaFerroviariaSolicitud solicitud) {
            // Edits a rail CPE through EditarCPEConfirmadaFerroviariaSolicitud, as opposed to
            // editarCPEFerroviaria, which takes EditarActivaFerroviariaSolicitud.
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
            this.InvokeAsync("editarCPEConfirmadaFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEConfirmadaFerroviariaOperationCompleted, userState);
        }
        
        private void OneditarCPEConfirmadaFerroviariaOperationCompleted(object arg) {
            // The completion of the confirmed-rail edit reaches only
            // editarCPEConfirmadaFerroviariaCompletedHandler. The handler of the plain rail edit
            // never sees it.
            if ((this.editarCPEConfirmadaFerroviariaCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEConfirmadaFerroviariaCompletedHandler(this, new editarCPEConfirmadaFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEAutomotor", RequestElementName="AutorizarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorRespuesta autorizarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarAutomotorSolicitud solicitud) {
            // The authorizations return more detailed types than the edits. This one returns
            // DetalleAutomotorRespuesta, the DG variant returns DetalleAutomotorDGRespuesta and
            // the ducts variant returns DetalleDuctosDGRespuesta. Each cast must match its
            // method's declared return type.
            object[] results = this.Invoke("autorizarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((DetalleAutomotorRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorAsync(Auth auth, AutorizarAutomotorSolicitud solicitud) {
            this.autorizarCPEAutomotorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorAsync(Auth auth, AutorizarAutomotorSolicitud solicitud, object userState) {
            if ((this.autorizarCPEAutomotorOperationCompleted == null)) {
                this.autorizarCPEAutomotorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEAutomotorOperationCompleted);
            }
            // This method returns nothing. The detailed authorization response arrives later, in
            // the Results of the completion args.
            this.InvokeAsync("autorizarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEAutomotorOperationCompleted, userState);
        }
        
        private void OnautorizarCPEAutomotorOperationCompleted(object arg) {
            if ((this.autorizarCPEAutomotorCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // autorizarCPEAutomotorCompletedHandler is called only from here. The blocking
                // autorizarCPEAutomotor never raises it, so subscribers hear only about calls
                // started through the Async overloads.
                this.autorizarCPEAutomotorCompletedHandler(this, new autorizarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEAutomotorDG", RequestElementName="AutorizarCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorDGRespuesta autorizarCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarAutomotorDGSolicitud solicitud) {
            object[] results = this.Invoke("autorizarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            return ((DetalleAutomotorDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorDGAsync(Auth auth, AutorizarAutomotorDGSolicitud solicitud) {
            this.autorizarCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorDGAsync(Auth auth, AutorizarAutomotorDGSolicitud solicitud, object userState) {
            if ((this.autorizarCPEAutomotorDGOperationCompleted == null)) {
                this.autorizarCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEAutomotorDGOperationCompleted);
            }
            // The automotor DG authorization keeps its own callback field, separate from that of
            // the plain automotor authorization, even though the two requests are built the same
            // way.
            this.InvokeAsync("autorizarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEAutomotorDGOperationCompleted, userState);
        }
        
        private void OnautorizarCPEAutomotorDGOperationCompleted(object arg) {
            if ((this.autorizarCPEAutomotorDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.autorizarCPEAutomotorDGCompletedHandler(this, new autorizarCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEDuctosDG", RequestElementName="AutorizarCPEDuctosDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEDuctosDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleDuctosDGRespuesta autorizarCPEDuctosDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarDuctosDGSolicitud solicitud) {
            // Like the other operations, this method declares no SOAP headers. The credentials
            // travel in the auth element of the request body, next to the
            // AutorizarDuctosDGSolicitud.
            object[] results = this.Invoke("autorizarCPEDuctosDG", new object[] {
                        auth,
                        solicitud});
            return ((DetalleDuctosDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEDuctosDGAsync(Auth auth, AutorizarDuctosDGSolicitud solicitud) {
            this.autorizarCPEDuctosDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEDuctosDGAsync(Auth auth, AutorizarDuctosDGSolicitud solicitud, object userState) {
            if ((this.autorizarCPEDuctosDGOperationCompleted == null)) {
                this.autorizarCPEDuctosDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEDuctosDGOperationCompleted);
            }
            this.InvokeAsync("autorizarCPEDuctosDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEDuctosDGOperationCompleted, userState);
        }
        
        private void OnautorizarCPEDuctosDGOperationCompleted(object arg) {
            // Forwards the completion in the same way as the other operations, this time as
            // autorizarCPEDuctosDGCompletedEventArgs for autorizarCPEDuctosDGCompletedHandler.
            if ((this.autorizarCPEDuctosDGCompletedHandler != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.autorizarCPEDuctosDGCompletedHandler(this, new autorizarCPEDuctosDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEEmisionDestinoDG", RequestElementName="AutorizarCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleEmisionDestinoDGRespuesta autorizarCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarEmisionDestinoDGSolicitud solicitud) {
            // The authorization of emission at destination returns
            // DetalleEmisionDestinoDGRespuesta, a type used by no other operation in this class.
            object[] results = this.Invoke("autorizarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            return ((DetalleEmisionDestinoDGRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEEmisionDestinoDGAsync(Auth auth, AutorizarEmisionDestinoDGSolicitud solicitud) {
            this.autorizarCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void autorizarCPEEmisionDestinoDGAsync(Auth auth, AutorizarEmisionDestinoDGSolicitud solicitud, object userState) {
            // Built on the first non-blocking authorization at destination and kept for later
            // calls on this proxy.
            if ((this.autorizarCPEEmisionDestinoDGOperationCompleted == null)) {
                this.autorizarCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEEmisionDestinoDGOperationCompleted);
            }
            // The caller's userState is passed through unchanged and returned in the completion
            // args, which is how concurrent authorizations can be matched to their requests.
            this.InvokeAsync("autorizarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEEmisionDestinoDGOperationCompleted, userState);
        }
    }
}

#pragma warning restore 1591
