namespace WSAFIPFEC.FECTest {
    using System.Xml.Serialization;


    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ar.gob.afip.wsfecred/FECredService/")]
    public partial class MotivoRechazoType {
        
        private short codMotivoField;
        
        private string descMotivoField;
        
        private string justificacionField;

        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codMotivo {
            get {
                return this.codMotivoField;
            }
            set {
                this.codMotivoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string descMotivo {
            get {
                return this.descMotivoField;
            }
            set {
                this.descMotivoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string justificacion {
            get {
                return this.justificacionField;
            }
            set {
                this.justificacionField = value;
            }
        }
    }
}
