namespace WSAFIPFEC.CPE2TEST {
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class IntervinientesSolicitud {
        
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
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class EditarCPEConfirmadaFerroviariaSolicitud {
        
        private long nroCTGField;
        
        private IntervEditarConfirmadaFerroviariaSolicitud intervinientesField;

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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class IntervEditarConfirmadaFerroviariaSolicitud {
        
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
        public long cuitRemitenteComercialProductor {
            get {
                return this.cuitRemitenteComercialProductorField;
            }
            set {
                this.cuitRemitenteComercialProductorField = value;
            }
        }
        
        /// <remarks/>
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class EditarActivaDGAutomotorSolicitud {
        
        private long nroCTGField;
        
        private long cuitTransportistaField;
        
        private bool cuitTransportistaFieldSpecified;
        
        private long cuitChoferField;
        
        private bool cuitChoferFieldSpecified;
        
        private short codGranoField;
        
        private bool codGranoFieldSpecified;
        
        private short codDerivadoGranarioField;
        
        private bool codDerivadoGranarioFieldSpecified;
        
        private short unidadMedidaField;
        
        private bool unidadMedidaFieldSpecified;
        
        private short tipoEmbalajeField;
        
        private bool tipoEmbalajeFieldSpecified;
        
        private string otroEmbalajeField;
        
        private long cantidadUnidadesField;
        
        private bool cantidadUnidadesFieldSpecified;
        
        private long kgLitroM3Field;
        
        private bool kgLitroM3FieldSpecified;
        
        private IntervinientesAutomotorDGSolicitud intervinientesField;
        
        private DestinoAutomotorDGSolicitud destinoField;
        
        private long cuitDestinatarioField;
        
        private bool cuitDestinatarioFieldSpecified;
        
        private decimal tarifaField;
        
        private bool tarifaFieldSpecified;
        
        private long cuitPagadorFleteField;
        
        private long cuitIntermediarioFleteField;
        
        private bool cuitIntermediarioFleteFieldSpecified;
        
        private int kmRecorrerField;
        
        private int pesoBrutoField;
        
        private bool pesoBrutoFieldSpecified;
        
        private string[] dominioField;
        
        private string observacionesField;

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
        public long cuitChofer {
            get {
                return this.cuitChoferField;
            }
            set {
                this.cuitChoferField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitChoferSpecified {
            get {
                return this.cuitChoferFieldSpecified;
            }
            set {
                this.cuitChoferFieldSpecified = value;
            }
        }
        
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
        public short codDerivadoGranario {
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
        public short unidadMedida {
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
        public short tipoEmbalaje {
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
        public IntervinientesAutomotorDGSolicitud intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DestinoAutomotorDGSolicitud destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitDestinatario {
            get {
                return this.cuitDestinatarioField;
            }
            set {
                this.cuitDestinatarioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitDestinatarioSpecified {
            get {
                return this.cuitDestinatarioFieldSpecified;
            }
            set {
                this.cuitDestinatarioFieldSpecified = value;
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
        [System.Xml.Serialization.XmlElementAttribute("dominio", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] dominio {
            get {
                return this.dominioField;
            }
            set {
                this.dominioField = value;
            }
        }
        
        /// <remarks/>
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class IntervinientesDuctosDGModificacionActivaSolicitud {
        
        private long cuitRemitenteComercialField;
        
        private bool cuitRemitenteComercialFieldSpecified;
        
        private long cuitMercadoATerminoField;
        
        private bool cuitMercadoATerminoFieldSpecified;
        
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
    public partial class EditarActivaDGDuctosSolicitud {
        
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
        public short codDerivadoGranario {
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
        public short unidadMedida {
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
        public short tipoEmbalaje {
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
        public IntervinientesDuctosDGModificacionActivaSolicitud intervinientes {
            get {
                return this.intervinientesField;
            }
            set {
                this.intervinientesField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitDestinatario {
            get {
                return this.cuitDestinatarioField;
            }
            set {
                this.cuitDestinatarioField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitDestinatarioSpecified {
            get {
                return this.cuitDestinatarioFieldSpecified;
            }
            set {
                this.cuitDestinatarioFieldSpecified = value;
            }
        }
        
        /// <remarks/>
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
