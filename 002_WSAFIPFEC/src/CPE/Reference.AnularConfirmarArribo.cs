namespace WSAFIPFEC.CPE {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class CerrarContingenciaFerroviariaSolicitud {
        private CartaPorte cartaPorteField;
        private string conceptoField;
        private ReactivacionDestinoFerroviariaSolicitud reactivacionDestinoField;
        private DesactivacionSolicitud motivoDesactivacionCPField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string concepto {
            get {
                return this.conceptoField;
            }
            set {
                this.conceptoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ReactivacionDestinoFerroviariaSolicitud reactivacionDestino {
            get {
                return this.reactivacionDestinoField;
            }
            set {
                this.reactivacionDestinoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DesactivacionSolicitud motivoDesactivacionCP {
            get {
                return this.motivoDesactivacionCPField;
            }
            set {
                this.motivoDesactivacionCPField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ConsultarCPEPPendientesDeResolucionRespuesta {
        private CPEResumenRespuesta[] cartaPorteField;
        private CodigoDescripcion[] erroresField;
        private Metadata metadataField;

        [System.Xml.Serialization.XmlElementAttribute("cartaPorte", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CPEResumenRespuesta[] cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }

        [System.Xml.Serialization.XmlArrayAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable = false)]
        public CodigoDescripcion[] errores {
            get {
                return this.erroresField;
            }
            set {
                this.erroresField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class CPEResumenRespuesta {
        private long tipoCartaPorteField;
        private bool tipoCartaPorteFieldSpecified;
        private long nroCTGField;
        private bool nroCTGFieldSpecified;
        private System.DateTime fechaPartidaField;
        private bool fechaPartidaFieldSpecified;
        private string estadoField;
        private System.DateTime fechaUltimaModificacionField;
        private bool fechaUltimaModificacionFieldSpecified;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long tipoCartaPorte {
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

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaPartida {
            get {
                return this.fechaPartidaField;
            }
            set {
                this.fechaPartidaField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaPartidaSpecified {
            get {
                return this.fechaPartidaFieldSpecified;
            }
            set {
                this.fechaPartidaFieldSpecified = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string estado {
            get {
                return this.estadoField;
            }
            set {
                this.estadoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaUltimaModificacion {
            get {
                return this.fechaUltimaModificacionField;
            }
            set {
                this.fechaUltimaModificacionField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaUltimaModificacionSpecified {
            get {
                return this.fechaUltimaModificacionFieldSpecified;
            }
            set {
                this.fechaUltimaModificacionFieldSpecified = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ConsultarCPEPPendientesDeResolucionSolicitud {
        private SolicitanteDestino perfilField;
        private int plantaField;
        private bool plantaFieldSpecified;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public SolicitanteDestino perfil {
            get {
                return this.perfilField;
            }
            set {
                this.perfilField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ConsultarCPEPorDestinoRespuesta {
        private CPEResumenRespuesta[] cartaPorteField;
        private CodigoDescripcion[] erroresField;
        private Metadata metadataField;

        [System.Xml.Serialization.XmlElementAttribute("cartaPorte", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CPEResumenRespuesta[] cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }

        [System.Xml.Serialization.XmlArrayAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable = false)]
        public CodigoDescripcion[] errores {
            get {
                return this.erroresField;
            }
            set {
                this.erroresField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ConsultarCPEPorDestinoSolicitud {
        private int plantaField;
        private System.DateTime fechaPartidaDesdeField;
        private System.DateTime fechaPartidaHastaField;
        private long tipoCartaPorteField;
        private bool tipoCartaPorteFieldSpecified;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int planta {
            get {
                return this.plantaField;
            }
            set {
                this.plantaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, DataType = "date")]
        public System.DateTime fechaPartidaDesde {
            get {
                return this.fechaPartidaDesdeField;
            }
            set {
                this.fechaPartidaDesdeField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, DataType = "date")]
        public System.DateTime fechaPartidaHasta {
            get {
                return this.fechaPartidaHastaField;
            }
            set {
                this.fechaPartidaHastaField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long tipoCartaPorte {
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
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class RechazarEmisionDestinoDGSolicitud {
        private long cuitSolicitanteField;
        private long cuitDestinoField;
        private CartaPorte cartaPorteField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitDestino {
            get {
                return this.cuitDestinoField;
            }
            set {
                this.cuitDestinoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class AceptarEmisionDestinoDGSolicitud {
        private long cuitSolicitanteField;
        private long cuitDestinoField;
        private CartaPorte cartaPorteField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitDestino {
            get {
                return this.cuitDestinoField;
            }
            set {
                this.cuitDestinoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class RechazarEmisionDGSolicitud {
        private long cuitSolicitanteField;
        private CartaPorte cartaPorteField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class AceptarEmisionDGSolicitud {
        private long cuitSolicitanteField;
        private CartaPorte cartaPorteField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class DescargadoDestinoCPEEmisionDestinoDGSolicitud {
        private long cuitSolicitanteField;
        private long cuitDestinoField;
        private CartaPorte cartaPorteField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitDestino {
            get {
                return this.cuitDestinoField;
            }
            set {
                this.cuitDestinoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class DescargadoDestinoCPESolicitud {
        private long cuitSolicitanteField;
        private CartaPorte cartaPorteField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class RechazoCPESolicitud {
        private long cuitSolicitanteField;
        private CartaPorte cartaPorteField;
        private long rechazoMotivoField;
        private bool rechazoMotivoFieldSpecified;
        private string rechazoObservacionesField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long rechazoMotivo {
            get {
                return this.rechazoMotivoField;
            }
            set {
                this.rechazoMotivoField = value;
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool rechazoMotivoSpecified {
            get {
                return this.rechazoMotivoFieldSpecified;
            }
            set {
                this.rechazoMotivoFieldSpecified = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string rechazoObservaciones {
            get {
                return this.rechazoObservacionesField;
            }
            set {
                this.rechazoObservacionesField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ConfirmarArriboSolicitud {
        private long cuitSolicitanteField;
        private CartaPorte cartaPorteField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitSolicitante {
            get {
                return this.cuitSolicitanteField;
            }
            set {
                this.cuitSolicitanteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class AnularCPEEmisionDestinoDGSolicitud {
        private CartaPorte cartaPorteField;
        private long cuitDestinoField;
        private long anulacionMotivoField;
        private bool anulacionMotivoFieldSpecified;
        private string anulacionObservacionesField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitDestino {
            get {
                return this.cuitDestinoField;
            }
            set {
                this.cuitDestinoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class AnularCPESolicitud {
        private CartaPorte cartaPorteField;
        private long anulacionMotivoField;
        private bool anulacionMotivoFieldSpecified;
        private string anulacionObservacionesField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class CartaPorteRespuesta {
        private CabeceraRespuesta cabeceraField;
        private byte[] pdfField;
        private CodigoDescripcion[] erroresField;
        private Metadata metadataField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CabeceraRespuesta cabecera {
            get {
                return this.cabeceraField;
            }
            set {
                this.cabeceraField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified, DataType = "base64Binary")]
        public byte[] pdf {
            get {
                return this.pdfField;
            }
            set {
                this.pdfField = value;
            }
        }

        [System.Xml.Serialization.XmlArrayAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable = false)]
        public CodigoDescripcion[] errores {
            get {
                return this.erroresField;
            }
            set {
                this.erroresField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class DetalleContingenciaSolicitud {
        private string conceptoField;
        private string descripcionField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string concepto {
            get {
                return this.conceptoField;
            }
            set {
                this.conceptoField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class InformarContingenciaSolicitud {
        private CartaPorte cartaPorteField;
        private DetalleContingenciaSolicitud contingenciaField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorte cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleContingenciaSolicitud contingencia {
            get {
                return this.contingenciaField;
            }
            set {
                this.contingenciaField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ConsultarUltNroOrdenRespuesta {
        private long nroOrdenField;
        private bool nroOrdenFieldSpecified;
        private CodigoDescripcion[] erroresField;
        private Metadata metadataField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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

        [System.Xml.Serialization.XmlArrayAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form = System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable = false)]
        public CodigoDescripcion[] errores {
            get {
                return this.erroresField;
            }
            set {
                this.erroresField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "https://serviciosjava.afip.gob.ar/wscpe/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class ConsultarUltNroOrdenSolicitud {
        private int sucursalField;
        private short tipoCPEField;

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int sucursal {
            get {
                return this.sucursalField;
            }
            set {
                this.sucursalField = value;
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short tipoCPE {
            get {
                return this.tipoCPEField;
            }
            set {
                this.tipoCPEField = value;
            }
        }
    }
}
