' Defines the wrapped SOAP message contracts for several operations of one web service, and the
' client proxy that sends them. Each operation goes out as a request class whose public fields
' become ordered child elements of a single wrapper element. It comes back as a response class
' that holds one field named return. The client class offers two overloads per operation. One
' takes and returns whole message objects and forwards them to the channel that ClientBase
' supplies. The other takes loose arguments, packs them into a request object, routes that through
' the first overload and unwraps the return field.
Option Strict On
Option Explicit On


Namespace sPamiTest
    
    ''' <summary>
    ''' Reply message for sendCancelaTransac. IsWrapped makes the serializer look for one
    ''' sendCancelaTransacResponse element in the wrapper namespace and read its single child into
    ''' the return field. The wrapper name and namespace must match the reply the service sends, or
    ''' the field cannot be located.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    <System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelaTransacResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class sendCancelaTransacResponse
        
        ''' <summary>
        ''' Bracketed because Return is a Visual Basic keyword; the element name on the wire is
        ''' plain return, written without a namespace prefix because the form is Unqualified.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0)>  _
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds a filled response in one step. The parameterless constructor above is the one
        ''' XmlSerializer needs to create an empty instance before it sets the field.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for getOperadores: three strings followed by two Long values. The Order
    ''' values 0 to 4 fix the sequence of arg0 to arg4 inside the getOperadores wrapper element.
    ''' Moving fields around in source leaves the message unchanged, but changing an Order value
    ''' changes the element layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getOperadores", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getOperadores
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' Long is a value type with no companion Specified flag, so this element is always
        ''' written. An unset value goes out as 0, whereas a string field left as Nothing is left
        ''' out under the XmlElement default.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies each argument into the field of the same name. The client's positional
        ''' getOperadores overload fills the same fields one by one instead of calling this
        ''' constructor.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As Long, ByVal arg4 As Long)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
            Me.arg3 = arg3
            Me.arg4 = arg4
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to getOperadores; its single return element is read into an operadorResult, which the
    ''' client's positional overload hands back to its caller.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(WrapperName:="getOperadoresResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getOperadoresResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As operadorResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As operadorResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to getCatalogoElectronicoByGTIN, unwrapped the same way into a catalogoGTINResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTINResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getCatalogoElectronicoByGTINResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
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
    
    ''' <summary>
    ''' Request for getCatalogoElectronicoByGLN with eight ordered arguments: arg0 to arg4 are
    ''' strings and arg5 to arg7 are Long values, serialized in that sequence inside the wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLN", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class getCatalogoElectronicoByGLN
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameter order follows the Order values, so arg0 to arg7 map one to one onto message
        ''' elements 0 to 7.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As Long, ByVal arg6 As Long, ByVal arg7 As Long)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
            Me.arg3 = arg3
            Me.arg4 = arg4
            Me.arg5 = arg5
            Me.arg6 = arg6
            Me.arg7 = arg7
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to getCatalogoElectronicoByGLN; its return element becomes a catalogoGLNResult.
    ''' </summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLNResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGLNResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As catalogoGLNResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As catalogoGLNResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' ClientBase supplies a channel typed by the service interface, and this class also implements
    ''' that interface itself. For each operation, the positional overload casts Me to the interface
    ''' to reach the message overload. Both paths therefore end at the same Channel call, and any
    ''' change to message handling belongs in the message overload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WebServiceSDRNPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of WSAFIPFE.sPamiTest.IWebServiceSDRNPortType)
        Implements WSAFIPFE.sPamiTest.IWebServiceSDRNPortType
        
        ''' <summary>
        ''' Takes the endpoint for this contract from the application configuration file.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, which supplies both the binding and
        ''' the address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding of the named configuration endpoint but sends to remoteAddress instead
        ''' of the configured address; the string is read as a URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the previous constructor, but the address is given as an EndpointAddress object
        ''' rather than a string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client entirely from code with no configuration lookup, so both the binding
        ''' and the address must be supplied here.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-level saveTransacciones. The request goes straight to the channel, which
        ''' serializes it, makes the call and deserializes the reply; SOAP faults and transport
        ''' errors surface here as exceptions from the channel.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function saveTransacciones(ByVal request As WSAFIPFE.sPamiTest.saveTransacciones) As WSAFIPFE.sPamiTest.saveTransaccionesResponse Implements WSAFIPFE.sPamiTest.IWebServiceSDRNPortType.saveTransacciones
            Return MyBase.Channel.saveTransacciones(request)
        End Function
        
        ''' <summary>
        ''' Positional form: arg0 is an array of transaccionDTO entries and arg1 and arg2 are
        ''' strings. All three are copied into a new saveTransacciones request in that order.
        ''' </summary>
        Public Function saveTransacciones(ByVal arg0() As WSAFIPFE.sPamiTest.transaccionDTO, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.sPamiTest.webServiceResult
            Dim inValue As WSAFIPFE.sPamiTest.saveTransacciones = New WSAFIPFE.sPamiTest.saveTransacciones()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            ' The cast to the interface reaches the Implements method above, not this overload,
            ' even though both share the name saveTransacciones.
            Dim retVal As WSAFIPFE.sPamiTest.saveTransaccionesResponse = CType(Me,WSAFIPFE.sPamiTest.IWebServiceSDRNPortType).saveTransacciones(inValue)
            ' Returns only the webServiceResult payload. If the reply object were Nothing, this
            ' line would throw NullReferenceException rather than return Nothing.
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getTransaccionesWs(ByVal request As WSAFIPFE.sPamiTest.getTransaccionesWs) As WSAFIPFE.sPamiTest.getTransaccionesWsResponse Implements WSAFIPFE.sPamiTest.IWebServiceSDRNPortType.getTransaccionesWs
            Return MyBase.Channel.getTransaccionesWs(request)
        End Function
        
        ''' <summary>
        ''' Seventeen positional arguments mixing strings, Long values and one Boolean (arg8), each
        ''' copied into the field with the same index. The names carry no meaning, so two swapped
        ''' string arguments still compile; callers must keep the index order the service expects.
        ''' </summary>
        Public Function getTransaccionesWs(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As Long, ByVal arg8 As Boolean, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As Long, ByVal arg14 As Long, ByVal arg15 As Long, ByVal arg16 As Long) As WSAFIPFE.sPamiTest.transaccionesWsResult
            Dim inValue As WSAFIPFE.sPamiTest.getTransaccionesWs = New WSAFIPFE.sPamiTest.getTransaccionesWs()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            inValue.arg8 = arg8
            inValue.arg9 = arg9
            inValue.arg10 = arg10
            inValue.arg11 = arg11
            inValue.arg12 = arg12
            inValue.arg13 = arg13
            inValue.arg14 = arg14
            inValue.arg15 = arg15
            inValue.arg16 = arg16
            ' Same dispatch as saveTransacciones: the message goes through the interface method,
            ' and the transaccionesWsResult inside the reply is returned.
            Dim retVal As WSAFIPFE.sPamiTest.getTransaccionesWsResponse = CType(Me,WSAFIPFE.sPamiTest.IWebServiceSDRNPortType).getTransaccionesWs(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendCancelaTransac(ByVal request As WSAFIPFE.sPamiTest.sendCancelaTransac) As WSAFIPFE.sPamiTest.sendCancelaTransacResponse Implements WSAFIPFE.sPamiTest.IWebServiceSDRNPortType.sendCancelaTransac
            Return MyBase.Channel.sendCancelaTransac(request)
        End Function
        
        ''' <summary>
        ''' Here arg0 is a Long and the two strings follow it. The reply is unwrapped from
        ''' sendCancelaTransacResponse into its webServiceResult.
        ''' </summary>
        Public Function sendCancelaTransac(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.sPamiTest.webServiceResult
            Dim inValue As WSAFIPFE.sPamiTest.sendCancelaTransac = New WSAFIPFE.sPamiTest.sendCancelaTransac()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.sPamiTest.sendCancelaTransacResponse = CType(Me,WSAFIPFE.sPamiTest.IWebServiceSDRNPortType).sendCancelaTransac(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getOperadores(ByVal request As WSAFIPFE.sPamiTest.getOperadores) As WSAFIPFE.sPamiTest.getOperadoresResponse Implements WSAFIPFE.sPamiTest.IWebServiceSDRNPortType.getOperadores
            Return MyBase.Channel.getOperadores(request)
        End Function
        
        ''' <summary>
        ''' Packs the five values into a getOperadores request in field order; the five-argument
        ''' constructor of that class would build an equivalent object.
        ''' </summary>
        Public Function getOperadores(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As Long, ByVal arg4 As Long) As WSAFIPFE.sPamiTest.operadorResult
            Dim inValue As WSAFIPFE.sPamiTest.getOperadores = New WSAFIPFE.sPamiTest.getOperadores()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            Dim retVal As WSAFIPFE.sPamiTest.getOperadoresResponse = CType(Me,WSAFIPFE.sPamiTest.IWebServiceSDRNPortType).getOperadores(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getCatalogoElectronicoByGTIN(ByVal request As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGTIN) As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGTINResponse Implements WSAFIPFE.sPamiTest.IWebServiceSDRNPortType.getCatalogoElectronicoByGTIN
            Return MyBase.Channel.getCatalogoElectronicoByGTIN(request)
        End Function
        
        ''' <summary>
        ''' Six string arguments for getCatalogoElectronicoByGTIN. Any argument left as Nothing is
        ''' left out of the request, since the elements are not marked nullable.
        ''' </summary>
        Public Function getCatalogoElectronicoByGTIN(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String) As WSAFIPFE.sPamiTest.catalogoGTINResult
            Dim inValue As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGTIN = New WSAFIPFE.sPamiTest.getCatalogoElectronicoByGTIN()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            Dim retVal As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGTINResponse = CType(Me,WSAFIPFE.sPamiTest.IWebServiceSDRNPortType).getCatalogoElectronicoByGTIN(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getCatalogoElectronicoByGLN(ByVal request As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGLN) As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGLNResponse Implements WSAFIPFE.sPamiTest.IWebServiceSDRNPortType.getCatalogoElectronicoByGLN
            Return MyBase.Channel.getCatalogoElectronicoByGLN(request)
        End Function
        
        ''' <summary>
        ''' Eight arguments matching the Order layout of getCatalogoElectronicoByGLN: five strings,
        ''' then three Long values that are sent even when 0.
        ''' </summary>
        Public Function getCatalogoElectronicoByGLN(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As Long, ByVal arg6 As Long, ByVal arg7 As Long) As WSAFIPFE.sPamiTest.catalogoGLNResult
            Dim inValue As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGLN = New WSAFIPFE.sPamiTest.getCatalogoElectronicoByGLN()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            ' The request travels through the interface method to the channel, and the
            ' catalogoGLNResult read from the reply is returned to the caller.
            Dim retVal As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGLNResponse = CType(Me,WSAFIPFE.sPamiTest.IWebServiceSDRNPortType).getCatalogoElectronicoByGLN(inValue)
            Return retVal.[return]
        End Function
    End Class
End Namespace
