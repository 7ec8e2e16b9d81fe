' Client-side access to a SOAP invoicing web service, plus the data types it exchanges. Each
' remote operation comes as a set of members. A blocking method passes the arguments to the base
' class's Invoke and casts the first result. An Async pair starts the call without blocking, and
' its callback later raises a typed Completed event. Every operation except FEDummy takes an
' FEAuthRequest as its first argument. The shadowed Url and UseDefaultCredentials properties share
' a flag, so that moving the endpoint off a local development host clears the default credentials
' that the constructor turned on for it.
Namespace afipTest

    ''' <summary>
    ''' Proxy for the ServiceSoap binding. The SoapHttpClientProtocol base does the HTTP transport
    ''' and the XML serialization, so each operation here only names the operation and supplies the
    ''' argument array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callbacks are cached per operation. Each is created on the first Async call
        ''' and reused after that, so repeated calls do not allocate a new delegate.
        ''' </summary>
        Private FERecuperaQTYRequestOperationCompleted As System.Threading.SendOrPostCallback

        Private FEDummyOperationCompleted As System.Threading.SendOrPostCallback

        Private FERecuperaLastCMPRequestOperationCompleted As System.Threading.SendOrPostCallback

        Private FEUltNroRequestOperationCompleted As System.Threading.SendOrPostCallback

        Private FEAutRequestOperationCompleted As System.Threading.SendOrPostCallback

        Private FEConsultaCAERequestOperationCompleted As System.Threading.SendOrPostCallback

        ''' <summary>
        ''' True once credentials count as deliberately chosen: either a caller set
        ''' UseDefaultCredentials, or the constructor found a non-local URL. While it is False, the
        ''' Url setter may switch default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean

        ''' <summary>
        ''' Takes the endpoint from application settings. For a local URL it turns on default
        ''' credentials but leaves the flag False, so a later move to a remote URL undoes that
        ''' automatically.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' This goes through the shadowed Url setter. MyBase.Url is still Nothing here, so
            ' IsLocalFileSystemWebService returns False for it and the setter leaves credentials
            ' alone.
            Me.Url = My.MySettings.Default.WSAFIPFE_afipTest_Service
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub

        ''' <summary>
        ''' Shadowed so that changing the endpoint can also adjust credentials before the base URL
        ''' is replaced.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the old URL is local, credentials were never set
                ' explicitly, and the new URL is not local. Example: old URL on localhost port
                ' 8080 with the flag False, new URL on a remote host, so default credentials are
                ' cleared. The base property is written directly so the flag stays False.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property

        ''' <summary>
        ''' Shadowed only to record the caller's choice. After any explicit set, Url changes no
        ''' longer touch credentials.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Marks the choice explicit even when the value set is the same one the
                ' constructor chose.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property

        ''' <summary>
        ''' These events fire only for the Async methods, once per call, after the response arrives,
        ''' fails, or is cancelled. The blocking methods never raise them.
        ''' </summary>
        Public Event FERecuperaQTYRequestCompleted As FERecuperaQTYRequestCompletedEventHandler

        Public Event FEDummyCompleted As FEDummyCompletedEventHandler

        Public Event FERecuperaLastCMPRequestCompleted As FERecuperaLastCMPRequestCompletedEventHandler

        Public Event FEUltNroRequestCompleted As FEUltNroRequestCompletedEventHandler

        Public Event FEAutRequestCompleted As FEAutRequestCompletedEventHandler

        Public Event FEConsultaCAERequestCompleted As FEConsultaCAERequestCompletedEventHandler

        ''' <summary>
        ''' The base class builds a document/literal, wrapped SOAP request from the action and
        ''' namespaces in the attribute. Invoke blocks until the reply arrives and returns an array
        ''' whose first element is the deserialized return value. Service faults and transport
        ''' errors surface as exceptions from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.facturaelectronica/FERecuperaQTYRequest", RequestNamespace:="http://ar.gov.afip.dif.facturaelectronica/", ResponseNamespace:="http://ar.gov.afip.dif.facturaelectronica/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FERecuperaQTYRequest(ByVal argAuth As FEAuthRequest) As FERecuperaQTYResponse
            Dim results() As Object = Me.Invoke("FERecuperaQTYRequest", New Object() {argAuth})
            Return CType(results(0),FERecuperaQTYResponse)
        End Function

        ''' <summary>
        ''' Convenience overload; with no user state the call cannot be singled out later by
        ''' CancelAsync.
        ''' </summary>
        Public Overloads Sub FERecuperaQTYRequestAsync(ByVal argAuth As FEAuthRequest)
            Me.FERecuperaQTYRequestAsync(argAuth, Nothing)
        End Sub

        Public Overloads Sub FERecuperaQTYRequestAsync(ByVal argAuth As FEAuthRequest, ByVal userState As Object)
            ' Lazy creation of the cached callback; see the callback fields above.
            If (Me.FERecuperaQTYRequestOperationCompleted Is Nothing) Then
                Me.FERecuperaQTYRequestOperationCompleted = AddressOf Me.OnFERecuperaQTYRequestOperationCompleted
            End If
            ' Returns at once. The base class later runs the callback with an
            ' InvokeCompletedEventArgs. userState is passed back in the event and serves as the
            ' key for CancelAsync.
            Me.InvokeAsync("FERecuperaQTYRequest", New Object() {argAuth}, Me.FERecuperaQTYRequestOperationCompleted, userState)
        End Sub

        Private Sub OnFERecuperaQTYRequestOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result is discarded, along with any error.
            If (Not (Me.FERecuperaQTYRequestCompletedEvent) Is Nothing) Then
                ' The base class's Results, Error, Cancelled and UserState are copied unchanged
                ' into the operation's own event-args type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FERecuperaQTYRequestCompleted(Me, New FERecuperaQTYRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.facturaelectronica/FEDummy", RequestNamespace:="http://ar.gov.afip.dif.facturaelectronica/", ResponseNamespace:="http://ar.gov.afip.dif.facturaelectronica/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEDummy() As DummyResponse
            ' New Object(-1) {} is an empty array: FEDummy sends no parameters, only the bare
            ' wrapped request element.
            Dim results() As Object = Me.Invoke("FEDummy", New Object(-1) {})
            Return CType(results(0),DummyResponse)
        End Function

        Public Overloads Sub FEDummyAsync()
            Me.FEDummyAsync(Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy-callback and InvokeAsync pattern as the other operations, with an empty
        ''' argument array.
        ''' </summary>
        Public Overloads Sub FEDummyAsync(ByVal userState As Object)
            If (Me.FEDummyOperationCompleted Is Nothing) Then
                Me.FEDummyOperationCompleted = AddressOf Me.OnFEDummyOperationCompleted
            End If
            Me.InvokeAsync("FEDummy", New Object(-1) {}, Me.FEDummyOperationCompleted, userState)
        End Sub

        Private Sub OnFEDummyOperationCompleted(ByVal arg As Object)
            ' Silently does nothing when no handler is attached.
            If (Not (Me.FEDummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEDummyCompleted(Me, New FEDummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.facturaelectronica/FERecuperaLastCMPRequest", RequestNamespace:="http://ar.gov.afip.dif.facturaelectronica/", ResponseNamespace:="http://ar.gov.afip.dif.facturaelectronica/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FERecuperaLastCMPRequest(ByVal argAuth As FEAuthRequest, ByVal argTCMP As FELastCMPtype) As FERecuperaLastCMPResponse
            ' The base class matches this array against the parameters of the method named by the
            ' first argument, so the elements must follow the parameter order: authentication
            ' first, then argTCMP.
            Dim results() As Object = Me.Invoke("FERecuperaLastCMPRequest", New Object() {argAuth, argTCMP})
            Return CType(results(0),FERecuperaLastCMPResponse)
        End Function

        Public Overloads Sub FERecuperaLastCMPRequestAsync(ByVal argAuth As FEAuthRequest, ByVal argTCMP As FELastCMPtype)
            Me.FERecuperaLastCMPRequestAsync(argAuth, argTCMP, Nothing)
        End Sub

        Public Overloads Sub FERecuperaLastCMPRequestAsync(ByVal argAuth As FEAuthRequest, ByVal argTCMP As FELastCMPtype, ByVal userState As Object)
            If (Me.FERecuperaLastCMPRequestOperationCompleted Is Nothing) Then
                Me.FERecuperaLastCMPRequestOperationCompleted = AddressOf Me.OnFERecuperaLastCMPRequestOperationCompleted
            End If
            ' Same two arguments, in the same order as the blocking version.
            Me.InvokeAsync("FERecuperaLastCMPRequest", New Object() {argAuth, argTCMP}, Me.FERecuperaLastCMPRequestOperationCompleted, userState)
        End Sub

        Private Sub OnFERecuperaLastCMPRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.FERecuperaLastCMPRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FERecuperaLastCMPRequestCompleted(Me, New FERecuperaLastCMPRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.facturaelectronica/FEUltNroRequest", RequestNamespace:="http://ar.gov.afip.dif.facturaelectronica/", ResponseNamespace:="http://ar.gov.afip.dif.facturaelectronica/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEUltNroRequest(ByVal argAuth As FEAuthRequest) As FEUltNroResponse
            ' Takes only the authentication block, like FERecuperaQTYRequest.
            Dim results() As Object = Me.Invoke("FEUltNroRequest", New Object() {argAuth})
            Return CType(results(0),FEUltNroResponse)
        End Function

        Public Overloads Sub FEUltNroRequestAsync(ByVal argAuth As FEAuthRequest)
            Me.FEUltNroRequestAsync(argAuth, Nothing)
        End Sub

        Public Overloads Sub FEUltNroRequestAsync(ByVal argAuth As FEAuthRequest, ByVal userState As Object)
            If (Me.FEUltNroRequestOperationCompleted Is Nothing) Then
                Me.FEUltNroRequestOperationCompleted = AddressOf Me.OnFEUltNroRequestOperationCompleted
            End If
            ' The userState given here is the value handed back in FEUltNroRequestCompleted.
            Me.InvokeAsync("FEUltNroRequest", New Object() {argAuth}, Me.FEUltNroRequestOperationCompleted, userState)
        End Sub

        Private Sub OnFEUltNroRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEUltNroRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEUltNroRequestCompleted(Me, New FEUltNroRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.facturaelectronica/FEAutRequest", RequestNamespace:="http://ar.gov.afip.dif.facturaelectronica/", ResponseNamespace:="http://ar.gov.afip.dif.facturaelectronica/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEAutRequest(ByVal argAuth As FEAuthRequest, ByVal Fer As FERequest) As FEResponse
            ' Sends the authentication block and the Fer request in one call. The reply is cast to
            ' FEResponse, and an unexpected type would fail here with an InvalidCastException.
            Dim results() As Object = Me.Invoke("FEAutRequest", New Object() {argAuth, Fer})
            Return CType(results(0),FEResponse)
        End Function

        Public Overloads Sub FEAutRequestAsync(ByVal argAuth As FEAuthRequest, ByVal Fer As FERequest)
            Me.FEAutRequestAsync(argAuth, Fer, Nothing)
        End Sub

        Public Overloads Sub FEAutRequestAsync(ByVal argAuth As FEAuthRequest, ByVal Fer As FERequest, ByVal userState As Object)
            If (Me.FEAutRequestOperationCompleted Is Nothing) Then
                Me.FEAutRequestOperationCompleted = AddressOf Me.OnFEAutRequestOperationCompleted
            End If
            ' Several FEAutRequest calls may be outstanding at once. Their userState values are
            ' what tell the completions apart.
            Me.InvokeAsync("FEAutRequest", New Object() {argAuth, Fer}, Me.FEAutRequestOperationCompleted, userState)
        End Sub

        Private Sub OnFEAutRequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEAutRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEAutRequestCompleted(Me, New FEAutRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gov.afip.dif.facturaelectronica/FEConsultaCAERequest", RequestNamespace:="http://ar.gov.afip.dif.facturaelectronica/", ResponseNamespace:="http://ar.gov.afip.dif.facturaelectronica/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FEConsultaCAERequest(ByVal argAuth As FEAuthRequest, ByVal argCAERequest As FEConsultaCAEReq) As FEConsultaCAEResponse
            ' Sends authentication plus a FEConsultaCAEReq and returns an FEConsultaCAEResponse,
            ' whose Resultado and RError carry the outcome.
            Dim results() As Object = Me.Invoke("FEConsultaCAERequest", New Object() {argAuth, argCAERequest})
            Return CType(results(0),FEConsultaCAEResponse)
        End Function

        Public Overloads Sub FEConsultaCAERequestAsync(ByVal argAuth As FEAuthRequest, ByVal argCAERequest As FEConsultaCAEReq)
            Me.FEConsultaCAERequestAsync(argAuth, argCAERequest, Nothing)
        End Sub

        Public Overloads Sub FEConsultaCAERequestAsync(ByVal argAuth As FEAuthRequest, ByVal argCAERequest As FEConsultaCAEReq, ByVal userState As Object)
            If (Me.FEConsultaCAERequestOperationCompleted Is Nothing) Then
                Me.FEConsultaCAERequestOperationCompleted = AddressOf Me.OnFEConsultaCAERequestOperationCompleted
            End If
            ' Results arrive through FEConsultaCAERequestCompleted rather than a return value.
            Me.InvokeAsync("FEConsultaCAERequest", New Object() {argAuth, argCAERequest}, Me.FEConsultaCAERequestOperationCompleted, userState)
        End Sub

        Private Sub OnFEConsultaCAERequestOperationCompleted(ByVal arg As Object)
            If (Not (Me.FEConsultaCAERequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FEConsultaCAERequestCompleted(Me, New FEConsultaCAERequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Forwards to the base class. userState must be the same object passed to an Async
        ''' overload; a cancelled call still raises its Completed event, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only when the host is "localhost" (compared ignoring case) and the port is
        ''' 1024 or above. Nothing returns False at once. A string that is not an absolute URI makes
        ''' the Uri constructor throw, and that exception reaches the Url setter or the constructor.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Examples: localhost on port 8080 gives True; localhost on port 80 gives False
            ' because the port is below 1024; a remote host on port 8080 gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Authentication block sent as the first argument of every operation except FEDummy. The
    ''' XmlType namespace places its elements in the service's namespace when serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FEAuthRequest

        ''' <summary>
        ''' Token and Sign are sent as they are. Their values come from elsewhere, and nothing here
        ''' checks them.
        ''' </summary>
        Private tokenField As String

        Private signField As String

        ''' <summary>
        ''' A value type, so it defaults to 0 when never assigned, and that 0 is still serialized
        ''' into the request.
        ''' </summary>
        Private cuitField As Long

        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property

        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property

        ''' <summary>
        ''' The lower-case name is what the serializer uses as the element name, so renaming it
        ''' would change the XML sent.
        ''' </summary>
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply type of FEConsultaCAERequest, filled in by the serializer from the response body.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FEConsultaCAEResponse

        ''' <summary>
        ''' An Integer, so an absent element reads as 0.
        ''' </summary>
        Private resultadoField As Integer

        ''' <summary>
        ''' Stays Nothing unless the response contains an RError element, so callers must check for
        ''' Nothing before reading percode or perrmsg.
        ''' </summary>
        Private rErrorField As vError

        Public Property Resultado() As Integer
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property

        Public Property RError() As vError
            Get
                Return Me.rErrorField
            End Get
            Set
                Me.rErrorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Code and message pair, used here as the RError member of FEConsultaCAEResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class vError

        ''' <summary>
        ''' Defaults to 0 when the element is absent.
        ''' </summary>
        Private percodeField As Integer

        Private perrmsgField As String

        Public Property percode() As Integer
            Get
                Return Me.percodeField
            End Get
            Set
                Me.percodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the element is absent.
        ''' </summary>
        Public Property perrmsg() As String
            Get
                Return Me.perrmsgField
            End Get
            Set
                Me.perrmsgField = value
            End Set
        End Property
    End Class

End Namespace
