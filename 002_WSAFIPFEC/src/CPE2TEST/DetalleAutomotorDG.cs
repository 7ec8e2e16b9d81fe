namespace WSAFIPFEC.CPE2TEST {
    using System;
    using System.Web.Services;
    using System.Diagnostics;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    using System.ComponentModel;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DatosCargaAutomotorDGRespuesta {
        
        private short codGranoField;
        
        private bool codGranoFieldSpecified;
        
        private short codDerivadoGranarioField;
        
        private bool codDerivadoGranarioFieldSpecified;
        
        private int pesoBrutoField;
        
        private bool pesoBrutoFieldSpecified;
        
        private int pesoTaraField;
        
        private bool pesoTaraFieldSpecified;
        
        private int pesoBrutoDescargaField;
        
        private bool pesoBrutoDescargaFieldSpecified;
        
        private int pesoTaraDescargaField;
        
        private bool pesoTaraDescargaFieldSpecified;
        
        private short tipoEmbalajeField;
        
        private bool tipoEmbalajeFieldSpecified;
        
        private string otroEmbalajeField;
        
        private short unidadMedidaField;
        
        private bool unidadMedidaFieldSpecified;
        
        private int cantidadUnidadesField;
        
        private bool cantidadUnidadesFieldSpecified;
        
        private int kgLitroM3Field;
        
        private bool kgLitroM3FieldSpecified;
        
        private string loteField;
        
        private System.DateTime fechaLoteField;
        
        private bool fechaLoteFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codGrano {
            get {
                return this.codGranoField;
            }
            set {
                this.codGranoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codGranoSpecified {
            get {
                return this.codGranoFieldSpecified;
            }
            set {
                this.codGranoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codDerivadoGranario {
            get {
                return this.codDerivadoGranarioField;
            }
            set {
                this.codDerivadoGranarioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codDerivadoGranarioSpecified {
            get {
                return this.codDerivadoGranarioFieldSpecified;
            }
            set {
                this.codDerivadoGranarioFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoBruto {
            get {
                return this.pesoBrutoField;
            }
            set {
                this.pesoBrutoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoBrutoSpecified {
            get {
                return this.pesoBrutoFieldSpecified;
            }
            set {
                this.pesoBrutoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoTara {
            get {
                return this.pesoTaraField;
            }
            set {
                this.pesoTaraField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoTaraSpecified {
            get {
                return this.pesoTaraFieldSpecified;
            }
            set {
                this.pesoTaraFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoBrutoDescarga {
            get {
                return this.pesoBrutoDescargaField;
            }
            set {
                this.pesoBrutoDescargaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoBrutoDescargaSpecified {
            get {
                return this.pesoBrutoDescargaFieldSpecified;
            }
            set {
                this.pesoBrutoDescargaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoTaraDescarga {
            get {
                return this.pesoTaraDescargaField;
            }
            set {
                this.pesoTaraDescargaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoTaraDescargaSpecified {
            get {
                return this.pesoTaraDescargaFieldSpecified;
            }
            set {
                this.pesoTaraDescargaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short tipoEmbalaje {
            get {
                return this.tipoEmbalajeField;
            }
            set {
                this.tipoEmbalajeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool tipoEmbalajeSpecified {
            get {
                return this.tipoEmbalajeFieldSpecified;
            }
            set {
                this.tipoEmbalajeFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string otroEmbalaje {
            get {
                return this.otroEmbalajeField;
            }
            set {
                this.otroEmbalajeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short unidadMedida {
            get {
                return this.unidadMedidaField;
            }
            set {
                this.unidadMedidaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool unidadMedidaSpecified {
            get {
                return this.unidadMedidaFieldSpecified;
            }
            set {
                this.unidadMedidaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int cantidadUnidades {
            get {
                return this.cantidadUnidadesField;
            }
            set {
                this.cantidadUnidadesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cantidadUnidadesSpecified {
            get {
                return this.cantidadUnidadesFieldSpecified;
            }
            set {
                this.cantidadUnidadesFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int kgLitroM3 {
            get {
                return this.kgLitroM3Field;
            }
            set {
                this.kgLitroM3Field = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool kgLitroM3Specified {
            get {
                return this.kgLitroM3FieldSpecified;
            }
            set {
                this.kgLitroM3FieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string lote {
            get {
                return this.loteField;
            }
            set {
                this.loteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaLote {
            get {
                return this.fechaLoteField;
            }
            set {
                this.fechaLoteField = value;
            }
        }
        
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class TransporteAutomotorDGRespuesta {
        
        private long cuitTransportistaField;
        
        private string[] dominioField;
        
        private System.DateTime fechaHoraPartidaField;
        
        private int kmRecorrerField;
        
        private long cuitChoferField;
        
        private decimal tarifaField;
        
        private bool tarifaFieldSpecified;
        
        private decimal tarifaReferenciaField;
        
        private bool tarifaReferenciaFieldSpecified;
        
        private long cuitPagadorFleteField;
        
        private bool cuitPagadorFleteFieldSpecified;
        
        private long cuitIntermediarioFleteField;
        
        private bool cuitIntermediarioFleteFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTransportista {
            get {
                return this.cuitTransportistaField;
            }
            set {
                this.cuitTransportistaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("dominio", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] dominio {
            get {
                return this.dominioField;
            }
            set {
                this.dominioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaHoraPartida {
            get {
                return this.fechaHoraPartidaField;
            }
            set {
                this.fechaHoraPartidaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int kmRecorrer {
            get {
                return this.kmRecorrerField;
            }
            set {
                this.kmRecorrerField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitChofer {
            get {
                return this.cuitChoferField;
            }
            set {
                this.cuitChoferField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal tarifa {
            get {
                return this.tarifaField;
            }
            set {
                this.tarifaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool tarifaSpecified {
            get {
                return this.tarifaFieldSpecified;
            }
            set {
                this.tarifaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal tarifaReferencia {
            get {
                return this.tarifaReferenciaField;
            }
            set {
                this.tarifaReferenciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool tarifaReferenciaSpecified {
            get {
                return this.tarifaReferenciaFieldSpecified;
            }
            set {
                this.tarifaReferenciaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitPagadorFlete {
            get {
                return this.cuitPagadorFleteField;
            }
            set {
                this.cuitPagadorFleteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitPagadorFleteSpecified {
            get {
                return this.cuitPagadorFleteFieldSpecified;
            }
            set {
                this.cuitPagadorFleteFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitIntermediarioFlete {
            get {
                return this.cuitIntermediarioFleteField;
            }
            set {
                this.cuitIntermediarioFleteField = value;
            }
        }
        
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ConsultarEmisionDestinoDGSolicitud {
        
        private CartaPorte cartaPorteField;
        
        private long cuitSolicitanteField;
        
        private bool cuitSolicitanteFieldSpecified;
        
        private long cuitTitularPlantaField;
        
        private bool cuitTitularPlantaFieldSpecified;
        
        private long nroCTGField;
        
        private bool nroCTGFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSolicitanteSpecified {
            get {
                return this.cuitSolicitanteFieldSpecified;
            }
            set {
                this.cuitSolicitanteFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTitularPlanta {
            get {
                return this.cuitTitularPlantaField;
            }
            set {
                this.cuitTitularPlantaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTitularPlantaSpecified {
            get {
                return this.cuitTitularPlantaFieldSpecified;
            }
            set {
                this.cuitTitularPlantaFieldSpecified = value;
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
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class OrigenAutomotorDGRespuesta {
        
        private bool esUsuarioIndustriaField;
        
        private int plantaField;
        
        private bool plantaFieldSpecified;
        
        private string plantaObservacionesField;
        
        private long cuitTitularPlantaField;
        
        private bool cuitTitularPlantaFieldSpecified;
        
        private string domicilioOrigenField;
        
        private long cuitOrigenField;
        
        private bool cuitOrigenFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public bool esUsuarioIndustria {
            get {
                return this.esUsuarioIndustriaField;
            }
            set {
                this.esUsuarioIndustriaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int planta {
            get {
                return this.plantaField;
            }
            set {
                this.plantaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool plantaSpecified {
            get {
                return this.plantaFieldSpecified;
            }
            set {
                this.plantaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string plantaObservaciones {
            get {
                return this.plantaObservacionesField;
            }
            set {
                this.plantaObservacionesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTitularPlanta {
            get {
                return this.cuitTitularPlantaField;
            }
            set {
                this.cuitTitularPlantaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTitularPlantaSpecified {
            get {
                return this.cuitTitularPlantaFieldSpecified;
            }
            set {
                this.cuitTitularPlantaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string domicilioOrigen {
            get {
                return this.domicilioOrigenField;
            }
            set {
                this.domicilioOrigenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitOrigen {
            get {
                return this.cuitOrigenField;
            }
            set {
                this.cuitOrigenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitOrigenSpecified {
            get {
                return this.cuitOrigenFieldSpecified;
            }
            set {
                this.cuitOrigenFieldSpecified = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DetalleAutomotorDGRespuesta {
        
        private CabeceraRespuesta cabeceraField;
        
        private OrigenAutomotorDGRespuesta origenField;
        
        private IntervinientesAutomotorDGRespuesta intervinientesField;
        
        private DatosCargaAutomotorDGRespuesta datosCargaField;
        
        private DestinoRespuesta destinoField;
        
        private DestinatarioRespuesta destinatarioField;
        
        private TransporteAutomotorDGRespuesta transporteField;
        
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
        public OrigenAutomotorDGRespuesta origen {
            get {
                return this.origenField;
            }
            set {
                this.origenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervinientesAutomotorDGRespuesta intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatosCargaAutomotorDGRespuesta datosCarga {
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
        public TransporteAutomotorDGRespuesta transporte {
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ConsultarAutomotorDGSolicitud {
        
        private CartaPorte cartaPorteField;
        
        private long cuitSolicitanteField;
        
        private bool cuitSolicitanteFieldSpecified;
        
        private long cuitTitularPlantaField;
        
        private bool cuitTitularPlantaFieldSpecified;
        
        private long nroCTGField;
        
        private bool nroCTGFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSolicitanteSpecified {
            get {
                return this.cuitSolicitanteFieldSpecified;
            }
            set {
                this.cuitSolicitanteFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTitularPlanta {
            get {
                return this.cuitTitularPlantaField;
            }
            set {
                this.cuitTitularPlantaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTitularPlantaSpecified {
            get {
                return this.cuitTitularPlantaFieldSpecified;
            }
            set {
                this.cuitTitularPlantaFieldSpecified = value;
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
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ConsultarFerroviariaDGSolicitud {
        
        private CartaPorte cartaPorteField;
        
        private long cuitSolicitanteField;
        
        private bool cuitSolicitanteFieldSpecified;
        
        private long cuitTitularPlantaField;
        
        private bool cuitTitularPlantaFieldSpecified;
        
        private long nroCTGField;
        
        private bool nroCTGFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSolicitanteSpecified {
            get {
                return this.cuitSolicitanteFieldSpecified;
            }
            set {
                this.cuitSolicitanteFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTitularPlanta {
            get {
                return this.cuitTitularPlantaField;
            }
            set {
                this.cuitTitularPlantaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTitularPlantaSpecified {
            get {
                return this.cuitTitularPlantaFieldSpecified;
            }
            set {
                this.cuitTitularPlantaFieldSpecified = value;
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
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ConsultarFerroviariaSolicitud {
        
        private long cuitSolicitanteField;
        
        private bool cuitSolicitanteFieldSpecified;
        
        private CartaPorte cartaPorteField;
        
        private long nroCTGField;
        
        private bool nroCTGFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSolicitanteSpecified {
            get {
                return this.cuitSolicitanteFieldSpecified;
            }
            set {
                this.cuitSolicitanteFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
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
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DetalleFerroviariaDGRespuesta {
        
        private CabeceraRespuesta cabeceraField;
        
        private OrigenFerroviariaRespuesta origenField;
        
        private IntervinientesFerroviariaRespuesta intervinientesField;
        
        private DatosCargaFerroviariaRespuesta datosCargaField;
        
        private DestinoRespuesta destinoField;
        
        private DestinatarioRespuesta destinatarioField;
        
        private TransporteFerroviariaRespuesta transporteField;
        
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
        public OrigenFerroviariaRespuesta origen {
            get {
                return this.origenField;
            }
            set {
                this.origenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervinientesFerroviariaRespuesta intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatosCargaFerroviariaRespuesta datosCarga {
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
        public TransporteFerroviariaRespuesta transporte {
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
