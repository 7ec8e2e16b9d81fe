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
public class NuevoDestinoDestinatarioAutomotorSolicitud {
    
    private CartaPorte cartaPorteField;
    
    private DestinoSolicitud destinoField;
    
    private DestinatarioSolicitud destinatarioField;
    
    private TransporteAutomotorModificaSolicitud transporteField;
    
    [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
    public CartaPorte cartaPorte {
        get {
            return this.cartaPorteField;
        }
        set {
            this.cartaPorteField = value;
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
    public TransporteAutomotorModificaSolicitud transporte {
        get {
            return this.transporteField;
        }
        set {
            this.transporteField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
public class DestinatarioSolicitud {
    
    private long cuitField;
    
    [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
    public long cuit {
        get {
            return this.cuitField;
        }
        set {
            this.cuitField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
public class ConsultarAutomotorSolicitud {
    
    private long cuitSolicitanteField;
    
    private bool cuitSolicitanteFieldSpecified;
    
    private CartaPorte cartaPorteField;
    
    private long nroCTGField;
    
    private bool nroCTGFieldSpecified;
    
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
    public CartaPorte cartaPorte {
        get {
            return this.cartaPorteField;
        }
        set {
            this.cartaPorteField = value;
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
}

}
