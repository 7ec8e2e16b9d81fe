// Members of CPETest's CpeService that the callers use or that its other files start and
// that no file of this folder held. Each operation has the request and reply elements of
// the same wscpe operation in the sibling folders.
namespace WSAFIPFEC.CPETest {
    using System.Web.Services.Description;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    public partial class CpeService {
        
        /// <summary>
        /// Exposes the xmimensaje field through a plain get/set pair with no checks. Whatever the
        /// class's other code stores there is what a caller reads back, and a caller's set, null
        /// included, replaces it.
        /// </summary>
        public string ultimoxmlrecibido {
            get {
                // Returns the field as it stands. Reading it makes no call of its own, so the
                // value changes only when xmimensaje is assigned here or elsewhere in the class.
                return this.xmimensaje;
            }
            set {
                // Stores the reference as given, without copying or validating it, so a later
                // assignment by any other member overwrites it.
                this.xmimensaje = value;
            }
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEAutomotor", RequestElementName="ConfirmacionDefinitivaCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConfirmacionDefinitivaCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionAutomotorSolicitud solicitud) {
            // The string repeats this method's own name, and the array follows the parameter list,
            // auth first and solicitud second. Keep both in step with the signature if either
            // changes, because the attribute metadata above is tied to this method.
            object[] results = this.Invoke("confirmacionDefinitivaCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // Only the first element of the reply array is read. The cast throws
            // InvalidCastException if that element holds another type and yields null if it is
            // null, so callers should check for null before reading cabecera, pdf or errores.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarCPEAutomotor", RequestElementName="ConsultarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorRespuesta consultarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarAutomotorSolicitud solicitud) {
            // The call has the same shape as the confirmation call. ConsultarAutomotorSolicitud
            // carries cuitSolicitanteSpecified and nroCTGSpecified flags, and the serializer
            // writes cuitSolicitante or nroCTG only when its flag is true, so setting a number
            // without its flag sends nothing for it.
            object[] results = this.Invoke("consultarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The reply is typed as DetalleAutomotorRespuesta rather than CartaPorteRespuesta, so
            // code written for the issuing operations cannot be reused on it directly. A null
            // first element comes back as null.
            return ((DetalleAutomotorRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Takes the CUIT as a bare long instead of a request object, so the
        /// ConsultarDomiciliosPorCUITReq wrapper holds an auth element and a cuit element side by
        /// side. A long has no Specified flag here, so the element is always written, and a caller
        /// passing 0 sends 0.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarDomiciliosPorCUIT", RequestElementName = "ConsultarDomiciliosPorCUITReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarDomiciliosPorCUITResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarDomiciliosPorCUITRespuesta consultarDomiciliosPorCUIT([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] long cuit)
        {
            // The long is boxed into the object array in second position, which is what pairs it
            // with the cuit parameter rather than with auth.
            object[] results = Invoke("consultarDomiciliosPorCUIT", new object[] {
                        auth,
                        cuit});
            // ConsultarDomiciliosPorCUITRespuesta is read from the unqualified respuesta element
            // inside ConsultarDomiciliosPorCUITResp, the same layout every operation in this file
            // uses.
            return ((ConsultarDomiciliosPorCUITRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Unlike the CUIT lookup, this operation wraps its input in
        /// ConsultarLocalidadesPorProvinciaSolicitud, which travels as a single unqualified
        /// solicitud child next to auth.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarLocalidadesPorProvincia", RequestElementName = "ConsultarLocalidadesPorProvinciaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarLocalidadesPorProvinciaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarLocalidadesPorProvinciaRespuesta consultarLocalidadesPorProvincia([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarLocalidadesPorProvinciaSolicitud solicitud)
        {
            // Two values go in the array, matching the two parameters. The provincia data lives
            // inside the solicitud object, not as a separate argument.
            object[] results = Invoke("consultarLocalidadesPorProvincia", new object[] {
                        auth,
                        solicitud});
            return ((ConsultarLocalidadesPorProvinciaRespuesta)(results[0]));
        }
        
        /// <summary>
        /// The SOAPAction value, the wrapper element names and the namespace make up the wire
        /// contract with the service. Literal use with Wrapped style sends auth and solicitud as
        /// child elements inside ConsultarLocalidadesProductorReq and reads the result from inside
        /// ConsultarLocalidadesProductorResp. Changing any of these strings breaks the call on the
        /// server side even though it still compiles here.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarLocalidadesProductor", RequestElementName="ConsultarLocalidadesProductorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarLocalidadesProductorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarLocalidadesProductorRespuesta consultarLocalidadesProductor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultarLocalidadesProductorSolicitud solicitud) {
            object[] results = this.Invoke("consultarLocalidadesProductor", new object[] {
                        auth,
                        solicitud});
            // The cast has the same rules as the other operations: the wrong type throws, and null
            // passes through as null.
            return ((ConsultarLocalidadesProductorRespuesta)(results[0]));
        }
        
        /// <summary>
        /// The respuesta element is unqualified even though its wrapper ConsultarProvinciasResp is
        /// in the service namespace. Changing Form would stop the reply element from matching.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarProvincias", RequestElementName = "ConsultarProvinciasReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarProvinciasResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarProvinciasRespuesta consultarProvincias([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            // The array has one element because there is no solicitud parameter. auth is the only
            // value the request wrapper carries.
            object[] results = Invoke("consultarProvincias", new object[] {
                        auth});
            // The result type is specific to this operation, so a caller switching between lookup
            // calls must change the declared variable type as well.
            return ((ConsultarProvinciasRespuesta)(results[0]));
        }
        
        /// <summary>
        /// This takes only auth, like the provinces and grain lookups. It is a separate SOAPAction
        /// with its own wrapper names, so it cannot share a request shape with them beyond the auth
        /// element.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarTiposEmbalaje", RequestElementName = "ConsultarTiposEmbalajeReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarTiposEmbalajeResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarTiposEmbalajeRespuesta consultarTiposEmbalaje([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            // As with the other auth-only calls, a one-element array is enough, and its order is
            // trivially the parameter order.
            object[] results = Invoke("consultarTiposEmbalaje", new object[] {
                        auth});
            return ((ConsultarTiposEmbalajeRespuesta)(results[0]));
        }
        
        /// <summary>
        /// This operation takes only auth and no solicitud, so the request wrapper
        /// ConsultarTiposGranoReq holds just the auth element.
        /// </summary>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/consultarTiposGrano", RequestElementName="ConsultarTiposGranoReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="ConsultarTiposGranoResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ConsultarTiposGranoRespuesta consultarTiposGrano([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth) {
            object[] results = this.Invoke("consultarTiposGrano", new object[] {
                        auth});
            // The grain-type reply comes back through the same results[0] cast, so a missing
            // respuesta element shows up here as null rather than as an exception.
            return ((ConsultarTiposGranoRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Another auth-only lookup that returns ConsultarUnidadesMedidaRespuesta. The wrapper
        /// elements are ConsultarUnidadesMedidaReq and ConsultarUnidadesMedidaResp in the service
        /// namespace.
        /// </summary>
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultarUnidadesMedida", RequestElementName = "ConsultarUnidadesMedidaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultarUnidadesMedidaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = SoapBindingUse.Literal, ParameterStyle = SoapParameterStyle.Wrapped)]
        public ConsultarUnidadesMedidaRespuesta consultarUnidadesMedida([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth)
        {
            // The name string must equal the method name, because the string and the attribute
            // both refer to this same method.
            object[] results = Invoke("consultarUnidadesMedida", new object[] {
                        auth});
            return ((ConsultarUnidadesMedidaRespuesta)(results[0]));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/desvioCPEAutomotor", RequestElementName="DesvioCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="DesvioCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta desvioCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] DesvioAutomotorSolicitud solicitud) {
            // Six methods here return CartaPorteRespuesta: the definitive confirmation, the
            // desvio, both edits, the new destination and the return to origin. One reply handler
            // can read cabecera, pdf and errores for all of them; only the solicitud type and the
            // SOAPAction differ.
            object[] results = this.Invoke("desvioCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // The pdf element is declared base64Binary, so the serializer decodes it into the byte
            // array. errores is read from an errores element whose items are named error.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEAutomotor", RequestElementName="EditarCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaAutomotorSolicitud solicitud) {
            // This edit takes EditarActivaAutomotorSolicitud, while the confirmed edit below takes
            // EditarCPEConfirmadaAutomotorSolicitud under a different SOAPAction. Picking the
            // method picks the operation on the server.
            object[] results = this.Invoke("editarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaAutomotor", RequestElementName="EditarCPEConfirmadaAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="EditarCPEConfirmadaAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaAutomotorSolicitud solicitud) {
            // Same two-argument call as the active edit. Only the method name string and the
            // request type set it apart on the wire.
            object[] results = this.Invoke("editarCPEConfirmadaAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/nuevoDestinoDestinatarioCPEAutomotor", RequestElementName="NuevoDestinoDestinatarioCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="NuevoDestinoDestinatarioCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta nuevoDestinoDestinatarioCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] NuevoDestinoDestinatarioAutomotorSolicitud solicitud) {
            // NuevoDestinoDestinatarioAutomotorSolicitud holds cartaPorte, destino, destinatario
            // and a TransporteAutomotorModificaSolicitud. All four are serialized inside the one
            // solicitud element.
            object[] results = this.Invoke("nuevoDestinoDestinatarioCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://serviciosjava.afip.gob.ar/wscpe/regresoOrigenCPEAutomotor", RequestElementName="RegresoOrigenCPEAutomotorReq", RequestNamespace="https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName="RegresoOrigenCPEAutomotorResp", ResponseNamespace="https://serviciosjava.afip.gob.ar/wscpe/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("respuesta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta regresoOrigenCPEAutomotor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] RegresoOrigenAutomotorSolicitud solicitud) {
            // RegresoOrigenAutomotorSolicitud carries only cartaPorte and transporte. Its
            // transporte has fechaHoraPartida, kmRecorrer and codigoTurno, and codigoTurno is a
            // string that is left out when null.
            object[] results = this.Invoke("regresoOrigenCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            // Callers read the outcome the same way as for the other CartaPorteRespuesta
            // operations, checking errores and cabecera on the returned object.
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <summary>
        /// Takes a completion argument of type object and turns it into the typed
        /// autorizarCPEEmisionDestinoDGCompletedEventArgs before raising
        /// autorizarCPEEmisionDestinoDGCompletedHandler.
        /// </summary>
        private void OnautorizarCPEEmisionDestinoDGOperationCompleted(object arg) {
            // With no subscriber the argument is dropped and nothing is raised, so any Error it
            // carries goes unseen.
            if ((this.autorizarCPEEmisionDestinoDGCompletedHandler != null)) {
                // This is a direct cast, so an argument that is not an InvokeCompletedEventArgs
                // throws InvalidCastException here instead of reaching the handler.
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                // The sender is this service instance. Results, Error, Cancelled and UserState are
                // passed through unchanged, so a subscriber sees exactly what the completed call
                // reported, and UserState lets it tell concurrent calls apart.
                this.autorizarCPEEmisionDestinoDGCompletedHandler(this, new autorizarCPEEmisionDestinoDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
