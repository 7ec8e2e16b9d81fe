namespace WSAFIPFEC.CPE {
    using System.Diagnostics;
    using System.Xml.Serialization;
    using System;
    using System.Web.Services.Protocols;
    using System.Xml.Schema;
    using System.ComponentModel;
    
    
	[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
	[System.SerializableAttribute()]
	[System.Diagnostics.DebuggerStepThroughAttribute()]
	[System.ComponentModel.DesignerCategoryAttribute("code")]
	[System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
	public partial class DummyResponse {
		
		private DummyRespuesta respuestaField;
		
		[System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
		public DummyRespuesta respuesta {
			get {
				return this.respuestaField;
			}
			set {
				this.respuestaField = value;
			}
		}
	}
	
	[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
	[System.SerializableAttribute()]
	[System.Diagnostics.DebuggerStepThroughAttribute()]
	[System.ComponentModel.DesignerCategoryAttribute("code")]
	[System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
	public partial class DummyRespuesta {
		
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
	
	[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
	[System.SerializableAttribute()]
	[System.Diagnostics.DebuggerStepThroughAttribute()]
	[System.ComponentModel.DesignerCategoryAttribute("code")]
	[System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
	public partial class EditarCPEConfirmadaDuctosSolicitud {
		
		private long nroCTGField;
		
		private DestinatarioSolicitud destinatarioField;
		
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
		public DestinatarioSolicitud destinatario {
			get {
				return this.destinatarioField;
			}
			set {
				this.destinatarioField = value;
			}
		}
	}
	
	[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0")]
	[System.SerializableAttribute()]
	[System.Diagnostics.DebuggerStepThroughAttribute()]
	[System.ComponentModel.DesignerCategoryAttribute("code")]
	[System.Xml.Serialization.XmlTypeAttribute(Namespace="https://serviciosjava.afip.gob.ar/wscpe/")]
	public partial class DestinatarioSolicitud {
		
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
}
