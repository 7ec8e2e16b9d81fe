namespace WSAFIPFEC.CPE2 {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DetalleAutomotorRespuesta {
        
        private CabeceraRespuesta cabeceraField;
        
        private OrigenAutomotorRespuesta origenField;
        
        private bool correspondeRetiroProductorField;
        
        private bool correspondeRetiroProductorFieldSpecified;
        
        private RetiroProductorRespuesta retiroProductorField;
        
        private IntervinientesAutomotorRespuesta intervinientesField;
        
        private DatosCargaAutomotorRespuesta datosCargaField;
        
        private DestinoRespuesta destinoField;
        
        private DestinatarioRespuesta destinatarioField;
        
        private TransporteAutomotorRespuesta transporteField;
        
        private byte[] pdfField;
        
        private CodigoDescripcion[] erroresField;
        
        private Metadata metadataField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CabeceraRespuesta cabecera {
            get {
                return this.cabeceraField;
            }
            set {
                this.cabeceraField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public OrigenAutomotorRespuesta origen {
            get {
                return this.origenField;
            }
            set {
                this.origenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public bool correspondeRetiroProductor {
            get {
                return this.correspondeRetiroProductorField;
            }
            set {
                this.correspondeRetiroProductorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool correspondeRetiroProductorSpecified {
            get {
                return this.correspondeRetiroProductorFieldSpecified;
            }
            set {
                this.correspondeRetiroProductorFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public RetiroProductorRespuesta retiroProductor {
            get {
                return this.retiroProductorField;
            }
            set {
                this.retiroProductorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervinientesAutomotorRespuesta intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatosCargaAutomotorRespuesta datosCarga {
            get {
                return this.datosCargaField;
            }
            set {
                this.datosCargaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinoRespuesta destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinatarioRespuesta destinatario {
            get {
                return this.destinatarioField;
            }
            set {
                this.destinatarioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public TransporteAutomotorRespuesta transporte {
            get {
                return this.transporteField;
            }
            set {
                this.transporteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="base64Binary")]
        public byte[] pdf {
            get {
                return this.pdfField;
            }
            set {
                this.pdfField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CodigoDescripcion[] errores {
            get {
                return this.erroresField;
            }
            set {
                this.erroresField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public Metadata metadata {
            get {
                return this.metadataField;
            }
            set {
                this.metadataField = value;
            }
        }
    }
}
