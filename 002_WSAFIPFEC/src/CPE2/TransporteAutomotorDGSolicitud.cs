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

}
