// Client of the taxpayer registry service A13 (personaServiceA13) that the Visual Basic
// caller p13GetPersona creates as WSAFIPFEC.WSPADRON13.PersonaServiceA13 and no file held.
// It has the one operation that caller uses, getPersona, sent in the service namespace
// http://a13.soap.ws.server.puc.sr/ with the same parts as the registry's other services
// in the Visual Basic part (token, sign, cuitRepresentada, idPersona) and read back from
// the personaReturn element. The caller keeps the reply, writes it to a file and reads its
// elements by name (p13LeerPropiedad), so personaReturn keeps every element as it came.
namespace WSAFIPFEC.WSPADRON13 {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="PersonaServiceA13SoapBinding", Namespace="http://a13.soap.ws.server.puc.sr/")]
    public partial class PersonaServiceA13 : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        public PersonaServiceA13() {
            this.Url = global::WSAFIPFEC.Properties.Settings.Default.WSAFIPFEC_WSPADRON13_PersonaServiceA13;
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace="http://a13.soap.ws.server.puc.sr/", ResponseNamespace="http://a13.soap.ws.server.puc.sr/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElementAttribute("personaReturn", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public personaReturn getPersona([System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string token, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] string sign, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long cuitRepresentada, [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)] long idPersona) {
            object[] results = this.Invoke("getPersona", new object[] {
                        token,
                        sign,
                        cuitRepresentada,
                        idPersona});
            return ((personaReturn)(results[0]));
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://a13.soap.ws.server.puc.sr/")]
    public partial class personaReturn {
        
        private System.Xml.XmlElement[] anyField;
        
        [System.Xml.Serialization.XmlAnyElementAttribute()]
        public System.Xml.XmlElement[] Any {
            get {
                return this.anyField;
            }
            set {
                this.anyField = value;
            }
        }
    }
}
