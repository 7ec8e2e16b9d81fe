' Provides a SOAP client proxy for a remote web service, along with the event-argument types that
' deliver asynchronous results to callers. Each operation has three entry points. A blocking
' function passes its arguments, in order, to Invoke and casts the first returned element. A pair
' of Async overloads lazily caches a completion callback and calls InvokeAsync. A private handler
' wraps the finished call in a typed event-args object and raises the operation's Completed event.
' The shadowed Url and UseDefaultCredentials properties share one flag, so default credentials
' turned on automatically for a localhost endpoint are turned off again when the endpoint moves
' elsewhere. Every event-args class keeps the raw result array and exposes Result, which rethrows
' a failure or cancellation before casting element 0.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace turismoTest
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarTiposItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw response array passed in by the proxy's completion handler; only element 0
        ''' is ever read, as the typed result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds it; the base class keeps the exception,
        ''' cancelled flag and userState that RaiseExceptionIfNecessary checks later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarTiposItemReturnType
            Get
                ' Throws before the cast when the call failed (a TargetInvocationException
                ' wrapping the error) or was cancelled (an InvalidOperationException), so a failed
                ' call never hands back an empty result.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the deserialized return value; if it holds some other runtime type,
                ' the CType raises InvalidCastException here, inside the event handler, and not at
                ' the point of the call.
                Return CType(Me.results(0),ConsultarTiposItemReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarCodigosItemTurismoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCodigosItemTurismoReturnType
            Get
                ' Same order as the other Result properties: the error and cancellation check
                ' comes first, then element 0 is cast to this operation's return type.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigosItemTurismoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarRelacionEmisorReceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRelacionEmisorReceptorReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result inside a handler for a failed call throws at this line, so
                ' handlers that want to inspect failures should test Error or Cancelled first.
                Return CType(Me.results(0),ConsultarRelacionEmisorReceptorReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarTiposCuentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarTiposCuentaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast of element 0 to the tipos-cuenta return type, reached only when the call
                ' finished without error or cancellation.
                Return CType(Me.results(0),ConsultarTiposCuentaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarTiposTarjetaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarTiposTarjetaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast to the tipos-tarjeta return type after the same failure check.
                Return CType(Me.results(0),ConsultarTiposTarjetaReturnType)
            End Get
        End Property
    End Class
    
End Namespace

Namespace wvalrolio
    
    ''' <summary>
    ''' The class is the client proxy for the binding named NoneBinding; the SOAP attribute on each
    ''' function below ties that operation to this binding's namespace, and SoapHttpClientProtocol
    ''' supplies the HTTP transport and XML serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NoneBinding", [Namespace]:="http://www.valrolio.example/valrolio/servicio/call/soap")>  _
    Public Class NoneService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each operation has one cached callback like this; it is created on the first Async call
        ''' and then reused, and it always routes to that operation's private completion handler.
        ''' </summary>
        Private abrirconexion3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private miaccesoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private smsgetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private smsenviarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AddIntegersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuscarCUITv1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private abrirconexionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private iniciarconexion3OperationCompleted As System.Threading.SendOrPostCallback
        
        Private smsputOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when the caller set UseDefaultCredentials, or when the endpoint was remote at
        ''' construction; False only when the constructor enabled credentials itself for a localhost
        ''' endpoint. Only the False case lets the Url setter clear them again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' The endpoint is read from the application settings, so it can be changed in
            ' configuration; this assignment goes through the shadowed Url setter below and not
            ' straight to the base property.
            Me.Url = My.MySettings.Default.WSAFIPFE_wvalrolio_ValrolioService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting the value through the shadowed property also sets the explicit flag to
                ' True as a side effect.
                Me.UseDefaultCredentials = true
                ' The flag is therefore put back to False here, recording that credentials were
                ' switched on automatically, so a later move away from localhost can undo them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is fixed at True, so no later Url change ever
                ' alters UseDefaultCredentials on its own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that changing endpoints can undo automatically enabled
        ''' credentials; code that holds this object through a SoapHttpClientProtocol reference
        ''' calls the base Url and skips this rule.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. Example: constructed with a localhost address on
                ' port 8080 (flag False), then set to a remote host, so credentials go off. Moving
                ' from localhost port 8080 to localhost port 9090 keeps them, because the new
                ' value is still local.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False; using
                    ' the shadowed setter would mark the choice as the caller's.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The assignment has to come after the test, since the test reads the old address
                ' from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment by the caller, even one that repeats the current value, marks the choice
        ''' as explicit, and after that the Url setter leaves credentials alone.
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
        
        '''<remarks/>
        Public Event abrirconexion3Completed As abrirconexion3CompletedEventHandler
        
        '''<remarks/>
        Public Event miaccesoCompleted As miaccesoCompletedEventHandler
        
        '''<remarks/>
        Public Event smsgetCompleted As smsgetCompletedEventHandler
        
        '''<remarks/>
        Public Event smsenviarCompleted As smsenviarCompletedEventHandler
        
        '''<remarks/>
        Public Event AddIntegersCompleted As AddIntegersCompletedEventHandler
        
        '''<remarks/>
        Public Event BuscarCUITv1Completed As BuscarCUITv1CompletedEventHandler
        
        '''<remarks/>
        Public Event abrirconexionCompleted As abrirconexionCompletedEventHandler
        
        '''<remarks/>
        Public Event iniciarconexion3Completed As iniciarconexion3CompletedEventHandler
        
        '''<remarks/>
        Public Event smsputCompleted As smsputCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapabrirconexion3", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function abrirconexion3(ByVal cusuario As String, ByVal cdatos As String) As <System.Xml.Serialization.XmlElementAttribute("resulto")> String
            ' Invoke finds this method by the name string to read its SOAP attributes, so the
            ' string must match the function name exactly. The array order must follow the
            ' parameter order, because the values are serialized in that order as children of the
            ' wrapper element. The call blocks and raises SoapException on a service fault or
            ' WebException on a transport failure.
            Dim results() As Object = Me.Invoke("abrirconexion3", New Object() {cusuario, cdatos})
            ' Element 0 holds the text of the response element named "resulto" by the attribute on
            ' the return type.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub abrirconexion3Async(ByVal cusuario As String, ByVal cdatos As String)
            ' Forwards with a Nothing userState, so the completion args for this call carry
            ' Nothing as UserState.
            Me.abrirconexion3Async(cusuario, cdatos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub abrirconexion3Async(ByVal cusuario As String, ByVal cdatos As String, ByVal userState As Object)
            ' The callback is created only on first use and kept for every later asynchronous call
            ' to this operation.
            If (Me.abrirconexion3OperationCompleted Is Nothing) Then
                Me.abrirconexion3OperationCompleted = AddressOf Me.Onabrirconexion3OperationCompleted
            End If
            ' Returns right away. Completion is posted through the synchronization context
            ' captured when the call starts, so in a UI application the handler runs on the thread
            ' that began the call.
            Me.InvokeAsync("abrirconexion3", New Object() {cusuario, cdatos}, Me.abrirconexion3OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by the base class.
        ''' abrirconexion3CompletedEvent is the hidden backing field that VB creates for the event;
        ''' testing it first avoids building event args when no handler is attached.
        ''' </summary>
        Private Sub Onabrirconexion3OperationCompleted(ByVal arg As Object)
            If (Not (Me.abrirconexion3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into typed args. Errors are
                ' not thrown here; they surface only when a handler reads Result.
                RaiseEvent abrirconexion3Completed(Me, New abrirconexion3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapmiacceso", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function miacceso(ByVal a As Integer, ByVal b As Integer) As <System.Xml.Serialization.XmlElementAttribute("resulto")> String
            ' The two Integer arguments are serialized as the elements a and b inside the miacceso
            ' wrapper, and the reply is read from the element named "resulto".
            Dim results() As Object = Me.Invoke("miacceso", New Object() {a, b})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub miaccesoAsync(ByVal a As Integer, ByVal b As Integer)
            Me.miaccesoAsync(a, b, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub miaccesoAsync(ByVal a As Integer, ByVal b As Integer, ByVal userState As Object)
            If (Me.miaccesoOperationCompleted Is Nothing) Then
                Me.miaccesoOperationCompleted = AddressOf Me.OnmiaccesoOperationCompleted
            End If
            ' Same pattern as abrirconexion3Async, with the two integers packed in declaration
            ' order.
            Me.InvokeAsync("miacceso", New Object() {a, b}, Me.miaccesoOperationCompleted, userState)
        End Sub
        
        Private Sub OnmiaccesoOperationCompleted(ByVal arg As Object)
            If (Not (Me.miaccesoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completed call for miacceso subscribers; the args type is built from
                ' the same four values as the other operations.
                RaiseEvent miaccesoCompleted(Me, New miaccesoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapsmsget", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function smsget(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> String
            ' The three strings go out in the order c2, c1, corigen; reordering the array would
            ' place each value in the wrong element of the request.
            Dim results() As Object = Me.Invoke("smsget", New Object() {c2, c1, corigen})
            ' The response element for this operation is named "AddResult", not "resulto".
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub smsgetAsync(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String)
            Me.smsgetAsync(c2, c1, corigen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub smsgetAsync(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String, ByVal userState As Object)
            If (Me.smsgetOperationCompleted Is Nothing) Then
                Me.smsgetOperationCompleted = AddressOf Me.OnsmsgetOperationCompleted
            End If
            ' The argument order here must match the blocking smsget call so both paths send
            ' identical requests.
            Me.InvokeAsync("smsget", New Object() {c2, c1, corigen}, Me.smsgetOperationCompleted, userState)
        End Sub
        
        Private Sub OnsmsgetOperationCompleted(ByVal arg As Object)
            If (Not (Me.smsgetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if a handler is attached; otherwise the finished call is dropped
                ' silently.
                RaiseEvent smsgetCompleted(Me, New smsgetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapsmsenviar", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function smsenviar(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> String
            ' Takes the same three arguments in the same order as smsget but targets the smsenviar
            ' operation, which has its own SOAP action.
            Dim results() As Object = Me.Invoke("smsenviar", New Object() {c2, c1, corigen})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub smsenviarAsync(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String)
            Me.smsenviarAsync(c2, c1, corigen, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub smsenviarAsync(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String, ByVal userState As Object)
            If (Me.smsenviarOperationCompleted Is Nothing) Then
                Me.smsenviarOperationCompleted = AddressOf Me.OnsmsenviarOperationCompleted
            End If
            ' Starts smsenviar without blocking; its result comes back through smsenviarCompleted.
            Me.InvokeAsync("smsenviar", New Object() {c2, c1, corigen}, Me.smsenviarOperationCompleted, userState)
        End Sub
        
        Private Sub OnsmsenviarOperationCompleted(ByVal arg As Object)
            If (Not (Me.smsenviarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent smsenviarCompleted(Me, New smsenviarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapAddIntegers", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddIntegers(ByVal a As Integer, ByVal b As Integer) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> Integer
            ' The only operation here that returns a number: element 0 holds the deserialized
            ' Integer from "AddResult", and CType unboxes it.
            Dim results() As Object = Me.Invoke("AddIntegers", New Object() {a, b})
            Return CType(results(0),Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddIntegersAsync(ByVal a As Integer, ByVal b As Integer)
            Me.AddIntegersAsync(a, b, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddIntegersAsync(ByVal a As Integer, ByVal b As Integer, ByVal userState As Object)
            If (Me.AddIntegersOperationCompleted Is Nothing) Then
                Me.AddIntegersOperationCompleted = AddressOf Me.OnAddIntegersOperationCompleted
            End If
            ' Both integers are boxed into the argument array; they are unboxed and serialized
            ' when the request is written.
            Me.InvokeAsync("AddIntegers", New Object() {a, b}, Me.AddIntegersOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddIntegersOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddIntegersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result stays boxed in Results until a handler reads the typed Result
                ' property.
                RaiseEvent AddIntegersCompleted(Me, New AddIntegersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapBuscarCUITv1", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarCUITv1(ByVal c2 As String, ByVal c1 As String, ByVal cuit As String) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> String
            ' The third argument is sent as an element named cuit, after c2 and c1; the reply text
            ' comes from "AddResult".
            Dim results() As Object = Me.Invoke("BuscarCUITv1", New Object() {c2, c1, cuit})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BuscarCUITv1Async(ByVal c2 As String, ByVal c1 As String, ByVal cuit As String)
            Me.BuscarCUITv1Async(c2, c1, cuit, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BuscarCUITv1Async(ByVal c2 As String, ByVal c1 As String, ByVal cuit As String, ByVal userState As Object)
            If (Me.BuscarCUITv1OperationCompleted Is Nothing) Then
                Me.BuscarCUITv1OperationCompleted = AddressOf Me.OnBuscarCUITv1OperationCompleted
            End If
            ' Starts the lookup without blocking; the answer arrives through
            ' BuscarCUITv1Completed.
            Me.InvokeAsync("BuscarCUITv1", New Object() {c2, c1, cuit}, Me.BuscarCUITv1OperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarCUITv1OperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarCUITv1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarCUITv1Completed(Me, New BuscarCUITv1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapabrirconexion", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function abrirconexion(ByVal cusuario As String, ByVal cdatos As String) As <System.Xml.Serialization.XmlElementAttribute("resulto")> String
            ' Same signature and response element as abrirconexion3, but it invokes the separate
            ' abrirconexion operation, so the name string selects a different SOAP action.
            Dim results() As Object = Me.Invoke("abrirconexion", New Object() {cusuario, cdatos})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub abrirconexionAsync(ByVal cusuario As String, ByVal cdatos As String)
            Me.abrirconexionAsync(cusuario, cdatos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub abrirconexionAsync(ByVal cusuario As String, ByVal cdatos As String, ByVal userState As Object)
            If (Me.abrirconexionOperationCompleted Is Nothing) Then
                Me.abrirconexionOperationCompleted = AddressOf Me.OnabrirconexionOperationCompleted
            End If
            ' Uses its own cached callback, so abrirconexion and abrirconexion3 completions never
            ' cross.
            Me.InvokeAsync("abrirconexion", New Object() {cusuario, cdatos}, Me.abrirconexionOperationCompleted, userState)
        End Sub
        
        Private Sub OnabrirconexionOperationCompleted(ByVal arg As Object)
            If (Not (Me.abrirconexionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent abrirconexionCompleted(Me, New abrirconexionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapiniciarconexion3", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function iniciarconexion3(ByVal cusuario As String, ByVal cdatos As String) As <System.Xml.Serialization.XmlElementAttribute("resultado")> String
            ' This operation reads its reply from an element named "resultado", while
            ' abrirconexion and abrirconexion3 use "resulto"; each function's attribute has to
            ' match its own operation's response.
            Dim results() As Object = Me.Invoke("iniciarconexion3", New Object() {cusuario, cdatos})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub iniciarconexion3Async(ByVal cusuario As String, ByVal cdatos As String)
            Me.iniciarconexion3Async(cusuario, cdatos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub iniciarconexion3Async(ByVal cusuario As String, ByVal cdatos As String, ByVal userState As Object)
            If (Me.iniciarconexion3OperationCompleted Is Nothing) Then
                Me.iniciarconexion3OperationCompleted = AddressOf Me.Oniniciarconexion3OperationCompleted
            End If
            ' Starts iniciarconexion3 without blocking, with the same argument order as the
            ' blocking call.
            Me.InvokeAsync("iniciarconexion3", New Object() {cusuario, cdatos}, Me.iniciarconexion3OperationCompleted, userState)
        End Sub
        
        Private Sub Oniniciarconexion3OperationCompleted(ByVal arg As Object)
            If (Not (Me.iniciarconexion3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent iniciarconexion3Completed(Me, New iniciarconexion3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.valrolio.example/valrolio/servicio/call/soapsmsput", RequestNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", ResponseNamespace:="http://www.valrolio.example/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function smsput(ByVal c2 As String, ByVal c1 As String, ByVal cestado As String, ByVal cid As String) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> String
            ' Sends four strings in the order c2, c1, cestado, cid as the children of the smsput
            ' wrapper.
            Dim results() As Object = Me.Invoke("smsput", New Object() {c2, c1, cestado, cid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub smsputAsync(ByVal c2 As String, ByVal c1 As String, ByVal cestado As String, ByVal cid As String)
            Me.smsputAsync(c2, c1, cestado, cid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub smsputAsync(ByVal c2 As String, ByVal c1 As String, ByVal cestado As String, ByVal cid As String, ByVal userState As Object)
            If (Me.smsputOperationCompleted Is Nothing) Then
                Me.smsputOperationCompleted = AddressOf Me.OnsmsputOperationCompleted
            End If
            ' The four-element array must keep the same order as the blocking smsput call.
            Me.InvokeAsync("smsput", New Object() {c2, c1, cestado, cid}, Me.smsputOperationCompleted, userState)
        End Sub
        
        Private Sub OnsmsputOperationCompleted(ByVal arg As Object)
            If (Not (Me.smsputCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Last of the completion handlers; it follows the same check, cast and raise
                ' sequence as the others.
                RaiseEvent smsputCompleted(Me, New smsputCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which picks out the pending call by the userState object
            ' passed to the Async overload; calls started with a Nothing userState have no
            ' distinct object to match.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is "localhost", in any letter case, and
        ''' whose port is 1024 or above. Example: localhost on port 8080 gives True; localhost on
        ''' the default HTTP port 80 gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string, so
            ' a bad settings value surfaces in the constructor or in the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class abrirconexion3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response array for abrirconexion3; element 0 is the returned string.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call before any cast is attempted.
                Me.RaiseExceptionIfNecessary
                ' The string read from the "resulto" element of the abrirconexion3 response.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
