/*
 * Client calls for the CPE SOAP web service: a connectivity check, plus queries that take
 * credentials and, for some, a request object, with completion events kept in handler fields. Each
 * operation comes in three forms. A synchronous method calls Invoke and casts the first result.
 * Two asynchronous overloads start InvokeAsync with a callback that is created on first use and
 * stored in a per-operation field. A completion method turns the callback argument into typed
 * event args and raises that operation's event. The operation name string ties these together,
 * because Invoke and InvokeAsync find the wire attributes by looking up the synchronous method of
 * that name. Synchronous calls block until the reply arrives, while asynchronous results reach
 * callers only through the events.
 */
using System.Web.Services;
using System.Web.Services.Description;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

namespace WSAFIPFEC.CPE
{
    public partial class CpeService : SoapHttpClientProtocol
    {
        /// <summary>
        /// The event keeps its handlers in the field regresoOrigenCPEFerroviariaDGCompletedHandler through these accessors, so subscribing or
        /// unsubscribing only changes that field. The events that follow work the same way, each
        /// with its own field.
        /// </summary>
        public event regresoOrigenCPEFerroviariaDGCompletedEventHandler regresoOrigenCPEFerroviariaDGCompleted
        {
            // Using += on a null field stores the handler alone. Later additions build a multicast
            // delegate that runs the handlers in the order they subscribed.
            add { regresoOrigenCPEFerroviariaDGCompletedHandler += value; }
            // Removing a handler that was never added leaves the field unchanged. Removing the
            // last one sets the field back to null, which a null check for subscribers then reads
            // as no handlers.
            remove { regresoOrigenCPEFerroviariaDGCompletedHandler -= value; }
        }

        public event regresoOrigenCPEEmisionDestinoDGCompletedEventHandler regresoOrigenCPEEmisionDestinoDGCompleted
        {
            // Each add stores another entry, so subscribing the same handler twice makes it run
            // twice for each completion.
            add { regresoOrigenCPEEmisionDestinoDGCompletedHandler += value; }
            // Using -= removes only the last matching entry, so a handler added twice must be
            // removed twice before it stops running.
            remove { regresoOrigenCPEEmisionDestinoDGCompletedHandler -= value; }
        }

        public event desvioCPEAutomotorCompletedEventHandler desvioCPEAutomotorCompleted
        {
            add { desvioCPEAutomotorCompletedHandler += value; }
            remove { desvioCPEAutomotorCompletedHandler -= value; }
        }

        public event confirmacionDefinitivaCPEAutomotorCompletedEventHandler confirmacionDefinitivaCPEAutomotorCompleted
        {
            add { confirmacionDefinitivaCPEAutomotorCompletedHandler += value; }
            remove { confirmacionDefinitivaCPEAutomotorCompletedHandler -= value; }
        }

        public event editarCPEAutomotorCompletedEventHandler editarCPEAutomotorCompleted
        {
            add { editarCPEAutomotorCompletedHandler += value; }
            remove { editarCPEAutomotorCompletedHandler -= value; }
        }

        public event editarCPEConfirmadaAutomotorCompletedEventHandler editarCPEConfirmadaAutomotorCompleted
        {
            add { editarCPEConfirmadaAutomotorCompletedHandler += value; }
            remove { editarCPEConfirmadaAutomotorCompletedHandler -= value; }
        }

        public event editarCPEConfirmadaDuctosCompletedEventHandler editarCPEConfirmadaDuctosCompleted
        {
            add { editarCPEConfirmadaDuctosCompletedHandler += value; }
            remove { editarCPEConfirmadaDuctosCompletedHandler -= value; }
        }

        /// <summary>
        /// Bare style with no parameters means no wrapper element is sent, and the reply is read
        /// directly from DummyResp in the service namespace.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("DummyResp", Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/dummy", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Bare)]
        public DummyResponse dummy()
        {
            // Invoke looks up this class's method by the name passed, so the string must match the
            // C# method name exactly. results[0] holds the deserialized return value.
            object[] results = Invoke("dummy", new object[0]);
            // A SOAP fault makes Invoke throw a SoapException before this line is reached. A null
            // result passes through the cast as null. An object of another type makes the cast
            // throw.
            return ((DummyResponse)(results[0]));
        }

