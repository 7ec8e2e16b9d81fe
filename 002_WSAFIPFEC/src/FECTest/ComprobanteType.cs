namespace WSAFIPFEC.FECTest {
    using System.Xml.Serialization;


    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ar.gob.afip.wsfecred/FECredService/")]
    public partial class ComprobanteType {
        
        private long cuitEmisorField;
        
        private string razonSocialEmiField;
        
        private short codTipoCmpField;
        
        private int ptovtaField;
        
        private long nroCmpField;
        
        private long cuitReceptorField;
        
        private string razonSocialRecepField;
        
        private TipoCodAutorizacionType tipoCodAutoField;
        
        private long codAutorizacionField;
        
        private System.DateTime fechaEmisionField;

        private System.DateTime fechaPuestaDispoField;
        
        private bool fechaPuestaDispoFieldSpecified;

        private System.DateTime fechaVenPagoField;
        
        private bool fechaVenPagoFieldSpecified;

        private System.DateTime fechaVenAcepField;
        
        private bool fechaVenAcepFieldSpecified;
        
        private decimal importeTotalField;
        
        private string codMonedaField;
        
        private decimal cotizacionMonedaField;
        
        private string cBUEmisorField;
        
        private string aliasEmisorField;
        
        private SiNoSimpleType esAnulacionField;
        
        private bool esAnulacionFieldSpecified;

        private SiNoSimpleType esPostAceptacionField;
        
        private bool esPostAceptacionFieldSpecified;

        private IdComprobanteType idComprobanteAsociadoField;

        private string[] referenciasComercialesField;

        private SubtotalIVAType[] arraySubtotalesIVAField;

        private OtroTributoType[] arrayOtrosTributosField;

        private ItemType[] arrayItemsField;
        
        private string datosGeneralesField;
        
        private string datosComercialesField;
        
        private string leyendaComercialField;
        
        private long codCtaCteField;
        
        private EstadoCmpType estadoField;
        
        private TipoAceptacionSimpleType tipoAcepField;
        
        private bool tipoAcepFieldSpecified;

        private System.DateTime fechaHoraAcepField;
        
        private bool fechaHoraAcepFieldSpecified;

        private MotivoRechazoType[] arrayMotivosRechazoField;

        private OpcionTransferenciaSimpleType opcionTransferenciaField;
        
        private bool opcionTransferenciaFieldSpecified;

        private InfoTransferenciaType infoTransferenciaField;

        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitEmisor {
            get {
                return this.cuitEmisorField;
            }
            set {
                this.cuitEmisorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string razonSocialEmi {
            get {
                return this.razonSocialEmiField;
            }
            set {
                this.razonSocialEmiField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public short codTipoCmp {
            get {
                return this.codTipoCmpField;
            }
            set {
                this.codTipoCmpField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int ptovta {
            get {
                return this.ptovtaField;
            }
            set {
                this.ptovtaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long nroCmp {
            get {
                return this.nroCmpField;
            }
            set {
                this.nroCmpField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitReceptor {
            get {
                return this.cuitReceptorField;
            }
            set {
                this.cuitReceptorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string razonSocialRecep {
            get {
                return this.razonSocialRecepField;
            }
            set {
                this.razonSocialRecepField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public TipoCodAutorizacionType tipoCodAuto {
            get {
                return this.tipoCodAutoField;
            }
            set {
                this.tipoCodAutoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long codAutorizacion {
            get {
                return this.codAutorizacionField;
            }
            set {
                this.codAutorizacionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime fechaEmision {
            get {
                return this.fechaEmisionField;
            }
            set {
                this.fechaEmisionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime fechaPuestaDispo {
            get {
                return this.fechaPuestaDispoField;
            }
            set {
                this.fechaPuestaDispoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaPuestaDispoSpecified {
            get {
                return this.fechaPuestaDispoFieldSpecified;
            }
            set {
                this.fechaPuestaDispoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime fechaVenPago {
            get {
                return this.fechaVenPagoField;
            }
            set {
                this.fechaVenPagoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaVenPagoSpecified {
            get {
                return this.fechaVenPagoFieldSpecified;
            }
            set {
                this.fechaVenPagoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime fechaVenAcep {
            get {
                return this.fechaVenAcepField;
            }
            set {
                this.fechaVenAcepField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaVenAcepSpecified {
            get {
                return this.fechaVenAcepFieldSpecified;
            }
            set {
                this.fechaVenAcepFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal importeTotal {
            get {
                return this.importeTotalField;
            }
            set {
                this.importeTotalField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string codMoneda {
            get {
                return this.codMonedaField;
            }
            set {
                this.codMonedaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public decimal cotizacionMoneda {
            get {
                return this.cotizacionMonedaField;
            }
            set {
                this.cotizacionMonedaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CBUEmisor {
            get {
                return this.cBUEmisorField;
            }
            set {
                this.cBUEmisorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string AliasEmisor {
            get {
                return this.aliasEmisorField;
            }
            set {
                this.aliasEmisorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public SiNoSimpleType esAnulacion {
            get {
                return this.esAnulacionField;
            }
            set {
                this.esAnulacionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool esAnulacionSpecified {
            get {
                return this.esAnulacionFieldSpecified;
            }
            set {
                this.esAnulacionFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public SiNoSimpleType esPostAceptacion {
            get {
                return this.esPostAceptacionField;
            }
            set {
                this.esPostAceptacionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool esPostAceptacionSpecified {
            get {
                return this.esPostAceptacionFieldSpecified;
            }
            set {
                this.esPostAceptacionFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public IdComprobanteType idComprobanteAsociado {
            get {
                return this.idComprobanteAsociadoField;
            }
            set {
                this.idComprobanteAsociadoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("texto", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public string[] referenciasComerciales {
            get {
                return this.referenciasComercialesField;
            }
            set {
                this.referenciasComercialesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("subtotalIVA", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public SubtotalIVAType[] arraySubtotalesIVA {
            get {
                return this.arraySubtotalesIVAField;
            }
            set {
                this.arraySubtotalesIVAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("otroTributo", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public OtroTributoType[] arrayOtrosTributos {
            get {
                return this.arrayOtrosTributosField;
            }
            set {
                this.arrayOtrosTributosField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("item", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public ItemType[] arrayItems {
            get {
                return this.arrayItemsField;
            }
            set {
                this.arrayItemsField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string datosGenerales {
            get {
                return this.datosGeneralesField;
            }
            set {
                this.datosGeneralesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string datosComerciales {
            get {
                return this.datosComercialesField;
            }
            set {
                this.datosComercialesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string leyendaComercial {
            get {
                return this.leyendaComercialField;
            }
            set {
                this.leyendaComercialField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long codCtaCte {
            get {
                return this.codCtaCteField;
            }
            set {
                this.codCtaCteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public EstadoCmpType estado {
            get {
                return this.estadoField;
            }
            set {
                this.estadoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public TipoAceptacionSimpleType tipoAcep {
            get {
                return this.tipoAcepField;
            }
            set {
                this.tipoAcepField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool tipoAcepSpecified {
            get {
                return this.tipoAcepFieldSpecified;
            }
            set {
                this.tipoAcepFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public System.DateTime fechaHoraAcep {
            get {
                return this.fechaHoraAcepField;
            }
            set {
                this.fechaHoraAcepField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool fechaHoraAcepSpecified {
            get {
                return this.fechaHoraAcepFieldSpecified;
            }
            set {
                this.fechaHoraAcepFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("motivoRechazo", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public MotivoRechazoType[] arrayMotivosRechazo {
            get {
                return this.arrayMotivosRechazoField;
            }
            set {
                this.arrayMotivosRechazoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public OpcionTransferenciaSimpleType opcionTransferencia {
            get {
                return this.opcionTransferenciaField;
            }
            set {
                this.opcionTransferenciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool opcionTransferenciaSpecified {
            get {
                return this.opcionTransferenciaFieldSpecified;
            }
            set {
                this.opcionTransferenciaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public InfoTransferenciaType infoTransferencia {
            get {
                return this.infoTransferenciaField;
            }
            set {
                this.infoTransferenciaField = value;
            }
        }
    }
}
