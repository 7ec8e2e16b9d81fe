/*
 * Blocking and event-based client calls to a SOAP service, with one group of members for each
 * remote operation, all built on the SoapHttpClientProtocol base class. Each synchronous method
 * puts the Auth object and a request object into an argument array, passes it to Invoke under the
 * operation's name, and casts the first slot of the returned array to the response type. Each pair
 * of Async overloads goes through the three-argument form, which creates a SendOrPostCallback on
 * first use, stores it in a field for that operation, and starts InvokeAsync with it. When the
 * call ends, the base class calls that callback, which unpacks the InvokeCompletedEventArgs and
 * raises the matching Completed event if anything has subscribed. Operations share nothing here
 * except the base class's own settings, such as Url and Timeout; each operation has its own
 * callback field and its own event.
 */
namespace WSAFIPFEC.CPE {
    using System.Diagnostics;
    using System.Web.Services;
    using System.ComponentModel;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// Runs when an asynchronous aceptarEmisionDestinoDG call finishes. InvokeAsync hands it an
        /// InvokeCompletedEventArgs typed as object, which is why the cast below is needed. If
        /// nothing has subscribed to aceptarEmisionDestinoDGCompleted, the outcome is dropped
        /// without any notice, and that includes a failure.
        /// </summary>
        private void OnaceptarEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.aceptarEmisionDestinoDGCompleted != null)) {
                // Results, Error, Cancelled and UserState are passed on unchanged to the
                // operation's own event-argument type, so a handler sees exactly what the base
                // class reported.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.aceptarEmisionDestinoDGCompleted(this, new aceptarEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The attribute tells the base class how to build the envelope. It sets the SOAP action
        /// header, wraps both parameters in a RechazarEmisionDestinoDGReq element and expects the
        /// answer inside RechazarEmisionDestinoDGResp, uses literal encoding, and gives the
        /// namespace for both wrappers. Because the parameters and the return are marked
        /// Unqualified, the inner auth, solicitud and respuesta elements carry no namespace, so
        /// editing these settings changes the XML the server receives.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazarEmisionDestinoDG", RequestElementName="RechazarEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazarEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazarEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazarEmisionDestinoDGSolicitud solicitud) {
            // Invoke looks up this method's SOAP metadata by the name string, so the string must
            // match the C# method name exactly; renaming one without the other makes the call fail
            // at run time. The array order must follow the parameter order: auth first, then
            // solicitud. A SOAP fault returned by the server is thrown from here as a
            // SoapException.
            object[] results = this.Invoke("rechazarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // There are no out parameters, so the returned array has exactly one slot: index 0
            // holds the deserialized respuesta element.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// This overload passes a null userState, so handlers cannot use state to tell apart
        /// concurrent calls of this operation.
        /// </summary>
        public void rechazarEmisionDestinoDGAsync(Auth auth, RechazarEmisionDestinoDGSolicitud solicitud) {
            this.rechazarEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The callback delegate is built the first time and then kept in a field, so later calls
        /// reuse the same instance instead of allocating one per call.
        /// </summary>
        public void rechazarEmisionDestinoDGAsync(Auth auth, RechazarEmisionDestinoDGSolicitud solicitud, object userState) {
            if ((this.rechazarEmisionDestinoDGOperationCompleted == null)) {
                this.rechazarEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazarEmisionDestinoDGOperationCompleted);
            }
            // InvokeAsync returns at once. The result arrives through the callback, which the base
            // class posts to the synchronization context that was current when the call started,
            // for example a UI thread.
            this.InvokeAsync("rechazarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.rechazarEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises rechazarEmisionDestinoDGCompleted. The same args report success, failure and
        /// cancellation, so handlers should check Error and Cancelled before reading the result.
        /// </summary>
        private void OnrechazarEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.rechazarEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.rechazarEmisionDestinoDGCompleted(this, new rechazarEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The envelope settings match the other operations in this class; only the wrapper names,
        /// ConsultarCPEPorDestinoReq and ConsultarCPEPorDestinoResp, differ, along with the result
        /// type.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEPorDestino", RequestElementName="ConsultarCPEPorDestinoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEPorDestinoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEPorDestinoRespuesta consultarCPEPorDestino([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEPorDestinoSolicitud solicitud) {
            // The calling thread is blocked for the whole HTTP round trip. The base class Timeout
            // applies, and if it expires the call throws a WebException instead of returning.
            object[] results = this.Invoke("consultarCPEPorDestino", new object[] {
                        auth,
                        solicitud});
            // Unlike the operations that answer with CartaPorteRespuesta, this one deserializes
            // respuesta into its own ConsultarCPEPorDestinoRespuesta type.
            return ((ConsultarCPEPorDestinoRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the three-argument overload with a null userState.
        /// </summary>
        public void consultarCPEPorDestinoAsync(Auth auth, ConsultarCPEPorDestinoSolicitud solicitud) {
            this.consultarCPEPorDestinoAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Only a null check guards the lazy creation. If two threads reach it together, each may
        /// build a delegate, and either one works because both wrap the same handler method.
        /// </summary>
        public void consultarCPEPorDestinoAsync(Auth auth, ConsultarCPEPorDestinoSolicitud solicitud, object userState) {
            if ((this.consultarCPEPorDestinoOperationCompleted == null)) {
                this.consultarCPEPorDestinoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEPorDestinoOperationCompleted);
            }
            // The operation name passed here must be the same string the synchronous method uses,
            // because both Invoke and InvokeAsync find the SOAP metadata by that name.
            this.InvokeAsync("consultarCPEPorDestino", new object[] {
                        auth,
                        solicitud}, this.consultarCPEPorDestinoOperationCompleted, userState);
        }
        
        /// <summary>
        /// Only this operation's event is raised. A subscriber to another operation's Completed
        /// event never sees this result, even when the request and response types are alike.
        /// </summary>
        private void OnconsultarCPEPorDestinoOperationCompleted(object arg) {
            if ((this.consultarCPEPorDestinoCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarCPEPorDestinoCompleted(this, new consultarCPEPorDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The action, the wrapper names and the Invoke string below all spell the operation the
        /// same way. They have to stay in step, since the server dispatches on the action and
        /// wrappers while Invoke finds the method by name.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEPPendientesDeResolucion", RequestElementName="ConsultarCPEPPendientesDeResolucionReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEPPendientesDeResolucionResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEPPendientesDeResolucionRespuesta consultarCPEPPendientesDeResolucion([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEPPendientesDeResolucionSolicitud solicitud) {
            // Example: the two-element array { auth, solicitud } becomes two child elements, auth
            // then solicitud, inside ConsultarCPEPPendientesDeResolucionReq.
            object[] results = this.Invoke("consultarCPEPPendientesDeResolucion", new object[] {
                        auth,
                        solicitud});
            // The result type is specific to this operation; no other method in this class returns
            // it.
            return ((ConsultarCPEPPendientesDeResolucionRespuesta)(results[0]));
        }
        
        /// <summary>
        /// This is the null-userState form; any handler attached to the event receives null in
        /// UserState.
        /// </summary>
        public void consultarCPEPPendientesDeResolucionAsync(Auth auth, ConsultarCPEPPendientesDeResolucionSolicitud solicitud) {
            this.consultarCPEPPendientesDeResolucionAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The stored callback is shared by every asynchronous call to this operation on this
        /// client instance, so all of them finish through the same handler.
        /// </summary>
        public void consultarCPEPPendientesDeResolucionAsync(Auth auth, ConsultarCPEPPendientesDeResolucionSolicitud solicitud, object userState) {
            if ((this.consultarCPEPPendientesDeResolucionOperationCompleted == null)) {
                this.consultarCPEPPendientesDeResolucionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEPPendientesDeResolucionOperationCompleted);
            }
            // Each call starts a separate request. Nothing here stops a second call from starting
            // while the first is still pending.
            this.InvokeAsync("consultarCPEPPendientesDeResolucion", new object[] {
                        auth,
                        solicitud}, this.consultarCPEPPendientesDeResolucionOperationCompleted, userState);
        }
        
        /// <summary>
        /// The event is read and invoked directly. A handler removed after the null check but
        /// before the call can still be called once.
        /// </summary>
        private void OnconsultarCPEPPendientesDeResolucionOperationCompleted(object arg) {
            if ((this.consultarCPEPPendientesDeResolucionCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarCPEPPendientesDeResolucionCompleted(this, new consultarCPEPPendientesDeResolucionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The request type, CerrarContingenciaFerroviariaSolicitud, is named differently from the
        /// operation. The XML element is still named solicitud, because an XmlElementAttribute with
        /// no explicit name takes its name from the parameter, not from the type.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/cerrarContingenciaCPE", RequestElementName="CerrarContingenciaCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="CerrarContingenciaCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta cerrarContingenciaCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] CerrarContingenciaFerroviariaSolicitud solicitud) {
            // The string here names the C# method cerrarContingenciaCPE, not the request type,
            // since Invoke looks up methods by name.
            object[] results = this.Invoke("cerrarContingenciaCPE", new object[] {
                        auth,
                        solicitud});
            // This returns the same CartaPorteRespuesta type as rechazarEmisionDestinoDG and
            // cerrarContingenciaCPEEmisionDestinoDG, so callers can share result handling across
            // the three.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the full overload with a null userState.
        /// </summary>
        public void cerrarContingenciaCPEAsync(Auth auth, CerrarContingenciaFerroviariaSolicitud solicitud) {
            this.cerrarContingenciaCPEAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Pass a distinct userState when more than one close request may be pending, so a handler
        /// can match each completion to its request.
        /// </summary>
        public void cerrarContingenciaCPEAsync(Auth auth, CerrarContingenciaFerroviariaSolicitud solicitud, object userState) {
            if ((this.cerrarContingenciaCPEOperationCompleted == null)) {
                this.cerrarContingenciaCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OncerrarContingenciaCPEOperationCompleted);
            }
            // The two arguments are serialized only after the request has started, so changing
            // solicitud right after this call returns can affect what is sent.
            this.InvokeAsync("cerrarContingenciaCPE", new object[] {
                        auth,
                        solicitud}, this.cerrarContingenciaCPEOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises cerrarContingenciaCPECompleted with the raw outcome; any interpretation of the
        /// CartaPorteRespuesta is left to the handler.
        /// </summary>
        private void OncerrarContingenciaCPEOperationCompleted(object arg) {
            if ((this.cerrarContingenciaCPECompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.cerrarContingenciaCPECompleted(this, new cerrarContingenciaCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// The wrappers CerrarContingenciaCPEEmisionDestinoDGReq and
        /// CerrarContingenciaCPEEmisionDestinoDGResp set this operation apart from
        /// cerrarContingenciaCPE, even though both answer with CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/cerrarContingenciaCPEEmisionDestinoDG", RequestElementName="CerrarContingenciaCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="CerrarContingenciaCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta cerrarContingenciaCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] CerrarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // The request type is CerrarContingenciaEmisionDestinoDGSolicitud. Passing an object
            // built for cerrarContingenciaCPE would not compile, because the parameter types
            // differ.
            object[] results = this.Invoke("cerrarContingenciaCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Slot 0 is cast to CartaPorteRespuesta, the same shape returned by the other close
            // and reject operations.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        public void cerrarContingenciaCPEEmisionDestinoDGAsync(Auth auth, CerrarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // Calls the three-argument overload with null as userState.
            this.cerrarContingenciaCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        public void cerrarContingenciaCPEEmisionDestinoDGAsync(Auth auth, CerrarContingenciaEmisionDestinoDGSolicitud solicitud, object userState) {
            // The callback is created on first use, as in the other operations, and kept in this
            // operation's own field.
            if ((this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted == null)) {
                this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted);
            }
            // The server answer comes back through
            // OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted, not through a return
            // value.
            this.InvokeAsync("cerrarContingenciaCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Passes Results, Error, Cancelled and UserState to
        /// cerrarContingenciaCPEEmisionDestinoDGCompletedEventArgs, unchanged.
        /// </summary>
        private void OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.cerrarContingenciaCPEEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.cerrarContingenciaCPEEmisionDestinoDGCompleted(this, new cerrarContingenciaCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// consultarPlantas and consultarPlantasDG below have separate actions, wrappers, request
        /// types and response types, so one cannot be swapped for the other by changing only the
        /// name string.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarPlantas", RequestElementName="ConsultarPlantasReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarPlantasResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarPlantasRespuesta consultarPlantas([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarPlantasSolicitud solicitud) {
            // Example: consultarPlantas(auth, solicitud) sends ConsultarPlantasReq containing auth
            // and solicitud, and reads the respuesta element from inside ConsultarPlantasResp.
            object[] results = this.Invoke("consultarPlantas", new object[] {
                        auth,
                        solicitud});
            // The result is ConsultarPlantasRespuesta; the DG form returns
            // ConsultarPlantasDGRespuesta instead.
            return ((ConsultarPlantasRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the full overload with a null userState.
        /// </summary>
        public void consultarPlantasAsync(Auth auth, ConsultarPlantasSolicitud solicitud) {
            this.consultarPlantasAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The lazily built callback and the InvokeAsync call follow the same order as every other
        /// operation: the callback is set before the request starts.
        /// </summary>
        public void consultarPlantasAsync(Auth auth, ConsultarPlantasSolicitud solicitud, object userState) {
            if ((this.consultarPlantasOperationCompleted == null)) {
                this.consultarPlantasOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarPlantasOperationCompleted);
            }
            this.InvokeAsync("consultarPlantas", new object[] {
                        auth,
                        solicitud}, this.consultarPlantasOperationCompleted, userState);
        }
        
        /// <summary>
        /// If no handler is attached to consultarPlantasCompleted, the finished request leaves no
        /// trace.
        /// </summary>
        private void OnconsultarPlantasOperationCompleted(object arg) {
            if ((this.consultarPlantasCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarPlantasCompleted(this, new consultarPlantasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// This is the DG form of the plant query. It uses its own action and the wrappers
        /// ConsultarPlantasDGReq and ConsultarPlantasDGResp.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarPlantasDG", RequestElementName="ConsultarPlantasDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarPlantasDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarPlantasDGRespuesta consultarPlantasDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarPlantasDGSolicitud solicitud) {
            // The operation name passed to Invoke must remain consultarPlantasDG, the same as this
            // method's name.
            object[] results = this.Invoke("consultarPlantasDG", new object[] {
                        auth,
                        solicitud});
            // Slot 0 is cast to ConsultarPlantasDGRespuesta.
            return ((ConsultarPlantasDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the three-argument overload with a null userState.
        /// </summary>
        public void consultarPlantasDGAsync(Auth auth, ConsultarPlantasDGSolicitud solicitud) {
            this.consultarPlantasDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The callback field for consultarPlantasDG is separate from the one for consultarPlantas,
        /// so completions of the two queries never go to the wrong handler.
        /// </summary>
        public void consultarPlantasDGAsync(Auth auth, ConsultarPlantasDGSolicitud solicitud, object userState) {
            if ((this.consultarPlantasDGOperationCompleted == null)) {
                this.consultarPlantasDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarPlantasDGOperationCompleted);
            }
            this.InvokeAsync("consultarPlantasDG", new object[] {
                        auth,
                        solicitud}, this.consultarPlantasDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises consultarPlantasDGCompleted with the outcome, whether that outcome is success,
        /// error or cancellation.
        /// </summary>
        private void OnconsultarPlantasDGOperationCompleted(object arg) {
            if ((this.consultarPlantasDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarPlantasDGCompleted(this, new consultarPlantasDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// This authorize call and consultarCPEFerroviaria both return DetalleFerroviariaRespuesta,
        /// but they use different actions and request types: AutorizarFerroviariaSolicitud here,
        /// ConsultarFerroviariaSolicitud there.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEFerroviaria", RequestElementName="AutorizarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaRespuesta autorizarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarFerroviariaSolicitud solicitud) {
            // A SOAP fault raised while authorizing is thrown here as a SoapException; nothing is
            // returned in that case.
            object[] results = this.Invoke("autorizarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // The result is deserialized into DetalleFerroviariaRespuesta from the respuesta
            // element.
            return ((DetalleFerroviariaRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the full overload with a null userState.
        /// </summary>
        public void autorizarCPEFerroviariaAsync(Auth auth, AutorizarFerroviariaSolicitud solicitud) {
            this.autorizarCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The callback field is filled once per client instance and reused for every later
        /// asynchronous authorize call.
        /// </summary>
        public void autorizarCPEFerroviariaAsync(Auth auth, AutorizarFerroviariaSolicitud solicitud, object userState) {
            if ((this.autorizarCPEFerroviariaOperationCompleted == null)) {
                this.autorizarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEFerroviariaOperationCompleted);
            }
            // Returns before the server answers. Handlers on autorizarCPEFerroviariaCompleted
            // receive the result later.
            this.InvokeAsync("autorizarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Wraps the base-class outcome in autorizarCPEFerroviariaCompletedEventArgs and raises the
        /// event only if a handler is attached.
        /// </summary>
        private void OnautorizarCPEFerroviariaOperationCompleted(object arg) {
            if ((this.autorizarCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.autorizarCPEFerroviariaCompleted(this, new autorizarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// This is the DG authorize operation. It has its own wrappers and returns
        /// DetalleFerroviariaDGRespuesta rather than the plain DetalleFerroviariaRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEFerroviariaDG", RequestElementName="AutorizarCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaDGRespuesta autorizarCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarFerroviariaDGSolicitud solicitud) {
            // The request type here is AutorizarFerroviariaDGSolicitud; the name string must stay
            // equal to this method's name.
            object[] results = this.Invoke("autorizarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // This uses the same result type as consultarCPEFerroviariaDG.
            return ((DetalleFerroviariaDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the three-argument overload with a null userState.
        /// </summary>
        public void autorizarCPEFerroviariaDGAsync(Auth auth, AutorizarFerroviariaDGSolicitud solicitud) {
            this.autorizarCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The callback for the DG authorize call is kept apart from the callback for the plain
        /// authorize call.
        /// </summary>
        public void autorizarCPEFerroviariaDGAsync(Auth auth, AutorizarFerroviariaDGSolicitud solicitud, object userState) {
            if ((this.autorizarCPEFerroviariaDGOperationCompleted == null)) {
                this.autorizarCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEFerroviariaDGOperationCompleted);
            }
            this.InvokeAsync("autorizarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises autorizarCPEFerroviariaDGCompleted, passing through Results, Error, Cancelled and
        /// UserState.
        /// </summary>
        private void OnautorizarCPEFerroviariaDGOperationCompleted(object arg) {
            if ((this.autorizarCPEFerroviariaDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.autorizarCPEFerroviariaDGCompleted(this, new autorizarCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// This query returns the same DetalleFerroviariaRespuesta type as autorizarCPEFerroviaria,
        /// so one piece of code can read the result of either call.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEFerroviaria", RequestElementName="ConsultarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaRespuesta consultarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarFerroviariaSolicitud solicitud) {
            // Invoke serializes ConsultarFerroviariaSolicitud as the solicitud element and waits
            // for the reply.
            object[] results = this.Invoke("consultarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // Slot 0 holds respuesta, cast to DetalleFerroviariaRespuesta.
            return ((DetalleFerroviariaRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the full overload with a null userState.
        /// </summary>
        public void consultarCPEFerroviariaAsync(Auth auth, ConsultarFerroviariaSolicitud solicitud) {
            this.consultarCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The callback is created on first use and stored per operation, as in the other
        /// asynchronous methods.
        /// </summary>
        public void consultarCPEFerroviariaAsync(Auth auth, ConsultarFerroviariaSolicitud solicitud, object userState) {
            if ((this.consultarCPEFerroviariaOperationCompleted == null)) {
                this.consultarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEFerroviariaOperationCompleted);
            }
            this.InvokeAsync("consultarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.consultarCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises consultarCPEFerroviariaCompleted; if nothing is subscribed, the result is
        /// discarded.
        /// </summary>
        private void OnconsultarCPEFerroviariaOperationCompleted(object arg) {
            if ((this.consultarCPEFerroviariaCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarCPEFerroviariaCompleted(this, new consultarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// This is the DG query. It uses the ConsultarCPEFerroviariaDGReq and
        /// ConsultarCPEFerroviariaDGResp wrappers and returns DetalleFerroviariaDGRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEFerroviariaDG", RequestElementName="ConsultarCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaDGRespuesta consultarCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarFerroviariaDGSolicitud solicitud) {
            // The two arguments are sent in order, auth and then solicitud, inside the request
            // wrapper.
            object[] results = this.Invoke("consultarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // The result is cast to DetalleFerroviariaDGRespuesta, the type
            // autorizarCPEFerroviariaDG also returns.
            return ((DetalleFerroviariaDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the three-argument overload with a null userState.
        /// </summary>
        public void consultarCPEFerroviariaDGAsync(Auth auth, ConsultarFerroviariaDGSolicitud solicitud) {
            this.consultarCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// This operation's callback field is set before InvokeAsync, so the base class always
        /// receives a delegate to call when the request finishes.
        /// </summary>
        public void consultarCPEFerroviariaDGAsync(Auth auth, ConsultarFerroviariaDGSolicitud solicitud, object userState) {
            if ((this.consultarCPEFerroviariaDGOperationCompleted == null)) {
                this.consultarCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEFerroviariaDGOperationCompleted);
            }
            this.InvokeAsync("consultarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises consultarCPEFerroviariaDGCompleted with the unchanged outcome.
        /// </summary>
        private void OnconsultarCPEFerroviariaDGOperationCompleted(object arg) {
            if ((this.consultarCPEFerroviariaDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarCPEFerroviariaDGCompleted(this, new consultarCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        /// <summary>
        /// This is the only operation in this group with ConsultarAutomotorDGSolicitud as its
        /// request and DetalleAutomotorDGRespuesta as its response. Its envelope settings match the
        /// rest.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEAutomotorDG", RequestElementName="ConsultarCPEAutomotorDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEAutomotorDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorDGRespuesta consultarCPEAutomotorDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarAutomotorDGSolicitud solicitud) {
            // A timeout or transport error ends this call with an exception rather than a result.
            object[] results = this.Invoke("consultarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            // Slot 0 holds respuesta, cast to DetalleAutomotorDGRespuesta.
            return ((DetalleAutomotorDGRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Calls the full overload with a null userState.
        /// </summary>
        public void consultarCPEAutomotorDGAsync(Auth auth, ConsultarAutomotorDGSolicitud solicitud) {
            this.consultarCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The callback is created on first use and reused afterwards, so there is no allocation
        /// per call.
        /// </summary>
        public void consultarCPEAutomotorDGAsync(Auth auth, ConsultarAutomotorDGSolicitud solicitud, object userState) {
            if ((this.consultarCPEAutomotorDGOperationCompleted == null)) {
                this.consultarCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEAutomotorDGOperationCompleted);
            }
            // Starts the request and returns at once. The outcome arrives through
            // OnconsultarCPEAutomotorDGOperationCompleted on the captured synchronization context.
            this.InvokeAsync("consultarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// This is the last completion handler in the group. It raises
        /// consultarCPEAutomotorDGCompleted only when a subscriber exists, and passes through
        /// Results, Error, Cancelled and UserState.
        /// </summary>
        private void OnconsultarCPEAutomotorDGOperationCompleted(object arg) {
            if ((this.consultarCPEAutomotorDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarCPEAutomotorDGCompleted(this, new consultarCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
