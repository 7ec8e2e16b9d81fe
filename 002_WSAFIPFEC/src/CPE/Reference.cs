#pragma warning disable 1591

namespace WSAFIPFEC.CPE {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DomicilioPUC {
        
        private int tipoField;
        
        private int ordenField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int tipo {
            get {
                return this.tipoField;
            }
            set {
                this.tipoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int orden {
            get {
                return this.ordenField;
            }
            set {
                this.ordenField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class RegresoOrigenAutomotorDGSolicitud {
        
        private CartaPorte cartaPorteField;
        
        private TransporteAutomotorModificaDGSolicitud transporteField;

        private int plantaField;

        private bool plantaFieldSpecified;

        private DomicilioPUC domicilioDestinoField;
        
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
        public TransporteAutomotorModificaDGSolicitud transporte {
            get {
                return this.transporteField;
            }
            set {
                this.transporteField = value;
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
        public DomicilioPUC domicilioDestino {
            get {
                return this.domicilioDestinoField;
            }
            set {
                this.domicilioDestinoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class RegresoOrigenAutomotorSolicitud {
        
        private CartaPorte cartaPorteField;
        
        private TransporteAutomotorModificaSolicitud transporteField;
        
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
        public TransporteAutomotorModificaSolicitud transporte {
            get {
                return this.transporteField;
            }
            set {
                this.transporteField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class NuevoDestinoDestinatarioAutomotorSolicitud {
        
        private CartaPorte cartaPorteField;
        
        private DestinoSolicitud destinoField;
        
        private DestinatarioSolicitud destinatarioField;
        
        private TransporteAutomotorModificaSolicitud transporteField;
        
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
        public DestinoSolicitud destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinatarioSolicitud destinatario {
            get {
                return this.destinatarioField;
            }
            set {
                this.destinatarioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public TransporteAutomotorModificaSolicitud transporte {
            get {
                return this.transporteField;
            }
            set {
                this.transporteField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class ConsultarAutomotorSolicitud {
        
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
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DestinoEmisionDestinoDGSolicitud {
        
        private long cuitField;
        
        private int plantaField;
        
        private DomicilioPUC domicilioDestinoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuit {
            get {
                return this.cuitField;
            }
            set {
                this.cuitField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DomicilioPUC domicilioDestino {
            get {
                return this.domicilioDestinoField;
            }
            set {
                this.domicilioDestinoField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class OrigenEmisionDestinoDGSolicitud {
        
        private long cuitOrigenField;
        
        private int plantaField;
        
        private DomicilioPUC domicilioOrigenField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitOrigen {
            get {
                return this.cuitOrigenField;
            }
            set {
                this.cuitOrigenField = value;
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class AutorizarEmisionDestinoDGSolicitud {
        
        private CabeceraAutomotorDGSolicitud cabeceraField;
        
        private OrigenEmisionDestinoDGSolicitud origenField;
        
        private IntervinientesAutomotorDGSolicitud intervinientesField;
        
        private DatosCargaAutomotorDGSolicitud datosCargaField;
        
        private DestinoEmisionDestinoDGSolicitud destinoField;
        
        private DestinatarioSolicitud destinatarioField;
        
        private TransporteAutomotorDGSolicitud transporteField;
        
        private string observacionesField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CabeceraAutomotorDGSolicitud cabecera {
            get {
                return this.cabeceraField;
            }
            set {
                this.cabeceraField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public OrigenEmisionDestinoDGSolicitud origen {
            get {
                return this.origenField;
            }
            set {
                this.origenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervinientesAutomotorDGSolicitud intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatosCargaAutomotorDGSolicitud datosCarga {
            get {
                return this.datosCargaField;
            }
            set {
                this.datosCargaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinoEmisionDestinoDGSolicitud destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinatarioSolicitud destinatario {
            get {
                return this.destinatarioField;
            }
            set {
                this.destinatarioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public TransporteAutomotorDGSolicitud transporte {
            get {
                return this.transporteField;
            }
            set {
                this.transporteField = value;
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
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class CabeceraAutomotorDGSolicitud {
        
        private short tipoCPField;
        
        private int sucursalField;
        
        private int nroOrdenField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short tipoCP {
            get {
                return this.tipoCPField;
            }
            set {
                this.tipoCPField = value;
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class IntervinientesAutomotorDGSolicitud {
        
        private long cuitRemitenteComercialField;

        private bool cuitRemitenteComercialFieldSpecified;

        private long cuitMercadoATerminoField;

        private bool cuitMercadoATerminoFieldSpecified;

        private long cuitComisionistaField;

        private bool cuitComisionistaFieldSpecified;

        private long cuitCorredorField;

        private bool cuitCorredorFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercial {
            get {
                return this.cuitRemitenteComercialField;
            }
            set {
                this.cuitRemitenteComercialField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialSpecified {
            get {
                return this.cuitRemitenteComercialFieldSpecified;
            }
            set {
                this.cuitRemitenteComercialFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitMercadoATermino {
            get {
                return this.cuitMercadoATerminoField;
            }
            set {
                this.cuitMercadoATerminoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitMercadoATerminoSpecified {
            get {
                return this.cuitMercadoATerminoFieldSpecified;
            }
            set {
                this.cuitMercadoATerminoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitComisionista {
            get {
                return this.cuitComisionistaField;
            }
            set {
                this.cuitComisionistaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitComisionistaSpecified {
            get {
                return this.cuitComisionistaFieldSpecified;
            }
            set {
                this.cuitComisionistaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitCorredor {
            get {
                return this.cuitCorredorField;
            }
            set {
                this.cuitCorredorField = value;
            }
        }
        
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DatosCargaAutomotorDGSolicitud {
        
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codGrano {
            get {
                return this.codGranoField;
            }
            set {
                this.codGranoField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int pesoBruto {
            get {
                return this.pesoBrutoField;
            }
            set {
                this.pesoBrutoField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short tipoEmbalaje {
            get {
                return this.tipoEmbalajeField;
            }
            set {
                this.tipoEmbalajeField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cantidadUnidades {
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
        public long kgLitroM3 {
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
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class TransporteAutomotorDGSolicitud {
        
        private long cuitTransportistaField;
        
        private string[] dominioField;
        
        private System.DateTime fechaHoraPartidaField;
        
        private int kmRecorrerField;
        
        private long cuitChoferField;
        
        private decimal tarifaField;

        private bool tarifaFieldSpecified;

        private long cuitPagadorFleteField;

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
        public long cuitPagadorFlete {
            get {
                return this.cuitPagadorFleteField;
            }
            set {
                this.cuitPagadorFleteField = value;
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
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DestinoDuctosDGSolicitud {
        
        private long cuitField;
        
        private int plantaField;
        
        private DomicilioPUC domicilioDestinoField;
        
        private System.DateTime fechaHoraInicioEnvioField;
        
        private System.DateTime fechaHoraFinEnvioField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuit {
            get {
                return this.cuitField;
            }
            set {
                this.cuitField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DomicilioPUC domicilioDestino {
            get {
                return this.domicilioDestinoField;
            }
            set {
                this.domicilioDestinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaHoraInicioEnvio {
            get {
                return this.fechaHoraInicioEnvioField;
            }
            set {
                this.fechaHoraInicioEnvioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaHoraFinEnvio {
            get {
                return this.fechaHoraFinEnvioField;
            }
            set {
                this.fechaHoraFinEnvioField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DatosCargaDuctosDGSolicitud {
        
        private short codGranoField;
        
        private short codDerivadoGranarioField;
        
        private int pesoBrutoField;
        
        private short tipoEmbalajeField;
        
        private string otroEmbalajeField;
        
        private short unidadMedidaField;
        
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codDerivadoGranario {
            get {
                return this.codDerivadoGranarioField;
            }
            set {
                this.codDerivadoGranarioField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short tipoEmbalaje {
            get {
                return this.tipoEmbalajeField;
            }
            set {
                this.tipoEmbalajeField = value;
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
}

#pragma warning restore 1591
