// Client of the invoice-with-item-detail service (wsmtxca, MTXCAService) for test mode: the
// class the Visual Basic callers create as WSAFIPFEC.FXTEST.MTXCAService and no file held,
// with the operations those callers use. Each sends <operation>Request and reads
// <operation>Response in http://impl.service.wsmtxca.afip.gov.ar/service/; the arguments
// the callers pass by reference come back as out parameters, in the order they pass them.
namespace WSAFIPFEC.FXTEST {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="MTXCAServiceSoapBinding", Namespace="http://impl.service.wsmtxca.afip.gov.ar/service/")]
    public partial class MTXCAService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        public MTXCAService() {
            this.Url = global::WSAFIPFEC.Properties.Settings.Default.WSAFIPFEC_FXTEST_MTXCAService;
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/dummy", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="dummyResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public DummyResponseType dummy() {
            object[] results = this.Invoke("dummy", new object[0]);
            return ((DummyResponseType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/autorizarComprobante", RequestElementName="autorizarComprobanteRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="autorizarComprobanteResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("resultado", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ResultadoSimpleType autorizarComprobante([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ComprobanteType comprobanteCAERequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out ComprobanteCAEResponseType comprobanteResponse, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayObservaciones, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("autorizarComprobante", new object[] {
                        authRequest,
                        comprobanteCAERequest});
            comprobanteResponse = ((ComprobanteCAEResponseType)(results[1]));
            arrayObservaciones = ((CodigoDescripcionType[])(results[2]));
            arrayErrores = ((CodigoDescripcionType[])(results[3]));
            evento = ((CodigoDescripcionType)(results[4]));
            return ((ResultadoSimpleType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/autorizarAjusteIVA", RequestElementName="autorizarAjusteIVARequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="autorizarAjusteIVAResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("resultado", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ResultadoSimpleType autorizarAjusteIVA([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ComprobanteType comprobanteCAERequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out ComprobanteCAEResponseType comprobanteResponse, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayObservaciones, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("autorizarAjusteIVA", new object[] {
                        authRequest,
                        comprobanteCAERequest});
            comprobanteResponse = ((ComprobanteCAEResponseType)(results[1]));
            arrayObservaciones = ((CodigoDescripcionType[])(results[2]));
            arrayErrores = ((CodigoDescripcionType[])(results[3]));
            evento = ((CodigoDescripcionType)(results[4]));
            return ((ResultadoSimpleType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/solicitarCAEA", RequestElementName="solicitarCAEARequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="solicitarCAEAResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("CAEAResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CAEAResponseType solicitarCAEA([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] SolicitudCAEAType solicitudCAEA, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("solicitarCAEA", new object[] {
                        authRequest,
                        solicitudCAEA});
            arrayErrores = ((CodigoDescripcionType[])(results[1]));
            evento = ((CodigoDescripcionType)(results[2]));
            return ((CAEAResponseType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarCAEA", RequestElementName="consultarCAEARequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarCAEAResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("CAEAResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CAEAResponseType consultarCAEA([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long CAEA, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarCAEA", new object[] {
                        authRequest,
                        CAEA});
            arrayErrores = ((CodigoDescripcionType[])(results[1]));
            evento = ((CodigoDescripcionType)(results[2]));
            return ((CAEAResponseType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarCAEAEntreFechas", RequestElementName="consultarCAEAEntreFechasRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarCAEAEntreFechasResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayCAEAResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("CAEAResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CAEAResponseType[] consultarCAEAEntreFechas([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")] System.DateTime fechaDesde, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")] System.DateTime fechaHasta, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarCAEAEntreFechas", new object[] {
                        authRequest,
                        fechaDesde,
                        fechaHasta});
            arrayErrores = ((CodigoDescripcionType[])(results[1]));
            evento = ((CodigoDescripcionType)(results[2]));
            return ((CAEAResponseType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/informarComprobanteCAEA", RequestElementName="informarComprobanteCAEARequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="informarComprobanteCAEAResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("resultado", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ResultadoSimpleType informarComprobanteCAEA([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ComprobanteType comprobanteCAEARequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out System.DateTime fechaProceso, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out ComprobanteCAEAResponseType comprobanteCAEAResponse, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayObservaciones, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("informarComprobanteCAEA", new object[] {
                        authRequest,
                        comprobanteCAEARequest});
            fechaProceso = ((System.DateTime)(results[1]));
            comprobanteCAEAResponse = ((ComprobanteCAEAResponseType)(results[2]));
            arrayObservaciones = ((CodigoDescripcionType[])(results[3]));
            arrayErrores = ((CodigoDescripcionType[])(results[4]));
            evento = ((CodigoDescripcionType)(results[5]));
            return ((ResultadoSimpleType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/informarAjusteIVACAEA", RequestElementName="informarAjusteIVACAEARequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="informarAjusteIVACAEAResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("resultado", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ResultadoSimpleType informarAjusteIVACAEA([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ComprobanteType comprobanteCAEARequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out System.DateTime fechaProceso, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out ComprobanteCAEAResponseType comprobanteCAEAResponse, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayObservaciones, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("informarAjusteIVACAEA", new object[] {
                        authRequest,
                        comprobanteCAEARequest});
            fechaProceso = ((System.DateTime)(results[1]));
            comprobanteCAEAResponse = ((ComprobanteCAEAResponseType)(results[2]));
            arrayObservaciones = ((CodigoDescripcionType[])(results[3]));
            arrayErrores = ((CodigoDescripcionType[])(results[4]));
            evento = ((CodigoDescripcionType)(results[5]));
            return ((ResultadoSimpleType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/informarCAEANoUtilizado", RequestElementName="informarCAEANoUtilizadoRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="informarCAEANoUtilizadoResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("resultado", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ResultadoSimpleType informarCAEANoUtilizado([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long CAEA, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out System.DateTime fechaProceso, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("informarCAEANoUtilizado", new object[] {
                        authRequest,
                        CAEA});
            fechaProceso = ((System.DateTime)(results[1]));
            arrayErrores = ((CodigoDescripcionType[])(results[2]));
            evento = ((CodigoDescripcionType)(results[3]));
            return ((ResultadoSimpleType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/informarCAEANoUtilizadoPtoVta", RequestElementName="informarCAEANoUtilizadoPtoVtaRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="informarCAEANoUtilizadoPtoVtaResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("resultado", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ResultadoSimpleType informarCAEANoUtilizadoPtoVta([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long CAEA, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] short numeroPuntoVenta, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out System.DateTime fechaProceso, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("informarCAEANoUtilizadoPtoVta", new object[] {
                        authRequest,
                        CAEA,
                        numeroPuntoVenta});
            fechaProceso = ((System.DateTime)(results[1]));
            arrayErrores = ((CodigoDescripcionType[])(results[2]));
            evento = ((CodigoDescripcionType)(results[3]));
            return ((ResultadoSimpleType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarPtosVtaCAEANoInformados", RequestElementName="consultarPtosVtaCAEANoInformadosRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarPtosVtaCAEANoInformadosResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayPuntosVenta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("puntoVenta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public PuntoVentaType[] consultarPtosVtaCAEANoInformados([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long CAEA, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarPtosVtaCAEANoInformados", new object[] {
                        authRequest,
                        CAEA});
            arrayErrores = ((CodigoDescripcionType[])(results[1]));
            evento = ((CodigoDescripcionType)(results[2]));
            return ((PuntoVentaType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarUltimoComprobanteAutorizado", RequestElementName="consultarUltimoComprobanteAutorizadoRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarUltimoComprobanteAutorizadoResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void consultarUltimoComprobanteAutorizado([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultaUltimoComprobanteAutorizadoRequestType consultaUltimoComprobanteAutorizadoRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out long numeroComprobante, [System.Xml.Serialization.XmlIgnoreAttribute()] out bool numeroComprobanteSpecified, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarUltimoComprobanteAutorizado", new object[] {
                        authRequest,
                        consultaUltimoComprobanteAutorizadoRequest});
            numeroComprobante = ((long)(results[0]));
            numeroComprobanteSpecified = ((bool)(results[1]));
            arrayErrores = ((CodigoDescripcionType[])(results[2]));
            evento = ((CodigoDescripcionType)(results[3]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarComprobante", RequestElementName="consultarComprobanteRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarComprobanteResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("comprobante", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ComprobanteType consultarComprobante([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultaComprobanteRequestType consultaComprobanteRequest, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayObservaciones, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarComprobante", new object[] {
                        authRequest,
                        consultaComprobanteRequest});
            arrayObservaciones = ((CodigoDescripcionType[])(results[1]));
            arrayErrores = ((CodigoDescripcionType[])(results[2]));
            evento = ((CodigoDescripcionType)(results[3]));
            return ((ComprobanteType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarCotizacionMoneda", RequestElementName="consultarCotizacionMonedaRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarCotizacionMonedaResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public void consultarCotizacionMoneda([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string codigoMoneda, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")] System.DateTime fechaCotizacion, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out decimal cotizacionMoneda, [System.Xml.Serialization.XmlIgnoreAttribute()] out bool cotizacionMonedaSpecified, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarCotizacionMoneda", new object[] {
                        authRequest,
                        codigoMoneda,
                        fechaCotizacion});
            cotizacionMoneda = ((decimal)(results[0]));
            cotizacionMonedaSpecified = ((bool)(results[1]));
            arrayErrores = ((CodigoDescripcionType[])(results[2]));
            evento = ((CodigoDescripcionType)(results[3]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarTiposComprobante", RequestElementName="consultarTiposComprobanteRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarTiposComprobanteResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayTiposComprobante", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] consultarTiposComprobante([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarTiposComprobante", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((CodigoDescripcionType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarTiposDocumento", RequestElementName="consultarTiposDocumentoRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarTiposDocumentoResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayTiposDocumento", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] consultarTiposDocumento([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarTiposDocumento", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((CodigoDescripcionType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarAlicuotasIVA", RequestElementName="consultarAlicuotasIVARequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarAlicuotasIVAResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayAlicuotasIVA", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] consultarAlicuotasIVA([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarAlicuotasIVA", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((CodigoDescripcionType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarCondicionesIVA", RequestElementName="consultarCondicionesIVARequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarCondicionesIVAResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayCondicionesIVA", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] consultarCondicionesIVA([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarCondicionesIVA", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((CodigoDescripcionType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarCondicionesIVAReceptor", RequestElementName="consultarCondicionesIVAReceptorRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarCondicionesIVAReceptorResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayCondicionesIVAReceptor", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] consultarCondicionesIVAReceptor([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultaCondicionesIVARequestType consultaCondicionesIVARequest, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarCondicionesIVAReceptor", new object[] {
                        authRequest,
                        consultaCondicionesIVARequest});
            arrayErrores = ((CodigoDescripcionType[])(results[1]));
            evento = ((CodigoDescripcionType)(results[2]));
            return ((CodigoDescripcionType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarUnidadesMedida", RequestElementName="consultarUnidadesMedidaRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarUnidadesMedidaResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayUnidadesMedida", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] consultarUnidadesMedida([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarUnidadesMedida", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((CodigoDescripcionType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarMonedas", RequestElementName="consultarMonedasRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarMonedasResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayMonedas", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionStringType[] consultarMonedas([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarMonedas", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((CodigoDescripcionStringType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarPuntosVenta", RequestElementName="consultarPuntosVentaRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarPuntosVentaResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayPuntosVenta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("puntoVenta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public PuntoVentaType[] consultarPuntosVenta([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarPuntosVenta", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((PuntoVentaType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarPuntosVentaCAE", RequestElementName="consultarPuntosVentaCAERequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarPuntosVentaCAEResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayPuntosVenta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("puntoVenta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public PuntoVentaType[] consultarPuntosVentaCAE([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarPuntosVentaCAE", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((PuntoVentaType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarPuntosVentaCAEA", RequestElementName="consultarPuntosVentaCAEARequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarPuntosVentaCAEAResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayPuntosVenta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("puntoVenta", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public PuntoVentaType[] consultarPuntosVentaCAEA([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarPuntosVentaCAEA", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((PuntoVentaType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarTiposTributo", RequestElementName="consultarTiposTributoRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarTiposTributoResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayTiposTributo", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] consultarTiposTributo([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarTiposTributo", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((CodigoDescripcionType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarTiposDatosAdicionales", RequestElementName="consultarTiposDatosAdicionalesRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarTiposDatosAdicionalesResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayTiposDatosAdicionales", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] consultarTiposDatosAdicionales([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarTiposDatosAdicionales", new object[] {
                        authRequest});
            evento = ((CodigoDescripcionType)(results[1]));
            return ((CodigoDescripcionType[])(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsmtxca.afip.gov.ar/service/consultarActividadesVigentes", RequestElementName="consultarActividadesVigentesRequest", RequestNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", ResponseElementName="consultarActividadesVigentesResponse", ResponseNamespace="http://impl.service.wsmtxca.afip.gov.ar/service/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlArrayAttribute("arrayActividades", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [return: System.Xml.Serialization.XmlArrayItemAttribute("actividad", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public ActividadVigenteType[] consultarActividadesVigentes([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] AuthRequestType authRequest, [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)] out CodigoDescripcionType[] arrayErrores, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] out CodigoDescripcionType evento) {
            object[] results = this.Invoke("consultarActividadesVigentes", new object[] {
                        authRequest});
            arrayErrores = ((CodigoDescripcionType[])(results[1]));
            evento = ((CodigoDescripcionType)(results[2]));
            return ((ActividadVigenteType[])(results[0]));
        }
    }
}
