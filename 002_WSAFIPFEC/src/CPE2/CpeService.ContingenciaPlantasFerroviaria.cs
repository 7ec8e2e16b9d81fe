/*
 * Calls a remote SOAP service over HTTP to accept and reject DG emissions, accept and reject
 * destination emissions, close contingencies, query CPEs by destination or pending resolution,
 * list plants, and authorise and look up rail CPEs. Each operation has up to three entry points. A
 * blocking method passes auth and solicitud to Invoke and casts the first result. Two Async
 * overloads start InvokeAsync with a callback delegate that is created on first use. When a
 * background call ends, the base class calls the matching On...OperationCompleted method. That
 * method wraps the InvokeCompletedEventArgs in typed args and raises the ...Completed event only
 * if a handler is attached. The callback fields and events are per-instance state that every call
 * of the same operation on one proxy shares.
 */
#pragma warning disable 1591

namespace WSAFIPFEC.CPE2 {
    using System.ComponentModel;
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// Runs when a background acceptance call finishes. Nothing is raised when no handler is
        /// attached through aceptarEmisionDGCompleted, so a caller that subscribes late never learns how the call ended.
        /// </summary>
        private void OnaceptarEmisionDGOperationCompleted(object arg) {
            if ((this.aceptarEmisionDGCompleted != null)) {
                // arg is the InvokeCompletedEventArgs that InvokeAsync hands to its callback; the
                // cast holds because this method is only ever wrapped as that callback.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState pass across unchanged, so the handler
                // sees the same userState object the caller supplied and can match the event to
                // the call that produced it; the sender is this proxy.
                this.aceptarEmisionDGCompleted(this, new aceptarEmisionDGCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }

        /// <summary>
        /// The first argument is the SOAPAction sent with the request. Literal use with the Wrapped
        /// style means auth and solicitud become child elements of a RechazarEmisionDGReq element
        /// in the service namespace, and the reply is read from RechazarEmisionDGResp. Unqualified
        /// form keeps those child elements out of any namespace.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazarEmisionDG", RequestElementName="RechazarEmisionDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazarEmisionDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazarEmisionDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazarEmisionDGSolicitud solicitud) {
            // Invoke finds the SOAP metadata for this call by the name string, so the string must
            // stay equal to the method's own name. It serializes the array by position, sends it
            // and blocks until the reply is deserialized. A SOAP fault from the service comes back
            // as a SoapException, not as a return value.
            object[] results = this.Invoke("rechazarEmisionDG", new object[] {
                        auth,
                        solicitud});
            // With no out parameters, results holds one entry: the respuesta element named by the
            // return attribute. A reply without that element yields null, which the cast passes
            // through.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Forwards a null userState, so UserState in the completion args is null and cannot tell
        /// overlapping calls apart.
        /// </summary>
        public void rechazarEmisionDGAsync(Auth auth, RechazarEmisionDGSolicitud solicitud) {
            this.rechazarEmisionDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Returns as soon as the request is started, and the outcome arrives only through
        /// rechazarEmisionDGCompleted. userState goes back to the caller in the event args and is
        /// also the key that CancelAsync takes to cancel this particular call.
        /// </summary>
        public void rechazarEmisionDGAsync(Auth auth, RechazarEmisionDGSolicitud solicitud, object userState) {
            // The delegate is built on the first background call and kept in the field, so later
            // calls reuse one instance instead of allocating a new one each time.
            if ((this.rechazarEmisionDGOperationCompleted == null)) {
                this.rechazarEmisionDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazarEmisionDGOperationCompleted);
            }
            // The operation name and argument order match the blocking method. InvokeAsync
            // captures the synchronization context current at this moment and later posts the
            // callback through it, so a UI caller gets its completion on the UI thread.
            this.InvokeAsync("rechazarEmisionDG", new object[] {
                        auth,
                        solicitud}, this.rechazarEmisionDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background rejection call. It is silently dropped when no handler is
        /// attached through rechazarEmisionDGCompleted.
        /// </summary>
        private void OnrechazarEmisionDGOperationCompleted(object arg) {
            if ((this.rechazarEmisionDGCompleted != null)) {
                // Same cast as in the other completion methods; InvokeAsync is the only thing that
                // supplies this argument.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // A failed or cancelled call still reaches this line, so a handler must look at
                // Error and Cancelled before it reads the result.
                this.rechazarEmisionDGCompleted(this, new rechazarEmisionDGCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The request is wrapped in AceptarEmisionDestinoDGReq and the reply in
        /// AceptarEmisionDestinoDGResp. The reply uses the same CartaPorteRespuesta type as the
        /// rejection and contingency close calls, so callers read the same fields whichever of
        /// these operations ran.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/aceptarEmisionDestinoDG", RequestElementName="AceptarEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AceptarEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta aceptarEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AceptarEmisionDestinoDGSolicitud solicitud) {
            // The operation name here is what Invoke uses to find the attribute above, so renaming
            // the method without this string breaks the call.
            object[] results = this.Invoke("aceptarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Any SOAP fault has already been thrown by Invoke, so reaching this cast means a
            // reply body was read.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        public void aceptarEmisionDestinoDGAsync(Auth auth, AceptarEmisionDestinoDGSolicitud solicitud) {
            // A null userState is carried through as the event's UserState.
            this.aceptarEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Neither overload blocks; the acceptance outcome is only visible in
        /// aceptarEmisionDestinoDGCompleted.
        /// </summary>
        public void aceptarEmisionDestinoDGAsync(Auth auth, AceptarEmisionDestinoDGSolicitud solicitud, object userState) {
            // The callback is created lazily once per proxy and then reused by every later
            // destination acceptance.
            if ((this.aceptarEmisionDestinoDGOperationCompleted == null)) {
                this.aceptarEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnaceptarEmisionDestinoDGOperationCompleted);
            }
            // The arguments are passed positionally, auth first, in the order the wrapped request
            // element expects them.
            this.InvokeAsync("aceptarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.aceptarEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background destination acceptance. It forwards to aceptarEmisionDestinoDGCompleted only when that
        /// handler is set.
        /// </summary>
        private void OnaceptarEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.aceptarEmisionDestinoDGCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Typed args built from the raw completion; UserState is whatever the caller
                // passed, or null from the two-argument overload.
                this.aceptarEmisionDestinoDGCompleted(this, new aceptarEmisionDestinoDGCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// Destination rejection uses its own SOAPAction and RechazarEmisionDestinoDGReq and
        /// RechazarEmisionDestinoDGResp wrappers, but answers with the same CartaPorteRespuesta as
        /// the acceptance calls.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/rechazarEmisionDestinoDG", RequestElementName="RechazarEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RechazarEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta rechazarEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RechazarEmisionDestinoDGSolicitud solicitud) {
            // This blocks the calling thread for the full HTTP round trip; the Async overloads
            // below avoid that.
            object[] results = this.Invoke("rechazarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // Single output entry: the deserialized respuesta element, or null when the reply
            // omits it.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        public void rechazarEmisionDestinoDGAsync(Auth auth, RechazarEmisionDestinoDGSolicitud solicitud) {
            // Shortcut that starts the rejection with no caller state.
            this.rechazarEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The call is only started here; results, faults and cancellation all come back through
        /// rechazarEmisionDestinoDGCompleted.
        /// </summary>
        public void rechazarEmisionDestinoDGAsync(Auth auth, RechazarEmisionDestinoDGSolicitud solicitud, object userState) {
            if ((this.rechazarEmisionDestinoDGOperationCompleted == null)) {
                // Stored on first use so every later destination rejection on this proxy shares
                // one delegate.
                this.rechazarEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnrechazarEmisionDestinoDGOperationCompleted);
            }
            // The same operation name the blocking method uses, so both paths pick up the
            // attribute above.
            this.InvokeAsync("rechazarEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.rechazarEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background destination rejection, raised through rechazarEmisionDestinoDGCompleted.
        /// </summary>
        private void OnrechazarEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.rechazarEmisionDestinoDGCompleted != null)) {
                // arg comes from InvokeAsync, which always completes with an
                // InvokeCompletedEventArgs.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The handler receives Error and Cancelled alongside Results, so a call that
                // failed on the network or with a SOAP fault is reported here rather than thrown.
                this.rechazarEmisionDestinoDGCompleted(this, new rechazarEmisionDestinoDGCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The query by destination has its own request and response types, unlike the acceptance
        /// and rejection calls, which share CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEPorDestino", RequestElementName="ConsultarCPEPorDestinoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEPorDestinoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEPorDestinoRespuesta consultarCPEPorDestino([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEPorDestinoSolicitud solicitud) {
            // Sends auth and solicitud in that order and waits for the parsed reply.
            object[] results = this.Invoke("consultarCPEPorDestino", new object[] {
                        auth,
                        solicitud});
            // The cast targets ConsultarCPEPorDestinoRespuesta, the type the serializer produced
            // for the respuesta element.
            return ((ConsultarCPEPorDestinoRespuesta)(results[0]));
        }
        
        public void consultarCPEPorDestinoAsync(Auth auth, ConsultarCPEPorDestinoSolicitud solicitud) {
            // Starts the query with a null userState.
            this.consultarCPEPorDestinoAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The caller continues at once; the list by destination is delivered in
        /// consultarCPEPorDestinoCompleted with userState echoed back.
        /// </summary>
        public void consultarCPEPorDestinoAsync(Auth auth, ConsultarCPEPorDestinoSolicitud solicitud, object userState) {
            // The lazily built callback is kept for the life of the proxy instance.
            if ((this.consultarCPEPorDestinoOperationCompleted == null)) {
                this.consultarCPEPorDestinoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEPorDestinoOperationCompleted);
            }
            // Completion is posted through the synchronization context captured here, as with the
            // other background calls.
            this.InvokeAsync("consultarCPEPorDestino", new object[] {
                        auth,
                        solicitud}, this.consultarCPEPorDestinoOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background query by destination, raised through consultarCPEPorDestinoCompleted. Error and
        /// Cancelled must be checked before the result is read.
        /// </summary>
        private void OnconsultarCPEPorDestinoOperationCompleted(object arg) {
            if ((this.consultarCPEPorDestinoCompleted != null)) {
                // The raw completion from the base class, cast so its four fields can be copied.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed args carry the raw Results array, from which the handler reads the
                // query response.
                this.consultarCPEPorDestinoCompleted(this, new consultarCPEPorDestinoCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The pending-resolution query is wrapped in ConsultarCPEPPendientesDeResolucionReq and
        /// ConsultarCPEPPendientesDeResolucionResp; the extra P in the name must match the service
        /// exactly, because it forms both the SOAPAction and the element names.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEPPendientesDeResolucion", RequestElementName="ConsultarCPEPPendientesDeResolucionReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEPPendientesDeResolucionResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEPPendientesDeResolucionRespuesta consultarCPEPPendientesDeResolucion([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEPPendientesDeResolucionSolicitud solicitud) {
            // The string has the same spelling as the method name, which Invoke needs in order to
            // find the attribute.
            object[] results = this.Invoke("consultarCPEPPendientesDeResolucion", new object[] {
                        auth,
                        solicitud});
            // Returns the pending-resolution response, or null if the reply has no respuesta
            // element.
            return ((ConsultarCPEPPendientesDeResolucionRespuesta)(results[0]));
        }
        
        public void consultarCPEPPendientesDeResolucionAsync(Auth auth, ConsultarCPEPPendientesDeResolucionSolicitud solicitud) {
            // Forwards with no caller state.
            this.consultarCPEPPendientesDeResolucionAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The result is delivered only through consultarCPEPPendientesDeResolucionCompleted;
        /// passing a distinct userState per call lets the handler tell overlapping queries apart.
        /// </summary>
        public void consultarCPEPPendientesDeResolucionAsync(Auth auth, ConsultarCPEPPendientesDeResolucionSolicitud solicitud, object userState) {
            if ((this.consultarCPEPPendientesDeResolucionOperationCompleted == null)) {
                // Created once and cached, like every other operation's callback field.
                this.consultarCPEPPendientesDeResolucionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEPPendientesDeResolucionOperationCompleted);
            }
            // Starts the request and returns without waiting for the reply.
            this.InvokeAsync("consultarCPEPPendientesDeResolucion", new object[] {
                        auth,
                        solicitud}, this.consultarCPEPPendientesDeResolucionOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background pending-resolution query, raised through consultarCPEPPendientesDeResolucionCompleted.
        /// </summary>
        private void OnconsultarCPEPPendientesDeResolucionOperationCompleted(object arg) {
            if ((this.consultarCPEPPendientesDeResolucionCompleted != null)) {
                // Unwraps the base class's completion object.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The event is raised on the context captured when the query started, with Error
                // set if the call failed.
                this.consultarCPEPPendientesDeResolucionCompleted(this, new consultarCPEPPendientesDeResolucionCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The wire operation is cerrarContingenciaCPE, while the parameter type is
        /// CerrarContingenciaFerroviariaSolicitud. The element names come from this attribute, and
        /// the content inside solicitud comes from how that type is serialized.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/cerrarContingenciaCPE", RequestElementName="CerrarContingenciaCPEReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="CerrarContingenciaCPEResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta cerrarContingenciaCPE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] CerrarContingenciaFerroviariaSolicitud solicitud) {
            // Blocks until the service answers the contingency close or a fault is thrown.
            object[] results = this.Invoke("cerrarContingenciaCPE", new object[] {
                        auth,
                        solicitud});
            // The close returns a CartaPorteRespuesta, the same shape as the emission acceptance
            // and rejection replies.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        public void cerrarContingenciaCPEAsync(Auth auth, CerrarContingenciaFerroviariaSolicitud solicitud) {
            // A null userState reaches the completion args unchanged.
            this.cerrarContingenciaCPEAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Outcome only through cerrarContingenciaCPECompleted; nothing is returned here.
        /// </summary>
        public void cerrarContingenciaCPEAsync(Auth auth, CerrarContingenciaFerroviariaSolicitud solicitud, object userState) {
            // The delegate field is filled on the first background close and reused afterwards.
            if ((this.cerrarContingenciaCPEOperationCompleted == null)) {
                this.cerrarContingenciaCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OncerrarContingenciaCPEOperationCompleted);
            }
            // The operation name and argument order are identical to those of the blocking call.
            this.InvokeAsync("cerrarContingenciaCPE", new object[] {
                        auth,
                        solicitud}, this.cerrarContingenciaCPEOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background contingency close, raised through cerrarContingenciaCPECompleted.
        /// </summary>
        private void OncerrarContingenciaCPEOperationCompleted(object arg) {
            if ((this.cerrarContingenciaCPECompleted != null)) {
                // Cast of the completion object handed over by InvokeAsync.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The handler must check Error and Cancelled; a close that did not reach the
                // service still produces this event.
                this.cerrarContingenciaCPECompleted(this, new cerrarContingenciaCPECompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The close for a destination emission has its own SOAPAction and wrappers and takes
        /// CerrarContingenciaEmisionDestinoDGSolicitud, but replies with the common
        /// CartaPorteRespuesta.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/cerrarContingenciaCPEEmisionDestinoDG", RequestElementName="CerrarContingenciaCPEEmisionDestinoDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="CerrarContingenciaCPEEmisionDestinoDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta cerrarContingenciaCPEEmisionDestinoDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] CerrarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // The name string is tied to this method's name for the metadata lookup inside Invoke.
            object[] results = this.Invoke("cerrarContingenciaCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud});
            // results has one entry, the respuesta element; SOAP faults never reach this line.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        public void cerrarContingenciaCPEEmisionDestinoDGAsync(Auth auth, CerrarContingenciaEmisionDestinoDGSolicitud solicitud) {
            // Starts the close without a caller state object.
            this.cerrarContingenciaCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Returns immediately; completion comes through
        /// cerrarContingenciaCPEEmisionDestinoDGCompleted carrying userState.
        /// </summary>
        public void cerrarContingenciaCPEEmisionDestinoDGAsync(Auth auth, CerrarContingenciaEmisionDestinoDGSolicitud solicitud, object userState) {
            // Lazy one-time creation of the shared callback delegate.
            if ((this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted == null)) {
                this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted);
            }
            // The same two arguments, in the same order as the blocking call.
            this.InvokeAsync("cerrarContingenciaCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background close of a destination contingency, raised through cerrarContingenciaCPEEmisionDestinoDGCompleted.
        /// </summary>
        private void OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted(object arg) {
            if ((this.cerrarContingenciaCPEEmisionDestinoDGCompleted != null)) {
                // Recovers the base completion so its fields can be wrapped.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Results, Error, Cancelled and UserState go to the handler exactly as the base
                // class reported them.
                this.cerrarContingenciaCPEEmisionDestinoDGCompleted(this, new cerrarContingenciaCPEEmisionDestinoDGCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The plant listing is wrapped in ConsultarPlantasReq and ConsultarPlantasResp and has its
        /// own response type.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarPlantas", RequestElementName="ConsultarPlantasReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarPlantasResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarPlantasRespuesta consultarPlantas([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarPlantasSolicitud solicitud) {
            // A synchronous round trip; the calling thread waits for the plant list.
            object[] results = this.Invoke("consultarPlantas", new object[] {
                        auth,
                        solicitud});
            // Casts the single output to ConsultarPlantasRespuesta.
            return ((ConsultarPlantasRespuesta)(results[0]));
        }
        
        public void consultarPlantasAsync(Auth auth, ConsultarPlantasSolicitud solicitud) {
            // Starts the listing with null userState.
            this.consultarPlantasAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The plant list arrives only through consultarPlantasCompleted.
        /// </summary>
        public void consultarPlantasAsync(Auth auth, ConsultarPlantasSolicitud solicitud, object userState) {
            // The callback is built on the first background listing and reused afterwards.
            if ((this.consultarPlantasOperationCompleted == null)) {
                this.consultarPlantasOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarPlantasOperationCompleted);
            }
            // Starts the HTTP request and returns before any reply is read.
            this.InvokeAsync("consultarPlantas", new object[] {
                        auth,
                        solicitud}, this.consultarPlantasOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background plant listing, raised through consultarPlantasCompleted.
        /// </summary>
        private void OnconsultarPlantasOperationCompleted(object arg) {
            if ((this.consultarPlantasCompleted != null)) {
                // The same cast as in every completion method in this class.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error is non-null when the listing failed, and the handler should check it
                // before it reads the result.
                this.consultarPlantasCompleted(this, new consultarPlantasCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The DG plant listing uses separate SOAPAction, wrapper elements and request and response
        /// types from the plain plant listing, so each must be called by its own method.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarPlantasDG", RequestElementName="ConsultarPlantasDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarPlantasDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarPlantasDGRespuesta consultarPlantasDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarPlantasDGSolicitud solicitud) {
            // Sends the DG plant request and waits for the reply.
            object[] results = this.Invoke("consultarPlantasDG", new object[] {
                        auth,
                        solicitud});
            // The result type is ConsultarPlantasDGRespuesta, distinct from the plain listing's
            // response.
            return ((ConsultarPlantasDGRespuesta)(results[0]));
        }
        
        public void consultarPlantasDGAsync(Auth auth, ConsultarPlantasDGSolicitud solicitud) {
            // Begins the DG listing without caller state.
            this.consultarPlantasDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Non-blocking; completion is raised through consultarPlantasDGCompleted.
        /// </summary>
        public void consultarPlantasDGAsync(Auth auth, ConsultarPlantasDGSolicitud solicitud, object userState) {
            // Created on first use and then kept for the life of the proxy.
            if ((this.consultarPlantasDGOperationCompleted == null)) {
                this.consultarPlantasDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarPlantasDGOperationCompleted);
            }
            // The operation name must stay identical to the blocking method's so both use the same
            // metadata.
            this.InvokeAsync("consultarPlantasDG", new object[] {
                        auth,
                        solicitud}, this.consultarPlantasDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background DG plant listing, raised through consultarPlantasDGCompleted.
        /// </summary>
        private void OnconsultarPlantasDGOperationCompleted(object arg) {
            if ((this.consultarPlantasDGCompleted != null)) {
                // Unwraps the completion object supplied by InvokeAsync.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Passes the outcome on, including the caller's userState.
                this.consultarPlantasDGCompleted(this, new consultarPlantasDGCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// Rail authorisation returns DetalleFerroviariaRespuesta, the same type that
        /// consultarCPEFerroviaria returns, so the authorised detail and a later lookup can be
        /// handled by one piece of code.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEFerroviaria", RequestElementName="AutorizarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaRespuesta autorizarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarFerroviariaSolicitud solicitud) {
            // Blocks until the authorisation reply is parsed; a rejection signalled as a SOAP
            // fault is thrown here.
            object[] results = this.Invoke("autorizarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // The respuesta element cast to the rail detail type.
            return ((DetalleFerroviariaRespuesta)(results[0]));
        }
        
        public void autorizarCPEFerroviariaAsync(Auth auth, AutorizarFerroviariaSolicitud solicitud) {
            // Starts the authorisation with a null userState.
            this.autorizarCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The authorisation is only started here, and its detail comes back in
        /// autorizarCPEFerroviariaCompleted.
        /// </summary>
        public void autorizarCPEFerroviariaAsync(Auth auth, AutorizarFerroviariaSolicitud solicitud, object userState) {
            // One cached delegate per proxy for every background authorisation.
            if ((this.autorizarCPEFerroviariaOperationCompleted == null)) {
                this.autorizarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEFerroviariaOperationCompleted);
            }
            // Arguments are passed in the same order as the blocking call, under the name the
            // metadata lookup needs.
            this.InvokeAsync("autorizarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background rail authorisation, raised through autorizarCPEFerroviariaCompleted.
        /// </summary>
        private void OnautorizarCPEFerroviariaOperationCompleted(object arg) {
            if ((this.autorizarCPEFerroviariaCompleted != null)) {
                // The cast of the completion produced by InvokeAsync.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The handler receives the raw results plus the error and cancellation flags.
                this.autorizarCPEFerroviariaCompleted(this, new autorizarCPEFerroviariaCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The DG variant of rail authorisation has its own wrappers and returns
        /// DetalleFerroviariaDGRespuesta instead of the plain rail detail.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEFerroviariaDG", RequestElementName="AutorizarCPEFerroviariaDGReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="AutorizarCPEFerroviariaDGResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaDGRespuesta autorizarCPEFerroviariaDG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarFerroviariaDGSolicitud solicitud) {
            // A synchronous call under the DG operation name, which matches this method's name.
            object[] results = this.Invoke("autorizarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            // Casts to the DG-specific detail type; the plain DetalleFerroviariaRespuesta cast
            // would not fit this reply.
            return ((DetalleFerroviariaDGRespuesta)(results[0]));
        }
        
        public void autorizarCPEFerroviariaDGAsync(Auth auth, AutorizarFerroviariaDGSolicitud solicitud) {
            // Starts the DG authorisation with no caller state.
            this.autorizarCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Returns at once; autorizarCPEFerroviariaDGCompleted later reports the result, an error
        /// or a cancellation.
        /// </summary>
        public void autorizarCPEFerroviariaDGAsync(Auth auth, AutorizarFerroviariaDGSolicitud solicitud, object userState) {
            // The delegate is created once, then reused.
            if ((this.autorizarCPEFerroviariaDGOperationCompleted == null)) {
                this.autorizarCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEFerroviariaDGOperationCompleted);
            }
            // Starts the background request and captures the context the completion will be posted
            // to.
            this.InvokeAsync("autorizarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background DG rail authorisation, raised through autorizarCPEFerroviariaDGCompleted.
        /// </summary>
        private void OnautorizarCPEFerroviariaDGOperationCompleted(object arg) {
            if ((this.autorizarCPEFerroviariaDGCompleted != null)) {
                // Recovers the base class's completion object.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // UserState comes back exactly as passed, so concurrent DG authorisations can be
                // told apart.
                this.autorizarCPEFerroviariaDGCompleted(this, new autorizarCPEFerroviariaDGCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
        
        /// <summary>
        /// The rail lookup takes ConsultarFerroviariaSolicitud and shares
        /// DetalleFerroviariaRespuesta with the plain rail authorisation.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEFerroviaria", RequestElementName="ConsultarCPEFerroviariaReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEFerroviariaResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaRespuesta consultarCPEFerroviaria([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarFerroviariaSolicitud solicitud) {
            // Blocks for the lookup reply; faults surface as exceptions.
            object[] results = this.Invoke("consultarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            // The single output cast to the rail detail type, or null when the reply omits
            // respuesta.
            return ((DetalleFerroviariaRespuesta)(results[0]));
        }
        
        public void consultarCPEFerroviariaAsync(Auth auth, ConsultarFerroviariaSolicitud solicitud) {
            // Forwards with a null userState.
            this.consultarCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// The lookup is only started here; consultarCPEFerroviariaCompleted delivers the detail.
        /// </summary>
        public void consultarCPEFerroviariaAsync(Auth auth, ConsultarFerroviariaSolicitud solicitud, object userState) {
            // The lazily created callback is shared by every background lookup on this proxy.
            if ((this.consultarCPEFerroviariaOperationCompleted == null)) {
                this.consultarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEFerroviariaOperationCompleted);
            }
            // The same operation name and argument order as the blocking lookup.
            this.InvokeAsync("consultarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.consultarCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion for the background rail lookup, raised through consultarCPEFerroviariaCompleted.
        /// </summary>
        private void OnconsultarCPEFerroviariaOperationCompleted(object arg) {
            if ((this.consultarCPEFerroviariaCompleted != null)) {
                // The completion handed over by InvokeAsync, cast to read its fields.
                System.Web.Services.Protocols.InvokeCompletedEventArgs e = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // As with every operation here, a failed or cancelled lookup still raises this
                // event, with Error or Cancelled set.
                this.consultarCPEFerroviariaCompleted(this, new consultarCPEFerroviariaCompletedEventArgs(e.Results, e.Error, e.Cancelled, e.UserState));
            }
        }
    }
}

#pragma warning restore 1591
