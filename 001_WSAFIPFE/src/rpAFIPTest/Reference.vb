' Client proxy for a SOAP 1.1 web service with two operations: dummy, which returns three status
' strings, and consultarConstanciaPorLote_v2, which sends an AuthRequestType and an array of
' DatosTransaccionType and gets back an array of ConstanciaType. The data classes are plain
' property bags, and XmlSerializer reads their attributes to build and parse the XML. The
' synchronous path calls Invoke and casts its first result. The asynchronous path runs from an
' XxxAsync method through InvokeAsync to a private completion handler, which raises the matching
' event with an args object whose Result rethrows any failure. The Url and UseDefaultCredentials
' properties share a flag that decides whether changing the endpoint should also turn default
' credentials off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rpAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/")>  _
    Partial Public Class ConstanciaType
        
        ''' <summary>
        ''' The consultation date is kept as raw text, so no date parsing or format check happens on
        ''' deserialize; callers must parse it themselves.
        ''' </summary>
        Private fechaConsultaField As String
        
        ''' <summary>
        ''' A 64-bit integer, so identifiers with more digits than Integer allows still fit.
        ''' </summary>
        Private idContribuyenteField As Long
        
        Private descripcionContribuyenteField As String
        
        Private vigenciaField As String
        
        ''' <summary>
        ''' A value type can't be absent, so this pairs with codigoLeyendaFieldSpecified: a 0 here
        ''' with the flag False means the element was missing, not that the code was zero.
        ''' </summary>
        Private codigoLeyendaField As Integer
        
        ''' <summary>
        ''' XmlSerializer uses the xxxSpecified convention: it sets this True when the element is
        ''' present on read, and it writes codigoLeyenda only when this is True.
        ''' </summary>
        Private codigoLeyendaFieldSpecified As Boolean
        
        Private descripcionLeyendaField As String
        
        Private codigoSeguridadField As String
        
        ''' <summary>
        ''' The same pairing as codigoLeyenda: read this value only when codigoErrorFieldSpecified
        ''' is True, because the default 0 is returned either way.
        ''' </summary>
        Private codigoErrorField As Integer
        
        ''' <summary>
        ''' Filled by XmlSerializer when a codigoError element arrives; if it stays False, the
        ''' response carried no error code for this record.
        ''' </summary>
        Private codigoErrorFieldSpecified As Boolean
        
        Private descripcionErrorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaConsulta() As String
            Get
                Return Me.fechaConsultaField
            End Get
            Set
                Me.fechaConsultaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idContribuyente() As Long
            Get
                Return Me.idContribuyenteField
            End Get
            Set
                Me.idContribuyenteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionContribuyente() As String
            Get
                Return Me.descripcionContribuyenteField
            End Get
            Set
                Me.descripcionContribuyenteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vigencia() As String
            Get
                Return Me.vigenciaField
            End Get
            Set
                Me.vigenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoLeyenda() As Integer
            Get
                Return Me.codigoLeyendaField
            End Get
            Set
                Me.codigoLeyendaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoLeyendaSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself; it only steers whether
                ' codigoLeyenda is written or was read.
                Return Me.codigoLeyendaFieldSpecified
            End Get
            Set
                Me.codigoLeyendaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionLeyenda() As String
            Get
                Return Me.descripcionLeyendaField
            End Get
            Set
                Me.descripcionLeyendaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoSeguridad() As String
            Get
                Return Me.codigoSeguridadField
            End Get
            Set
                Me.codigoSeguridadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoError() As Integer
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoErrorSpecified() As Boolean
            Get
                ' Check this before trusting codigoError, since an absent element and a real code
                ' of 0 look the same through codigoError alone.
                Return Me.codigoErrorFieldSpecified
            End Get
            Set
                Me.codigoErrorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionError() As String
            Get
                Return Me.descripcionErrorField
            End Get
            Set
                Me.descripcionErrorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/")>  _
    Partial Public Class DatosTransaccionType
        
        ''' <summary>
        ''' Sent as a 64-bit number, so any leading zeros of a textual identifier are not kept.
        ''' </summary>
        Private cuitContribuyenteField As Long
        
        ''' <summary>
        ''' Byte limits the value to 0 through 255, and XmlSerializer writes it as an unsigned byte,
        ''' so a larger code cannot be sent without changing the type.
        ''' </summary>
        Private tipoBienesInvolucradosField As Byte
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitContribuyente() As Long
            Get
                Return Me.cuitContribuyenteField
            End Get
            Set
                Me.cuitContribuyenteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoBienesInvolucrados() As Byte
            Get
                Return Me.tipoBienesInvolucradosField
            End Get
            Set
                Me.tipoBienesInvolucradosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/")>  _
    Partial Public Class AuthRequestType
        
        ''' <summary>
        ''' Together with signField, this is carried verbatim into the request's authRequest
        ''' element; nothing here checks, builds or refreshes it.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' The agent's number is sent alongside token and sign in every
        ''' consultarConstanciaPorLote_v2 call.
        ''' </summary>
        Private cuitAgenteField As Long
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAgente() As Long
            Get
                Return Me.cuitAgenteField
            End Get
            Set
                Me.cuitAgenteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RegimenPercepcionIVAServiceSoap11Binding", [Namespace]:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RegimenPercepcionIVAService_v20
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first dummyAsync call and then reused, so repeated async calls share one
        ''' callback instance.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private consultarConstanciaPorLote_v2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen on purpose, and the Url setter reads it
        ''' before switching credentials off on its own.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first so that MyBase.Url exists before the shadowed Url
            ' setter below inspects it.
            MyBase.New
            ' The endpoint comes from application settings and passes through the shadowed Url
            ' setter, so the credential rule in that setter applies here too.
            Me.Url = My.MySettings.Default.WSAFIPFE_rpAFIPTest_RegimenPercepcionIVAService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property also sets
                ' useDefaultCredentialsSetExplicitly to True, which is why the next line must come
                ' after it.
                Me.UseDefaultCredentials = true
                ' Resets the flag so this automatic choice counts as not explicit, which lets a
                ' later move to a non-local Url undo it.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint, credentials are treated as already decided, so the Url
                ' setter will never change them.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored last, so the check above compares the old address with
                ' the incoming one.
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After any explicit assignment, even to the current value, Url changes no longer
                ' touch credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarConstanciaPorLote_v2Completed As consultarConstanciaPorLote_v2CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/")> DummyResponseType
            ' dummy takes no arguments, so an empty array is passed; with the Bare style the
            ' single response element comes back as the first result.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' The cast needs the response element to have been deserialized into
            ' DummyResponseType, as the return attribute on this function tells the serializer.
            Return CType(results(0),DummyResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dummyAsync()
            ' Passes Nothing as the user state, which matters if a caller later tries to tell
            ' concurrent calls apart or cancel one by its state.
            Me.dummyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The delegate is created lazily once, and every later dummyAsync call hands the same
            ' instance to InvokeAsync.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns at once; the response is later delivered to OndummyOperationCompleted on the
            ' context captured by the base class.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the hidden field behind the dummyCompleted event, and it is
            ' Nothing when no handler is attached, so results are simply dropped in that case.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' The argument from InvokeAsync is the base class's InvokeCompletedEventArgs,
                ' which carries the results, error, cancel flag and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are not thrown here; they travel inside the event args and surface only
                ' when a handler reads Result.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/consultarConstanci"& _ 
            "aPorLote_v2", RequestElementName:="consultarConstanciaPorLote_v2Request", RequestNamespace:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/", ResponseNamespace:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarConstanciaPorLote_v2(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
                System.Xml.Serialization.XmlArrayItemAttribute("datosTransaccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal datosTransaccionArray() As DatosTransaccionType) As <System.Xml.Serialization.XmlArrayItemAttribute("constancia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
            System.Xml.Serialization.XmlArrayAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConstanciaType()
            ' The argument order must match the parameter order of this method, authRequest first
            ' and then the array, because the Wrapped style serializes them as the request
            ' element's children in that sequence.
            Dim results() As Object = Me.Invoke("consultarConstanciaPorLote_v2", New Object() {authRequest, datosTransaccionArray})
            ' The returned element is named return, and each item is named constancia, per the
            ' attributes on this function's return type.
            Return CType(results(0),ConstanciaType())
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarConstanciaPorLote_v2Async(ByVal authRequest As AuthRequestType, ByVal datosTransaccionArray() As DatosTransaccionType)
            ' Forwards with a Nothing user state, so calls made through this overload cannot be
            ' told apart by state in the completion event.
            Me.consultarConstanciaPorLote_v2Async(authRequest, datosTransaccionArray, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarConstanciaPorLote_v2Async(ByVal authRequest As AuthRequestType, ByVal datosTransaccionArray() As DatosTransaccionType, ByVal userState As Object)
            ' As with dummyAsync, the completion delegate is built once and then reused.
            If (Me.consultarConstanciaPorLote_v2OperationCompleted Is Nothing) Then
                Me.consultarConstanciaPorLote_v2OperationCompleted = AddressOf Me.OnconsultarConstanciaPorLote_v2OperationCompleted
            End If
            ' The argument array is built in the same order as in the synchronous call, so both
            ' paths send identical request bodies.
            Me.InvokeAsync("consultarConstanciaPorLote_v2", New Object() {authRequest, datosTransaccionArray}, Me.consultarConstanciaPorLote_v2OperationCompleted, userState)
        End Sub
        
        Private Sub OnconsultarConstanciaPorLote_v2OperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached; a completed call with no
            ' subscriber leaves no trace.
            If (Not (Me.consultarConstanciaPorLote_v2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results so that
                ' consultarConstanciaPorLote_v2CompletedEventArgs.Result can cast them to
                ' ConstanciaType().
                RaiseEvent consultarConstanciaPorLote_v2Completed(Me, New consultarConstanciaPorLote_v2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base class cancels the pending async call that was started with the same
            ' userState object, so calls started with Nothing as state are matched by that value.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as a local development endpoint, and the constructor
        ''' and the Url setter use it to pick credentials.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing or empty address counts as not local and skips the Uri constructor; any
            ' other string must be a well-formed absolute URI, or New Uri throws.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/")>  _
    Partial Public Class DummyResponseType
        
        ''' <summary>
        ''' The dummy response adds one wrapper level, so the status strings are reached through
        ''' [return] and not directly.
        ''' </summary>
        Private returnField As DummyResponse
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property [return]() As DummyResponse
            Get
                Return Me.returnField
            End Get
            Set
                Me.returnField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://impl.service.wsrgiva.afip.gov.ar/RegimenPercepcionIVAService/")>  _
    Partial Public Class DummyResponse
        
        ''' <summary>
        ''' Like the other two fields in this class, this holds whatever text the service sends for
        ''' that server's status, with no interpretation here.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results array from the completed call, and Result reads it only after the
        ''' error and cancel checks pass.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly, where the client's completion handler
        ''' builds it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' Throws when the call failed or was cancelled, so a handler cannot read a result
                ' from a failed call by mistake.
                Me.RaiseExceptionIfNecessary
                ' The first element is the deserialized response, the same value the synchronous
                ' dummy returns.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarConstanciaPorLote_v2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stays untyped until Result casts it, so a wrong element type only shows up when Result
        ''' is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConstanciaType()
            Get
                ' Rethrows a stored error or reports cancellation before any cast is tried on
                ' results.
                Me.RaiseExceptionIfNecessary
                ' Returns the same array shape as the synchronous consultarConstanciaPorLote_v2,
                ' so both call styles can share code that processes ConstanciaType records.
                Return CType(Me.results(0),ConstanciaType())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    '''<remarks/>
    Public Delegate Sub consultarConstanciaPorLote_v2CompletedEventHandler(ByVal sender As Object, ByVal e As consultarConstanciaPorLote_v2CompletedEventArgs)
    
End Namespace
