' Calls two operations of a remote SOAP parameter service, one with no arguments and one that
' fetches a named parameter collection with a token, a sign and a cuitRepresentada, and defines
' the classes its XML replies deserialize into. The client reads its endpoint from application
' settings and sends each call either synchronously through Invoke or asynchronously through
' InvokeAsync, where a lazily built callback turns the base class's completion into a typed event.
' The reply nests as parameterCollectionReturn holding metadata and a parameterCollection, which
' holds parameter items, each holding name/value parameterAttribute items. Url and
' UseDefaultCredentials share one flag, so default credentials switched on by the constructor for
' a localhost endpoint are switched off when the URL moves elsewhere, unless the caller set them
' directly.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afippadron100
    
    ''' <summary>
    ''' SOAP client for the binding named in the attribute; operations use document/literal wrapped
    ''' messages in the service's namespace, with unqualified child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ParameterServiceA100SoapBinding", [Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class ParameterServiceA100
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for getParameterCollectionByNameAsync, built on first use and then shared by
        ''' all later calls.
        ''' </summary>
        Private getParameterCollectionByNameOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor, not the caller, chose default credentials for a
        ''' localhost URL; while False, a Url change to a non-local host clears those credentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' The configured settings entry is the only source of the endpoint here; a caller can
            ' still replace it through Url.
            Me.Url = My.MySettings.Default.WSAFIPFE_afippadron100_ParameterServiceA100
            ' The flag must be reset after the credential assignment, because the shadowed setter
            ' just set it True. Example: host localhost on port 9000 leaves credentials on and the
            ' flag False; any other host leaves the flag True and credentials at the base default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass to clear credentials: the URL being replaced is
                ' localhost, the flag is False, and the new URL is not localhost. MyBase.Url is
                ' still the old value at this point, which is why the assignment comes after.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Setting the value here, whatever it is, marks it as the caller's choice for
                ' every later Url change.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        ''' <summary>
        ''' Raised only from OngetParameterCollectionByNameOperationCompleted, and only if a handler
        ''' is attached when the call finishes.
        ''' </summary>
        Public Event getParameterCollectionByNameCompleted As getParameterCollectionByNameCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a100.soap.ws.server.pucParam.sr/", ResponseNamespace:="http://a100.soap.ws.server.pucParam.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> dummyReturn
            ' Sends an empty argument array (upper bound -1) and casts element 0 of the reply, the
            ' "return" element, to dummyReturn.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            Return CType(results(0),dummyReturn)
        End Function
        
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The callback is created once per client; every dummy call in flight reports through
            ' it and is told apart by userState.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' Reads the VB backing field of the event; without handlers the reply and any error
            ' are discarded here.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a100.soap.ws.server.pucParam.sr/", ResponseNamespace:="http://a100.soap.ws.server.pucParam.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getParameterCollectionByName(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal collectionName As String) As <System.Xml.Serialization.XmlElementAttribute("parameterCollectionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> parameterCollectionReturn
            ' Positions in this array must follow the method's parameter order, as the serializer
            ' maps them one to one; results(0) is the parameterCollectionReturn element of the
            ' reply.
            Dim results() As Object = Me.Invoke("getParameterCollectionByName", New Object() {token, sign, cuitRepresentada, collectionName})
            Return CType(results(0),parameterCollectionReturn)
        End Function
        
        Public Overloads Sub getParameterCollectionByNameAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal collectionName As String)
            ' Forwards with Nothing as userState, so such a call cannot be singled out by
            ' CancelAsync.
            Me.getParameterCollectionByNameAsync(token, sign, cuitRepresentada, collectionName, Nothing)
        End Sub
        
        Public Overloads Sub getParameterCollectionByNameAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal collectionName As String, ByVal userState As Object)
            If (Me.getParameterCollectionByNameOperationCompleted Is Nothing) Then
                Me.getParameterCollectionByNameOperationCompleted = AddressOf Me.OngetParameterCollectionByNameOperationCompleted
            End If
            ' The base class runs the callback through the synchronization context captured by
            ' InvokeAsync, so a handler attached from a UI thread is invoked there.
            Me.InvokeAsync("getParameterCollectionByName", New Object() {token, sign, cuitRepresentada, collectionName}, Me.getParameterCollectionByNameOperationCompleted, userState)
        End Sub
        
        Private Sub OngetParameterCollectionByNameOperationCompleted(ByVal arg As Object)
            ' The cast to InvokeCompletedEventArgs relies on InvokeAsync being the only source of
            ' this callback's argument.
            If (Not (Me.getParameterCollectionByNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getParameterCollectionByNameCompleted(Me, New getParameterCollectionByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending call whose userState is this same object; that call's event args
        ''' then carry the cancelled flag, and reading Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' True only for a host written as localhost, in any case, with a port of 1024 or more.
        ''' Example: host LOCALHOST on port 8080 is true; host localhost on https without a port
        ''' uses 443 and is false; a loopback IP address is false, as only the host text is
        ''' compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the String.Empty instance are both treated as not local; Is checks
            ' reference identity, not string contents.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this throw UriFormatException, which reaches the
            ' caller of the constructor or of Url.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Reply of the no-argument operation: three unqualified string elements that stay Nothing when
    ''' the XML omits them.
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
    ''' One name/value pair inside a parameter's attributeList.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside Set, value names the setter's implicit argument, not this property, so
                ' this stores the incoming string.
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of a collection: an id, a description and any number of name/value attributes.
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
        ''' XmlElement on an array means one attributeList element per item, repeated directly
        ''' inside parameter with no wrapper element; IsNullable lets an item be sent as nil, which
        ''' reads back as Nothing in the array.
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
    ''' A named collection whose parameterList holds its entries.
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
        ''' Same flattened layout as attributeList: each parameter is its own parameterList element,
        ''' and a nil one becomes a Nothing slot that callers must skip.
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
    ''' Reply metadata: a timestamp and a servidor string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a100.soap.ws.server.pucParam.sr/")>  _
    Public Class metadata
        
        Private fechaHoraField As Date
        
        ''' <summary>
        ''' XmlSerializer writes fechaHora only when this is True and sets it True when reading
        ''' finds the element; if it stays False, fechaHora is Date.MinValue, not a real time.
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
    ''' Top of the reply to getParameterCollectionByName, pairing metadata with the requested
    ''' collection; either may be Nothing if its element is absent.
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
    ''' Event args for dummyCompleted; the results array comes straight from
    ''' InvokeCompletedEventArgs.Results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly; the base class stores the error, the
        ''' cancel flag and userState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As dummyReturn
            Get
                ' Rethrows a recorded error wrapped in TargetInvocationException, or throws
                ' InvalidOperationException after a cancel, before the array is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),dummyReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event args for getParameterCollectionByNameCompleted, built in
    ''' OngetParameterCollectionByNameOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getParameterCollectionByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values in operation order; only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As parameterCollectionReturn
            Get
                ' Error or cancellation is checked before the cast, so a handler must test Error
                ' and Cancelled first or wrap this read to avoid an exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),parameterCollectionReturn)
            End Get
        End Property
    End Class
End Namespace
