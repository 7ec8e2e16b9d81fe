Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace panmat
    
    ''' <summary>
    ''' Reply body for getCatalogoElectronicoByGLN, carrying a catalogoGLNResponse.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLNResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getCatalogoElectronicoByGLNResponse
        
        ''' <summary>
        ''' Bracketed because Return is a Visual Basic keyword. Order 0 and Unqualified form make it
        ''' the single child element, named return with no namespace, inside the wrapper element
        ''' that MessageContract places in the service namespace.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As catalogoGLNResponse
        
        ''' <summary>
        ''' Leaves [return] as Nothing, so a caller reading retVal.[return] from a reply built this
        ''' way gets Nothing until the field is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result as the body member; passing Nothing yields a reply with no
        ''' catalogue result.
        ''' </summary>
        Public Sub New(ByVal [return] As catalogoGLNResponse)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply body for the full cancellation. It shares webServiceResponse with the informarProducto
    ''' reply, so the same resultado and errores handling applies.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class sendCancelacTransaccResponse
        
        ''' <summary>
        ''' Same body layout as the GLN reply above: one unqualified return element at Order 0,
        ''' deserialized here as webServiceResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResponse
        
        ''' <summary>
        ''' Builds an empty reply whose [return] stays Nothing until it is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As webServiceResponse)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Partial cancellation request. It has the same first three members as sendCancelacTransacc,
    ''' followed by gtin and serie at Orders 3 and 4.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccParcial", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class sendCancelacTransaccParcial
        
        ''' <summary>
        ''' A Long cannot be Nothing and no Specified flag accompanies it, so this element is always
        ''' written, and an id that was never set goes out as 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public transaccion As Long
        
        ''' <summary>
        ''' The credentials sit in the body at Orders 1 and 2, right after the id, so each request
        ''' carries its own authentication.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String
        
        ''' <summary>
        ''' With no IsNullable setting, a gtin or serie left as Nothing is omitted from the body by
        ''' XmlSerializer rather than sent as an empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public gtin As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public serie As String
        
        ''' <summary>
        ''' Leaves transaccion at 0 and every String at Nothing until the fields are set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' transaccion is the only non-String parameter. gtin and serie are adjacent Strings, so
        ''' passing them in swapped positions compiles without warning.
        ''' </summary>
        Public Sub New(ByVal transaccion As Long, ByVal usuario As String, ByVal password As String, ByVal gtin As String, ByVal serie As String)
            ' The order of these assignments does not affect the message, because the wire
            ' sequence comes from each field's Order value.
            MyBase.New
            Me.transaccion = transaccion
            Me.usuario = usuario
            Me.password = password
            Me.gtin = gtin
            Me.serie = serie
        End Sub
    End Class
    
End Namespace
