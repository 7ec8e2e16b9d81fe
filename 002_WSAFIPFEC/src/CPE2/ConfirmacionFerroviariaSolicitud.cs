namespace WSAFIPFEC.CPE2 {
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class ConfirmacionFerroviariaSolicitud {
        
        private long cuitSolicitanteField;
        
        private CartaPorte cartaPorteField;
        
        private IntervConfirmacionFerroviariaSolicitud intervinientesField;
        
        private DestinatarioSolicitud destinatarioField;
        
        private int pesoBrutoDescargaField;
        
        private int pesoTaraDescargaField;
        
        private Ramal ramalDescargaField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervConfirmacionFerroviariaSolicitud intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinatarioSolicitud destinatario {
            get {
                return this.destinatarioField;
            }
            set {
                this.destinatarioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoBrutoDescarga {
            get {
                return this.pesoBrutoDescargaField;
            }
            set {
                this.pesoBrutoDescargaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoTaraDescarga {
            get {
                return this.pesoTaraDescargaField;
            }
            set {
                this.pesoTaraDescargaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public Ramal ramalDescarga {
            get {
                return this.ramalDescargaField;
            }
            set {
                this.ramalDescargaField = value;
            }
        }
    }
}
