namespace WSAFIPFEC.G4Test {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class confirmarArriboRequestType {
        
        private authType authField;
        
        private datosConfirmarArriboType datosConfirmarArriboField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public datosConfirmarArriboType datosConfirmarArribo {
            get {
                return this.datosConfirmarArriboField;
            }
            set {
                this.datosConfirmarArriboField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class datosOperacionCTGResponseType {
        
        private long cartaPorteField;
        
        private long ctgField;
        
        private string fechaHoraField;
        
        private long codigoOperacionField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaHora {
            get {
                return this.fechaHoraField;
            }
            set {
                this.fechaHoraField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long codigoOperacion {
            get {
                return this.codigoOperacionField;
            }
            set {
                this.codigoOperacionField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class operacionCTGReturnType {
        
        private datosOperacionCTGResponseType datosResponseField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public datosOperacionCTGResponseType datosResponse {
            get {
                return this.datosResponseField;
            }
            set {
                this.datosResponseField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public string[] arrayErrores {
            get {
                return this.arrayErroresField;
            }
            set {
                this.arrayErroresField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class datosCTGType {
        
        private long cartaPorteField;
        
        private long ctgField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class anularCTGRequestType {
        
        private authType authField;
        
        private datosCTGType datosAnularCTGField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public datosCTGType datosAnularCTG {
            get {
                return this.datosAnularCTGField;
            }
            set {
                this.datosAnularCTGField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class datosSolicitarCTGDatoPendienteType {
        
        private long cartaPorteField;
        
        private long cuitTransportistaField;
        
        private bool cuitTransportistaFieldSpecified;
        
        private int cantHorasField;
        
        private bool cantHorasFieldSpecified;
        
        private string patenteField;
        
        private string turnoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTransportista {
            get {
                return this.cuitTransportistaField;
            }
            set {
                this.cuitTransportistaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTransportistaSpecified {
            get {
                return this.cuitTransportistaFieldSpecified;
            }
            set {
                this.cuitTransportistaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int cantHoras {
            get {
                return this.cantHorasField;
            }
            set {
                this.cantHorasField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cantHorasSpecified {
            get {
                return this.cantHorasFieldSpecified;
            }
            set {
                this.cantHorasFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string patente {
            get {
                return this.patenteField;
            }
            set {
                this.patenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string turno {
            get {
                return this.turnoField;
            }
            set {
                this.turnoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class solicitarCTGDatoPendienteRequestType {
        
        private authType authField;
        
        private datosSolicitarCTGDatoPendienteType datosSolicitarCTGDatoPendienteField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public datosSolicitarCTGDatoPendienteType datosSolicitarCTGDatoPendiente {
            get {
                return this.datosSolicitarCTGDatoPendienteField;
            }
            set {
                this.datosSolicitarCTGDatoPendienteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class controlType {
        
        private string tipoField;
        
        private string descripcionField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string tipo {
            get {
                return this.tipoField;
            }
            set {
                this.tipoField = value;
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
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class datosSolicitarCTGType {
        
        private long ctgField;
        
        private string fechaEmisionField;
        
        private string fechaVigenciaDesdeField;
        
        private string fechaVigenciaHastaField;
        
        private decimal tarifaReferenciaField;
        
        private bool tarifaReferenciaFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaEmision {
            get {
                return this.fechaEmisionField;
            }
            set {
                this.fechaEmisionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaVigenciaDesde {
            get {
                return this.fechaVigenciaDesdeField;
            }
            set {
                this.fechaVigenciaDesdeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaVigenciaHasta {
            get {
                return this.fechaVigenciaHastaField;
            }
            set {
                this.fechaVigenciaHastaField = value;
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
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class datosSolicitarCTGResponseType {
        
        private long cartaPorteField;
        
        private datosSolicitarCTGType datosSolicitarCTGField;
        
        private controlType[] arrayControlesField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public datosSolicitarCTGType datosSolicitarCTG {
            get {
                return this.datosSolicitarCTGField;
            }
            set {
                this.datosSolicitarCTGField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("control", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public controlType[] arrayControles {
            get {
                return this.arrayControlesField;
            }
            set {
                this.arrayControlesField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class solicitarCTGReturnType {
        
        private string observacionField;
        
        private datosSolicitarCTGResponseType datosSolicitarCTGResponseField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string observacion {
            get {
                return this.observacionField;
            }
            set {
                this.observacionField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public datosSolicitarCTGResponseType datosSolicitarCTGResponse {
            get {
                return this.datosSolicitarCTGResponseField;
            }
            set {
                this.datosSolicitarCTGResponseField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public string[] arrayErrores {
            get {
                return this.arrayErroresField;
            }
            set {
                this.arrayErroresField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class datosSolicitarCTGInicialType {
        
        private long cartaPorteField;
        
        private int codigoEspecieField;
        
        private long cuitCanjeadorField;
        
        private bool cuitCanjeadorFieldSpecified;
        
        private string remitenteComercialComoCanjeadorField;
        
        private long cuitDestinoField;
        
        private long cuitDestinatarioField;
        
        private int codigoLocalidadOrigenField;
        
        private int codigoLocalidadDestinoField;
        
        private string codigoCosechaField;
        
        private long pesoNetoField;
        
        private long cuitTransportistaField;
        
        private bool cuitTransportistaFieldSpecified;
        
        private int cantHorasField;
        
        private bool cantHorasFieldSpecified;
        
        private string patenteField;
        
        private uint kmARecorrerField;
        
        private long cuitCorredorField;
        
        private bool cuitCorredorFieldSpecified;
        
        private string remitenteComercialcomoProductorField;
        
        private string turnoField;
        
        private string patenteOpcionalUnoField;
        
        private string patenteOpcionalDosField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codigoEspecie {
            get {
                return this.codigoEspecieField;
            }
            set {
                this.codigoEspecieField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitCanjeador {
            get {
                return this.cuitCanjeadorField;
            }
            set {
                this.cuitCanjeadorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitCanjeadorSpecified {
            get {
                return this.cuitCanjeadorFieldSpecified;
            }
            set {
                this.cuitCanjeadorFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string remitenteComercialComoCanjeador {
            get {
                return this.remitenteComercialComoCanjeadorField;
            }
            set {
                this.remitenteComercialComoCanjeadorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitDestino {
            get {
                return this.cuitDestinoField;
            }
            set {
                this.cuitDestinoField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codigoLocalidadOrigen {
            get {
                return this.codigoLocalidadOrigenField;
            }
            set {
                this.codigoLocalidadOrigenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codigoLocalidadDestino {
            get {
                return this.codigoLocalidadDestinoField;
            }
            set {
                this.codigoLocalidadDestinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string codigoCosecha {
            get {
                return this.codigoCosechaField;
            }
            set {
                this.codigoCosechaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long pesoNeto {
            get {
                return this.pesoNetoField;
            }
            set {
                this.pesoNetoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitTransportista {
            get {
                return this.cuitTransportistaField;
            }
            set {
                this.cuitTransportistaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitTransportistaSpecified {
            get {
                return this.cuitTransportistaFieldSpecified;
            }
            set {
                this.cuitTransportistaFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int cantHoras {
            get {
                return this.cantHorasField;
            }
            set {
                this.cantHorasField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cantHorasSpecified {
            get {
                return this.cantHorasFieldSpecified;
            }
            set {
                this.cantHorasFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string patente {
            get {
                return this.patenteField;
            }
            set {
                this.patenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public uint kmARecorrer {
            get {
                return this.kmARecorrerField;
            }
            set {
                this.kmARecorrerField = value;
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
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string remitenteComercialcomoProductor {
            get {
                return this.remitenteComercialcomoProductorField;
            }
            set {
                this.remitenteComercialcomoProductorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string turno {
            get {
                return this.turnoField;
            }
            set {
                this.turnoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string patenteOpcionalUno {
            get {
                return this.patenteOpcionalUnoField;
            }
            set {
                this.patenteOpcionalUnoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string patenteOpcionalDos {
            get {
                return this.patenteOpcionalDosField;
            }
            set {
                this.patenteOpcionalDosField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class solicitarCTGInicialRequestType {
        
        private authType authField;
        
        private datosSolicitarCTGInicialType datosSolicitarCTGInicialField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public datosSolicitarCTGInicialType datosSolicitarCTGInicial {
            get {
                return this.datosSolicitarCTGInicialField;
            }
            set {
                this.datosSolicitarCTGInicialField = value;
            }
        }
    }
}
