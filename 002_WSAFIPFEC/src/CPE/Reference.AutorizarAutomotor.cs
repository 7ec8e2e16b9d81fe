namespace WSAFIPFEC.CPE {
    using System.Diagnostics;
    using System.Xml.Serialization;
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class DatosCargaAutomotorSolicitud {
        
        private short codGranoField;
        
        private short cosechaField;
        
        private int pesoBrutoField;
        
        private int pesoTaraField;
        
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
        public short cosecha {
            get {
                return this.cosechaField;
            }
            set {
                this.cosechaField = value;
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
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class OrigenProductorAutomotorSolicitud {
        
        private int codProvinciaField;
        
        private int codLocalidadField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codProvincia {
            get {
                return this.codProvinciaField;
            }
            set {
                this.codProvinciaField = value;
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
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class OrigenOperadorAutomotorSolicitud {
        
        private int codProvinciaField;
        
        private int codLocalidadField;
        
        private int plantaField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codProvincia {
            get {
                return this.codProvinciaField;
            }
            set {
                this.codProvinciaField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int planta {
            get {
                return this.plantaField;
            }
            set {
                this.plantaField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class OrigenAutomotorSolicitud {
        
        private OrigenOperadorAutomotorSolicitud operadorField;
        
        private OrigenProductorAutomotorSolicitud productorField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public OrigenOperadorAutomotorSolicitud operador {
            get {
                return this.operadorField;
            }
            set {
                this.operadorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public OrigenProductorAutomotorSolicitud productor {
            get {
                return this.productorField;
            }
            set {
                this.productorField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class CabeceraAutomotorSolicitud {
        
        private short tipoCPField;
        
        private long cuitSolicitanteField;
        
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
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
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
    public class AutorizarAutomotorSolicitud {
        
        private CabeceraAutomotorSolicitud cabeceraField;
        
        private OrigenAutomotorSolicitud origenField;
        
        private bool correspondeRetiroProductorField;
        
        private bool esSolicitanteCampoField;
        
        private RetiroProductorSolicitud retiroProductorField;
        
        private IntervinientesSolicitud intervinientesField;
        
        private DatosCargaAutomotorSolicitud datosCargaField;
        
        private DestinoSolicitud destinoField;
        
        private DestinatarioSolicitud destinatarioField;
        
        private TransporteAutomotorSolicitud transporteField;
        
        private string observacionesField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CabeceraAutomotorSolicitud cabecera {
            get {
                return this.cabeceraField;
            }
            set {
                this.cabeceraField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public OrigenAutomotorSolicitud origen {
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public bool esSolicitanteCampo {
            get {
                return this.esSolicitanteCampoField;
            }
            set {
                this.esSolicitanteCampoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public RetiroProductorSolicitud retiroProductor {
            get {
                return this.retiroProductorField;
            }
            set {
                this.retiroProductorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervinientesSolicitud intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatosCargaAutomotorSolicitud datosCarga {
            get {
                return this.datosCargaField;
            }
            set {
                this.datosCargaField = value;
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
        public TransporteAutomotorSolicitud transporte {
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
    public class RetiroProductorSolicitud {
        
        private long cuitRemitenteComercialProductorField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRemitenteComercialProductor {
            get {
                return this.cuitRemitenteComercialProductorField;
            }
            set {
                this.cuitRemitenteComercialProductorField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class IntervinientesSolicitud {
        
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
    public class IntervEditarConfirmadaFerroviariaSolicitud {
        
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class EditarCPEConfirmadaFerroviariaSolicitud {
        
        private long nroCTGField;
        
        private IntervEditarConfirmadaFerroviariaSolicitud intervinientesField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long nroCTG {
            get {
                return this.nroCTGField;
            }
            set {
                this.nroCTGField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IntervEditarConfirmadaFerroviariaSolicitud intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public class IntervinientesDuctosDGModificacionActivaSolicitud {
        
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
    public class EditarActivaDGDuctosSolicitud {
        
        private long nroCTGField;
        
        private short codGranoField;
        
        private bool codGranoFieldSpecified;
        
        private short codDerivadoGranarioField;
        
        private bool codDerivadoGranarioFieldSpecified;
        
        private short unidadMedidaField;
        
        private bool unidadMedidaFieldSpecified;
        
        private short tipoEmbalajeField;
        
        private bool tipoEmbalajeFieldSpecified;
        
        private IntervinientesDuctosDGModificacionActivaSolicitud intervinientesField;
        
        private long cuitDestinatarioField;
        
        private bool cuitDestinatarioFieldSpecified;
        
        private string observacionesField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long nroCTG {
            get {
                return this.nroCTGField;
            }
            set {
                this.nroCTGField = value;
            }
        }
        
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
        public IntervinientesDuctosDGModificacionActivaSolicitud intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitDestinatario {
            get {
                return this.cuitDestinatarioField;
            }
            set {
                this.cuitDestinatarioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitDestinatarioSpecified {
            get {
                return this.cuitDestinatarioFieldSpecified;
            }
            set {
                this.cuitDestinatarioFieldSpecified = value;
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
}
