Option Strict Off
Option Explicit On

Imports System
Imports System.ServiceModel
Imports System.Xml.Serialization

Namespace sPami
    
    ''' <summary>
    ''' Request and response messages of IWebServiceSDRNPortType that the other files of this
    ''' proxy do not hold, in the same wrapped arg0..argN / return form.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getOperadoresResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    Public Class getOperadoresResponse
        
        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Return, so the field and the body element
        ''' it maps to are both named return. Order 0 makes it the first and only child of the
        ''' getOperadoresResponse wrapper. Under XmlSerializer, the Unqualified form writes and
        ''' reads this element without a namespace of its own, while the wrapper element keeps the
        ''' namespace given on the class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As operadorResult
        
        ''' <summary>
        ''' Leaves [return] as Nothing. A reply read into this type fills the field from the return
        ''' element. An instance built here by hand carries no result until the field is set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps an operadorResult the caller already has. The reference is stored as given, with
        ''' no check for Nothing.
        ''' </summary>
        Public Sub New(ByVal [return] As operadorResult)
            MyBase.New
            ' The parameter has the same escaped name as the field, and Me is what sends the
            ' assignment to the field. Without Me, the parameter would be assigned to itself and
            ' the field would stay Nothing.
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request of getCatalogoElectronicoByGTIN. Its six strings travel as child elements arg0 to
    ''' arg5 inside a wrapper element named after the operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTIN", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGTIN
        
        ''' <summary>
        ''' The Order values 0 to 5 fix the sequence of the elements in the body, so reordering or
        ''' renumbering these fields changes what the service receives. Under XmlSerializer, a field
        ''' left Nothing is omitted rather than sent as an empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters follow the Order values, so callers pass arg0 first and arg5 last.
        ''' Nothing is checked, and Nothing or empty strings go through as given.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
            Me.arg3 = arg3
            Me.arg4 = arg4
            Me.arg5 = arg5
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTINResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGTINResponse
        
        ''' <summary>
        ''' Holds the reply of getCatalogoElectronicoByGTIN as a catalogoGTINResult under the
        ''' element return. It uses the same unqualified form as the request arguments.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As catalogoGTINResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As catalogoGTINResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
End Namespace
