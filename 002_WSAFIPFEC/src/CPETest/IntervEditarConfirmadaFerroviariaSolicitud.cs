namespace WSAFIPFEC.CPETest {
    using System;
    using System.Diagnostics;
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class IntervEditarConfirmadaFerroviariaSolicitud {
        
        private long cuitCorredorVentaPrimariaField;
        
        private bool cuitCorredorVentaPrimariaFieldSpecified;
        
        private long cuitCorredorVentaSecundariaField;

        private bool cuitCorredorVentaSecundariaFieldSpecified;

        private long cuitRemitenteComercialVentaPrimariaField;
        
        private bool cuitRemitenteComercialVentaPrimariaFieldSpecified;
        
        private long cuitRemitenteComercialVentaSecundariaField;

        private bool cuitRemitenteComercialVentaSecundariaFieldSpecified;

        private long cuitRemitenteComercialProductorField;

        private bool cuitRemitenteComercialProductorFieldSpecified;

        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitCorredorVentaPrimaria {
            get {
                return this.cuitCorredorVentaPrimariaField;
            }
            set {
                this.cuitCorredorVentaPrimariaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitCorredorVentaPrimariaSpecified {
            get {
                return this.cuitCorredorVentaPrimariaFieldSpecified;
            }
            set {
                this.cuitCorredorVentaPrimariaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitCorredorVentaSecundaria {
            get {
                return this.cuitCorredorVentaSecundariaField;
            }
            set {
                this.cuitCorredorVentaSecundariaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitCorredorVentaSecundariaSpecified {
            get {
                return this.cuitCorredorVentaSecundariaFieldSpecified;
            }
            set {
                this.cuitCorredorVentaSecundariaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercialVentaPrimaria {
            get {
                return this.cuitRemitenteComercialVentaPrimariaField;
            }
            set {
                this.cuitRemitenteComercialVentaPrimariaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialVentaPrimariaSpecified {
            get {
                return this.cuitRemitenteComercialVentaPrimariaFieldSpecified;
            }
            set {
                this.cuitRemitenteComercialVentaPrimariaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercialVentaSecundaria {
            get {
                return this.cuitRemitenteComercialVentaSecundariaField;
            }
            set {
                this.cuitRemitenteComercialVentaSecundariaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialVentaSecundariaSpecified {
            get {
                return this.cuitRemitenteComercialVentaSecundariaFieldSpecified;
            }
            set {
                this.cuitRemitenteComercialVentaSecundariaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercialProductor {
            get {
                return this.cuitRemitenteComercialProductorField;
            }
            set {
                this.cuitRemitenteComercialProductorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialProductorSpecified {
            get {
                return this.cuitRemitenteComercialProductorFieldSpecified;
            }
            set {
                this.cuitRemitenteComercialProductorFieldSpecified = value;
            }
        }
    }
}
