using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Web.Services;
using System.Web.Services.Protocols;
using System.Xml.Serialization;

namespace WSAFIPFEC.CPE2 {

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

[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
public class IntervinientesDuctosDGSolicitud {
    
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
public class OrigenDuctosDGSolicitud {
    
    private bool esUsuarioIndustriaField;
    
    private int plantaField;
    
    private long cuitTitularPlantaField;
    
    private bool cuitTitularPlantaFieldSpecified;
    
    private DomicilioPUC domicilioOrigenField;
    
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
    public DomicilioPUC domicilioOrigen {
        get {
            return this.domicilioOrigenField;
        }
        set {
            this.domicilioOrigenField = value;
        }
    }
}

}
