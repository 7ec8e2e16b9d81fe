namespace WSAFIPFEC.sri {
    using System.Diagnostics;
    using System.Xml.Serialization;
    using System;
    using System.Web.Services.Protocols;
    using System.Xml.Schema;
    using System.ComponentModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://www.afip.gob.ar/sire/c2005/", IsNullable=false)]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://www.afip.gob.ar/sire/c2005/")]
    public partial class HeaderInfo : SoapHeader {
        
        private string ambienteField;

        private System.Nullable<System.DateTime> fechaField;

        private string vCoreField;

        private string v2005Field;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=true)]
        public string ambiente {
            get {
                return this.ambienteField;
            }
            set {
                this.ambienteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=true)]
        public System.Nullable<System.DateTime> fecha {
            get {
                return this.fechaField;
            }
            set {
                this.fechaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=true)]
        public string vCore {
            get {
                return this.vCoreField;
            }
            set {
                this.vCoreField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=true)]
        public string v2005 {
            get {
                return this.v2005Field;
            }
            set {
                this.v2005Field = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.afip.gob.ar/sire/c2005/")]
    public partial class certificadoAnulacion {
        
        private int versionField;

        private string codigoTrazabilidadField;

        private int impuestoField;

        private string numeroCertificadoField;

        private int motivoAnulacionField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int version {
            get {
                return this.versionField;
            }
            set {
                this.versionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string codigoTrazabilidad {
            get {
                return this.codigoTrazabilidadField;
            }
            set {
                this.codigoTrazabilidadField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int impuesto {
            get {
                return this.impuestoField;
            }
            set {
                this.impuestoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string numeroCertificado {
            get {
                return this.numeroCertificadoField;
            }
            set {
                this.numeroCertificadoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int motivoAnulacion {
            get {
                return this.motivoAnulacionField;
            }
            set {
                this.motivoAnulacionField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.afip.gob.ar/sire/c2005/")]
    public partial class certificado {
        
        private int versionField;

        private string codigoTrazabilidadField;

        private int impuestoField;

        private int regimenField;

        private System.DateTime fechaRetencionField;

        private int condicionField;

        private bool condicionFieldSpecified;

        private bool imposibilidadRetencionField;

        private string motivoNoRetencionField;

        private double importeRetencionField;

        private double importeBaseCalculoField;

        private bool regimenExclusionField;

        private double porcentajeExclusionField;

        private bool porcentajeExclusionFieldSpecified;

        private System.DateTime fechaPublicacionField;

        private bool fechaPublicacionFieldSpecified;

        private int tipoComprobanteField;

        private System.DateTime fechaComprobanteField;

        private string numeroComprobanteField;

        private string coeField;

        private string coeOriginalField;

        private string caeField;

        private double importeComprobanteField;

        private string motivoEmisionNotaCreditoField;

        private long cuitRetenidoField;

        private string numeroCertificadoOriginalField;

        private System.DateTime fechaRetencionCertificadoOriginalField;

        private bool fechaRetencionCertificadoOriginalFieldSpecified;

        private double importeCertificadoOriginalField;

        private bool importeCertificadoOriginalFieldSpecified;

        private int motivoAnulacionField;

        private bool motivoAnulacionFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int version {
            get {
                return this.versionField;
            }
            set {
                this.versionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string codigoTrazabilidad {
            get {
                return this.codigoTrazabilidadField;
            }
            set {
                this.codigoTrazabilidadField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int impuesto {
            get {
                return this.impuestoField;
            }
            set {
                this.impuestoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int regimen {
            get {
                return this.regimenField;
            }
            set {
                this.regimenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaRetencion {
            get {
                return this.fechaRetencionField;
            }
            set {
                this.fechaRetencionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int condicion {
            get {
                return this.condicionField;
            }
            set {
                this.condicionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool condicionSpecified {
            get {
                return this.condicionFieldSpecified;
            }
            set {
                this.condicionFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public bool imposibilidadRetencion {
            get {
                return this.imposibilidadRetencionField;
            }
            set {
                this.imposibilidadRetencionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string motivoNoRetencion {
            get {
                return this.motivoNoRetencionField;
            }
            set {
                this.motivoNoRetencionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public double importeRetencion {
            get {
                return this.importeRetencionField;
            }
            set {
                this.importeRetencionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public double importeBaseCalculo {
            get {
                return this.importeBaseCalculoField;
            }
            set {
                this.importeBaseCalculoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public bool regimenExclusion {
            get {
                return this.regimenExclusionField;
            }
            set {
                this.regimenExclusionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public double porcentajeExclusion {
            get {
                return this.porcentajeExclusionField;
            }
            set {
                this.porcentajeExclusionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool porcentajeExclusionSpecified {
            get {
                return this.porcentajeExclusionFieldSpecified;
            }
            set {
                this.porcentajeExclusionFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaPublicacion {
            get {
                return this.fechaPublicacionField;
            }
            set {
                this.fechaPublicacionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaPublicacionSpecified {
            get {
                return this.fechaPublicacionFieldSpecified;
            }
            set {
                this.fechaPublicacionFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int tipoComprobante {
            get {
                return this.tipoComprobanteField;
            }
            set {
                this.tipoComprobanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaComprobante {
            get {
                return this.fechaComprobanteField;
            }
            set {
                this.fechaComprobanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string numeroComprobante {
            get {
                return this.numeroComprobanteField;
            }
            set {
                this.numeroComprobanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string coe {
            get {
                return this.coeField;
            }
            set {
                this.coeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string coeOriginal {
            get {
                return this.coeOriginalField;
            }
            set {
                this.coeOriginalField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cae {
            get {
                return this.caeField;
            }
            set {
                this.caeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public double importeComprobante {
            get {
                return this.importeComprobanteField;
            }
            set {
                this.importeComprobanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string motivoEmisionNotaCredito {
            get {
                return this.motivoEmisionNotaCreditoField;
            }
            set {
                this.motivoEmisionNotaCreditoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRetenido {
            get {
                return this.cuitRetenidoField;
            }
            set {
                this.cuitRetenidoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string numeroCertificadoOriginal {
            get {
                return this.numeroCertificadoOriginalField;
            }
            set {
                this.numeroCertificadoOriginalField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaRetencionCertificadoOriginal {
            get {
                return this.fechaRetencionCertificadoOriginalField;
            }
            set {
                this.fechaRetencionCertificadoOriginalField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaRetencionCertificadoOriginalSpecified {
            get {
                return this.fechaRetencionCertificadoOriginalFieldSpecified;
            }
            set {
                this.fechaRetencionCertificadoOriginalFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public double importeCertificadoOriginal {
            get {
                return this.importeCertificadoOriginalField;
            }
            set {
                this.importeCertificadoOriginalField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool importeCertificadoOriginalSpecified {
            get {
                return this.importeCertificadoOriginalFieldSpecified;
            }
            set {
                this.importeCertificadoOriginalFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int motivoAnulacion {
            get {
                return this.motivoAnulacionField;
            }
            set {
                this.motivoAnulacionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool motivoAnulacionSpecified {
            get {
                return this.motivoAnulacionFieldSpecified;
            }
            set {
                this.motivoAnulacionFieldSpecified = value;
            }
        }
    }
}
