namespace WSAFIPFEC.FECTest {
    using System.Xml.Serialization;


    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ar.gob.afip.wsfecred/FECredService/")]
    public partial class InfoSCAType {
        
        private System.DateTime fechaAceptacionFacturaField;

        private SiNoSimpleType informaCBUReceptorField;

        private string cBUReceptorField;

        private SiNoSimpleType cBUValidadaField;
        
        private bool cBUValidadaFieldSpecified;

        private System.DateTime fechaLecturaSCAField;
        
        private bool fechaLecturaSCAFieldSpecified;

        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime fechaAceptacionFactura {
            get {
                return this.fechaAceptacionFacturaField;
            }
            set {
                this.fechaAceptacionFacturaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public SiNoSimpleType informaCBUReceptor {
            get {
                return this.informaCBUReceptorField;
            }
            set {
                this.informaCBUReceptorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CBUReceptor {
            get {
                return this.cBUReceptorField;
            }
            set {
                this.cBUReceptorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public SiNoSimpleType CBUValidada {
            get {
                return this.cBUValidadaField;
            }
            set {
                this.cBUValidadaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool CBUValidadaSpecified {
            get {
                return this.cBUValidadaFieldSpecified;
            }
            set {
                this.cBUValidadaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaLecturaSCA {
            get {
                return this.fechaLecturaSCAField;
            }
            set {
                this.fechaLecturaSCAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaLecturaSCASpecified {
            get {
                return this.fechaLecturaSCAFieldSpecified;
            }
            set {
                this.fechaLecturaSCAFieldSpecified = value;
            }
        }
    }
}
