// Members of CPE2TEST's CpeService that the callers use or that its other files start and
// that no file of this folder held. Each operation has the request and reply elements of
// the same wscpe operation in the sibling folders.
namespace WSAFIPFEC.CPE2TEST {
    using System.Web.Services.Description;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    public partial class CpeService {
        
        /// <summary>
        /// Sends auth and solicitud as children of ConsultarCPEDGPendienteActivacionReq and returns
        /// the respuesta child of ConsultarCPEDGPendienteActivacionResp. With Form set to
        /// Unqualified, the auth, solicitud and respuesta elements carry no namespace, while their
        /// Req and Resp wrappers are in the wscpe namespace. Every operation in this class uses
        /// that same layout.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEDGPendienteActivacion", RequestElementName = "ConsultarCPEDGPendienteActivacionReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEDGPendienteActivacionResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarCPEDGPendienteActivacionRespuesta consultarCPEDGPendienteActivacion([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEDGPendienteActivacionSolicitud solicitud)
        {
            // The string passed to Invoke must equal this method's own name, because Invoke finds
            // the SoapDocumentMethod and XmlElement attributes above by that name. The array must
            // list the arguments in the same order as the method's parameters.
            object[] results = Invoke("consultarCPEDGPendienteActivacion", new object[] {
                        auth,
                        solicitud});
            // Invoke returns the return value first, followed by any out values; with no out
            // parameters the array holds just that one entry. If the service replies with a SOAP
            // fault, Invoke throws and this line never runs.
            return ((ConsultarCPEDGPendienteActivacionRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Same request and reply layout as the operation above; only the Req, Resp and solicitud
        /// types differ. A caller can switch between the two by changing the solicitud type alone.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEEmitidasDestinoDGPendientesActivacion", RequestElementName = "ConsultarCPEEmitidasDestinoDGPendientesActivacionReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarCPEEmitidasDestinoDGPendientesActivacionResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta consultarCPEEmitidasDestinoDGPendientesActivacion([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud solicitud)
        {
            // The method name in this string and the action URI in the attribute must stay in
            // step. Renaming one without the other breaks the lookup or sends the wrong
            // SOAPAction.
            object[] results = Invoke("consultarCPEEmitidasDestinoDGPendientesActivacion", new object[] {
                        auth,
                        solicitud});
            // The cast goes to the operation's own Respuesta type, the same type the method
            // declares it returns.
            return ((ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta)(results[0]));
        }
        
        /// <summary>
        /// The request holds only auth and no solicitud, so the Req wrapper carries the credentials
        /// and nothing else.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarDerivadosGranarios", RequestElementName = "ConsultarDerivadosGranariosReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarDerivadosGranariosResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarDerivadosGranariosRespuesta consultarDerivadosGranarios([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            // The array has a single element because the method takes a single parameter. Adding a
            // solicitud would need a new parameter and a second array entry in matching order.
            object[] results = Invoke("consultarDerivadosGranarios", new object[] {
                        auth});
            // The reply carries the whole result in its respuesta element; no filter is sent, so
            // the caller picks out what it needs.
            return ((ConsultarDerivadosGranariosRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Takes both auth and a solicitud, unlike consultarProvincias below, which sends only
        /// auth.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarLocalidadesPorProvincia", RequestElementName = "ConsultarLocalidadesPorProvinciaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarLocalidadesPorProvinciaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarLocalidadesPorProvinciaRespuesta consultarLocalidadesPorProvincia([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarLocalidadesPorProvinciaSolicitud solicitud)
        {
            // auth goes first and solicitud second, the order in which the Req wrapper writes them
            // as child elements.
            object[] results = Invoke("consultarLocalidadesPorProvincia", new object[] {
                        auth,
                        solicitud});
            // The result is returned as is, with no check for errors inside the Respuesta; any
            // such check is left to the caller.
            return ((ConsultarLocalidadesPorProvinciaRespuesta)(results[0]));
        }
        
        /// <summary>
        /// The respuesta element is unqualified even though its wrapper ConsultarProvinciasResp is
        /// in the service namespace. Changing Form would stop the reply element from matching.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarProvincias", RequestElementName = "ConsultarProvinciasReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarProvinciasResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarProvinciasRespuesta consultarProvincias([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            // Sends only auth; the reply type differs from the one for localities.
            object[] results = Invoke("consultarProvincias", new object[] {
                        auth});
            // If the reply contains no respuesta element, this cast of null gives null, and the
            // caller receives null instead of an exception.
            return ((ConsultarProvinciasRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Another auth-only query; its layout matches consultarProvincias apart from the element
        /// and type names.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarTiposEmbalaje", RequestElementName = "ConsultarTiposEmbalajeReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarTiposEmbalajeResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarTiposEmbalajeRespuesta consultarTiposEmbalaje([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            // The method name passed here must match the action URI in the attribute above.
            object[] results = Invoke("consultarTiposEmbalaje", new object[] {
                        auth});
            // The result is cast to ConsultarTiposEmbalajeRespuesta, the reply type declared for
            // this operation.
            return ((ConsultarTiposEmbalajeRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Another auth-only query with the same layout, this one returning
        /// ConsultarUnidadesMedidaRespuesta.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarUnidadesMedida", RequestElementName = "ConsultarUnidadesMedidaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarUnidadesMedidaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarUnidadesMedidaRespuesta consultarUnidadesMedida([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            // This is a synchronous call, so the calling thread blocks until the reply arrives or
            // Invoke throws.
            object[] results = Invoke("consultarUnidadesMedida", new object[] {
                        auth});
            // The result is cast to the type this method declares it returns.
            return ((ConsultarUnidadesMedidaRespuesta)(results[0]));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaAutomotor", RequestElementName="EditarCPEConfirmadaAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEConfirmadaAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaAutomotorSolicitud solicitud) {
            // Unlike the queries above, the reply here is the shared CartaPorteRespuesta type
            // instead of a reply type made for this one operation. The attribute order also
            // differs, with SoapDocumentMethod first, but this does not change how the method is
            // matched.
            object[] results = this.Invoke("editarCPEConfirmadaAutomotor", new object[] {
                        auth,
                        solicitud});
            // The cast fails with InvalidCastException if the reply was deserialized into some
            // other type.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Raised on completion of the asynchronous editarCPEAutomotor call, with the results, the
        /// error, the cancellation flag and the caller's state.
        /// </summary>
        public event editarCPEAutomotorCompletedEventHandler editarCPEAutomotorCompleted;
        
        /// <summary>
        /// Completion callback that turns the generic completion arguments into the typed event for
        /// subscribers.
        /// </summary>
        private void OneditarCPEAutomotorOperationCompleted(object arg) {
            // When no handler is subscribed, the completion is dropped silently: no event is
            // raised and the result is not kept anywhere.
            if ((this.editarCPEAutomotorCompleted != null)) {
                // arg must be an InvokeCompletedEventArgs; any other object makes this cast throw.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // Error and Cancelled are passed on as they arrive, so handlers must check them
                // before reading Results.
                this.editarCPEAutomotorCompleted(this, new editarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
