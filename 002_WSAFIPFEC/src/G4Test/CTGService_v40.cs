// Client of the grain transport code service v4 (CTGService_v4.0) for test mode: the
// class the Visual Basic callers create as WSAFIPFEC.G4Test.CTGService_v40 and no file
// held. It carries the operations those callers use, with the request and reply
// elements that the same service's client in the Visual Basic part (g4AFIP) declares.
namespace WSAFIPFEC.G4Test {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="CTGServiceBinding", Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class CTGService_v40 : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        public CTGService_v40() {
            this.Url = global::WSAFIPFEC.Properties.Settings.Default.WSAFIPFEC_G4Test_CTGService_v40;
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/anularCTG", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public operacionCTGReturnType anularCTG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] anularCTGRequestType request) {
            object[] results = this.Invoke("anularCTG", new object[] {
                        request});
            return ((operacionCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/confirmarArribo", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public operacionCTGReturnType confirmarArribo([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] confirmarArriboRequestType request) {
            object[] results = this.Invoke("confirmarArribo", new object[] {
                        request});
            return ((operacionCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/confirmarDefinitivo", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public confirmarDefinitivoReturnType confirmarDefinitivo([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] confirmarDefinitivoRequestType request) {
            object[] results = this.Invoke("confirmarDefinitivo", new object[] {
                        request});
            return ((confirmarDefinitivoReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarConstanciaCTGPDF", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarConstanciaCTGPDFReturnType consultarConstanciaCTGPDF([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarConstanciaCTGPDFRequestType request) {
            object[] results = this.Invoke("consultarConstanciaCTGPDF", new object[] {
                        request});
            return ((consultarConstanciaCTGPDFReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCosechas", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarCosechasReturnType consultarCosechas([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarCosechasRequestType request) {
            object[] results = this.Invoke("consultarCosechas", new object[] {
                        request});
            return ((consultarCosechasReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCTG", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarCTGReturnType consultarCTG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarCTGRequestType request) {
            object[] results = this.Invoke("consultarCTG", new object[] {
                        request});
            return ((consultarCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCTGActivosPorPatente", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarCTGActivosPorPatenteReturnType consultarCTGActivosPorPatente([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarCTGActivosPorPatenteRequestType request) {
            object[] results = this.Invoke("consultarCTGActivosPorPatente", new object[] {
                        request});
            return ((consultarCTGActivosPorPatenteReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCTGExcel", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarCTGExcelReturnType consultarCTGExcel([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarCTGRequestType request) {
            object[] results = this.Invoke("consultarCTGExcel", new object[] {
                        request});
            return ((consultarCTGExcelReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarCTGRechazados", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarCTGRechazadosReturnType consultarCTGRechazados([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarCTGRechazadosRequestType request) {
            object[] results = this.Invoke("consultarCTGRechazados", new object[] {
                        request});
            return ((consultarCTGRechazadosReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarDetalleCTG", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarDetalleCTGReturnType consultarDetalleCTG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarDetalleCTGRequestType request) {
            object[] results = this.Invoke("consultarDetalleCTG", new object[] {
                        request});
            return ((consultarDetalleCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarEspecies", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarEspeciesReturnType consultarEspecies([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarEspeciesRequestType request) {
            object[] results = this.Invoke("consultarEspecies", new object[] {
                        request});
            return ((consultarEspeciesReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarEstablecimientos", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarEstablecimientosReturnType consultarEstablecimientos([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarEstablecimientosRequestType request) {
            object[] results = this.Invoke("consultarEstablecimientos", new object[] {
                        request});
            return ((consultarEstablecimientosReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarLocalidadesPorProvincia", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarLocalidadesPorProvinciaReturnType consultarLocalidadesPorProvincia([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarLocalidadesPorProvinciaRequestType request) {
            object[] results = this.Invoke("consultarLocalidadesPorProvincia", new object[] {
                        request});
            return ((consultarLocalidadesPorProvinciaReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/consultarProvincias", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("consultarProvinciasResponse", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarProvinciasReturnType consultarProvincias([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] consultarProvinciasRequestType request) {
            object[] results = this.Invoke("consultarProvincias", new object[] {
                        request});
            return ((consultarProvinciasReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/CTGsPendientesResolucion", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CTGsPendientesResolucionReturnType CTGsPendientesResolucion([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] ctgsPendientesResolucionRequestType request) {
            object[] results = this.Invoke("CTGsPendientesResolucion", new object[] {
                        request});
            return ((CTGsPendientesResolucionReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/cambiarDestinoDestinatarioCTGRechazado", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public operacionCTGReturnType cambiarDestinoDestinatarioCTGRechazado([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] cambiarDestinoDestinatarioCTGRechazadoRequestType request) {
            object[] results = this.Invoke("cambiarDestinoDestinatarioCTGRechazado", new object[] {
                        request});
            return ((operacionCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/desviarCTGAOtroDestino", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public operacionCTGReturnType desviarCTGAOtroDestino([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] desviarCTGAOtroDestinoRequestType request) {
            object[] results = this.Invoke("desviarCTGAOtroDestino", new object[] {
                        request});
            return ((operacionCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/desviarCTGAOtroEstablecimiento", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public operacionCTGReturnType desviarCTGAOtroEstablecimiento([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] desviarCTGAOtroEstablecimientoRequestType request) {
            object[] results = this.Invoke("desviarCTGAOtroEstablecimiento", new object[] {
                        request});
            return ((operacionCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/dummy", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Bare)]
        [return: System.Xml.Serialization.XmlElementAttribute("dummyResponse", Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
        public dummyResponseType dummy() {
            object[] results = this.Invoke("dummy", new object[0]);
            return ((dummyResponseType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/rechazarCTG", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public operacionCTGReturnType rechazarCTG([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] rechazarCTGRequestType request) {
            object[] results = this.Invoke("rechazarCTG", new object[] {
                        request});
            return ((operacionCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/regresarAOrigenCTGRechazado", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public operacionCTGReturnType regresarAOrigenCTGRechazado([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] regresarAOrigenCTGRechazadoRequestType request) {
            object[] results = this.Invoke("regresarAOrigenCTGRechazado", new object[] {
                        request});
            return ((operacionCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/solicitarCTGDatoPendiente", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public solicitarCTGReturnType solicitarCTGDatoPendiente([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] solicitarCTGDatoPendienteRequestType request) {
            object[] results = this.Invoke("solicitarCTGDatoPendiente", new object[] {
                        request});
            return ((solicitarCTGReturnType)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/solicitarCTGInicial", RequestNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", ResponseNamespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("response", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public solicitarCTGReturnType solicitarCTGInicial([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] solicitarCTGInicialRequestType request) {
            object[] results = this.Invoke("solicitarCTGInicial", new object[] {
                        request});
            return ((solicitarCTGReturnType)(results[0]));
        }
    }
}
