' Calls a remote SOAP service through WCF, offering each operation in two forms: one that takes
' and returns whole message objects, and one that takes plain arguments. The plain form packs its
' arguments into a new request object and sends it through the interface member. It then hands
' back only the response's return value, so callers never handle the message wrappers. The message
' form passes the request unchanged to the channel that ClientBase builds from the endpoint chosen
' at construction. No member catches anything, so any failure from the channel reaches the caller
' as an exception.
Namespace ssenasatest
    
    ''' <summary>
    ''' Each instance holds one WCF channel and its connection state, so the usual ClientBase
    ''' lifetime applies. Once the channel has faulted, later calls on this instance fail and a new
    ''' client must be created. Close or Abort ends its use.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WebServiceSenasaPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of WSAFIPFE.ssenasatest.IWebServiceSenasaPortType)
        Implements WSAFIPFE.ssenasatest.IWebServiceSenasaPortType
        
        ''' <summary>
        ''' Takes binding and address from the application configuration. ClientBase throws unless
        ''' that configuration holds exactly one endpoint for this contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, so the name must match an entry for
        ''' this contract or construction fails.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Keeps the binding settings of the named endpoint but replaces its address with the given
        ''' URI string, so one configuration entry can point at another server.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, but the address comes as an EndpointAddress, which can also
        ''' carry identity and headers along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration at all because binding and address are both supplied in code. Use
        ''' it when the service location is only known at run time.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Message-level form required by the interface and hidden from IntelliSense by default.
        ''' The first use of Channel creates the channel and opens the client if it is not yet open.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function saveTransacciones(ByVal request As WSAFIPFE.ssenasatest.saveTransacciones) As WSAFIPFE.ssenasatest.saveTransaccionesResponse Implements WSAFIPFE.ssenasatest.IWebServiceSenasaPortType.saveTransacciones
            Return MyBase.Channel.saveTransacciones(request)
        End Function
        
        ''' <summary>
        ''' The transaction array comes first and the two strings after it. Swapping arg1 and arg2
        ''' still compiles, since both are strings, and is sent as given.
        ''' </summary>
        Public Function saveTransacciones(ByVal arg0() As WSAFIPFE.ssenasatest.transaccionSenasaDTO, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.ssenasatest.webServiceResult
            Dim inValue As WSAFIPFE.ssenasatest.saveTransacciones = New WSAFIPFE.ssenasatest.saveTransacciones()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            ' The cast to the interface reaches the message-level overload above, so both forms
            ' share one path to the channel.
            Dim retVal As WSAFIPFE.ssenasatest.saveTransaccionesResponse = CType(Me,WSAFIPFE.ssenasatest.IWebServiceSenasaPortType).saveTransacciones(inValue)
            ' The brackets are needed because Return is a keyword; only the payload leaves this
            ' method and the wrapper is discarded.
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getTransaccionesAlertadas(ByVal request As WSAFIPFE.ssenasatest.getTransaccionesAlertadas) As WSAFIPFE.ssenasatest.getTransaccionesAlertadasResponse Implements WSAFIPFE.ssenasatest.IWebServiceSenasaPortType.getTransaccionesAlertadas
            Return MyBase.Channel.getTransaccionesAlertadas(request)
        End Function
        
        ''' <summary>
        ''' The first seventeen arguments are strings, copied by position into fields of the same
        ''' number, so two of them swapped compile and are sent without any complaint. Only arg17
        ''' and arg18 are Long.
        ''' </summary>
        Public Function getTransaccionesAlertadas(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As String, ByVal arg16 As String, ByVal arg17 As Long, ByVal arg18 As Long) As WSAFIPFE.ssenasatest.resultadoTransaccionSenasaPaginadoWS
            Dim inValue As WSAFIPFE.ssenasatest.getTransaccionesAlertadas = New WSAFIPFE.ssenasatest.getTransaccionesAlertadas()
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
            inValue.arg17 = arg17
            inValue.arg18 = arg18
            Dim retVal As WSAFIPFE.ssenasatest.getTransaccionesAlertadasResponse = CType(Me,WSAFIPFE.ssenasatest.IWebServiceSenasaPortType).getTransaccionesAlertadas(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendCancelaTransac(ByVal request As WSAFIPFE.ssenasatest.sendCancelaTransac) As WSAFIPFE.ssenasatest.sendCancelaTransacResponse Implements WSAFIPFE.ssenasatest.IWebServiceSenasaPortType.sendCancelaTransac
            Return MyBase.Channel.sendCancelaTransac(request)
        End Function
        
        ''' <summary>
        ''' This is the only operation here whose first argument is a single Long rather than a
        ''' string or an array.
        ''' </summary>
        Public Function sendCancelaTransac(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.ssenasatest.webServiceResult
            Dim inValue As WSAFIPFE.ssenasatest.sendCancelaTransac = New WSAFIPFE.ssenasatest.sendCancelaTransac()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.ssenasatest.sendCancelaTransacResponse = CType(Me,WSAFIPFE.ssenasatest.IWebServiceSenasaPortType).sendCancelaTransac(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendAlertaTransacc(ByVal request As WSAFIPFE.ssenasatest.sendAlertaTransacc) As WSAFIPFE.ssenasatest.sendAlertaTransaccResponse Implements WSAFIPFE.ssenasatest.IWebServiceSenasaPortType.sendAlertaTransacc
            Return MyBase.Channel.sendAlertaTransacc(request)
        End Function
        
        ''' <summary>
        ''' The Long array is stored in the request by reference, not copied; it is read when the
        ''' message is serialized during the call.
        ''' </summary>
        Public Function sendAlertaTransacc(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As Long) As WSAFIPFE.ssenasatest.webServiceResult
            Dim inValue As WSAFIPFE.ssenasatest.sendAlertaTransacc = New WSAFIPFE.ssenasatest.sendAlertaTransacc()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.ssenasatest.sendAlertaTransaccResponse = CType(Me,WSAFIPFE.ssenasatest.IWebServiceSenasaPortType).sendAlertaTransacc(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendConfirmaTransacc(ByVal request As WSAFIPFE.ssenasatest.sendConfirmaTransacc) As WSAFIPFE.ssenasatest.sendConfirmaTransaccResponse Implements WSAFIPFE.ssenasatest.IWebServiceSenasaPortType.sendConfirmaTransacc
            Return MyBase.Channel.sendConfirmaTransacc(request)
        End Function
        
        ''' <summary>
        ''' arg2 must hold the ssenasatest confirmation type. The class with the same name in the
        ''' vsenasa namespace is a different type and cannot be passed here without converting it.
        ''' </summary>
        Public Function sendConfirmaTransacc(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As WSAFIPFE.ssenasatest.confirmacionTransaccionSenasaDTO) As WSAFIPFE.ssenasatest.webServiceResult
            Dim inValue As WSAFIPFE.ssenasatest.sendConfirmaTransacc = New WSAFIPFE.ssenasatest.sendConfirmaTransacc()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.ssenasatest.sendConfirmaTransaccResponse = CType(Me,WSAFIPFE.ssenasatest.IWebServiceSenasaPortType).sendConfirmaTransacc(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getTransacciones(ByVal request As WSAFIPFE.ssenasatest.getTransacciones) As WSAFIPFE.ssenasatest.getTransaccionesResponse Implements WSAFIPFE.ssenasatest.IWebServiceSenasaPortType.getTransacciones
            Return MyBase.Channel.getTransacciones(request)
        End Function
        
        ''' <summary>
        ''' Same pattern as getTransaccionesAlertadas, returning the same paged result type, but
        ''' with sixteen string arguments and no trailing pair of Long values.
        ''' </summary>
        Public Function getTransacciones(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As String) As WSAFIPFE.ssenasatest.resultadoTransaccionSenasaPaginadoWS
            Dim inValue As WSAFIPFE.ssenasatest.getTransacciones = New WSAFIPFE.ssenasatest.getTransacciones()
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
            ' As in every plain overload, the call goes through the interface member, so any
            ' change made to the message-level method also applies here.
            Dim retVal As WSAFIPFE.ssenasatest.getTransaccionesResponse = CType(Me,WSAFIPFE.ssenasatest.IWebServiceSenasaPortType).getTransacciones(inValue)
            Return retVal.[return]
        End Function
    End Class
End Namespace
