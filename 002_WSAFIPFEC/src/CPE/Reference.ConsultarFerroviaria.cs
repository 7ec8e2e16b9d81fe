namespace WSAFIPFEC.CPE {
    
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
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
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CabeceraRespuesta cabecera {
            get {
                return this.cabeceraField;
            }
            set {
                this.cabeceraField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public OrigenAutomotorDGRespuesta origen {
            get {
                return this.origenField;
            }
            set {
                this.origenField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervinientesAutomotorDGRespuesta intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatosCargaAutomotorDGRespuesta datosCarga {
            get {
                return this.datosCargaField;
            }
            set {
                this.datosCargaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinoRespuesta destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinatarioRespuesta destinatario {
            get {
                return this.destinatarioField;
            }
            set {
                this.destinatarioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public TransporteAutomotorDGRespuesta transporte {
            get {
                return this.transporteField;
            }
            set {
                this.transporteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="base64Binary")]
        public byte[] pdf {
            get {
                return this.pdfField;
            }
            set {
                this.pdfField = value;
            }
        }
        
        /// <remarks/>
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
        
        /// <remarks/>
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
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class ConsultarAutomotorDGSolicitud {
        
        private CartaPorte cartaPorteField;
        
        private long cuitSolicitanteField;
        
        private bool cuitSolicitanteFieldSpecified;
        
        private long cuitTitularPlantaField;
        
        private bool cuitTitularPlantaFieldSpecified;
        
        private long nroCTGField;
        
        private bool nroCTGFieldSpecified;
        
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
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSolicitanteSpecified {
            get {
                return this.cuitSolicitanteFieldSpecified;
            }
            set {
                this.cuitSolicitanteFieldSpecified = value;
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
        public long nroCTG {
            get {
                return this.nroCTGField;
            }
            set {
                this.nroCTGField = value;
            }
        }
        
        /// <remarks/>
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
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class ConsultarFerroviariaDGSolicitud {
        
        private CartaPorte cartaPorteField;
        
        private long cuitSolicitanteField;
        
        private bool cuitSolicitanteFieldSpecified;
        
        private long cuitTitularPlantaField;
        
        private bool cuitTitularPlantaFieldSpecified;
        
        private long nroCTGField;
        
        private bool nroCTGFieldSpecified;
        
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
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSolicitanteSpecified {
            get {
                return this.cuitSolicitanteFieldSpecified;
            }
            set {
                this.cuitSolicitanteFieldSpecified = value;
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
        public long nroCTG {
            get {
                return this.nroCTGField;
            }
            set {
                this.nroCTGField = value;
            }
        }
        
        /// <remarks/>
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
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class ConsultarFerroviariaSolicitud {
        
        private long cuitSolicitanteField;
        
        private bool cuitSolicitanteFieldSpecified;
        
        private CartaPorte cartaPorteField;
        
        private long nroCTGField;
        
        private bool nroCTGFieldSpecified;
        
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
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSolicitanteSpecified {
            get {
                return this.cuitSolicitanteFieldSpecified;
            }
            set {
                this.cuitSolicitanteFieldSpecified = value;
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
        public long nroCTG {
            get {
                return this.nroCTGField;
            }
            set {
                this.nroCTGField = value;
            }
        }
        
        /// <remarks/>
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
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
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
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CabeceraRespuesta cabecera {
            get {
                return this.cabeceraField;
            }
            set {
                this.cabeceraField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public OrigenFerroviariaRespuesta origen {
            get {
                return this.origenField;
            }
            set {
                this.origenField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervinientesFerroviariaRespuesta intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatosCargaFerroviariaRespuesta datosCarga {
            get {
                return this.datosCargaField;
            }
            set {
                this.datosCargaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinoRespuesta destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinatarioRespuesta destinatario {
            get {
                return this.destinatarioField;
            }
            set {
                this.destinatarioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public TransporteFerroviariaRespuesta transporte {
            get {
                return this.transporteField;
            }
            set {
                this.transporteField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="base64Binary")]
        public byte[] pdf {
            get {
                return this.pdfField;
            }
            set {
                this.pdfField = value;
            }
        }
        
        /// <remarks/>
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
        
        /// <remarks/>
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
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class OrigenFerroviariaRespuesta {
        
        private long cuitField;
        
        private bool cuitFieldSpecified;
        
        private bool esUsuarioIndustriaField;
        
        private bool esUsuarioIndustriaFieldSpecified;
        
        private int codProvinciaField;
        
        private bool codProvinciaFieldSpecified;
        
        private int codLocalidadField;
        
        private bool codLocalidadFieldSpecified;
        
        private string domicilioField;
        
        private int plantaField;
        
        private bool plantaFieldSpecified;
        
        private long cuitTitularPlantaField;
        
        private bool cuitTitularPlantaFieldSpecified;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuit {
            get {
                return this.cuitField;
            }
            set {
                this.cuitField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSpecified {
            get {
                return this.cuitFieldSpecified;
            }
            set {
                this.cuitFieldSpecified = value;
            }
        }
        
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
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool esUsuarioIndustriaSpecified {
            get {
                return this.esUsuarioIndustriaFieldSpecified;
            }
            set {
                this.esUsuarioIndustriaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codProvincia {
            get {
                return this.codProvinciaField;
            }
            set {
                this.codProvinciaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codProvinciaSpecified {
            get {
                return this.codProvinciaFieldSpecified;
            }
            set {
                this.codProvinciaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codLocalidad {
            get {
                return this.codLocalidadField;
            }
            set {
                this.codLocalidadField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codLocalidadSpecified {
            get {
                return this.codLocalidadFieldSpecified;
            }
            set {
                this.codLocalidadFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string domicilio {
            get {
                return this.domicilioField;
            }
            set {
                this.domicilioField = value;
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
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool plantaSpecified {
            get {
                return this.plantaFieldSpecified;
            }
            set {
                this.plantaFieldSpecified = value;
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
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class IntervinientesFerroviariaRespuesta {
        
        private long cuitRemitenteComercialField;
        
        private bool cuitRemitenteComercialFieldSpecified;
        
        private long cuitRemitenteComercialVentaPrimariaField;
        
        private bool cuitRemitenteComercialVentaPrimariaFieldSpecified;
        
        private long cuitRemitenteComercialVentaSecundariaField;
        
        private bool cuitRemitenteComercialVentaSecundariaFieldSpecified;
        
        private long cuitRemitenteComercialVentaSecundaria2Field;
        
        private bool cuitRemitenteComercialVentaSecundaria2FieldSpecified;
        
        private long cuitMercadoATerminoField;
        
        private bool cuitMercadoATerminoFieldSpecified;
        
        private long cuitCorredorVentaPrimariaField;
        
        private bool cuitCorredorVentaPrimariaFieldSpecified;
        
        private long cuitCorredorVentaSecundariaField;
        
        private bool cuitCorredorVentaSecundariaFieldSpecified;
        
        private long cuitRepresentanteEntregadorField;
        
        private bool cuitRepresentanteEntregadorFieldSpecified;
        
        private long cuitRepresentanteRecibidorField;
        
        private bool cuitRepresentanteRecibidorFieldSpecified;
        
        private long cuitComisionistaField;
        
        private bool cuitComisionistaFieldSpecified;
        
        private long cuitCorredorField;
        
        private bool cuitCorredorFieldSpecified;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercial {
            get {
                return this.cuitRemitenteComercialField;
            }
            set {
                this.cuitRemitenteComercialField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialSpecified {
            get {
                return this.cuitRemitenteComercialFieldSpecified;
            }
            set {
                this.cuitRemitenteComercialFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercialVentaPrimaria {
            get {
                return this.cuitRemitenteComercialVentaPrimariaField;
            }
            set {
                this.cuitRemitenteComercialVentaPrimariaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialVentaPrimariaSpecified {
            get {
                return this.cuitRemitenteComercialVentaPrimariaFieldSpecified;
            }
            set {
                this.cuitRemitenteComercialVentaPrimariaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercialVentaSecundaria {
            get {
                return this.cuitRemitenteComercialVentaSecundariaField;
            }
            set {
                this.cuitRemitenteComercialVentaSecundariaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialVentaSecundariaSpecified {
            get {
                return this.cuitRemitenteComercialVentaSecundariaFieldSpecified;
            }
            set {
                this.cuitRemitenteComercialVentaSecundariaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercialVentaSecundaria2 {
            get {
                return this.cuitRemitenteComercialVentaSecundaria2Field;
            }
            set {
                this.cuitRemitenteComercialVentaSecundaria2Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialVentaSecundaria2Specified {
            get {
                return this.cuitRemitenteComercialVentaSecundaria2FieldSpecified;
            }
            set {
                this.cuitRemitenteComercialVentaSecundaria2FieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitMercadoATermino {
            get {
                return this.cuitMercadoATerminoField;
            }
            set {
                this.cuitMercadoATerminoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitMercadoATerminoSpecified {
            get {
                return this.cuitMercadoATerminoFieldSpecified;
            }
            set {
                this.cuitMercadoATerminoFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitCorredorVentaPrimaria {
            get {
                return this.cuitCorredorVentaPrimariaField;
            }
            set {
                this.cuitCorredorVentaPrimariaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitCorredorVentaPrimariaSpecified {
            get {
                return this.cuitCorredorVentaPrimariaFieldSpecified;
            }
            set {
                this.cuitCorredorVentaPrimariaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitCorredorVentaSecundaria {
            get {
                return this.cuitCorredorVentaSecundariaField;
            }
            set {
                this.cuitCorredorVentaSecundariaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitCorredorVentaSecundariaSpecified {
            get {
                return this.cuitCorredorVentaSecundariaFieldSpecified;
            }
            set {
                this.cuitCorredorVentaSecundariaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRepresentanteEntregador {
            get {
                return this.cuitRepresentanteEntregadorField;
            }
            set {
                this.cuitRepresentanteEntregadorField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRepresentanteEntregadorSpecified {
            get {
                return this.cuitRepresentanteEntregadorFieldSpecified;
            }
            set {
                this.cuitRepresentanteEntregadorFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRepresentanteRecibidor {
            get {
                return this.cuitRepresentanteRecibidorField;
            }
            set {
                this.cuitRepresentanteRecibidorField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRepresentanteRecibidorSpecified {
            get {
                return this.cuitRepresentanteRecibidorFieldSpecified;
            }
            set {
                this.cuitRepresentanteRecibidorFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitComisionista {
            get {
                return this.cuitComisionistaField;
            }
            set {
                this.cuitComisionistaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitComisionistaSpecified {
            get {
                return this.cuitComisionistaFieldSpecified;
            }
            set {
                this.cuitComisionistaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitCorredor {
            get {
                return this.cuitCorredorField;
            }
            set {
                this.cuitCorredorField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitCorredorSpecified {
            get {
                return this.cuitCorredorFieldSpecified;
            }
            set {
                this.cuitCorredorFieldSpecified = value;
            }
        }
    }
}
