' Gives a SOAP client for a parameter service with two operations: a parameterless dummy call that
' returns three server strings, and a lookup of a parameter collection by name. Each operation can
' be called synchronously, where Invoke serializes the arguments by position and returns the first
' result. It can also be called asynchronously, where InvokeAsync later runs a private callback
' that raises the matching Completed event with typed arguments. The client tracks whether default
' credentials were chosen by a caller or switched on automatically for a local address. Moving the
' address off the local host drops only the automatic choice. Replies nest as
' parameterCollectionReturn, which holds metadata and a parameterCollection of parameters, each
' with name/value attributes.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipPadronTest100
    
    ''' <summary>
    ''' SoapHttpClientProtocol handles the HTTP transport and the SOAP envelope. The binding
    ''' attribute ties the methods below to one SOAP binding name and namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ParameterServiceA100SoapBinding", [Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class ParameterServiceA100
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first dummyAsync call and reused for every later one, so repeated async
        ''' calls share one callback delegate.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getParameterCollectionByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has set UseDefaultCredentials, or from construction when the starting
        ''' address is not local. The Url setter turns credentials off only while this is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The starting address comes from application settings, so a configuration change moves
        ''' the endpoint without touching this code.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.WSAFIPFE_afipPadronTest100_ParameterServiceA100
            ' Example: a host of localhost on port 8080 takes this branch; the same host on port
            ' 80, or any other host, takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the shadowed setter, which sets the flag to True.
                ' The next line must reset it to False; swapping the two lines would mark the
                ' automatic choice as explicit, and the Url setter would then never undo it.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that changing the address can also undo credentials that
        ''' were enabled automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The old address is checked before it is replaced. All three must hold: the old
                ' address is local, the flag is False, and the new address is not local. Example:
                ' starting on localhost port 8080 and then setting a remote host clears
                ' credentials, but if a caller set UseDefaultCredentials, it is left alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so this automatic change is not recorded as a
                    ' caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any write, even of the current value, marks the setting as the caller's choice and stops
        ''' the Url setter from changing it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only from the async callbacks; synchronous calls return their result directly and
        ''' never raise these events.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        Public Event getParameterCollectionByNameCompleted As getParameterCollectionByNameCompletedEventHandler
        
        ''' <summary>
        ''' Sends an empty argument list. In Wrapped style the request is an empty dummy element,
        ''' and the reply's return child is deserialized into dummyReturn, which is cast out of
        ''' results(0). SOAP faults surface as exceptions thrown from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a100.soap.ws.server.pucParam.sr/", ResponseNamespace:="http://a100.soap.ws.server.pucParam.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> dummyReturn
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            Return CType(results(0),dummyReturn)
        End Function
        
        ''' <summary>
        ''' Overload with no state token; it passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The callback is created lazily, once per client instance.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' InvokeAsync returns at once. The reply arrives later through the stored callback,
            ' which receives this same userState.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async call finishes. If nobody has subscribed, the result is dropped;
        ''' otherwise the parts of InvokeCompletedEventArgs are copied into a typed args object.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden delegate field Visual Basic creates for the event;
            ' checking it avoids building arguments that nobody reads.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Invoke maps the object array to this method's parameters by position, so the array order
        ''' must match the signature. Each argument becomes an unqualified child of the request
        ''' element. cuitRepresentada is boxed as Long, so a value such as 30000000000, above the
        ''' Integer maximum of 2147483647, still goes through intact.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a100.soap.ws.server.pucParam.sr/", ResponseNamespace:="http://a100.soap.ws.server.pucParam.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getParameterCollectionByName(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal collectionName As String) As <System.Xml.Serialization.XmlElementAttribute("parameterCollectionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> parameterCollectionReturn
            Dim results() As Object = Me.Invoke("getParameterCollectionByName", New Object() {token, sign, cuitRepresentada, collectionName})
            Return CType(results(0),parameterCollectionReturn)
        End Function
        
        ''' <summary>
        ''' Overload with no state token; forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub getParameterCollectionByNameAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal collectionName As String)
            Me.getParameterCollectionByNameAsync(token, sign, cuitRepresentada, collectionName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the argument array in the same order as the synchronous call, so both paths send
        ''' identical requests.
        ''' </summary>
        Public Overloads Sub getParameterCollectionByNameAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal collectionName As String, ByVal userState As Object)
            If (Me.getParameterCollectionByNameOperationCompleted Is Nothing) Then
                Me.getParameterCollectionByNameOperationCompleted = AddressOf Me.OngetParameterCollectionByNameOperationCompleted
            End If
            Me.InvokeAsync("getParameterCollectionByName", New Object() {token, sign, cuitRepresentada, collectionName}, Me.getParameterCollectionByNameOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Mirrors the dummy callback. It raises the event only when a handler is attached and
        ''' passes the raw results, error, cancelled flag and state through.
        ''' </summary>
        Private Sub OngetParameterCollectionByNameOperationCompleted(ByVal arg As Object)
            If (Not (Me.getParameterCollectionByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getParameterCollectionByNameCompleted(Me, New getParameterCollectionByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base, which cancels the pending async call started with the same
        ''' userState. Its Completed event then reports Cancelled, and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Counts an address as local only when its host is localhost, compared ignoring case, and
        ''' its port is 1024 or higher. Example: localhost on 8080 gives True; localhost on 80 gives
        ''' False, and so does any other host on any port.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing or the String.Empty instance returns False before parsing, so an unset
            ' address never reaches the Uri constructor.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' From here the string must be an absolute URI; the Uri constructor throws for
            ' anything it cannot parse.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Reply of dummy: three independent strings, each Nothing when its element is missing from the
    ''' response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class dummyReturn
        
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One name/value pair inside a parameter's attribute list. Both members are plain strings with
    ''' no validation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class parameterAttribute
        
        Private nameField As String
        
        Private valueField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Inside this setter the bare word value means the setter's implicit argument, not this
        ''' property. The assignment therefore stores the incoming string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of a parameter collection: an id, a description, and any number of name/value
    ''' attributes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class parameter
        
        Private attributeListField() As parameterAttribute
        
        Private descriptionField As String
        
        Private idField As String
        
        ''' <summary>
        ''' Flat array: each attributeList element becomes one entry. IsNullable allows Nothing
        ''' slots, so check items before reading name or value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("attributeList", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property attributeList() As parameterAttribute()
            Get
                Return Me.attributeListField
            End Get
            Set
                Me.attributeListField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Named group of parameters returned by getParameterCollectionByName.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class parameterCollection
        
        Private nameField As String
        
        Private parameterListField() As parameter
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One entry per parameterList element, in document order; entries can be Nothing because
        ''' IsNullable is set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("parameterList", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property parameterList() As parameter()
            Get
                Return Me.parameterListField
            End Get
            Set
                Me.parameterListField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply metadata: a timestamp guarded by a Specified flag, and a server string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class metadata
        
        ''' <summary>
        ''' Holds the Date default value when the reply has no fechaHora element; fechaHoraSpecified
        ''' tells the two cases apart.
        ''' </summary>
        Private fechaHoraField As Date
        
        ''' <summary>
        ''' Set True by the serializer when fechaHora is read. When sending, it must be True or the
        ''' timestamp is left out.
        ''' </summary>
        Private fechaHoraFieldSpecified As Boolean
        
        Private servidorField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHora() As Date
            Get
                Return Me.fechaHoraField
            End Get
            Set
                Me.fechaHoraField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaHoraSpecified() As Boolean
            Get
                Return Me.fechaHoraFieldSpecified
            End Get
            Set
                Me.fechaHoraFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servidor() As String
            Get
                Return Me.servidorField
            End Get
            Set
                Me.servidorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Top-level result of getParameterCollectionByName. Either child can be Nothing when its
    ''' element is absent, so check both before reaching into the parameter list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class parameterCollectionReturn
        
        Private metadataField As metadata
        
        Private parameterCollectionField As parameterCollection
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property metadata() As metadata
            Get
                Return Me.metadataField
            End Get
            Set
                Me.metadataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property parameterCollection() As parameterCollection
            Get
                Return Me.parameterCollectionField
            End Get
            Set
                Me.parameterCollectionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completed-event arguments for dummyAsync, declared again in this namespace and typed to this
    ''' namespace's dummyReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As dummyReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only after the error and cancellation check, so a failed call never
                ' reaches this cast.
                Return CType(Me.results(0),dummyReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completed-event arguments for getParameterCollectionByNameAsync. The Friend constructor is
    ''' called only from the client's callback.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getParameterCollectionByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws InvalidOperationException when the call was cancelled, or
        ''' TargetInvocationException wrapping the error when it failed; otherwise returns the first
        ''' result cast to parameterCollectionReturn.
        ''' </summary>
        Public ReadOnly Property Result() As parameterCollectionReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),parameterCollectionReturn)
            End Get
        End Property
    End Class
    
End Namespace
