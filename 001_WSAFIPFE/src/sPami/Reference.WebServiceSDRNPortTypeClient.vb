' Declares the request and response wrappers for several SOAP operations and a client class that
' calls a remote service through them. Each request class holds an operation's arguments as body
' members whose Order values fix the sequence of their XML elements. Each response class holds one
' member named return. The client offers two overloads per operation. One takes a request wrapper
' and forwards it to the channel. The other builds that wrapper from loose arguments, makes the
' same call and hands back only the return member of the reply.
Namespace sPami
    
    ''' <summary>
    ''' Wrapped message contract: the three fields become child elements of a sendCancelaTransac
    ''' element in the given wrapper namespace. The EditorBrowsable Advanced setting keeps the class
    ''' out of the default IntelliSense list, so most callers use the loose-argument overload on the
    ''' client.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelaTransac", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class sendCancelaTransac
        
        ''' <summary>
        ''' Order 0 puts this element first in the body. Unqualified form writes the element name
        ''' without the namespace, so the receiving side must accept unqualified child names.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As Long
        
        ''' <summary>
        ''' Strings left unset stay Nothing; both constructors let that happen.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' The parameterless constructor lets the serializer create an instance before filling
        ''' fields; fields keep their defaults (0 or Nothing) until set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies the arguments straight into the fields; the parameter order matches the Order
        ''' values 0, 1 and 2.
        ''' </summary>
        Public Sub New(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply wrapper for the cancel operation; its only content is the return element, read back by
    ''' the client overload that takes loose arguments.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelaTransacResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class sendCancelaTransacResponse
        
        ''' <summary>
        ''' Square brackets escape the Visual Basic keyword Return, so the field and its element can
        ''' keep that name.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets a reply be built directly from a result, for example in a test double of the
        ''' service interface.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the operators query: three String elements at Orders 0 to 2, then two Long
    ''' elements at Orders 3 and 4.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getOperadores", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getOperadores
        
        ''' <summary>
        ''' Order 0: the first String in the element sequence.
        ''' </summary>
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
        Public arg3 As Long
        
        ''' <summary>
        ''' Last element at Order 4; left unset, it is sent as 0 like the other Long fields.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As Long
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Positional constructor. The compiler does not catch swapped arguments of the same type:
        ''' passing arg3 and arg4 in reverse still compiles and sends the wrong values.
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
    ''' Request for the GLN catalogue query: five String elements at Orders 0 to 4, then three Long
    ''' elements at Orders 5 to 7.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLN", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
        
        ''' <summary>
        ''' Orders 5 to 7 are all Long, so they are the easiest to mix up when filling fields by
        ''' hand.
        ''' </summary>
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
        ''' Eight positional arguments. A call such as New getCatalogoElectronicoByGLN(a, b, c, d,
        ''' e, 1, 2, 3) sets arg5=1, arg6=2 and arg7=3 in that order.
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
    ''' Reply wrapper for the GLN query; its return member carries a catalogoGLNResult.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLNResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getCatalogoElectronicoByGLNResponse
        
        ''' <summary>
        ''' Read back by the loose-argument getCatalogoElectronicoByGLN overload. A reply without
        ''' this element leaves the field Nothing, and that Nothing reaches the caller.
        ''' </summary>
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
    ''' Service client. ClientBase supplies the Channel used by every forwarding method and is
    ''' disposable, so the code that creates an instance owns its connection. Each operation comes
    ''' as a message-level Implements member plus a convenience overload that builds the message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WebServiceSDRNPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of WSAFIPFE.sPami.IWebServiceSDRNPortType)
        Implements WSAFIPFE.sPami.IWebServiceSDRNPortType
        
        ''' <summary>
        ''' Takes the endpoint for this contract from configuration; ClientBase throws if
        ''' configuration has no endpoint for the contract, or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Chooses a configured endpoint by name, for when several are defined for the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding from the named endpoint but sends to remoteAddress instead of the
        ''' configured address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file: the binding and address come from code, for example a
        ''' BasicHttpBinding and a new EndpointAddress.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-level implementation: passes the wrapper to the channel unchanged. Transport
        ''' errors and SOAP faults come back as exceptions, not as a result value.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function saveTransacciones(ByVal request As WSAFIPFE.sPami.saveTransacciones) As WSAFIPFE.sPami.saveTransaccionesResponse Implements WSAFIPFE.sPami.IWebServiceSDRNPortType.saveTransacciones
            Return MyBase.Channel.saveTransacciones(request)
        End Function
        
        ''' <summary>
        ''' Convenience overload: wraps the array and the two strings in a request and returns only
        ''' the webServiceResult. The array is handed over as is, so changes the caller makes to it
        ''' before the call returns would go into the message.
        ''' </summary>
        Public Function saveTransacciones(ByVal arg0() As WSAFIPFE.sPami.transaccionDTO, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.sPami.webServiceResult
            Dim inValue As WSAFIPFE.sPami.saveTransacciones = New WSAFIPFE.sPami.saveTransacciones()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            ' Calling through the interface sends the request down the same path as the
            ' message-level method, not a separate one.
            Dim retVal As WSAFIPFE.sPami.saveTransaccionesResponse = CType(Me,WSAFIPFE.sPami.IWebServiceSDRNPortType).saveTransacciones(inValue)
            ' If the reply has no return element, Nothing is returned, not an exception.
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getTransaccionesWs(ByVal request As WSAFIPFE.sPami.getTransaccionesWs) As WSAFIPFE.sPami.getTransaccionesWsResponse Implements WSAFIPFE.sPami.IWebServiceSDRNPortType.getTransaccionesWs
            Return MyBase.Channel.getTransaccionesWs(request)
        End Function
        
        ''' <summary>
        ''' Seventeen positional arguments of mixed types: arg8 is the only Boolean, and arg2, arg7
        ''' and arg13 to arg16 are Long. Each is copied to the field of the same name, so the order
        ''' of the arguments sets the order of the elements.
        ''' </summary>
        Public Function getTransaccionesWs(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As Long, ByVal arg8 As Boolean, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As Long, ByVal arg14 As Long, ByVal arg15 As Long, ByVal arg16 As Long) As WSAFIPFE.sPami.transaccionesWsResult
            Dim inValue As WSAFIPFE.sPami.getTransaccionesWs = New WSAFIPFE.sPami.getTransaccionesWs()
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
            ' The reply wrapper is dropped once its return member is read; callers get only the
            ' transaccionesWsResult.
            Dim retVal As WSAFIPFE.sPami.getTransaccionesWsResponse = CType(Me,WSAFIPFE.sPami.IWebServiceSDRNPortType).getTransaccionesWs(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Sends the cancel request to the channel; the reply wrapper comes back with its return
        ''' member as deserialized.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendCancelaTransac(ByVal request As WSAFIPFE.sPami.sendCancelaTransac) As WSAFIPFE.sPami.sendCancelaTransacResponse Implements WSAFIPFE.sPami.IWebServiceSDRNPortType.sendCancelaTransac
            Return MyBase.Channel.sendCancelaTransac(request)
        End Function
        
        ''' <summary>
        ''' For example, sendCancelaTransac(123, "x", "y") builds a request with arg0=123, arg1="x"
        ''' and arg2="y", sends it and returns the webServiceResult from the reply.
        ''' </summary>
        Public Function sendCancelaTransac(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.sPami.webServiceResult
            Dim inValue As WSAFIPFE.sPami.sendCancelaTransac = New WSAFIPFE.sPami.sendCancelaTransac()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.sPami.sendCancelaTransacResponse = CType(Me,WSAFIPFE.sPami.IWebServiceSDRNPortType).sendCancelaTransac(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getOperadores(ByVal request As WSAFIPFE.sPami.getOperadores) As WSAFIPFE.sPami.getOperadoresResponse Implements WSAFIPFE.sPami.IWebServiceSDRNPortType.getOperadores
            ' Same forwarding pattern as the other message-level members: no checks or changes
            ' before the channel call.
            Return MyBase.Channel.getOperadores(request)
        End Function
        
        ''' <summary>
        ''' Builds a getOperadores request from three strings and two Longs, in the order the
        ''' request class defines, and returns the operadorResult from the reply.
        ''' </summary>
        Public Function getOperadores(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As Long, ByVal arg4 As Long) As WSAFIPFE.sPami.operadorResult
            Dim inValue As WSAFIPFE.sPami.getOperadores = New WSAFIPFE.sPami.getOperadores()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            Dim retVal As WSAFIPFE.sPami.getOperadoresResponse = CType(Me,WSAFIPFE.sPami.IWebServiceSDRNPortType).getOperadores(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getCatalogoElectronicoByGTIN(ByVal request As WSAFIPFE.sPami.getCatalogoElectronicoByGTIN) As WSAFIPFE.sPami.getCatalogoElectronicoByGTINResponse Implements WSAFIPFE.sPami.IWebServiceSDRNPortType.getCatalogoElectronicoByGTIN
            Return MyBase.Channel.getCatalogoElectronicoByGTIN(request)
        End Function
        
        ''' <summary>
        ''' All six arguments are Strings, so any order compiles; each one lands in the field of the
        ''' same name, arg0 to arg5.
        ''' </summary>
        Public Function getCatalogoElectronicoByGTIN(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String) As WSAFIPFE.sPami.catalogoGTINResult
            Dim inValue As WSAFIPFE.sPami.getCatalogoElectronicoByGTIN = New WSAFIPFE.sPami.getCatalogoElectronicoByGTIN()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            Dim retVal As WSAFIPFE.sPami.getCatalogoElectronicoByGTINResponse = CType(Me,WSAFIPFE.sPami.IWebServiceSDRNPortType).getCatalogoElectronicoByGTIN(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getCatalogoElectronicoByGLN(ByVal request As WSAFIPFE.sPami.getCatalogoElectronicoByGLN) As WSAFIPFE.sPami.getCatalogoElectronicoByGLNResponse Implements WSAFIPFE.sPami.IWebServiceSDRNPortType.getCatalogoElectronicoByGLN
            ' Forwards the GLN catalogue request unchanged to the channel.
            Return MyBase.Channel.getCatalogoElectronicoByGLN(request)
        End Function
        
        ''' <summary>
        ''' Mirrors the positional constructor of getCatalogoElectronicoByGLN, but sets the fields
        ''' one by one; it then calls through the interface and returns the catalogoGLNResult.
        ''' </summary>
        Public Function getCatalogoElectronicoByGLN(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As Long, ByVal arg6 As Long, ByVal arg7 As Long) As WSAFIPFE.sPami.catalogoGLNResult
            Dim inValue As WSAFIPFE.sPami.getCatalogoElectronicoByGLN = New WSAFIPFE.sPami.getCatalogoElectronicoByGLN()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            Dim retVal As WSAFIPFE.sPami.getCatalogoElectronicoByGLNResponse = CType(Me,WSAFIPFE.sPami.IWebServiceSDRNPortType).getCatalogoElectronicoByGLN(inValue)
            ' Returns Nothing when the reply lacks the return element, so callers check for
            ' Nothing before using the result.
            Return retVal.[return]
        End Function
    End Class
End Namespace
