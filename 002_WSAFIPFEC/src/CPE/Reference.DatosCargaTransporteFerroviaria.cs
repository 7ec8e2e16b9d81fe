#pragma warning disable 1591

namespace WSAFIPFEC.CPE {
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DatosCargaFerroviariaRespuesta {
        
        private int codGranoField;
        
        private bool codGranoFieldSpecified;
        
        private int codDerivadoGranarioField;
        
        private bool codDerivadoGranarioFieldSpecified;
        
        private int cosechaField;
        
        private bool cosechaFieldSpecified;
        
        private int pesoBrutoField;
        
        private bool pesoBrutoFieldSpecified;
        
        private int pesoTaraField;
        
        private bool pesoTaraFieldSpecified;
        
        private int pesoBrutoDescargaField;
        
        private bool pesoBrutoDescargaFieldSpecified;
        
        private int pesoTaraDescargaField;
        
        private bool pesoTaraDescargaFieldSpecified;
        
        private int tipoEmbalajeField;
        
        private bool tipoEmbalajeFieldSpecified;
        
        private string otroEmbalajeField;
        
        private int unidadMedidaField;
        
        private bool unidadMedidaFieldSpecified;
        
        private long cantidadUnidadesField;
        
        private bool cantidadUnidadesFieldSpecified;
        
        private long kgLitroM3Field;
        
        private bool kgLitroM3FieldSpecified;
        
        private string loteField;
        
        private System.DateTime fechaLoteField;
        
        private bool fechaLoteFieldSpecified;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codGrano {
            get {
                return this.codGranoField;
            }
            set {
                this.codGranoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codGranoSpecified {
            get {
                return this.codGranoFieldSpecified;
            }
            set {
                this.codGranoFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codDerivadoGranario {
            get {
                return this.codDerivadoGranarioField;
            }
            set {
                this.codDerivadoGranarioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codDerivadoGranarioSpecified {
            get {
                return this.codDerivadoGranarioFieldSpecified;
            }
            set {
                this.codDerivadoGranarioFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int cosecha {
            get {
                return this.cosechaField;
            }
            set {
                this.cosechaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cosechaSpecified {
            get {
                return this.cosechaFieldSpecified;
            }
            set {
                this.cosechaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoBruto {
            get {
                return this.pesoBrutoField;
            }
            set {
                this.pesoBrutoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoBrutoSpecified {
            get {
                return this.pesoBrutoFieldSpecified;
            }
            set {
                this.pesoBrutoFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoTara {
            get {
                return this.pesoTaraField;
            }
            set {
                this.pesoTaraField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoTaraSpecified {
            get {
                return this.pesoTaraFieldSpecified;
            }
            set {
                this.pesoTaraFieldSpecified = value;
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
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoBrutoDescargaSpecified {
            get {
                return this.pesoBrutoDescargaFieldSpecified;
            }
            set {
                this.pesoBrutoDescargaFieldSpecified = value;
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
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoTaraDescargaSpecified {
            get {
                return this.pesoTaraDescargaFieldSpecified;
            }
            set {
                this.pesoTaraDescargaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int tipoEmbalaje {
            get {
                return this.tipoEmbalajeField;
            }
            set {
                this.tipoEmbalajeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool tipoEmbalajeSpecified {
            get {
                return this.tipoEmbalajeFieldSpecified;
            }
            set {
                this.tipoEmbalajeFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string otroEmbalaje {
            get {
                return this.otroEmbalajeField;
            }
            set {
                this.otroEmbalajeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int unidadMedida {
            get {
                return this.unidadMedidaField;
            }
            set {
                this.unidadMedidaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool unidadMedidaSpecified {
            get {
                return this.unidadMedidaFieldSpecified;
            }
            set {
                this.unidadMedidaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cantidadUnidades {
            get {
                return this.cantidadUnidadesField;
            }
            set {
                this.cantidadUnidadesField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cantidadUnidadesSpecified {
            get {
                return this.cantidadUnidadesFieldSpecified;
            }
            set {
                this.cantidadUnidadesFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long kgLitroM3 {
            get {
                return this.kgLitroM3Field;
            }
            set {
                this.kgLitroM3Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool kgLitroM3Specified {
            get {
                return this.kgLitroM3FieldSpecified;
            }
            set {
                this.kgLitroM3FieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string lote {
            get {
                return this.loteField;
            }
            set {
                this.loteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaLote {
            get {
                return this.fechaLoteField;
            }
            set {
                this.fechaLoteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaLoteSpecified {
            get {
                return this.fechaLoteFieldSpecified;
            }
            set {
                this.fechaLoteFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class TransporteFerroviariaRespuesta {
        
        private long cuitTransportistaField;
        
        private bool cuitTransportistaFieldSpecified;
        
        private long cuitTransportistaTramo2Field;
        
        private bool cuitTransportistaTramo2FieldSpecified;
        
        private long nroVagonField;
        
        private bool nroVagonFieldSpecified;
        
        private string[] nroPrecintoField;
        
        private long nroOperativoField;
        
        private bool nroOperativoFieldSpecified;
        
        private Ramal ramalField;
        
        private System.DateTime fechaHoraPartidaTrenField;
        
        private bool fechaHoraPartidaTrenFieldSpecified;
        
        private int kmRecorrerField;
        
        private bool kmRecorrerFieldSpecified;
        
        private long cuitPagadorFleteField;
        
        private bool cuitPagadorFleteFieldSpecified;
        
        private long cuitConductorField;
        
        private bool cuitConductorFieldSpecified;
        
        private long cuitConductorTramo2Field;
        
        private bool cuitConductorTramo2FieldSpecified;
        
        private long tarifaField;
        
        private bool tarifaFieldSpecified;
        
        private long cuitIntermediarioFleteField;
        
        private bool cuitIntermediarioFleteFieldSpecified;
        
        private bool mercaderiaFumigadaField;
        
        private bool mercaderiaFumigadaFieldSpecified;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTransportista {
            get {
                return this.cuitTransportistaField;
            }
            set {
                this.cuitTransportistaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTransportistaSpecified {
            get {
                return this.cuitTransportistaFieldSpecified;
            }
            set {
                this.cuitTransportistaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTransportistaTramo2 {
            get {
                return this.cuitTransportistaTramo2Field;
            }
            set {
                this.cuitTransportistaTramo2Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTransportistaTramo2Specified {
            get {
                return this.cuitTransportistaTramo2FieldSpecified;
            }
            set {
                this.cuitTransportistaTramo2FieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long nroVagon {
            get {
                return this.nroVagonField;
            }
            set {
                this.nroVagonField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool nroVagonSpecified {
            get {
                return this.nroVagonFieldSpecified;
            }
            set {
                this.nroVagonFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("nroPrecinto", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] nroPrecinto {
            get {
                return this.nroPrecintoField;
            }
            set {
                this.nroPrecintoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long nroOperativo {
            get {
                return this.nroOperativoField;
            }
            set {
                this.nroOperativoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool nroOperativoSpecified {
            get {
                return this.nroOperativoFieldSpecified;
            }
            set {
                this.nroOperativoFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public Ramal ramal {
            get {
                return this.ramalField;
            }
            set {
                this.ramalField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaHoraPartidaTren {
            get {
                return this.fechaHoraPartidaTrenField;
            }
            set {
                this.fechaHoraPartidaTrenField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaHoraPartidaTrenSpecified {
            get {
                return this.fechaHoraPartidaTrenFieldSpecified;
            }
            set {
                this.fechaHoraPartidaTrenFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int kmRecorrer {
            get {
                return this.kmRecorrerField;
            }
            set {
                this.kmRecorrerField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool kmRecorrerSpecified {
            get {
                return this.kmRecorrerFieldSpecified;
            }
            set {
                this.kmRecorrerFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitPagadorFlete {
            get {
                return this.cuitPagadorFleteField;
            }
            set {
                this.cuitPagadorFleteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitPagadorFleteSpecified {
            get {
                return this.cuitPagadorFleteFieldSpecified;
            }
            set {
                this.cuitPagadorFleteFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitConductor {
            get {
                return this.cuitConductorField;
            }
            set {
                this.cuitConductorField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitConductorSpecified {
            get {
                return this.cuitConductorFieldSpecified;
            }
            set {
                this.cuitConductorFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitConductorTramo2 {
            get {
                return this.cuitConductorTramo2Field;
            }
            set {
                this.cuitConductorTramo2Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitConductorTramo2Specified {
            get {
                return this.cuitConductorTramo2FieldSpecified;
            }
            set {
                this.cuitConductorTramo2FieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long tarifa {
            get {
                return this.tarifaField;
            }
            set {
                this.tarifaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool tarifaSpecified {
            get {
                return this.tarifaFieldSpecified;
            }
            set {
                this.tarifaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitIntermediarioFlete {
            get {
                return this.cuitIntermediarioFleteField;
            }
            set {
                this.cuitIntermediarioFleteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitIntermediarioFleteSpecified {
            get {
                return this.cuitIntermediarioFleteFieldSpecified;
            }
            set {
                this.cuitIntermediarioFleteFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public bool mercaderiaFumigada {
            get {
                return this.mercaderiaFumigadaField;
            }
            set {
                this.mercaderiaFumigadaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool mercaderiaFumigadaSpecified {
            get {
                return this.mercaderiaFumigadaFieldSpecified;
            }
            set {
                this.mercaderiaFumigadaFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class CabeceraFerroviariaDGSolicitud {
        
        private int sucursalField;
        
        private int nroOrdenField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int sucursal {
            get {
                return this.sucursalField;
            }
            set {
                this.sucursalField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int nroOrden {
            get {
                return this.nroOrdenField;
            }
            set {
                this.nroOrdenField = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class OrigenFerroviariaDGSolicitud {
        
        private bool esUsuarioIndustriaField;
        
        private int plantaField;
        
        private long cuitTitularPlantaField;
        
        private bool cuitTitularPlantaFieldSpecified;
        
        private DomicilioPUC domicilioOrigenField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public bool esUsuarioIndustria {
            get {
                return this.esUsuarioIndustriaField;
            }
            set {
                this.esUsuarioIndustriaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int planta {
            get {
                return this.plantaField;
            }
            set {
                this.plantaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTitularPlanta {
            get {
                return this.cuitTitularPlantaField;
            }
            set {
                this.cuitTitularPlantaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTitularPlantaSpecified {
            get {
                return this.cuitTitularPlantaFieldSpecified;
            }
            set {
                this.cuitTitularPlantaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DomicilioPUC domicilioOrigen {
            get {
                return this.domicilioOrigenField;
            }
            set {
                this.domicilioOrigenField = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DatosCargaFerroviariaDGSolicitud {
        
        private short codGranoField;
        
        private short codDerivadoGranarioField;
        
        private int pesoBrutoField;
        
        private int pesoTaraField;
        
        private short tipoEmbalajeField;
        
        private string otroEmbalajeField;
        
        private short unidadMedidaField;
        
        private long cantidadUnidadesField;
        
        private bool cantidadUnidadesFieldSpecified;
        
        private long kgLitroM3Field;
        
        private bool kgLitroM3FieldSpecified;
        
        private string loteField;
        
        private System.DateTime fechaLoteField;
        
        private bool fechaLoteFieldSpecified;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codGrano {
            get {
                return this.codGranoField;
            }
            set {
                this.codGranoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codDerivadoGranario {
            get {
                return this.codDerivadoGranarioField;
            }
            set {
                this.codDerivadoGranarioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoBruto {
            get {
                return this.pesoBrutoField;
            }
            set {
                this.pesoBrutoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoTara {
            get {
                return this.pesoTaraField;
            }
            set {
                this.pesoTaraField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short tipoEmbalaje {
            get {
                return this.tipoEmbalajeField;
            }
            set {
                this.tipoEmbalajeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string otroEmbalaje {
            get {
                return this.otroEmbalajeField;
            }
            set {
                this.otroEmbalajeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short unidadMedida {
            get {
                return this.unidadMedidaField;
            }
            set {
                this.unidadMedidaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cantidadUnidades {
            get {
                return this.cantidadUnidadesField;
            }
            set {
                this.cantidadUnidadesField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cantidadUnidadesSpecified {
            get {
                return this.cantidadUnidadesFieldSpecified;
            }
            set {
                this.cantidadUnidadesFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long kgLitroM3 {
            get {
                return this.kgLitroM3Field;
            }
            set {
                this.kgLitroM3Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool kgLitroM3Specified {
            get {
                return this.kgLitroM3FieldSpecified;
            }
            set {
                this.kgLitroM3FieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string lote {
            get {
                return this.loteField;
            }
            set {
                this.loteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaLote {
            get {
                return this.fechaLoteField;
            }
            set {
                this.fechaLoteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaLoteSpecified {
            get {
                return this.fechaLoteFieldSpecified;
            }
            set {
                this.fechaLoteFieldSpecified = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class TransporteFerroviariaDGSolicitud {
        
        private long cuitTransportistaField;
        
        private long cuitTransportistaTramo2Field;
        
        private bool cuitTransportistaTramo2FieldSpecified;
        
        private int nroVagonField;
        
        private string[] nroPrecintoField;
        
        private long nroOperativoField;
        
        private Ramal ramalField;
        
        private System.DateTime fechaHoraPartidaTrenField;
        
        private int kmRecorrerField;
        
        private long cuitConductorField;
        
        private bool cuitConductorFieldSpecified;
        
        private long cuitConductorTramo2Field;
        
        private bool cuitConductorTramo2FieldSpecified;
        
        private decimal tarifaField;
        
        private bool tarifaFieldSpecified;
        
        private long cuitPagadorFleteField;
        
        private long cuitIntermediarioFleteField;
        
        private bool cuitIntermediarioFleteFieldSpecified;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTransportista {
            get {
                return this.cuitTransportistaField;
            }
            set {
                this.cuitTransportistaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTransportistaTramo2 {
            get {
                return this.cuitTransportistaTramo2Field;
            }
            set {
                this.cuitTransportistaTramo2Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTransportistaTramo2Specified {
            get {
                return this.cuitTransportistaTramo2FieldSpecified;
            }
            set {
                this.cuitTransportistaTramo2FieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int nroVagon {
            get {
                return this.nroVagonField;
            }
            set {
                this.nroVagonField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("nroPrecinto", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] nroPrecinto {
            get {
                return this.nroPrecintoField;
            }
            set {
                this.nroPrecintoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long nroOperativo {
            get {
                return this.nroOperativoField;
            }
            set {
                this.nroOperativoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public Ramal ramal {
            get {
                return this.ramalField;
            }
            set {
                this.ramalField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaHoraPartidaTren {
            get {
                return this.fechaHoraPartidaTrenField;
            }
            set {
                this.fechaHoraPartidaTrenField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int kmRecorrer {
            get {
                return this.kmRecorrerField;
            }
            set {
                this.kmRecorrerField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitConductor {
            get {
                return this.cuitConductorField;
            }
            set {
                this.cuitConductorField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitConductorSpecified {
            get {
                return this.cuitConductorFieldSpecified;
            }
            set {
                this.cuitConductorFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitConductorTramo2 {
            get {
                return this.cuitConductorTramo2Field;
            }
            set {
                this.cuitConductorTramo2Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitConductorTramo2Specified {
            get {
                return this.cuitConductorTramo2FieldSpecified;
            }
            set {
                this.cuitConductorTramo2FieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal tarifa {
            get {
                return this.tarifaField;
            }
            set {
                this.tarifaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool tarifaSpecified {
            get {
                return this.tarifaFieldSpecified;
            }
            set {
                this.tarifaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitPagadorFlete {
            get {
                return this.cuitPagadorFleteField;
            }
            set {
                this.cuitPagadorFleteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitIntermediarioFlete {
            get {
                return this.cuitIntermediarioFleteField;
            }
            set {
                this.cuitIntermediarioFleteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitIntermediarioFleteSpecified {
            get {
                return this.cuitIntermediarioFleteFieldSpecified;
            }
            set {
                this.cuitIntermediarioFleteFieldSpecified = value;
            }
        }
    }
}

#pragma warning restore 1591
