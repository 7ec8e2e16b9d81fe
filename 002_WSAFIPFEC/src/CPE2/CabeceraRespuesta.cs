namespace WSAFIPFEC.CPE2 {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class CabeceraRespuesta {
        
        private int tipoCartaPorteField;
        
        private bool tipoCartaPorteFieldSpecified;
        
        private int sucursalField;
        
        private bool sucursalFieldSpecified;
        
        private long nroOrdenField;
        
        private bool nroOrdenFieldSpecified;
        
        private long nroCTGField;
        
        private bool nroCTGFieldSpecified;
        
        private System.DateTime fechaEmisionField;
        
        private bool fechaEmisionFieldSpecified;
        
        private string estadoField;
        
        private System.DateTime fechaInicioEstadoField;
        
        private bool fechaInicioEstadoFieldSpecified;
        
        private System.DateTime fechaVencimientoField;
        
        private bool fechaVencimientoFieldSpecified;
        
        private string observacionesField;
        
        private long anulacionMotivoField;
        
        private bool anulacionMotivoFieldSpecified;
        
        private string anulacionObservacionesField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int tipoCartaPorte {
            get {
                return this.tipoCartaPorteField;
            }
            set {
                this.tipoCartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool tipoCartaPorteSpecified {
            get {
                return this.tipoCartaPorteFieldSpecified;
            }
            set {
                this.tipoCartaPorteFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int sucursal {
            get {
                return this.sucursalField;
            }
            set {
                this.sucursalField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool sucursalSpecified {
            get {
                return this.sucursalFieldSpecified;
            }
            set {
                this.sucursalFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long nroOrden {
            get {
                return this.nroOrdenField;
            }
            set {
                this.nroOrdenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool nroOrdenSpecified {
            get {
                return this.nroOrdenFieldSpecified;
            }
            set {
                this.nroOrdenFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long nroCTG {
            get {
                return this.nroCTGField;
            }
            set {
                this.nroCTGField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool nroCTGSpecified {
            get {
                return this.nroCTGFieldSpecified;
            }
            set {
                this.nroCTGFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaEmision {
            get {
                return this.fechaEmisionField;
            }
            set {
                this.fechaEmisionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaEmisionSpecified {
            get {
                return this.fechaEmisionFieldSpecified;
            }
            set {
                this.fechaEmisionFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string estado {
            get {
                return this.estadoField;
            }
            set {
                this.estadoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaInicioEstado {
            get {
                return this.fechaInicioEstadoField;
            }
            set {
                this.fechaInicioEstadoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaInicioEstadoSpecified {
            get {
                return this.fechaInicioEstadoFieldSpecified;
            }
            set {
                this.fechaInicioEstadoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaVencimiento {
            get {
                return this.fechaVencimientoField;
            }
            set {
                this.fechaVencimientoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaVencimientoSpecified {
            get {
                return this.fechaVencimientoFieldSpecified;
            }
            set {
                this.fechaVencimientoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string observaciones {
            get {
                return this.observacionesField;
            }
            set {
                this.observacionesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long anulacionMotivo {
            get {
                return this.anulacionMotivoField;
            }
            set {
                this.anulacionMotivoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool anulacionMotivoSpecified {
            get {
                return this.anulacionMotivoFieldSpecified;
            }
            set {
                this.anulacionMotivoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string anulacionObservaciones {
            get {
                return this.anulacionObservacionesField;
            }
            set {
                this.anulacionObservacionesField = value;
            }
        }
    }
}