        public void dummyAsync()
        {
            // Passes no user state, so the completion arrives with UserState null and concurrent
            // dummy calls cannot be told apart in the handler.
            dummyAsync(null);
        }

        public void dummyAsync(object userState)
        {
            // The callback is created on the first background call and reused by every later one.
            if ((dummyOperationCompleted == null))
            {
                // The delegate is bound to this instance, so dummy completions started on this
                // proxy are raised on this proxy's event, whatever thread later runs the callback.
                dummyOperationCompleted = new System.Threading.SendOrPostCallback(OndummyOperationCompleted);
            }
            // Returns at once. The reply or failure comes back through the callback, which is
            // posted to the synchronization context that was current when this call was made.
            InvokeAsync("dummy", new object[0], dummyOperationCompleted, userState);
        }

        /// <summary>
        /// InvokeAsync builds the argument passed in here as an InvokeCompletedEventArgs. This
        /// method is registered only in dummyAsync, so the cast below always matches.
        /// </summary>
        private void OndummyOperationCompleted(object arg)
        {
            // Handlers are read from the field dummyCompleted when the call finishes. If none are attached
            // then, the result and any error are dropped without an exception.
            if ((this.dummyCompleted != null))
            {
                // Error is set when the call failed, for example on a SOAP fault or a transport
                // failure. Cancelled is set when the call was cancelled.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The whole Results array is handed to the event args type. The reply object is
                // read through that type, not unpacked here.
                this.dummyCompleted(this, new dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The respuesta element is unqualified even though its wrapper ConsultarProvinciasResp is
        /// in the service namespace. Changing Form would stop the reply element from matching.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarProvincias", RequestElementName = "ConsultarProvinciasReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarProvinciasResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarProvinciasRespuesta consultarProvincias([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            // Invoke maps array entries to the method's parameters by position, so the array order
            // must follow the signature.
            object[] results = Invoke("consultarProvincias", new object[] {
                        auth});
            // The calling thread blocks until the reply is parsed or the call fails. A fault
            // surfaces as an exception from Invoke rather than as a returned object.
            return ((ConsultarProvinciasRespuesta)(results[0]));
        }

        /// <summary>
        /// This lookup needs only the credentials. Its reply reaches the handlers of
        /// consultarProvinciasCompleted, not the caller, which returns at once.
        /// </summary>
        public void consultarProvinciasAsync(Auth auth)
        {
            consultarProvinciasAsync(auth, null);
        }

        public void consultarProvinciasAsync(Auth auth, object userState)
        {
            // The null check stops a new delegate being allocated for every call. The one callback
            // then serves every consultarProvincias call in flight, and the calls are told apart
            // only by their userState.
            if ((consultarProvinciasOperationCompleted == null))
            {
                consultarProvinciasOperationCompleted = new System.Threading.SendOrPostCallback(OnconsultarProvinciasOperationCompleted);
            }
            // A distinct userState lets CancelAsync(userState) target this call and lets a handler
            // match this completion to its request.
            InvokeAsync("consultarProvincias", new object[] {
                        auth}, consultarProvinciasOperationCompleted, userState);
        }

        private void OnconsultarProvinciasOperationCompleted(object arg)
        {
            // Same pattern as dummy, with handlers held in consultarProvinciasCompleted.
            if ((this.consultarProvinciasCompleted != null))
            {
                // The cast holds because consultarProvinciasAsync is the only code that registers
                // this method as a callback.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The handlers run through the synchronization context captured when the call
                // started, so in a UI app they run on that UI thread.
                this.consultarProvinciasCompleted(this, new consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Unlike consultarProvincias, the wrapped request carries two children, auth then
        /// solicitud. XmlElement sets no name, so each child is named after its parameter, and
        /// renaming either parameter changes the XML that is sent.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEDGPendienteActivacion", RequestElementName = "ConsultarCPEDGPendienteActivacionReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEDGPendienteActivacionResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarCPEDGPendienteActivacionRespuesta consultarCPEDGPendienteActivacion([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEDGPendienteActivacionSolicitud solicitud)
        {
            // The order here must stay auth then solicitud to match the signature.
            object[] results = Invoke("consultarCPEDGPendienteActivacion", new object[] {
                        auth,
                        solicitud});
            // The serializer builds the reply type from this method's signature, so the declared
            // return type and this cast must name the same class.
            return ((ConsultarCPEDGPendienteActivacionRespuesta)(results[0]));
        }

        public void consultarCPEDGPendienteActivacionAsync(Auth auth, ConsultarCPEDGPendienteActivacionSolicitud solicitud)
        {
            consultarCPEDGPendienteActivacionAsync(auth, solicitud, null);
        }

        /// <summary>
        /// The userState given here comes back unchanged in the completion args, alongside this
        /// operation's reply.
        /// </summary>
        public void consultarCPEDGPendienteActivacionAsync(Auth auth, ConsultarCPEDGPendienteActivacionSolicitud solicitud, object userState)
        {
            if ((consultarCPEDGPendienteActivacionOperationCompleted == null))
            {
                consultarCPEDGPendienteActivacionOperationCompleted = new System.Threading.SendOrPostCallback(OnconsultarCPEDGPendienteActivacionOperationCompleted);
            }
            // The array order must match the synchronous method's parameters, because both calls
            // serialize against that method's signature.
            InvokeAsync("consultarCPEDGPendienteActivacion", new object[] {
                        auth,
                        solicitud}, consultarCPEDGPendienteActivacionOperationCompleted, userState);
        }

        /// <summary>
        /// This runs once for every finished call of this operation, including failed and cancelled
        /// ones, and never for calls of other operations.
        /// </summary>
        private void OnconsultarCPEDGPendienteActivacionOperationCompleted(object arg)
        {
            if ((this.consultarCPEDGPendienteActivacionCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The args carry the userState that was passed to
                // consultarCPEDGPendienteActivacionAsync. This is how a handler matches a reply to
                // the request that caused it.
                this.consultarCPEDGPendienteActivacionCompleted(this, new consultarCPEDGPendienteActivacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// This uses the same two-part request shape as the pending-activation query above, but
        /// with its own request element, reply element and solicitud type.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEEmitidasDestinoDGPendientesActivacion", RequestElementName = "ConsultarCPEEmitidasDestinoDGPendientesActivacionReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEEmitidasDestinoDGPendientesActivacionResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta consultarCPEEmitidasDestinoDGPendientesActivacion([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud solicitud)
        {
            // The array is positional: auth goes at index 0 and solicitud at index 1, matching the
            // signature.
            object[] results = Invoke("consultarCPEEmitidasDestinoDGPendientesActivacion", new object[] {
                        auth,
                        solicitud});
            // The method has no out or ref parameters, so results holds only the return value and
            // index 0 is the whole reply.
            return ((ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta)(results[0]));
        }

        public void consultarCPEEmitidasDestinoDGPendientesActivacionAsync(Auth auth, ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud solicitud)
        {
            consultarCPEEmitidasDestinoDGPendientesActivacionAsync(auth, solicitud, null);
        }

        public void consultarCPEEmitidasDestinoDGPendientesActivacionAsync(Auth auth, ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud solicitud, object userState)
        {
            if ((consultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted == null))
            {
                consultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted = new System.Threading.SendOrPostCallback(OnconsultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted);
            }
            // InvokeAsync finds the attributes by this string, so renaming the synchronous method
            // without updating the string here breaks the asynchronous path as well.
            InvokeAsync("consultarCPEEmitidasDestinoDGPendientesActivacion", new object[] {
                        auth,
                        solicitud}, consultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted, userState);
        }

        private void OnconsultarCPEEmitidasDestinoDGPendientesActivacionOperationCompleted(object arg)
        {
            if ((this.consultarCPEEmitidasDestinoDGPendientesActivacionCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // A handler that throws does so on the thread of the synchronization context, not
                // in the code that started the call.
                this.consultarCPEEmitidasDestinoDGPendientesActivacionCompleted(this, new consultarCPEEmitidasDestinoDGPendientesActivacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// This catalogue query sends only credentials, so the request element holds just the
        /// unqualified auth child.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarTiposEmbalaje", RequestElementName = "ConsultarTiposEmbalajeReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarTiposEmbalajeResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarTiposEmbalajeRespuesta consultarTiposEmbalaje([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            object[] results = Invoke("consultarTiposEmbalaje", new object[] {
                        auth});
            return ((ConsultarTiposEmbalajeRespuesta)(results[0]));
        }

        public void consultarTiposEmbalajeAsync(Auth auth)
        {
            consultarTiposEmbalajeAsync(auth, null);
        }

        /// <summary>
        /// Each operation has its own callback field, so a call for packaging types never raises
        /// another operation's completion event.
        /// </summary>
        public void consultarTiposEmbalajeAsync(Auth auth, object userState)
        {
            if ((consultarTiposEmbalajeOperationCompleted == null))
            {
                consultarTiposEmbalajeOperationCompleted = new System.Threading.SendOrPostCallback(OnconsultarTiposEmbalajeOperationCompleted);
            }
            InvokeAsync("consultarTiposEmbalaje", new object[] {
                        auth}, consultarTiposEmbalajeOperationCompleted, userState);
        }

        private void OnconsultarTiposEmbalajeOperationCompleted(object arg)
        {
            if ((this.consultarTiposEmbalajeCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The sender is this proxy, so one handler shared by several proxies can tell
                // which of them finished.
                this.consultarTiposEmbalajeCompleted(this, new consultarTiposEmbalajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// The wrapper names come from this attribute, not from the C# names. Renaming the method
        /// changes nothing on the wire, but the Invoke string must follow the new name.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarUnidadesMedida", RequestElementName = "ConsultarUnidadesMedidaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarUnidadesMedidaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarUnidadesMedidaRespuesta consultarUnidadesMedida([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            object[] results = Invoke("consultarUnidadesMedida", new object[] {
                        auth});
            return ((ConsultarUnidadesMedidaRespuesta)(results[0]));
        }

        public void consultarUnidadesMedidaAsync(Auth auth)
        {
            consultarUnidadesMedidaAsync(auth, null);
        }

        /// <summary>
        /// Credentials are the only payload, so repeated calls differ only in the userState they
        /// carry.
        /// </summary>
        public void consultarUnidadesMedidaAsync(Auth auth, object userState)
        {
            if ((consultarUnidadesMedidaOperationCompleted == null))
            {
                consultarUnidadesMedidaOperationCompleted = new System.Threading.SendOrPostCallback(OnconsultarUnidadesMedidaOperationCompleted);
            }
            InvokeAsync("consultarUnidadesMedida", new object[] {
                        auth}, consultarUnidadesMedidaOperationCompleted, userState);
        }

        private void OnconsultarUnidadesMedidaOperationCompleted(object arg)
        {
            if ((this.consultarUnidadesMedidaCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The reply stays inside the event args. Nothing is stored on the proxy, so a
                // handler that misses the event cannot read the result later.
                this.consultarUnidadesMedidaCompleted(this, new consultarUnidadesMedidaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// This has the same single-argument shape as the other catalogue queries. The first string
        /// in the attribute is sent as the SOAPAction header for this operation.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarDerivadosGranarios", RequestElementName = "ConsultarDerivadosGranariosReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarDerivadosGranariosResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarDerivadosGranariosRespuesta consultarDerivadosGranarios([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            object[] results = Invoke("consultarDerivadosGranarios", new object[] {
                        auth});
            return ((ConsultarDerivadosGranariosRespuesta)(results[0]));
        }

        public void consultarDerivadosGranariosAsync(Auth auth)
        {
            consultarDerivadosGranariosAsync(auth, null);
        }

        /// <summary>
        /// This follows the pattern of the other catalogue queries. The callback field starts null
        /// and is set on the first call through this overload.
        /// </summary>
        public void consultarDerivadosGranariosAsync(Auth auth, object userState)
        {
            if ((consultarDerivadosGranariosOperationCompleted == null))
            {
                consultarDerivadosGranariosOperationCompleted = new System.Threading.SendOrPostCallback(OnconsultarDerivadosGranariosOperationCompleted);
            }
            InvokeAsync("consultarDerivadosGranarios", new object[] {
                        auth}, consultarDerivadosGranariosOperationCompleted, userState);
        }

        private void OnconsultarDerivadosGranariosOperationCompleted(object arg)
        {
            if ((this.consultarDerivadosGranariosCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultarDerivadosGranariosCompleted(this, new consultarDerivadosGranariosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// This takes the same auth and solicitud pair as the pending-activation queries, with its
        /// own request and reply element names.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarLocalidadesPorProvincia", RequestElementName = "ConsultarLocalidadesPorProvinciaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarLocalidadesPorProvinciaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarLocalidadesPorProvinciaRespuesta consultarLocalidadesPorProvincia([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarLocalidadesPorProvinciaSolicitud solicitud)
        {
            object[] results = Invoke("consultarLocalidadesPorProvincia", new object[] {
                        auth,
                        solicitud});
            // The reply is returned as parsed. Nothing here checks its content, so any error list
            // the service sends back must be read by the caller.
            return ((ConsultarLocalidadesPorProvinciaRespuesta)(results[0]));
        }

        public void consultarLocalidadesPorProvinciaAsync(Auth auth, ConsultarLocalidadesPorProvinciaSolicitud solicitud)
        {
            consultarLocalidadesPorProvinciaAsync(auth, solicitud, null);
        }

        public void consultarLocalidadesPorProvinciaAsync(Auth auth, ConsultarLocalidadesPorProvinciaSolicitud solicitud, object userState)
        {
            if ((consultarLocalidadesPorProvinciaOperationCompleted == null))
            {
                consultarLocalidadesPorProvinciaOperationCompleted = new System.Threading.SendOrPostCallback(OnconsultarLocalidadesPorProvinciaOperationCompleted);
            }
            // The solicitud reference goes into the array next to auth. The same callback field
            // handles every locality lookup started on this proxy.
            InvokeAsync("consultarLocalidadesPorProvincia", new object[] {
                        auth,
                        solicitud}, consultarLocalidadesPorProvinciaOperationCompleted, userState);
        }

        private void OnconsultarLocalidadesPorProvinciaOperationCompleted(object arg)
        {
            if ((this.consultarLocalidadesPorProvinciaCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Handlers can read the userState in these args to tell which province's request
                // this reply answers.
                this.consultarLocalidadesPorProvinciaCompleted(this, new consultarLocalidadesPorProvinciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <summary>
        /// Here the second child is the scalar cuit rather than a request object. It is a value
        /// type, so an element is always written, and a zero is sent as it is.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarDomiciliosPorCUIT", RequestElementName = "ConsultarDomiciliosPorCUITReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarDomiciliosPorCUITResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarDomiciliosPorCUITRespuesta consultarDomiciliosPorCUIT([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] long cuit)
        {
            // The long is boxed into the argument array. Invoke serializes it as the unqualified
            // cuit element.
            object[] results = Invoke("consultarDomiciliosPorCUIT", new object[] {
                        auth,
                        cuit});
            // The reply is returned for the CUIT that was sent. Nothing here checks that cuit
            // holds a valid number before the request goes out.
            return ((ConsultarDomiciliosPorCUITRespuesta)(results[0]));
        }

        public void consultarDomiciliosPorCUITAsync(Auth auth, long cuit)
        {
            // Without a user state, overlapping lookups for different CUITs cannot be matched to
            // their completions.
            consultarDomiciliosPorCUITAsync(auth, cuit, null);
        }

        public void consultarDomiciliosPorCUITAsync(Auth auth, long cuit, object userState)
        {
            if ((consultarDomiciliosPorCUITOperationCompleted == null))
            {
                consultarDomiciliosPorCUITOperationCompleted = new System.Threading.SendOrPostCallback(OnconsultarDomiciliosPorCUITOperationCompleted);
            }
            // The value of cuit is captured in the array when this call is made. The request is
            // sent later with that value.
            InvokeAsync("consultarDomiciliosPorCUIT", new object[] {
                        auth,
                        cuit}, consultarDomiciliosPorCUITOperationCompleted, userState);
        }

        private void OnconsultarDomiciliosPorCUITOperationCompleted(object arg)
        {
            // Handlers are read from consultarDomiciliosPorCUITCompleted only when the reply arrives, so a handler attached after
            // the call starts is still notified.
            if ((this.consultarDomiciliosPorCUITCompleted != null))
            {
                // The cast matches because consultarDomiciliosPorCUITAsync is the only code that
                // registers this method as a callback.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The args carry the userState passed with the call, which lets a handler link
                // each address reply to the CUIT it asked about.
                this.consultarDomiciliosPorCUITCompleted(this, new consultarDomiciliosPorCUITCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
