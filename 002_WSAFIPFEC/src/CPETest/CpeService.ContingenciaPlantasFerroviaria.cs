/*
 * Exposes twelve operations of the wscpe SOAP service as methods of the CpeService proxy, each
 * taking an Auth block and an operation-specific request object. Every operation has three parts:
 * a blocking method that calls Invoke and casts the first result, a pair of Async overloads that
 * start the call through InvokeAsync, and a private callback that wraps the completion data in a
 * typed event-args object for a subscriber. The async path uses two fields per operation: a
 * SendOrPostCallback cached on the first async call, and a completion handler that callers attach
 * beforehand. The SOAP action, the wrapper element names and the namespace come from the attribute
 * on each blocking method, so that attribute, the method name and the operation name strings must
 * stay in step.
 */
using System.Xml.Serialization;
using System.Web.Services.Protocols;

namespace WSAFIPFEC.CPETest
{
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol
    {
        /// <summary>
        /// The attribute sets the SOAPAction header and the request and response wrapper elements.
        /// With Wrapped style, auth and solicitud become child elements of
        /// ConsultarCPEPorDestinoReq. Literal use serializes them by their XML schema rather than
        /// by SOAP encoding. Unqualified form writes those children, and the returned respuesta
        /// element, without a namespace.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEPorDestino", RequestElementName = "ConsultarCPEPorDestinoReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEPorDestinoResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEPorDestinoRespuesta consultarCPEPorDestino([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEPorDestinoSolicitud solicitud)
        {
            // Invoke blocks until the response arrives. The string must equal this method's name,
            // because the framework looks up this method's SOAP attribute by that name. A SOAP
            // fault from the service comes out of this call as an exception, not as a result.
            object[] results = this.Invoke("consultarCPEPorDestino", new object[] {
                    auth,
                    solicitud});
            // The array holds the return value first, then any out parameters. This operation has
            // none, so index 0 is the deserialized respuesta element.
            return ((ConsultarCPEPorDestinoRespuesta)(results[0]));
        }

        
        /// <summary>
        /// Passes a null userState, so the completion event cannot tell this call apart from other
        /// calls started the same way.
        /// </summary>
        public void consultarCPEPorDestinoAsync(Auth auth, ConsultarCPEPorDestinoSolicitud solicitud)
        {
            // Forwards to the three-argument overload, which holds the real logic.
            this.consultarCPEPorDestinoAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Returns at once; the outcome arrives later through
        /// consultarCPEPorDestinoCompletedHandler. userState comes back unchanged in the event
        /// args, so the caller can match each completion to the call that started it.
        /// </summary>
        public void consultarCPEPorDestinoAsync(Auth auth, ConsultarCPEPorDestinoSolicitud solicitud, object userState)
        {
            // The field is null until the first async call for this operation. After that, the
            // cached delegate is reused for every later call.
            if ((this.consultarCPEPorDestinoOperationCompleted == null))
            {
                this.consultarCPEPorDestinoOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEPorDestinoOperationCompleted);
            }
            // InvokeAsync sends the request in the background. When it finishes, it posts the
            // cached delegate with an InvokeCompletedEventArgs through the synchronization context
            // that was current at this call.
            this.InvokeAsync("consultarCPEPorDestino", new object[] {
                        auth,
                        solicitud}, this.consultarCPEPorDestinoOperationCompleted, userState);
        }
        
        /// <summary>
        /// Runs when the call finishes. It receives the completion data typed as object and passes
        /// it on as this operation's own event-args type.
        /// </summary>
        private void OnconsultarCPEPorDestinoOperationCompleted(object arg)
        {
            // With no handler attached, nothing is raised: the result, any error and the cancel
            // flag go nowhere.
            if ((this.consultarCPEPorDestinoCompletedHandler != null))
            {
                // The cast relies on InvokeAsync passing an InvokeCompletedEventArgs to the
                // callback it was given.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The sender is this proxy. The whole Results array is handed to the typed
                // event-args object, along with the error, the cancel flag and the caller's
                // userState.
                this.consultarCPEPorDestinoCompletedHandler(this, new consultarCPEPorDestinoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// Same SOAP shape, for consultarCPEPPendientesDeResolucion. The action, both element names
        /// and the Invoke string below all share the same spelling, so renaming one without the
        /// others breaks the call.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEPPendientesDeResolucion", RequestElementName = "ConsultarCPEPPendientesDeResolucionReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEPPendientesDeResolucionResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarCPEPPendientesDeResolucionRespuesta consultarCPEPPendientesDeResolucion([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEPPendientesDeResolucionSolicitud solicitud)
        {
            // auth and solicitud go into the array in the same order as the method parameters.
            // That is the order in which they are written into the request element.
            object[] results = this.Invoke("consultarCPEPPendientesDeResolucion", new object[] {
                    auth,
                    solicitud});
            // The cast matches the declared return type. The serializer builds that type from the
            // respuesta element.
            return ((ConsultarCPEPPendientesDeResolucionRespuesta)(results[0]));
        }

        /// <summary>
        /// Starts the call without a userState; the completion is reported through
        /// consultarCPEPPendientesDeResolucionCompletedHandler.
        /// </summary>
        public void consultarCPEPPendientesDeResolucionAsync(Auth auth, ConsultarCPEPPendientesDeResolucionSolicitud solicitud)
        {
            this.consultarCPEPPendientesDeResolucionAsync(auth, solicitud, null);
        }
        
        public void consultarCPEPPendientesDeResolucionAsync(Auth auth, ConsultarCPEPPendientesDeResolucionSolicitud solicitud, object userState)
        {
            // The callback is created lazily and kept in the field, so repeated async calls for
            // this operation share one delegate.
            if ((this.consultarCPEPPendientesDeResolucionOperationCompleted == null))
            {
                this.consultarCPEPPendientesDeResolucionOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEPPendientesDeResolucionOperationCompleted);
            }
            // The operation name must match the blocking method's name, because InvokeAsync reads
            // that method's SOAP attribute to build the request.
            this.InvokeAsync("consultarCPEPPendientesDeResolucion", new object[] {
                        auth,
                        solicitud}, this.consultarCPEPPendientesDeResolucionOperationCompleted, userState);
        }
        
        /// <summary>
        /// Converts the completion data for the pending-resolution query into its typed event args.
        /// </summary>
        private void OnconsultarCPEPPendientesDeResolucionOperationCompleted(object arg)
        {
            // A subscriber must be attached before the response arrives; one attached later misses
            // this completion.
            if ((this.consultarCPEPPendientesDeResolucionCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error and Cancelled are passed on as received, so the subscriber decides what a
                // failed or cancelled call means.
                this.consultarCPEPPendientesDeResolucionCompletedHandler(this, new consultarCPEPPendientesDeResolucionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// Closes a contingency. It takes a CerrarContingenciaFerroviariaSolicitud but returns the
        /// general CartaPorteRespuesta, the same type that cerrarContingenciaCPEEmisionDestinoDG
        /// returns.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/cerrarContingenciaCPE", RequestElementName = "CerrarContingenciaCPEReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "CerrarContingenciaCPEResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta cerrarContingenciaCPE([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] CerrarContingenciaFerroviariaSolicitud solicitud)
        {
            // Blocking round trip; a fault from the service surfaces as an exception instead of a
            // CartaPorteRespuesta.
            object[] results = this.Invoke("cerrarContingenciaCPE", new object[] {
                    auth,
                    solicitud});
            // Index 0 is the respuesta element, deserialized as CartaPorteRespuesta.
            return ((CartaPorteRespuesta)(results[0]));
        }

        
        /// <summary>
        /// Overload without userState for cerrarContingenciaCPE.
        /// </summary>
        public void cerrarContingenciaCPEAsync(Auth auth, CerrarContingenciaFerroviariaSolicitud solicitud)
        {
            this.cerrarContingenciaCPEAsync(auth, solicitud, null);
        }
        
        public void cerrarContingenciaCPEAsync(Auth auth, CerrarContingenciaFerroviariaSolicitud solicitud, object userState)
        {
            // The callback is built only when the field is still null; later calls reuse it.
            if ((this.cerrarContingenciaCPEOperationCompleted == null))
            {
                this.cerrarContingenciaCPEOperationCompleted = new System.Threading.SendOrPostCallback(this.OncerrarContingenciaCPEOperationCompleted);
            }
            // The request travels with the same two wrapped elements as the blocking version; only
            // the delivery of the result differs.
            this.InvokeAsync("cerrarContingenciaCPE", new object[] {
                        auth,
                        solicitud}, this.cerrarContingenciaCPEOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion path for cerrarContingenciaCPE.
        /// </summary>
        private void OncerrarContingenciaCPEOperationCompleted(object arg)
        {
            // Without a subscriber, the CartaPorteRespuesta from an async close is not delivered
            // anywhere.
            if ((this.cerrarContingenciaCPECompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.cerrarContingenciaCPECompletedHandler(this, new cerrarContingenciaCPECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// The DG variant of closing a contingency: a different request type and wrapper names, but
        /// the same CartaPorteRespuesta result as cerrarContingenciaCPE.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/cerrarContingenciaCPEEmisionDestinoDG", RequestElementName = "CerrarContingenciaCPEEmisionDestinoDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "CerrarContingenciaCPEEmisionDestinoDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta cerrarContingenciaCPEEmisionDestinoDG([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] CerrarContingenciaEmisionDestinoDGSolicitud solicitud)
        {
            // The string must match this method's name exactly, including the DG suffix.
            object[] results = this.Invoke("cerrarContingenciaCPEEmisionDestinoDG", new object[] {
                    auth,
                    solicitud});
            // Shares its result type with cerrarContingenciaCPE, so callers can handle both closes
            // with the same code.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Passes null as userState to the full overload.
        /// </summary>
        public void cerrarContingenciaCPEEmisionDestinoDGAsync(Auth auth, CerrarContingenciaEmisionDestinoDGSolicitud solicitud)
        {
            this.cerrarContingenciaCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        public void cerrarContingenciaCPEEmisionDestinoDGAsync(Auth auth, CerrarContingenciaEmisionDestinoDGSolicitud solicitud, object userState)
        {
            // Same lazy caching of the completion delegate, kept in this operation's own field,
            // separate from the non-DG close.
            if ((this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted == null))
            {
                this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted);
            }
            this.InvokeAsync("cerrarContingenciaCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.cerrarContingenciaCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Wraps the DG close completion in
        /// cerrarContingenciaCPEEmisionDestinoDGCompletedEventArgs.
        /// </summary>
        private void OncerrarContingenciaCPEEmisionDestinoDGOperationCompleted(object arg)
        {
            if ((this.cerrarContingenciaCPEEmisionDestinoDGCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.cerrarContingenciaCPEEmisionDestinoDGCompletedHandler(this, new cerrarContingenciaCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// Plant query: ConsultarPlantasSolicitud in, ConsultarPlantasRespuesta out. It uses the
        /// same namespace and Literal, Wrapped settings as every other operation here.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarPlantas", RequestElementName = "ConsultarPlantasReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarPlantasResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarPlantasRespuesta consultarPlantas([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarPlantasSolicitud solicitud)
        {
            // Synchronous call; the proxy blocks the calling thread until the service replies or
            // the call fails.
            object[] results = this.Invoke("consultarPlantas", new object[] {
                    auth,
                    solicitud});
            // The result is whatever the service returned inside respuesta, typed as
            // ConsultarPlantasRespuesta.
            return ((ConsultarPlantasRespuesta)(results[0]));
        }
        
        public void consultarPlantasAsync(Auth auth, ConsultarPlantasSolicitud solicitud)
        {
            this.consultarPlantasAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Non-blocking plant query; the result is reported through
        /// consultarPlantasCompletedHandler.
        /// </summary>
        public void consultarPlantasAsync(Auth auth, ConsultarPlantasSolicitud solicitud, object userState)
        {
            if ((this.consultarPlantasOperationCompleted == null))
            {
                this.consultarPlantasOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarPlantasOperationCompleted);
            }
            this.InvokeAsync("consultarPlantas", new object[] {
                        auth,
                        solicitud}, this.consultarPlantasOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion path for the plant query.
        /// </summary>
        private void OnconsultarPlantasOperationCompleted(object arg)
        {
            if ((this.consultarPlantasCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarPlantasCompletedHandler(this, new consultarPlantasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// The DG plant query has its own request and response types, ConsultarPlantasDGSolicitud
        /// and ConsultarPlantasDGRespuesta, not shared with consultarPlantas.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarPlantasDG", RequestElementName = "ConsultarPlantasDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarPlantasDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarPlantasDGRespuesta consultarPlantasDG([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarPlantasDGSolicitud solicitud)
        {
            object[] results = this.Invoke("consultarPlantasDG", new object[] {
                    auth,
                    solicitud});
            // Cast to the DG response type declared by this method.
            return ((ConsultarPlantasDGRespuesta)(results[0]));
        }
        
        public void consultarPlantasDGAsync(Auth auth, ConsultarPlantasDGSolicitud solicitud)
        {
            this.consultarPlantasDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Full async overload for the DG plant query.
        /// </summary>
        public void consultarPlantasDGAsync(Auth auth, ConsultarPlantasDGSolicitud solicitud, object userState)
        {
            if ((this.consultarPlantasDGOperationCompleted == null))
            {
                this.consultarPlantasDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarPlantasDGOperationCompleted);
            }
            this.InvokeAsync("consultarPlantasDG", new object[] {
                        auth,
                        solicitud}, this.consultarPlantasDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises consultarPlantasDGCompletedHandler only when something is subscribed.
        /// </summary>
        private void OnconsultarPlantasDGOperationCompleted(object arg)
        {
            if ((this.consultarPlantasDGCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarPlantasDGCompletedHandler(this, new consultarPlantasDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// Rail authorization returns DetalleFerroviariaRespuesta, the same type
        /// consultarCPEFerroviaria returns, so an authorization result and a later query result
        /// have one shape.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEFerroviaria", RequestElementName = "AutorizarCPEFerroviariaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "AutorizarCPEFerroviariaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaRespuesta autorizarCPEFerroviaria([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarFerroviariaSolicitud solicitud)
        {
            // One blocking request carries the whole AutorizarFerroviariaSolicitud; any validation
            // failure reported as a fault comes back as an exception.
            object[] results = this.Invoke("autorizarCPEFerroviaria", new object[] {
                    auth,
                    solicitud});
            // Index 0 holds the DetalleFerroviariaRespuesta.
            return ((DetalleFerroviariaRespuesta)(results[0]));
        }
        
        public void autorizarCPEFerroviariaAsync(Auth auth, AutorizarFerroviariaSolicitud solicitud)
        {
            this.autorizarCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Full async overload; userState is returned with the completion.
        /// </summary>
        public void autorizarCPEFerroviariaAsync(Auth auth, AutorizarFerroviariaSolicitud solicitud, object userState)
        {
            if ((this.autorizarCPEFerroviariaOperationCompleted == null))
            {
                this.autorizarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEFerroviariaOperationCompleted);
            }
            this.InvokeAsync("autorizarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion path for autorizarCPEFerroviaria.
        /// </summary>
        private void OnautorizarCPEFerroviariaOperationCompleted(object arg)
        {
            if ((this.autorizarCPEFerroviariaCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.autorizarCPEFerroviariaCompletedHandler(this, new autorizarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// The DG authorization returns DetalleFerroviariaDGRespuesta, the type that
        /// consultarCPEFerroviariaDG also returns.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEFerroviariaDG", RequestElementName = "AutorizarCPEFerroviariaDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "AutorizarCPEFerroviariaDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaDGRespuesta autorizarCPEFerroviariaDG([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarFerroviariaDGSolicitud solicitud)
        {
            // The name string carries the DG suffix and must match this method's name.
            object[] results = this.Invoke("autorizarCPEFerroviariaDG", new object[] {
                    auth,
                    solicitud});
            return ((DetalleFerroviariaDGRespuesta)(results[0]));
        }
        
        public void autorizarCPEFerroviariaDGAsync(Auth auth, AutorizarFerroviariaDGSolicitud solicitud)
        {
            this.autorizarCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Async DG authorization; the callback field is separate from the one for the non-DG
        /// authorization.
        /// </summary>
        public void autorizarCPEFerroviariaDGAsync(Auth auth, AutorizarFerroviariaDGSolicitud solicitud, object userState)
        {
            if ((this.autorizarCPEFerroviariaDGOperationCompleted == null))
            {
                this.autorizarCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnautorizarCPEFerroviariaDGOperationCompleted);
            }
            this.InvokeAsync("autorizarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Wraps the DG authorization completion in autorizarCPEFerroviariaDGCompletedEventArgs.
        /// </summary>
        private void OnautorizarCPEFerroviariaDGOperationCompleted(object arg)
        {
            if ((this.autorizarCPEFerroviariaDGCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.autorizarCPEFerroviariaDGCompletedHandler(this, new autorizarCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// Rail query: takes ConsultarFerroviariaSolicitud and returns DetalleFerroviariaRespuesta,
        /// matching the type from autorizarCPEFerroviaria.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEFerroviaria", RequestElementName = "ConsultarCPEFerroviariaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEFerroviariaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaRespuesta consultarCPEFerroviaria([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarFerroviariaSolicitud solicitud)
        {
            // Blocking query call.
            object[] results = this.Invoke("consultarCPEFerroviaria", new object[] {
                    auth,
                    solicitud});
            return ((DetalleFerroviariaRespuesta)(results[0]));
        }
        
        public void consultarCPEFerroviariaAsync(Auth auth, ConsultarFerroviariaSolicitud solicitud)
        {
            this.consultarCPEFerroviariaAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Async rail query with caller state.
        /// </summary>
        public void consultarCPEFerroviariaAsync(Auth auth, ConsultarFerroviariaSolicitud solicitud, object userState)
        {
            if ((this.consultarCPEFerroviariaOperationCompleted == null))
            {
                this.consultarCPEFerroviariaOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEFerroviariaOperationCompleted);
            }
            this.InvokeAsync("consultarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.consultarCPEFerroviariaOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion path for the rail query.
        /// </summary>
        private void OnconsultarCPEFerroviariaOperationCompleted(object arg)
        {
            if ((this.consultarCPEFerroviariaCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarCPEFerroviariaCompletedHandler(this, new consultarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// DG rail query; its result type matches autorizarCPEFerroviariaDG.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEFerroviariaDG", RequestElementName = "ConsultarCPEFerroviariaDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEFerroviariaDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleFerroviariaDGRespuesta consultarCPEFerroviariaDG([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarFerroviariaDGSolicitud solicitud)
        {
            // Invoke string includes the DG suffix.
            object[] results = this.Invoke("consultarCPEFerroviariaDG", new object[] {
                    auth,
                    solicitud});
            return ((DetalleFerroviariaDGRespuesta)(results[0]));
        }
        
        public void consultarCPEFerroviariaDGAsync(Auth auth, ConsultarFerroviariaDGSolicitud solicitud)
        {
            this.consultarCPEFerroviariaDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Async DG rail query.
        /// </summary>
        public void consultarCPEFerroviariaDGAsync(Auth auth, ConsultarFerroviariaDGSolicitud solicitud, object userState)
        {
            if ((this.consultarCPEFerroviariaDGOperationCompleted == null))
            {
                this.consultarCPEFerroviariaDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEFerroviariaDGOperationCompleted);
            }
            this.InvokeAsync("consultarCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEFerroviariaDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Raises consultarCPEFerroviariaDGCompletedHandler when one is attached.
        /// </summary>
        private void OnconsultarCPEFerroviariaDGOperationCompleted(object arg)
        {
            if ((this.consultarCPEFerroviariaDGCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarCPEFerroviariaDGCompletedHandler(this, new consultarCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// Road-transport DG query with its own types, ConsultarAutomotorDGSolicitud and
        /// DetalleAutomotorDGRespuesta.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEAutomotorDG", RequestElementName = "ConsultarCPEAutomotorDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEAutomotorDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorDGRespuesta consultarCPEAutomotorDG([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarAutomotorDGSolicitud solicitud)
        {
            // Blocking road DG query.
            object[] results = this.Invoke("consultarCPEAutomotorDG", new object[] {
                    auth,
                    solicitud});
            return ((DetalleAutomotorDGRespuesta)(results[0]));
        }
        
        public void consultarCPEAutomotorDGAsync(Auth auth, ConsultarAutomotorDGSolicitud solicitud)
        {
            this.consultarCPEAutomotorDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Async road DG query; the callback is cached in
        /// consultarCPEAutomotorDGOperationCompleted.
        /// </summary>
        public void consultarCPEAutomotorDGAsync(Auth auth, ConsultarAutomotorDGSolicitud solicitud, object userState)
        {
            if ((this.consultarCPEAutomotorDGOperationCompleted == null))
            {
                this.consultarCPEAutomotorDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEAutomotorDGOperationCompleted);
            }
            this.InvokeAsync("consultarCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEAutomotorDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Completion path for the road DG query.
        /// </summary>
        private void OnconsultarCPEAutomotorDGOperationCompleted(object arg)
        {
            if ((this.consultarCPEAutomotorDGCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarCPEAutomotorDGCompletedHandler(this, new consultarCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        /// <summary>
        /// DG query by destination issuance: ConsultarEmisionDestinoDGSolicitud in,
        /// DetalleEmisionDestinoDGRespuesta out. It is the query paired with
        /// cerrarContingenciaCPEEmisionDestinoDG, which uses the same name suffix.
        /// </summary>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEEmisionDestinoDG", RequestElementName = "ConsultarCPEEmisionDestinoDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEEmisionDestinoDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleEmisionDestinoDGRespuesta consultarCPEEmisionDestinoDG([XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarEmisionDestinoDGSolicitud solicitud)
        {
            // Blocking call; the name string must match this method's name.
            object[] results = this.Invoke("consultarCPEEmisionDestinoDG", new object[] {
                    auth,
                    solicitud});
            // Index 0 holds the DetalleEmisionDestinoDGRespuesta.
            return ((DetalleEmisionDestinoDGRespuesta)(results[0]));
        }
        
        public void consultarCPEEmisionDestinoDGAsync(Auth auth, ConsultarEmisionDestinoDGSolicitud solicitud)
        {
            this.consultarCPEEmisionDestinoDGAsync(auth, solicitud, null);
        }
        
        /// <summary>
        /// Async version; the completion is delivered through
        /// consultarCPEEmisionDestinoDGCompletedHandler.
        /// </summary>
        public void consultarCPEEmisionDestinoDGAsync(Auth auth, ConsultarEmisionDestinoDGSolicitud solicitud, object userState)
        {
            if ((this.consultarCPEEmisionDestinoDGOperationCompleted == null))
            {
                this.consultarCPEEmisionDestinoDGOperationCompleted = new System.Threading.SendOrPostCallback(this.OnconsultarCPEEmisionDestinoDGOperationCompleted);
            }
            this.InvokeAsync("consultarCPEEmisionDestinoDG", new object[] {
                        auth,
                        solicitud}, this.consultarCPEEmisionDestinoDGOperationCompleted, userState);
        }
        
        /// <summary>
        /// Last completion path: it follows the same null check and wrapping as the others.
        /// </summary>
        private void OnconsultarCPEEmisionDestinoDGOperationCompleted(object arg)
        {
            if ((this.consultarCPEEmisionDestinoDGCompletedHandler != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The typed event args receive the raw Results array along with the error, cancel
                // flag and userState.
                this.consultarCPEEmisionDestinoDGCompletedHandler(this, new consultarCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }

        }

        
    }
}
