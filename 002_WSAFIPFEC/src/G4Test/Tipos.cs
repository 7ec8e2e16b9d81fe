// Types of the G4Test service class that it and its Visual Basic callers use and that no
// file of this folder held: the same types of the same service that the Visual Basic
// part's g4AFIP folder holds, in C#, with the same XML names.
namespace WSAFIPFEC.G4Test {
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class CTGsPendientesResolucionReturnType {
        
        private CTGRechazadosAResolverType[] arrayCTGsRechazadosAResolverField;
        
        private CTGOtorgadosAResolverType[] arrayCTGsOtorgadosAResolverField;
        
        private CTGConfirmadosAResolverType[] arrayCTGsConfirmadosAResolverField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("CTGRechazadosAResolver", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CTGRechazadosAResolverType[] arrayCTGsRechazadosAResolver {
            get {
                return this.arrayCTGsRechazadosAResolverField;
            }
            set {
                this.arrayCTGsRechazadosAResolverField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("CTGOtorgadosAResolver", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CTGOtorgadosAResolverType[] arrayCTGsOtorgadosAResolver {
            get {
                return this.arrayCTGsOtorgadosAResolverField;
            }
            set {
                this.arrayCTGsOtorgadosAResolverField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("CTGConfirmadosAResolver", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public CTGConfirmadosAResolverType[] arrayCTGsConfirmadosAResolver {
            get {
                return this.arrayCTGsConfirmadosAResolverField;
            }
            set {
                this.arrayCTGsConfirmadosAResolverField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class authType {
        
        private string tokenField;
        
        private string signField;
        
        private long cuitRepresentadoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string token {
            get {
                return this.tokenField;
            }
            set {
                this.tokenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string sign {
            get {
                return this.signField;
            }
            set {
                this.signField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cuitRepresentado {
            get {
                return this.cuitRepresentadoField;
            }
            set {
                this.cuitRepresentadoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class confirmarDefinitivoRequestType {
        
        private authType authField;
        
        private datosConfirmarDefinitivoType datosConfirmarDefinitivoField;
        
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
        public datosConfirmarDefinitivoType datosConfirmarDefinitivo {
            get {
                return this.datosConfirmarDefinitivoField;
            }
            set {
                this.datosConfirmarDefinitivoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class confirmarDefinitivoReturnType {
        
        private string detalleField;
        
        private datosConfirmarDefinitivoResponseType datosResponseField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string detalle {
            get {
                return this.detalleField;
            }
            set {
                this.detalleField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public datosConfirmarDefinitivoResponseType datosResponse {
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCTGActivosPorPatenteRequestType {
        
        private authType authField;
        
        private string patenteField;
        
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
        public string patente {
            get {
                return this.patenteField;
            }
            set {
                this.patenteField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCTGActivosPorPatenteReturnType {
        
        private detalleConsultaCTGActivoType[] arrayConsultarCTGActivosPorPatenteResponseField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGActivo", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public detalleConsultaCTGActivoType[] arrayConsultarCTGActivosPorPatenteResponse {
            get {
                return this.arrayConsultarCTGActivosPorPatenteResponseField;
            }
            set {
                this.arrayConsultarCTGActivosPorPatenteResponseField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCTGDatosType {
        
        private long ctgField;
        
        private bool ctgFieldSpecified;
        
        private long cartaPorteField;
        
        private bool cartaPorteFieldSpecified;
        
        private string patenteField;
        
        private string fechaEmisionDesdeField;
        
        private string fechaEmisionHastaField;
        
        private long cuitSolicitanteField;
        
        private bool cuitSolicitanteFieldSpecified;
        
        private long cuitDestinoField;
        
        private bool cuitDestinoFieldSpecified;
        
        private long cuitCorredorField;
        
        private bool cuitCorredorFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool ctgSpecified {
            get {
                return this.ctgFieldSpecified;
            }
            set {
                this.ctgFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cartaPorteSpecified {
            get {
                return this.cartaPorteFieldSpecified;
            }
            set {
                this.cartaPorteFieldSpecified = value;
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
        public string fechaEmisionDesde {
            get {
                return this.fechaEmisionDesdeField;
            }
            set {
                this.fechaEmisionDesdeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaEmisionHasta {
            get {
                return this.fechaEmisionHastaField;
            }
            set {
                this.fechaEmisionHastaField = value;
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
        public long cuitDestino {
            get {
                return this.cuitDestinoField;
            }
            set {
                this.cuitDestinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool cuitDestinoSpecified {
            get {
                return this.cuitDestinoFieldSpecified;
            }
            set {
                this.cuitDestinoFieldSpecified = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCTGExcelReturnType {
        
        private string archivoField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string archivo {
            get {
                return this.archivoField;
            }
            set {
                this.archivoField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCTGRechazadosRequestType {
        
        private authType authField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCTGRechazadosReturnType {
        
        private detalleConsultaCTGRechazadoType[] arrayConsultarCTGRechazadosField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("detalleConsultaCTGRechazado", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public detalleConsultaCTGRechazadoType[] arrayConsultarCTGRechazados {
            get {
                return this.arrayConsultarCTGRechazadosField;
            }
            set {
                this.arrayConsultarCTGRechazadosField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCTGRequestType {
        
        private authType authField;
        
        private consultarCTGDatosType consultarCTGDatosField;
        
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
        public consultarCTGDatosType consultarCTGDatos {
            get {
                return this.consultarCTGDatosField;
            }
            set {
                this.consultarCTGDatosField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCTGReturnType {
        
        private consultarCTGDatosType consultarCTGDatosField;
        
        private datosConsultarCTGType[] arrayDatosConsultarCTGField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarCTGDatosType consultarCTGDatos {
            get {
                return this.consultarCTGDatosField;
            }
            set {
                this.consultarCTGDatosField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("datosConsultarCTG", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public datosConsultarCTGType[] arrayDatosConsultarCTG {
            get {
                return this.arrayDatosConsultarCTGField;
            }
            set {
                this.arrayDatosConsultarCTGField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarConstanciaCTGPDFRequestType {
        
        private authType authField;
        
        private long ctgField;
        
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
        public long ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarConstanciaCTGPDFReturnType {
        
        private string archivoField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string archivo {
            get {
                return this.archivoField;
            }
            set {
                this.archivoField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCosechasRequestType {
        
        private authType authField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarCosechasReturnType {
        
        private cosechaType[] arrayCosechasField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("cosecha", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public cosechaType[] arrayCosechas {
            get {
                return this.arrayCosechasField;
            }
            set {
                this.arrayCosechasField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] arrayErrores {
            get {
                return this.arrayErroresField;
            }
            set {
                this.arrayErroresField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarDetalleCTGRequestType {
        
        private authType authField;
        
        private long ctgField;
        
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
        public long ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarDetalleCTGReturnType {
        
        private consultarDetalleCTGDatosReturnType consultarDetalleCTGDatosField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public consultarDetalleCTGDatosReturnType consultarDetalleCTGDatos {
            get {
                return this.consultarDetalleCTGDatosField;
            }
            set {
                this.consultarDetalleCTGDatosField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] arrayErrores {
            get {
                return this.arrayErroresField;
            }
            set {
                this.arrayErroresField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarEspeciesRequestType {
        
        private authType authField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarEspeciesReturnType {
        
        private especieType[] arrayEspeciesField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("especie", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public especieType[] arrayEspecies {
            get {
                return this.arrayEspeciesField;
            }
            set {
                this.arrayEspeciesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] arrayErrores {
            get {
                return this.arrayErroresField;
            }
            set {
                this.arrayErroresField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarEstablecimientosRequestType {
        
        private authType authField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarEstablecimientosReturnType {
        
        private long[] arrayEstablecimientosField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("establecimiento", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public long[] arrayEstablecimientos {
            get {
                return this.arrayEstablecimientosField;
            }
            set {
                this.arrayEstablecimientosField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] arrayErrores {
            get {
                return this.arrayErroresField;
            }
            set {
                this.arrayErroresField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarLocalidadesPorProvinciaRequestType {
        
        private authType authField;
        
        private sbyte codigoProvinciaField;
        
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
        public sbyte codigoProvincia {
            get {
                return this.codigoProvinciaField;
            }
            set {
                this.codigoProvinciaField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarLocalidadesPorProvinciaReturnType {
        
        private localidadType[] arrayLocalidadesField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("localidad", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public localidadType[] arrayLocalidades {
            get {
                return this.arrayLocalidadesField;
            }
            set {
                this.arrayLocalidadesField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayItemAttribute("error", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] arrayErrores {
            get {
                return this.arrayErroresField;
            }
            set {
                this.arrayErroresField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarProvinciasRequestType {
        
        private authType authField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarProvinciasReturnType {
        
        private provinciaType[] arrayProvinciasField;
        
        private string[] arrayErroresField;
        
        [System.Xml.Serialization.XmlArrayAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        [System.Xml.Serialization.XmlArrayItemAttribute("provincia", Form=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable=false)]
        public provinciaType[] arrayProvincias {
            get {
                return this.arrayProvinciasField;
            }
            set {
                this.arrayProvinciasField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class ctgsPendientesResolucionRequestType {
        
        private authType authField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public authType auth {
            get {
                return this.authField;
            }
            set {
                this.authField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class datosConfirmarArriboType {
        
        private long cartaPorteField;
        
        private long ctgField;
        
        private long cuitTransportistaField;
        
        private long cuitChoferField;
        
        private long cantKilosCartaPorteField;
        
        private string consumoPropioField;
        
        private long establecimientoField;
        
        private bool establecimientoFieldSpecified;
        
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
        public long cuitTransportista {
            get {
                return this.cuitTransportistaField;
            }
            set {
                this.cuitTransportistaField = value;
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
        public long cantKilosCartaPorte {
            get {
                return this.cantKilosCartaPorteField;
            }
            set {
                this.cantKilosCartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string consumoPropio {
            get {
                return this.consumoPropioField;
            }
            set {
                this.consumoPropioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long establecimiento {
            get {
                return this.establecimientoField;
            }
            set {
                this.establecimientoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool establecimientoSpecified {
            get {
                return this.establecimientoFieldSpecified;
            }
            set {
                this.establecimientoFieldSpecified = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class datosConfirmarDefinitivoType {
        
        private long cartaPorteField;
        
        private long ctgField;
        
        private long especieField;
        
        private bool especieFieldSpecified;
        
        private string codigoCosechaField;
        
        private long pesoNetoField;
        
        private bool pesoNetoFieldSpecified;
        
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
        public long especie {
            get {
                return this.especieField;
            }
            set {
                this.especieField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool especieSpecified {
            get {
                return this.especieFieldSpecified;
            }
            set {
                this.especieFieldSpecified = value;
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
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool pesoNetoSpecified {
            get {
                return this.pesoNetoFieldSpecified;
            }
            set {
                this.pesoNetoFieldSpecified = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class datosDesviarCTGType {
        
        private long cartaPorteField;
        
        private long ctgField;
        
        private int codigoLocalidadDestinoField;
        
        private uint kmARecorrerField;
        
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
        public long ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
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
        public uint kmARecorrer {
            get {
                return this.kmARecorrerField;
            }
            set {
                this.kmARecorrerField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class datosRechazarCTGType {
        
        private long cartaPorteField;
        
        private long ctgField;
        
        private string motivoRechazoField;
        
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
        public string motivoRechazo {
            get {
                return this.motivoRechazoField;
            }
            set {
                this.motivoRechazoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class datosRegresarAOrigenCTGRechazadoType {
        
        private long cartaPorteField;
        
        private long ctgField;
        
        private uint kmARecorrerField;
        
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
        public uint kmARecorrer {
            get {
                return this.kmARecorrerField;
            }
            set {
                this.kmARecorrerField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class desviarCTGAOtroDestinoRequestType {
        
        private authType authField;
        
        private datosDesviarCTGType datosDesviarCTGField;
        
        private long cuitDestinoField;
        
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
        public datosDesviarCTGType datosDesviarCTG {
            get {
                return this.datosDesviarCTGField;
            }
            set {
                this.datosDesviarCTGField = value;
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
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class desviarCTGAOtroEstablecimientoRequestType {
        
        private authType authField;
        
        private datosDesviarCTGType datosDesviarCTGField;
        
        private long establecimientoField;
        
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
        public datosDesviarCTGType datosDesviarCTG {
            get {
                return this.datosDesviarCTGField;
            }
            set {
                this.datosDesviarCTGField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long establecimiento {
            get {
                return this.establecimientoField;
            }
            set {
                this.establecimientoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class dummyResponseType {
        
        private dummyReturnType responseField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public dummyReturnType response {
            get {
                return this.responseField;
            }
            set {
                this.responseField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class rechazarCTGRequestType {
        
        private authType authField;
        
        private datosRechazarCTGType datosRechazarCTGField;
        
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
        public datosRechazarCTGType datosRechazarCTG {
            get {
                return this.datosRechazarCTGField;
            }
            set {
                this.datosRechazarCTGField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class regresarAOrigenCTGRechazadoRequestType {
        
        private authType authField;
        
        private datosRegresarAOrigenCTGRechazadoType datosRegresarAOrigenCTGRechazadoField;
        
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
        public datosRegresarAOrigenCTGRechazadoType datosRegresarAOrigenCTGRechazado {
            get {
                return this.datosRegresarAOrigenCTGRechazadoField;
            }
            set {
                this.datosRegresarAOrigenCTGRechazadoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class CTGConfirmadosAResolverType {
        
        private long ctgField;
        
        private long cartaPorteField;
        
        private string fechaConfirmacionArriboField;
        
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
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaConfirmacionArribo {
            get {
                return this.fechaConfirmacionArriboField;
            }
            set {
                this.fechaConfirmacionArriboField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class CTGOtorgadosAResolverType {
        
        private long ctgField;
        
        private long cartaPorteField;
        
        private string fechaEmisionField;
        
        private string destinoField;
        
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
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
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
        public string destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class CTGRechazadosAResolverType {
        
        private long ctgField;
        
        private long cartaPorteField;
        
        private string fechaRechazoField;
        
        private string destinoField;
        
        private string destinatarioField;
        
        private string observacionesField;
        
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
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaRechazo {
            get {
                return this.fechaRechazoField;
            }
            set {
                this.fechaRechazoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string destinatario {
            get {
                return this.destinatarioField;
            }
            set {
                this.destinatarioField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class consultarDetalleCTGDatosReturnType {
        
        private long ctgField;
        
        private string solicitanteField;
        
        private long cartaPorteField;
        
        private string estadoField;
        
        private string fechaEmisionField;
        
        private string fechaVigenciaDesdeField;
        
        private string fechaVigenciaHastaField;
        
        private string cuitCanjeadorField;
        
        private string canjeadorComoRemitenteComercialField;
        
        private string especieField;
        
        private string cuitDestinoField;
        
        private string cuitDestinatarioField;
        
        private long establecimientoField;
        
        private bool establecimientoFieldSpecified;
        
        private string localidadOrigenField;
        
        private string localidadDestinoField;
        
        private string cosechaField;
        
        private string cuitTransportistaField;
        
        private string detalleField;
        
        private int cantidadHorasField;
        
        private string patenteVehiculoField;
        
        private long pesoNetoCargaField;
        
        private uint kmARecorrerField;
        
        private decimal tarifaReferenciaField;
        
        private bool tarifaReferenciaFieldSpecified;
        
        private string fechaHoraConfirmacionDefinitivaField;
        
        private string cuitCorredorField;
        
        private string remitenteComercialcomoProductorField;
        
        private string ctcCodigoField;
        
        private string turnoField;
        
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
        public string solicitante {
            get {
                return this.solicitanteField;
            }
            set {
                this.solicitanteField = value;
            }
        }
        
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
        public string estado {
            get {
                return this.estadoField;
            }
            set {
                this.estadoField = value;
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
        public string cuitCanjeador {
            get {
                return this.cuitCanjeadorField;
            }
            set {
                this.cuitCanjeadorField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string canjeadorComoRemitenteComercial {
            get {
                return this.canjeadorComoRemitenteComercialField;
            }
            set {
                this.canjeadorComoRemitenteComercialField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string especie {
            get {
                return this.especieField;
            }
            set {
                this.especieField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cuitDestino {
            get {
                return this.cuitDestinoField;
            }
            set {
                this.cuitDestinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cuitDestinatario {
            get {
                return this.cuitDestinatarioField;
            }
            set {
                this.cuitDestinatarioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long establecimiento {
            get {
                return this.establecimientoField;
            }
            set {
                this.establecimientoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool establecimientoSpecified {
            get {
                return this.establecimientoFieldSpecified;
            }
            set {
                this.establecimientoFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string localidadOrigen {
            get {
                return this.localidadOrigenField;
            }
            set {
                this.localidadOrigenField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string localidadDestino {
            get {
                return this.localidadDestinoField;
            }
            set {
                this.localidadDestinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cosecha {
            get {
                return this.cosechaField;
            }
            set {
                this.cosechaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cuitTransportista {
            get {
                return this.cuitTransportistaField;
            }
            set {
                this.cuitTransportistaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string detalle {
            get {
                return this.detalleField;
            }
            set {
                this.detalleField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int cantidadHoras {
            get {
                return this.cantidadHorasField;
            }
            set {
                this.cantidadHorasField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string patenteVehiculo {
            get {
                return this.patenteVehiculoField;
            }
            set {
                this.patenteVehiculoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public long pesoNetoCarga {
            get {
                return this.pesoNetoCargaField;
            }
            set {
                this.pesoNetoCargaField = value;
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
        public string fechaHoraConfirmacionDefinitiva {
            get {
                return this.fechaHoraConfirmacionDefinitivaField;
            }
            set {
                this.fechaHoraConfirmacionDefinitivaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cuitCorredor {
            get {
                return this.cuitCorredorField;
            }
            set {
                this.cuitCorredorField = value;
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
        public string ctcCodigo {
            get {
                return this.ctcCodigoField;
            }
            set {
                this.ctcCodigoField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class cosechaType {
        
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class datosConfirmarDefinitivoResponseType {
        
        private long ctgField;
        
        private long cartaPorteField;
        
        private string fechaHoraField;
        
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
        public long cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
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
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class datosConsultarCTGType {
        
        private string fechaSolicitudField;
        
        private string ctgField;
        
        private string cartaPorteField;
        
        private string estadoField;
        
        private bool imprimeConstanciaField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaSolicitud {
            get {
                return this.fechaSolicitudField;
            }
            set {
                this.fechaSolicitudField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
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
        public bool imprimeConstancia {
            get {
                return this.imprimeConstanciaField;
            }
            set {
                this.imprimeConstanciaField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class detalleConsultaCTGActivoType {
        
        private string ctgField;
        
        private string cartaPorteField;
        
        private string patenteField;
        
        private string pesoNetoField;
        
        private string fechaEmisionField;
        
        private string fechaVencimientoField;
        
        private string usuarioSolicitanteField;
        
        private string usuarioRealField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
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
        public string pesoNeto {
            get {
                return this.pesoNetoField;
            }
            set {
                this.pesoNetoField = value;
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
        public string fechaVencimiento {
            get {
                return this.fechaVencimientoField;
            }
            set {
                this.fechaVencimientoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string usuarioSolicitante {
            get {
                return this.usuarioSolicitanteField;
            }
            set {
                this.usuarioSolicitanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string usuarioReal {
            get {
                return this.usuarioRealField;
            }
            set {
                this.usuarioRealField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class detalleConsultaCTGRechazadoType {
        
        private string ctgField;
        
        private string cartaPorteField;
        
        private string fechaRechazoField;
        
        private string destinoField;
        
        private string destinatarioField;
        
        private string observacionesField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string cartaPorte {
            get {
                return this.cartaPorteField;
            }
            set {
                this.cartaPorteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string fechaRechazo {
            get {
                return this.fechaRechazoField;
            }
            set {
                this.fechaRechazoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string destino {
            get {
                return this.destinoField;
            }
            set {
                this.destinoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string destinatario {
            get {
                return this.destinatarioField;
            }
            set {
                this.destinatarioField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class dummyReturnType {
        
        private string appserverField;
        
        private string authserverField;
        
        private string dbserverField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string appserver {
            get {
                return this.appserverField;
            }
            set {
                this.appserverField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string authserver {
            get {
                return this.authserverField;
            }
            set {
                this.authserverField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string dbserver {
            get {
                return this.dbserverField;
            }
            set {
                this.dbserverField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class especieType {
        
        private int codigoField;
        
        private string descripcionField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codigo {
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class localidadType {
        
        private int codigoField;
        
        private string descripcionField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public int codigo {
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class provinciaType {
        
        private sbyte codigoField;
        
        private string descripcionField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public sbyte codigo {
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class datosCambiarDestinoDestinatarioCTGRechazadoType {
        
        private long cartaPorteField;
        
        private long ctgField;
        
        private int codigoLocalidadDestinoField;
        
        private long cuitDestinoField;
        
        private long cuitDestinatarioField;
        
        private uint kmARecorrerField;
        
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
        public long ctg {
            get {
                return this.ctgField;
            }
            set {
                this.ctgField = value;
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
        public uint kmARecorrer {
            get {
                return this.kmARecorrerField;
            }
            set {
                this.kmARecorrerField = value;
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

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://impl.service.wsctg.afip.gov.ar/CTGService_v4.0/")]
    public partial class cambiarDestinoDestinatarioCTGRechazadoRequestType {
        
        private authType authField;
        
        private datosCambiarDestinoDestinatarioCTGRechazadoType datosCambiarDestinoDestinatarioCTGRechazadoField;
        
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
        public datosCambiarDestinoDestinatarioCTGRechazadoType datosCambiarDestinoDestinatarioCTGRechazado {
            get {
                return this.datosCambiarDestinoDestinatarioCTGRechazadoField;
            }
            set {
                this.datosCambiarDestinoDestinatarioCTGRechazadoField = value;
            }
        }
    }

}
