using System.Xml.Serialization;

namespace WSAFIPFEC.CPE {

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class IntervinientesAutomotorRespuesta {
        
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
        public long cuitRemitenteComercialVentaSecundaria2 {
            get {
                return this.cuitRemitenteComercialVentaSecundaria2Field;
            }
            set {
                this.cuitRemitenteComercialVentaSecundaria2Field = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRemitenteComercialVentaSecundaria2Specified {
            get {
                return this.cuitRemitenteComercialVentaSecundaria2FieldSpecified;
            }
            set {
                this.cuitRemitenteComercialVentaSecundaria2FieldSpecified = value;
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
        public long cuitRepresentanteEntregador {
            get {
                return this.cuitRepresentanteEntregadorField;
            }
            set {
                this.cuitRepresentanteEntregadorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRepresentanteEntregadorSpecified {
            get {
                return this.cuitRepresentanteEntregadorFieldSpecified;
            }
            set {
                this.cuitRepresentanteEntregadorFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRepresentanteRecibidor {
            get {
                return this.cuitRepresentanteRecibidorField;
            }
            set {
                this.cuitRepresentanteRecibidorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitRepresentanteRecibidorSpecified {
            get {
                return this.cuitRepresentanteRecibidorFieldSpecified;
            }
            set {
                this.cuitRepresentanteRecibidorFieldSpecified = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class OrigenAutomotorRespuesta {
        
        private long cuitField;
        
        private bool cuitFieldSpecified;
        
        private int codProvinciaField;
        
        private bool codProvinciaFieldSpecified;
        
        private int codLocalidadField;
        
        private bool codLocalidadFieldSpecified;
        
        private string domicilioField;
        
        private int plantaField;
        
        private bool plantaFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuit {
            get {
                return this.cuitField;
            }
            set {
                this.cuitField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSpecified {
            get {
                return this.cuitFieldSpecified;
            }
            set {
                this.cuitFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codProvincia {
            get {
                return this.codProvinciaField;
            }
            set {
                this.codProvinciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codProvinciaSpecified {
            get {
                return this.codProvinciaFieldSpecified;
            }
            set {
                this.codProvinciaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codLocalidad {
            get {
                return this.codLocalidadField;
            }
            set {
                this.codLocalidadField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codLocalidadSpecified {
            get {
                return this.codLocalidadFieldSpecified;
            }
            set {
                this.codLocalidadFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string domicilio {
            get {
                return this.domicilioField;
            }
            set {
                this.domicilioField = value;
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
    }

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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class RetiroProductorRespuesta {
        
        private long cuitRemitenteComercialProductorField;
        
        private bool cuitRemitenteComercialProductorFieldSpecified;
        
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DestinoRespuesta {
        
        private long cuitField;
        
        private bool cuitFieldSpecified;
        
        private int codProvinciaField;
        
        private bool codProvinciaFieldSpecified;
        
        private int codLocalidadField;
        
        private bool codLocalidadFieldSpecified;
        
        private int plantaField;
        
        private bool plantaFieldSpecified;
        
        private string domicilioDestinoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuit {
            get {
                return this.cuitField;
            }
            set {
                this.cuitField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSpecified {
            get {
                return this.cuitFieldSpecified;
            }
            set {
                this.cuitFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codProvincia {
            get {
                return this.codProvinciaField;
            }
            set {
                this.codProvinciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codProvinciaSpecified {
            get {
                return this.codProvinciaFieldSpecified;
            }
            set {
                this.codProvinciaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codLocalidad {
            get {
                return this.codLocalidadField;
            }
            set {
                this.codLocalidadField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool codLocalidadSpecified {
            get {
                return this.codLocalidadFieldSpecified;
            }
            set {
                this.codLocalidadFieldSpecified = value;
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
        public string domicilioDestino {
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
    public class DestinatarioRespuesta {
        
        private long cuitField;
        
        private bool cuitFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuit {
            get {
                return this.cuitField;
            }
            set {
                this.cuitField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitSpecified {
            get {
                return this.cuitFieldSpecified;
            }
            set {
                this.cuitFieldSpecified = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class CodigoDescripcion {
        
        private string codigoField;
        
        private string descripcionField;
        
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
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class Metadata {
        
        private string servidorField;
        
        private System.DateTime fechaHoraField;
        
        private bool fechaHoraFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string servidor {
            get {
                return this.servidorField;
            }
            set {
                this.servidorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaHora {
            get {
                return this.fechaHoraField;
            }
            set {
                this.fechaHoraField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaHoraSpecified {
            get {
                return this.fechaHoraFieldSpecified;
            }
            set {
                this.fechaHoraFieldSpecified = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class TransporteAutomotorSolicitud {
        
        private long cuitTransportistaField;
        
        private string[] dominioField;
        
        private System.DateTime fechaHoraPartidaField;
        
        private int kmRecorrerField;
        
        private string codigoTurnoField;
        
        private long cuitChoferField;
        
        private decimal tarifaField;
        
        private bool tarifaFieldSpecified;
        
        private long cuitPagadorFleteField;
        
        private bool cuitPagadorFleteFieldSpecified;
        
        private long cuitIntermediarioFleteField;
        
        private bool cuitIntermediarioFleteFieldSpecified;
        
        private bool mercaderiaFumigadaField;
        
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
        public string codigoTurno {
            get {
                return this.codigoTurnoField;
            }
            set {
                this.codigoTurnoField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public bool mercaderiaFumigada {
            get {
                return this.mercaderiaFumigadaField;
            }
            set {
                this.mercaderiaFumigadaField = value;
            }
        }
    }
}
