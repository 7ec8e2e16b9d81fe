namespace WSAFIPFEC.FECTest {
    using System.Xml.Serialization;


    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ar.gob.afip.wsfecred/FECredService/")]
    public partial class ItemType {
        
        private int ordenField;

        private int unidadesMtxField;
        
        private bool unidadesMtxFieldSpecified;

        private string codigoMtxField;
        
        private string codigoField;
        
        private string descripcionField;
        
        private string codNomMercosurField;

        private decimal cantidadField;
        
        private bool cantidadFieldSpecified;

        private short codigoUnidadMedidaField;
        
        private bool codigoUnidadMedidaFieldSpecified;

        private decimal precioUnitarioField;
        
        private bool precioUnitarioFieldSpecified;

        private decimal importeBonificacionField;
        
        private bool importeBonificacionFieldSpecified;

        private short codigoCondicionIVAField;
        
        private decimal importeIVAField;
        
        private bool importeIVAFieldSpecified;
        
        private decimal importeItemField;

        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int orden {
            get {
                return this.ordenField;
            }
            set {
                this.ordenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int unidadesMtx {
            get {
                return this.unidadesMtxField;
            }
            set {
                this.unidadesMtxField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool unidadesMtxSpecified {
            get {
                return this.unidadesMtxFieldSpecified;
            }
            set {
                this.unidadesMtxFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string codigoMtx {
            get {
                return this.codigoMtxField;
            }
            set {
                this.codigoMtxField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string codigo {
            get {
                return this.codigoField;
            }
            set {
                this.codigoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string descripcion {
            get {
                return this.descripcionField;
            }
            set {
                this.descripcionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string codNomMercosur {
            get {
                return this.codNomMercosurField;
            }
            set {
                this.codNomMercosurField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal cantidad {
            get {
                return this.cantidadField;
            }
            set {
                this.cantidadField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cantidadSpecified {
            get {
                return this.cantidadFieldSpecified;
            }
            set {
                this.cantidadFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codigoUnidadMedida {
            get {
                return this.codigoUnidadMedidaField;
            }
            set {
                this.codigoUnidadMedidaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codigoUnidadMedidaSpecified {
            get {
                return this.codigoUnidadMedidaFieldSpecified;
            }
            set {
                this.codigoUnidadMedidaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal precioUnitario {
            get {
                return this.precioUnitarioField;
            }
            set {
                this.precioUnitarioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool precioUnitarioSpecified {
            get {
                return this.precioUnitarioFieldSpecified;
            }
            set {
                this.precioUnitarioFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal importeBonificacion {
            get {
                return this.importeBonificacionField;
            }
            set {
                this.importeBonificacionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool importeBonificacionSpecified {
            get {
                return this.importeBonificacionFieldSpecified;
            }
            set {
                this.importeBonificacionFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codigoCondicionIVA {
            get {
                return this.codigoCondicionIVAField;
            }
            set {
                this.codigoCondicionIVAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal importeIVA {
            get {
                return this.importeIVAField;
            }
            set {
                this.importeIVAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool importeIVASpecified {
            get {
                return this.importeIVAFieldSpecified;
            }
            set {
                this.importeIVAFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal importeItem {
            get {
                return this.importeItemField;
            }
            set {
                this.importeItemField = value;
            }
        }
    }
}
