Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class NewDataSet
    
    Private itemsField() As TBCOMPROBANTE
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("TBCOMPROBANTE")>  _
    Public Property Items() As TBCOMPROBANTE()
        Get
            Return Me.itemsField
        End Get
        Set
            Me.itemsField = Value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True),  _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="", IsNullable:=false)>  _
Partial Public Class TBCOMPROBANTE
    
    Private cuitEmpresaField As String
    
    Private numeroComprobanteField As String
    
    Private nombreArchivoField As String
    
    Private codigoIntegridadField As String
    
    Private validacionesRemitosField() As TBCOMPROBANTEValidacionesRemitos
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cuitEmpresa() As String
        Get
            Return Me.cuitEmpresaField
        End Get
        Set
            Me.cuitEmpresaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property numeroComprobante() As String
        Get
            Return Me.numeroComprobanteField
        End Get
        Set
            Me.numeroComprobanteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property nombreArchivo() As String
        Get
            Return Me.nombreArchivoField
        End Get
        Set
            Me.nombreArchivoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property codigoIntegridad() As String
        Get
            Return Me.codigoIntegridadField
        End Get
        Set
            Me.codigoIntegridadField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("validacionesRemitos", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property validacionesRemitos() As TBCOMPROBANTEValidacionesRemitos()
        Get
            Return Me.validacionesRemitosField
        End Get
        Set
            Me.validacionesRemitosField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True)>  _
Partial Public Class TBCOMPROBANTEValidacionesRemitos
    
    Private remitoField() As TBCOMPROBANTEValidacionesRemitosRemito
    
    Private classField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("remito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property remito() As TBCOMPROBANTEValidacionesRemitosRemito()
        Get
            Return Me.remitoField
        End Get
        Set
            Me.remitoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [class]() As String
        Get
            Return Me.classField
        End Get
        Set
            Me.classField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True)>  _
Partial Public Class TBCOMPROBANTEValidacionesRemitosRemito
    
    Private numeroUnicoField As String
    
    Private procesadoField As String
    
    Private cotField As String
    
    Private erroresField() As TBCOMPROBANTEValidacionesRemitosRemitoErrores
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property numeroUnico() As String
        Get
            Return Me.numeroUnicoField
        End Get
        Set
            Me.numeroUnicoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property procesado() As String
        Get
            Return Me.procesadoField
        End Get
        Set
            Me.procesadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property cot() As String
        Get
            Return Me.cotField
        End Get
        Set
            Me.cotField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property errores() As TBCOMPROBANTEValidacionesRemitosRemitoErrores()
        Get
            Return Me.erroresField
        End Get
        Set
            Me.erroresField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True)>  _
Partial Public Class TBCOMPROBANTEValidacionesRemitosRemitoErrores
    
    Private errorField() As TBCOMPROBANTEValidacionesRemitosRemitoErroresError
    
    Private classField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property [error]() As TBCOMPROBANTEValidacionesRemitosRemitoErroresError()
        Get
            Return Me.errorField
        End Get
        Set
            Me.errorField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property [class]() As String
        Get
            Return Me.classField
        End Get
        Set
            Me.classField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "2.0.50727.3038"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([AnonymousType]:=True)>  _
Partial Public Class TBCOMPROBANTEValidacionesRemitosRemitoErroresError
    
    Private codigoField As String
    
    Private descripcionField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property codigo() As String
        Get
            Return Me.codigoField
        End Get
        Set
            Me.codigoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
    Public Property descripcion() As String
        Get
            Return Me.descripcionField
        End Get
        Set
            Me.descripcionField = value
        End Set
    End Property
End Class
