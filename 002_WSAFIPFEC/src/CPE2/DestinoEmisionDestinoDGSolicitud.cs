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

}
