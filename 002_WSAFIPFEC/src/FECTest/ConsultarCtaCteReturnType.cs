namespace WSAFIPFEC.FECTest {
    using System.Xml.Serialization;


    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ar.gob.afip.wsfecred/FECredService/")]
    public partial class ConsultarCtaCteReturnType {
        
        private CuentaCorrienteType ctaCteField;
        
        private CodigoDescripcionType eventoField;
        
        private CodigoDescripcionType[] arrayObservacionesField;
        
        private CodigoDescripcionType[] arrayErroresField;
        
        private CodigoDescripcionStringType[] arrayErroresFormatoField;

        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CuentaCorrienteType ctaCte {
            get {
                return this.ctaCteField;
            }
            set {
                this.ctaCteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CodigoDescripcionType evento {
            get {
                return this.eventoField;
            }
            set {
                this.eventoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] arrayObservaciones {
            get {
                return this.arrayObservacionesField;
            }
            set {
                this.arrayObservacionesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionType[] arrayErrores {
            get {
                return this.arrayErroresField;
            }
            set {
                this.arrayErroresField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcionStringType[] arrayErroresFormato {
            get {
                return this.arrayErroresFormatoField;
            }
            set {
                this.arrayErroresFormatoField = value;
            }
        }
    }
}
