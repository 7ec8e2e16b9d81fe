#pragma warning disable 1591

namespace WSAFIPFEC.CPE2 {
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    /// <remarks/>
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarDomiciliosPorCUIT", RequestElementName="ConsultarDomiciliosPorCUITReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarDomiciliosPorCUITResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarDomiciliosPorCUITRespuesta consultarDomiciliosPorCUIT([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long cuit) {
            // Invoke looks up this method's SOAP attributes by the name string, so the string must
            // equal the method name exactly. The array order, auth then cuit, must follow the
            // parameter order because the values are written in that order inside the
            // ConsultarDomiciliosPorCUITReq wrapper. The cuit goes out as the text of an
            // unqualified element holding a 64-bit integer.
            object[] results = this.Invoke("consultarDomiciliosPorCUIT", new object[] {
                        auth,
                        cuit});
            // Slot 0 holds the decoded respuesta element. Any further slots would carry out
            // parameters, and this operation has none. A SOAP fault or an HTTP failure is thrown
            // from Invoke before this line runs, so reaching the cast means a reply was decoded.
            return ((ConsultarDomiciliosPorCUITRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarDomiciliosPorCUITAsync(Auth auth, long cuit) {
            // With a null userState the completion event reports a null UserState. Several
            // concurrent lookups started through this overload therefore cannot be told apart by
            // their state object in the handler.
            this.consultarDomiciliosPorCUITAsync(auth, cuit, null);
        }
        
        /// <remarks/>
        public void consultarDomiciliosPorCUITAsync(Auth auth, long cuit, object userState) {
            // The callback delegate is built only on the first asynchronous call of this operation
            // on this client instance. Later calls reuse the stored delegate instead of allocating
            // a new one.
            if ((this.consultarDomiciliosPorCUITOperationCompleted == null)) {
                // The delegate points at the private completion method below, which turns the
                // untyped completion object into the typed event for this operation.
                this.consultarDomiciliosPorCUITOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarDomiciliosPorCUITOperationCompleted);
            }
            // InvokeAsync returns at once and the request runs in the background. The stored
            // callback is later posted to the synchronization context captured here, so the
            // Completed handler runs in the caller's context, such as a UI thread, and not on the
            // network thread.
            this.InvokeAsync("consultarDomiciliosPorCUIT", new object[] {
                        auth,
                        cuit}, this.consultarDomiciliosPorCUITOperationCompleted, userState);
        }
        
        /// <summary>
        /// The argument arrives as a plain object because SendOrPostCallback takes one. InvokeAsync
        /// always supplies an InvokeCompletedEventArgs, which is why the cast below is made without
        /// a check.
        /// </summary>
        private void OnconsultarDomiciliosPorCUITOperationCompleted(object arg) {
            // If nobody has subscribed, the outcome is dropped, including any error. A failed
            // asynchronous call without a handler therefore goes unnoticed.
            if ((this.consultarDomiciliosPorCUITCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The raw result array, the error, the cancel flag and the caller's state are
                // copied into an operation-specific args object. The sender passed is this client,
                // so one handler can serve several client instances.
                this.consultarDomiciliosPorCUITCompleted(this, new consultarDomiciliosPorCUITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarLocalidadesProductor", RequestElementName="ConsultarLocalidadesProductorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarLocalidadesProductorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarLocalidadesProductorRespuesta consultarLocalidadesProductor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarLocalidadesProductorSolicitud solicitud) {
            // The call follows the same positional contract as the CUIT lookup, but the second
            // argument is a request object. The serializer writes its public members as child
            // elements of an unqualified solicitud element inside
            // ConsultarLocalidadesProductorReq.
            object[] results = this.Invoke("consultarLocalidadesProductor", new object[] {
                        auth,
                        solicitud});
            // The cast must match the return type declared above, because the serializer builds
            // slot 0 from that declared type when it reads the respuesta element.
            return ((ConsultarLocalidadesProductorRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarLocalidadesProductorAsync(Auth auth, ConsultarLocalidadesProductorSolicitud solicitud) {
            // This overload only forwards with a null state, so all its behaviour lives in the
            // three-argument overload.
            this.consultarLocalidadesProductorAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarLocalidadesProductorAsync(Auth auth, ConsultarLocalidadesProductorSolicitud solicitud, object userState) {
            // The check keeps one callback per operation. Each operation has its own field, so the
            // callbacks of different operations never share a delegate.
            if ((this.consultarLocalidadesProductorOperationCompleted == null)) {
                this.consultarLocalidadesProductorOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarLocalidadesProductorOperationCompleted);
            }
            // The operation name string passed here must match the blocking method's name.
            // InvokeAsync uses it to find the same SOAP attributes that the blocking call uses.
            this.InvokeAsync("consultarLocalidadesProductor", new object[] {
                        auth,
                        solicitud}, this.consultarLocalidadesProductorOperationCompleted, userState);
        }
        
        private void OnconsultarLocalidadesProductorOperationCompleted(object arg) {
            // Without a subscriber to consultarLocalidadesProductorCompleted, the reply received
            // in the background is discarded.
            if ((this.consultarLocalidadesProductorCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The reply stays inside the object array here. Turning it into a typed result is
                // left to the operation's event args class.
                this.consultarLocalidadesProductorCompleted(this, new consultarLocalidadesProductorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarTiposGrano", RequestElementName="ConsultarTiposGranoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarTiposGranoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarTiposGranoRespuesta consultarTiposGrano([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth) {
            // The array holds one element because this operation takes only the credentials. The
            // ConsultarTiposGranoReq wrapper therefore carries just the auth element.
            object[] results = this.Invoke("consultarTiposGrano", new object[] {
                        auth});
            // The credentials are passed on each call and not stored on the client, so every
            // operation call must be given a current Auth object.
            return ((ConsultarTiposGranoRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarTiposGranoAsync(Auth auth) {
            // As with the other short overloads, a null state is passed and the completion handler
            // will see UserState as null.
            this.consultarTiposGranoAsync(auth, null);
        }
        
        /// <remarks/>
        public void consultarTiposGranoAsync(Auth auth, object userState) {
            if ((this.consultarTiposGranoOperationCompleted == null)) {
                this.consultarTiposGranoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarTiposGranoOperationCompleted);
            }
            // The array again holds only auth. Its length and order must match what the blocking
            // method sends, because both paths share the same SOAP attributes.
            this.InvokeAsync("consultarTiposGrano", new object[] {
                        auth}, this.consultarTiposGranoOperationCompleted, userState);
        }
        
        private void OnconsultarTiposGranoOperationCompleted(object arg) {
            if ((this.consultarTiposGranoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The args object is created only when a handler exists, so an unobserved call
                // allocates nothing here.
                this.consultarTiposGranoCompleted(this, new consultarTiposGranoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarUltNroOrden", RequestElementName="ConsultarUltNroOrdenReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarUltNroOrdenResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarUltNroOrdenRespuesta consultarUltNroOrden([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarUltNroOrdenSolicitud solicitud) {
            // The request object goes into the ConsultarUltNroOrdenReq wrapper after auth. The
            // reply is read from the ConsultarUltNroOrdenResp element, as the attribute above
            // declares.
            object[] results = this.Invoke("consultarUltNroOrden", new object[] {
                        auth,
                        solicitud});
            // The value returned is whatever the remote side put in respuesta, cast to the
            // declared reply type. This method does not check or change it.
            return ((ConsultarUltNroOrdenRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultarUltNroOrdenAsync(Auth auth, ConsultarUltNroOrdenSolicitud solicitud) {
            this.consultarUltNroOrdenAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void consultarUltNroOrdenAsync(Auth auth, ConsultarUltNroOrdenSolicitud solicitud, object userState) {
            // The same lazy creation applies here. The first asynchronous call of this operation
            // sets the field, and every later one reuses it.
            if ((this.consultarUltNroOrdenOperationCompleted == null)) {
                this.consultarUltNroOrdenOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarUltNroOrdenOperationCompleted);
            }
            // The userState given here comes back unchanged in the completion event, and it is the
            // value that CancelAsync on this client uses to identify the call.
            this.InvokeAsync("consultarUltNroOrden", new object[] {
                        auth,
                        solicitud}, this.consultarUltNroOrdenOperationCompleted, userState);
        }
        
        private void OnconsultarUltNroOrdenOperationCompleted(object arg) {
            if ((this.consultarUltNroOrdenCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Cancelled is passed through as reported by the base class. A cancelled call
                // still raises the event when a handler exists.
                this.consultarUltNroOrdenCompleted(this, new consultarUltNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/informarContingencia", RequestElementName="InformarContingenciaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="InformarContingenciaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta informarContingencia([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] InformarContingenciaSolicitud solicitud) {
            // From this operation on, every operation in this class returns the shared
            // CartaPorteRespuesta type, while the lookups above each have their own reply type.
            // Each operation still sends its own SOAP action and request element name, taken from
            // its attribute.
            object[] results = this.Invoke("informarContingencia", new object[] {
                        auth,
                        solicitud});
            // Because several operations return CartaPorteRespuesta, the reply type alone does not
            // show which operation produced it. The caller knows this only from which method it
            // called.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void informarContingenciaAsync(Auth auth, InformarContingenciaSolicitud solicitud) {
            // The short overload leaves UserState null in the resulting informarContingencia
            // completion event.
            this.informarContingenciaAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void informarContingenciaAsync(Auth auth, InformarContingenciaSolicitud solicitud, object userState) {
            if ((this.informarContingenciaOperationCompleted == null)) {
                this.informarContingenciaOperationCompleted = new System.Threading.SendOrPostCallback(this.OninformarContingenciaOperationCompleted);
            }
            // Completion goes through the informarContingencia callback field, which is separate
            // from the fields of the operations that share its reply type.
            this.InvokeAsync("informarContingencia", new object[] {
                        auth,
                        solicitud}, this.informarContingenciaOperationCompleted, userState);
        }
        
        private void OninformarContingenciaOperationCompleted(object arg) {
            if ((this.informarContingenciaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Even though the reply type is shared, the event args type is specific to this
                // operation, so each operation has its own distinct event.
                this.informarContingenciaCompleted(this, new informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/informarContingenciaEmisionDestinoDG", RequestElementName="InformarContingenciaEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="InformarContingenciaEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta informarContingenciaEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] InformarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // This request uses its own request type and the
            // InformarContingenciaEmisionDestinoDGReq wrapper. Apart from that, the call has the
            // same shape as informarContingencia.
            object[] results = this.Invoke("informarContingenciaEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // The reply is cast to the same CartaPorteRespuesta type as the other operations from
            // informarContingencia on.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void informarContingenciaEmisionDestinoDGAsync(Auth auth, InformarContingenciaEmisionDestinoDGSolicitud solicitud) {
            this.informarContingenciaEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void informarContingenciaEmisionDestinoDGAsync(Auth auth, InformarContingenciaEmisionDestinoDGSolicitud solicitud, object userState) {
            if ((this.informarContingenciaEmisionDestinoDGOperationCompleted == null)) {
                this.informarContingenciaEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OninformarContingenciaEmisionDestinoDGOperationCompleted);
            }
            // The operation name here must stay in step with the blocking method's name and with
            // the name used when this callback field was set.
            this.InvokeAsync("informarContingenciaEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.informarContingenciaEmisionDestinoDGOperationCompleted, userState);
        }
        
        private void OninformarContingenciaEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.informarContingenciaEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Handlers of this event receive
                // informarContingenciaEmisionDestinoDGCompletedEventArgs built from the raw
                // results array.
                this.informarContingenciaEmisionDestinoDGCompleted(this, new informarContingenciaEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/anularCPE", RequestElementName="AnularCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AnularCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta anularCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AnularCPESolicitud solicitud) {
            // The AnularCPESolicitud object is written as the solicitud element inside
            // AnularCPEReq. The SOAP action sent is the one named in the attribute above.
            object[] results = this.Invoke("anularCPE", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void anularCPEAsync(Auth auth, AnularCPESolicitud solicitud) {
            this.anularCPEAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void anularCPEAsync(Auth auth, AnularCPESolicitud solicitud, object userState) {
            if ((this.anularCPEOperationCompleted == null)) {
                this.anularCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnanularCPEOperationCompleted);
            }
            // The request starts in the background. Its outcome reaches callers only through
            // anularCPECompleted.
            this.InvokeAsync("anularCPE", new object[] {
                        auth,
                        solicitud}, this.anularCPEOperationCompleted, userState);
        }
        
        private void OnanularCPEOperationCompleted(object arg) {
            if ((this.anularCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // A handler that is unsubscribed before the call ends does not see its outcome,
                // because the null check happens at completion time.
                this.anularCPECompleted(this, new anularCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/anularCPEEmisionDestinoDG", RequestElementName="AnularCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AnularCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta anularCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AnularCPEEmisionDestinoDGSolicitud solicitud) {
            // This call has the same shape as anularCPE but uses its own request type, its own
            // wrapper element and its own SOAP action.
            object[] results = this.Invoke("anularCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void anularCPEEmisionDestinoDGAsync(Auth auth, AnularCPEEmisionDestinoDGSolicitud solicitud) {
            this.anularCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void anularCPEEmisionDestinoDGAsync(Auth auth, AnularCPEEmisionDestinoDGSolicitud solicitud, object userState) {
            if ((this.anularCPEEmisionDestinoDGOperationCompleted == null)) {
                this.anularCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnanularCPEEmisionDestinoDGOperationCompleted);
            }
            // The anularCPEEmisionDestinoDG callback field is set just above, before this call
            // uses it.
            this.InvokeAsync("anularCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.anularCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        private void OnanularCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.anularCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.anularCPEEmisionDestinoDGCompleted(this, new anularCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmarArriboCPE", RequestElementName="ConfirmarArriboCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmarArriboCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmarArriboCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmarArriboSolicitud solicitud) {
            // The parameter type is ConfirmarArriboSolicitud, while the wrapper element is
            // ConfirmarArriboCPEReq. The serializer relies on the attribute for the element names,
            // not on the type name.
            object[] results = this.Invoke("confirmarArriboCPE", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmarArriboCPEAsync(Auth auth, ConfirmarArriboSolicitud solicitud) {
            this.confirmarArriboCPEAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void confirmarArriboCPEAsync(Auth auth, ConfirmarArriboSolicitud solicitud, object userState) {
            if ((this.confirmarArriboCPEOperationCompleted == null)) {
                this.confirmarArriboCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconfirmarArriboCPEOperationCompleted);
            }
            this.InvokeAsync("confirmarArriboCPE", new object[] {
                        auth,
                        solicitud}, this.confirmarArriboCPEOperationCompleted, userState);
        }
        
        private void OnconfirmarArriboCPEOperationCompleted(object arg) {
            if ((this.confirmarArriboCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The result reaches subscribers of confirmarArriboCPECompleted through
                // confirmarArriboCPECompletedEventArgs.
                this.confirmarArriboCPECompleted(this, new confirmarArriboCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazoCPE", RequestElementName="RechazoCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazoCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazoCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazoCPESolicitud solicitud) {
            // The RechazoCPESolicitud object is sent in the RechazoCPEReq wrapper, and the shared
            // reply type is read back from RechazoCPEResp.
            object[] results = this.Invoke("rechazoCPE", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void rechazoCPEAsync(Auth auth, RechazoCPESolicitud solicitud) {
            this.rechazoCPEAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void rechazoCPEAsync(Auth auth, RechazoCPESolicitud solicitud, object userState) {
            if ((this.rechazoCPEOperationCompleted == null)) {
                this.rechazoCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazoCPEOperationCompleted);
            }
            this.InvokeAsync("rechazoCPE", new object[] {
                        auth,
                        solicitud}, this.rechazoCPEOperationCompleted, userState);
        }
        
        private void OnrechazoCPEOperationCompleted(object arg) {
            if ((this.rechazoCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // As elsewhere in this class, an error is handed to the handler through the args
                // object and is not thrown here.
                this.rechazoCPECompleted(this, new rechazoCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/descargadoDestinoCPE", RequestElementName="DescargadoDestinoCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DescargadoDestinoCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta descargadoDestinoCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DescargadoDestinoCPESolicitud solicitud) {
            // The DescargadoDestinoCPESolicitud object is written inside DescargadoDestinoCPEReq,
            // after the credentials.
            object[] results = this.Invoke("descargadoDestinoCPE", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void descargadoDestinoCPEAsync(Auth auth, DescargadoDestinoCPESolicitud solicitud) {
            this.descargadoDestinoCPEAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void descargadoDestinoCPEAsync(Auth auth, DescargadoDestinoCPESolicitud solicitud, object userState) {
            if ((this.descargadoDestinoCPEOperationCompleted == null)) {
                this.descargadoDestinoCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OndescargadoDestinoCPEOperationCompleted);
            }
            this.InvokeAsync("descargadoDestinoCPE", new object[] {
                        auth,
                        solicitud}, this.descargadoDestinoCPEOperationCompleted, userState);
        }
        
        private void OndescargadoDestinoCPEOperationCompleted(object arg) {
            if ((this.descargadoDestinoCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.descargadoDestinoCPECompleted(this, new descargadoDestinoCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/descargadoDestinoCPEEmisionDestinoDG", RequestElementName="DescargadoDestinoCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DescargadoDestinoCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta descargadoDestinoCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud) {
            // This is the variant of descargadoDestinoCPE with its own request type and request
            // element, and it returns the same reply type.
            object[] results = this.Invoke("descargadoDestinoCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void descargadoDestinoCPEEmisionDestinoDGAsync(Auth auth, DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud) {
            this.descargadoDestinoCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void descargadoDestinoCPEEmisionDestinoDGAsync(Auth auth, DescargadoDestinoCPEEmisionDestinoDGSolicitud solicitud, object userState) {
            if ((this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted == null)) {
                this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OndescargadoDestinoCPEEmisionDestinoDGOperationCompleted);
            }
            this.InvokeAsync("descargadoDestinoCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.descargadoDestinoCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        private void OndescargadoDestinoCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.descargadoDestinoCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.descargadoDestinoCPEEmisionDestinoDGCompleted(this, new descargadoDestinoCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/aceptarEmisionDG", RequestElementName="AceptarEmisionDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AceptarEmisionDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta aceptarEmisionDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AceptarEmisionDGSolicitud solicitud) {
            // The AceptarEmisionDGSolicitud object is sent in the AceptarEmisionDGReq wrapper, and
            // the reply is read from AceptarEmisionDGResp.
            object[] results = this.Invoke("aceptarEmisionDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void aceptarEmisionDGAsync(Auth auth, AceptarEmisionDGSolicitud solicitud) {
            this.aceptarEmisionDGAsync(auth, solicitud, null);
        }
        
        /// <remarks/>
        public void aceptarEmisionDGAsync(Auth auth, AceptarEmisionDGSolicitud solicitud, object userState) {
            // The aceptarEmisionDG callback field is created on the first asynchronous call and
            // kept for later ones.
            if ((this.aceptarEmisionDGOperationCompleted == null)) {
                this.aceptarEmisionDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnaceptarEmisionDGOperationCompleted);
            }
            // As with the other operations, the name string, the argument order and the stored
            // callback must agree with the blocking aceptarEmisionDG method for the asynchronous
            // path to send the same request.
            this.InvokeAsync("aceptarEmisionDG", new object[] {
                        auth,
                        solicitud}, this.aceptarEmisionDGOperationCompleted, userState);
        }
    }
}

#pragma warning restore 1591
