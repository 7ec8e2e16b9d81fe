// Client of the trust registry service (sire, c2005) that the Visual Basic callers create
// as WSAFIPFEC.sri.C2005SoapService and no file held. It carries the two operations those
// callers use, emitir and anular, each sending the access ticket, the CUIT, the
// certificate of this folder and the security code, and returning the service's answer
// as text. The reply header is read into HeaderInfoValue (HeaderInfo, this folder), and
// ultimoxmlrecibido holds the raw reply that the callers' SOAP extension stores there.
namespace WSAFIPFEC.sri {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="C2005SoapServiceSoapBinding", Namespace="http://www.afip.gob.ar/sire/c2005/")]
    public partial class C2005SoapService : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private string xmimensaje;
        
        private HeaderInfo headerInfoValueField;
        
        public C2005SoapService() {
            this.Url = global::WSAFIPFEC.Properties.Settings.Default.WSAFIPFEC_sri_C2005SoapService;
        }
        
        public string ultimoxmlrecibido {
            get {
                return this.xmimensaje;
            }
            set {
                this.xmimensaje = value;
            }
        }
        
        public HeaderInfo HeaderInfoValue {
            get {
                return this.headerInfoValueField;
            }
            set {
                this.headerInfoValueField = value;
            }
        }
        
        [System.Web.Services.Protocols.SoapHeaderAttribute("HeaderInfoValue", Direction=System.Web.Services.Protocols.SoapHeaderDirection.Out)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="http://www.afip.gob.ar/sire/c2005/", ResponseNamespace="http://www.afip.gob.ar/sire/c2005/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string emitir([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string token, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string sign, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long cuit, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] certificado certificado, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string codigoSeguridad) {
            object[] results = this.Invoke("emitir", new object[] {
                        token,
                        sign,
                        cuit,
                        certificado,
                        codigoSeguridad});
            return ((string)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapHeaderAttribute("HeaderInfoValue", Direction=System.Web.Services.Protocols.SoapHeaderDirection.Out)]
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="http://www.afip.gob.ar/sire/c2005/", ResponseNamespace="http://www.afip.gob.ar/sire/c2005/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("return", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string anular([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string token, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string sign, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long cuit, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] certificadoAnulacion certificadoAnulacion, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string codigoSeguridad) {
            object[] results = this.Invoke("anular", new object[] {
                        token,
                        sign,
                        cuit,
                        certificadoAnulacion,
                        codigoSeguridad});
            return ((string)(results[0]));
        }
    }
}
