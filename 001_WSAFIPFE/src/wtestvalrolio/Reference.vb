' Wraps a SOAP web service as a client class with nine remote operations, each callable
' synchronously or asynchronously. A synchronous call packs its arguments into an object array,
' passes it to the base protocol's Invoke, and casts the first element of the returned array to
' the declared type. An asynchronous call lazily caches a completion delegate and passes it to
' InvokeAsync with an optional userState. When that call ends, the matching handler wraps the
' InvokeCompletedEventArgs in a typed event-args class and raises the operation's event. The
' address comes from application settings, and the Url and UseDefaultCredentials properties share
' a flag that decides whether default credentials are switched off when the address leaves a local
' host.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace wtestvalrolio
    
    ''' <summary>
    ''' The binding attribute fixes the SOAP binding name and the XML namespace that every operation
    ''' below also uses for its request and response elements, so the server must expect that same
    ''' namespace for the messages to match. DebuggerStepThrough makes the debugger step over these
    ''' members unless it is told otherwise.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="NoneBinding", [Namespace]:="http://localhost:8000/valrolio/servicio/call/soap")>  _
    Public Class NoneService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each OperationCompleted field caches the delegate for one operation's completion
        ''' handler. It is created on the first asynchronous call of that operation and reused
        ''' afterwards, so every later call passes the same delegate instead of allocating a new
        ''' one.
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
        ''' True once UseDefaultCredentials has been assigned through the shadowing property below,
        ''' or when the constructor found a non-local address. While it stays False, moving Url from
        ''' a local address to a non-local one turns default credentials back off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This assignment goes through the shadowing Url setter below, not straight to the
            ' base property, so the local-to-remote credential check already runs here.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_wtestvalrolio_ValrolioService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' The setter at this assignment marks the flag True, so the next line must come
                ' after it to record that default credentials were turned on automatically and not
                ' by the caller. Swapping the two lines would leave the flag True, and a later
                ' move to a remote Url would keep sending default credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local address the flag is set True, so later Url changes never touch
                ' UseDefaultCredentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url only for callers holding a NoneService reference; code that
        ''' sets Url through a base-class reference skips this credential check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. For example, if the current address uses host
                ' localhost on port 8080, the caller never set credentials, and the new address
                ' names another host, default credentials are turned off before the address
                ' changes. MyBase.Url is read before the assignment, so the check compares the old
                ' address with the new one.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing the base property directly keeps useDefaultCredentialsSetExplicitly
                    ' False; going through the shadowing setter would mark it as set by the
                    ' caller.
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
                ' Any assignment from outside marks the choice as explicit, so later Url changes
                ' no longer reset it.
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event fires only after the matching Async method finishes, through the delegate
        ''' InvokeAsync received. Handlers receive the typed event args built in the
        ''' On...OperationCompleted methods.
        ''' </summary>
        Public Event abrirconexion3Completed As abrirconexion3CompletedEventHandler
        
        Public Event miaccesoCompleted As miaccesoCompletedEventHandler
        
        Public Event smsgetCompleted As smsgetCompletedEventHandler
        
        Public Event smsenviarCompleted As smsenviarCompletedEventHandler
        
        Public Event AddIntegersCompleted As AddIntegersCompletedEventHandler
        
        Public Event BuscarCUITv1Completed As BuscarCUITv1CompletedEventHandler
        
        Public Event abrirconexionCompleted As abrirconexionCompletedEventHandler
        
        Public Event iniciarconexion3Completed As iniciarconexion3CompletedEventHandler
        
        Public Event smsputCompleted As smsputCompletedEventHandler
        
        ''' <summary>
        ''' With literal, wrapped document style, the request body is one element named after the
        ''' operation, with one child per parameter named exactly as the VB parameters; the reply's
        ''' value is read from a child element named by the XmlElement attribute on the return type,
        ''' here "resulto". Renaming a parameter therefore changes the message on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapabrirconexion3", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function abrirconexion3(ByVal cusuario As String, ByVal cdatos As String) As <System.Xml.Serialization.XmlElementAttribute("resulto")> String
            ' The name passed to Invoke must match this method's name, because the base protocol
            ' finds the SOAP attributes on the method by that name. A SOAP fault from the server
            ' surfaces as an exception here rather than as a return value.
            Dim results() As Object = Me.Invoke("abrirconexion3", New Object() {cusuario, cdatos})
            ' The returned array holds the reply's values in order, and element 0 is the declared
            ' return value; the same unpacking repeats in every synchronous operation below.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState; every two-argument Async overload
        ''' below follows this pattern.
        ''' </summary>
        Public Overloads Sub abrirconexion3Async(ByVal cusuario As String, ByVal cdatos As String)
            Me.abrirconexion3Async(cusuario, cdatos, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels with the call and comes back in the completion event's UserState, so
        ''' callers can tell overlapping calls apart and cancel a single one through CancelAsync.
        ''' </summary>
        Public Overloads Sub abrirconexion3Async(ByVal cusuario As String, ByVal cdatos As String, ByVal userState As Object)
            If (Me.abrirconexion3OperationCompleted Is Nothing) Then
                Me.abrirconexion3OperationCompleted = AddressOf Me.Onabrirconexion3OperationCompleted
            End If
            ' Returns at once; the reply is delivered later through the cached delegate, which
            ' runs Onabrirconexion3OperationCompleted.
            Me.InvokeAsync("abrirconexion3", New Object() {cusuario, cdatos}, Me.abrirconexion3OperationCompleted, userState)
        End Sub
        
        Private Sub Onabrirconexion3OperationCompleted(ByVal arg As Object)
            ' abrirconexion3CompletedEvent is the hidden backing field VB creates for the event.
            ' When no handler is attached it is Nothing, and the result is dropped without
            ' building an event-args object.
            If (Not (Me.abrirconexion3CompletedEvent) Is Nothing) Then
                ' The protocol always hands the callback an InvokeCompletedEventArgs, so this cast
                ' relies on that contract; its Results, Error, Cancelled and UserState are copied
                ' into the typed args unchanged.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent abrirconexion3Completed(Me, New abrirconexion3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal shape as above, with Integer parameters a and b serialized as child
        ''' elements and a String read back from "resulto".
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapmiacceso", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function miacceso(ByVal a As Integer, ByVal b As Integer) As <System.Xml.Serialization.XmlElementAttribute("resulto")> String
            ' The Integer arguments are boxed into the Object array; their order must match the
            ' parameter order declared in the signature.
            Dim results() As Object = Me.Invoke("miacceso", New Object() {a, b})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub miaccesoAsync(ByVal a As Integer, ByVal b As Integer)
            Me.miaccesoAsync(a, b, Nothing)
        End Sub
        
        Public Overloads Sub miaccesoAsync(ByVal a As Integer, ByVal b As Integer, ByVal userState As Object)
            If (Me.miaccesoOperationCompleted Is Nothing) Then
                Me.miaccesoOperationCompleted = AddressOf Me.OnmiaccesoOperationCompleted
            End If
            Me.InvokeAsync("miacceso", New Object() {a, b}, Me.miaccesoOperationCompleted, userState)
        End Sub
        
        Private Sub OnmiaccesoOperationCompleted(ByVal arg As Object)
            If (Not (Me.miaccesoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent miaccesoCompleted(Me, New miaccesoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' smsget reads its String result from an element named "AddResult", not "resulto"; each
        ''' operation's return element name must match what the server actually sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapsmsget", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function smsget(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> String
            ' The array order c2, c1, corigen has to follow the declared parameter order, since
            ' the base protocol pairs array positions with parameters.
            Dim results() As Object = Me.Invoke("smsget", New Object() {c2, c1, corigen})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub smsgetAsync(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String)
            Me.smsgetAsync(c2, c1, corigen, Nothing)
        End Sub
        
        Public Overloads Sub smsgetAsync(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String, ByVal userState As Object)
            If (Me.smsgetOperationCompleted Is Nothing) Then
                Me.smsgetOperationCompleted = AddressOf Me.OnsmsgetOperationCompleted
            End If
            Me.InvokeAsync("smsget", New Object() {c2, c1, corigen}, Me.smsgetOperationCompleted, userState)
        End Sub
        
        Private Sub OnsmsgetOperationCompleted(ByVal arg As Object)
            If (Not (Me.smsgetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent smsgetCompleted(Me, New smsgetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters and result element as smsget; only the SOAP action and the operation
        ''' element name differ, so the server tells the two calls apart by those names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapsmsenviar", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function smsenviar(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> String
            Dim results() As Object = Me.Invoke("smsenviar", New Object() {c2, c1, corigen})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub smsenviarAsync(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String)
            Me.smsenviarAsync(c2, c1, corigen, Nothing)
        End Sub
        
        Public Overloads Sub smsenviarAsync(ByVal c2 As String, ByVal c1 As String, ByVal corigen As String, ByVal userState As Object)
            If (Me.smsenviarOperationCompleted Is Nothing) Then
                Me.smsenviarOperationCompleted = AddressOf Me.OnsmsenviarOperationCompleted
            End If
            Me.InvokeAsync("smsenviar", New Object() {c2, c1, corigen}, Me.smsenviarOperationCompleted, userState)
        End Sub
        
        Private Sub OnsmsenviarOperationCompleted(ByVal arg As Object)
            If (Not (Me.smsenviarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent smsenviarCompleted(Me, New smsenviarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation whose result is an Integer; the reply's "AddResult" element is
        ''' deserialized to Integer before it reaches this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapAddIntegers", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddIntegers(ByVal a As Integer, ByVal b As Integer) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> Integer
            Dim results() As Object = Me.Invoke("AddIntegers", New Object() {a, b})
            ' In VB, CType(Nothing, Integer) gives 0 rather than throwing, so a missing value
            ' would appear as 0 instead of an error.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AddIntegersAsync(ByVal a As Integer, ByVal b As Integer)
            Me.AddIntegersAsync(a, b, Nothing)
        End Sub
        
        Public Overloads Sub AddIntegersAsync(ByVal a As Integer, ByVal b As Integer, ByVal userState As Object)
            If (Me.AddIntegersOperationCompleted Is Nothing) Then
                Me.AddIntegersOperationCompleted = AddressOf Me.OnAddIntegersOperationCompleted
            End If
            Me.InvokeAsync("AddIntegers", New Object() {a, b}, Me.AddIntegersOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddIntegersOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddIntegersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AddIntegersCompleted(Me, New AddIntegersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three String parameters c2, c1 and cuit, with a String read from "AddResult"; renaming
        ''' cuit would rename its request element as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapBuscarCUITv1", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuscarCUITv1(ByVal c2 As String, ByVal c1 As String, ByVal cuit As String) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> String
            Dim results() As Object = Me.Invoke("BuscarCUITv1", New Object() {c2, c1, cuit})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BuscarCUITv1Async(ByVal c2 As String, ByVal c1 As String, ByVal cuit As String)
            Me.BuscarCUITv1Async(c2, c1, cuit, Nothing)
        End Sub
        
        Public Overloads Sub BuscarCUITv1Async(ByVal c2 As String, ByVal c1 As String, ByVal cuit As String, ByVal userState As Object)
            If (Me.BuscarCUITv1OperationCompleted Is Nothing) Then
                Me.BuscarCUITv1OperationCompleted = AddressOf Me.OnBuscarCUITv1OperationCompleted
            End If
            Me.InvokeAsync("BuscarCUITv1", New Object() {c2, c1, cuit}, Me.BuscarCUITv1OperationCompleted, userState)
        End Sub
        
        Private Sub OnBuscarCUITv1OperationCompleted(ByVal arg As Object)
            If (Not (Me.BuscarCUITv1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuscarCUITv1Completed(Me, New BuscarCUITv1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same parameters and result element as abrirconexion3, but goes to a different
        ''' SOAP action and operation element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapabrirconexion", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function abrirconexion(ByVal cusuario As String, ByVal cdatos As String) As <System.Xml.Serialization.XmlElementAttribute("resulto")> String
            Dim results() As Object = Me.Invoke("abrirconexion", New Object() {cusuario, cdatos})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub abrirconexionAsync(ByVal cusuario As String, ByVal cdatos As String)
            Me.abrirconexionAsync(cusuario, cdatos, Nothing)
        End Sub
        
        Public Overloads Sub abrirconexionAsync(ByVal cusuario As String, ByVal cdatos As String, ByVal userState As Object)
            If (Me.abrirconexionOperationCompleted Is Nothing) Then
                Me.abrirconexionOperationCompleted = AddressOf Me.OnabrirconexionOperationCompleted
            End If
            Me.InvokeAsync("abrirconexion", New Object() {cusuario, cdatos}, Me.abrirconexionOperationCompleted, userState)
        End Sub
        
        Private Sub OnabrirconexionOperationCompleted(ByVal arg As Object)
            If (Not (Me.abrirconexionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent abrirconexionCompleted(Me, New abrirconexionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Its result element is "resultado", not "resulto" as in the two abrirconexion operations,
        ''' so copying one of those signatures here would read the wrong element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapiniciarconexion3", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function iniciarconexion3(ByVal cusuario As String, ByVal cdatos As String) As <System.Xml.Serialization.XmlElementAttribute("resultado")> String
            Dim results() As Object = Me.Invoke("iniciarconexion3", New Object() {cusuario, cdatos})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub iniciarconexion3Async(ByVal cusuario As String, ByVal cdatos As String)
            Me.iniciarconexion3Async(cusuario, cdatos, Nothing)
        End Sub
        
        Public Overloads Sub iniciarconexion3Async(ByVal cusuario As String, ByVal cdatos As String, ByVal userState As Object)
            If (Me.iniciarconexion3OperationCompleted Is Nothing) Then
                Me.iniciarconexion3OperationCompleted = AddressOf Me.Oniniciarconexion3OperationCompleted
            End If
            Me.InvokeAsync("iniciarconexion3", New Object() {cusuario, cdatos}, Me.iniciarconexion3OperationCompleted, userState)
        End Sub
        
        Private Sub Oniniciarconexion3OperationCompleted(ByVal arg As Object)
            If (Not (Me.iniciarconexion3CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent iniciarconexion3Completed(Me, New iniciarconexion3CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation with four arguments; the array below must keep the order c2, c1,
        ''' cestado, cid.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost:8000/valrolio/servicio/call/soapsmsput", RequestNamespace:="http://localhost:8000/valrolio/servicio/call/soap", ResponseNamespace:="http://localhost:8000/valrolio/servicio/call/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function smsput(ByVal c2 As String, ByVal c1 As String, ByVal cestado As String, ByVal cid As String) As <System.Xml.Serialization.XmlElementAttribute("AddResult")> String
            Dim results() As Object = Me.Invoke("smsput", New Object() {c2, c1, cestado, cid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub smsputAsync(ByVal c2 As String, ByVal c1 As String, ByVal cestado As String, ByVal cid As String)
            Me.smsputAsync(c2, c1, cestado, cid, Nothing)
        End Sub
        
        Public Overloads Sub smsputAsync(ByVal c2 As String, ByVal c1 As String, ByVal cestado As String, ByVal cid As String, ByVal userState As Object)
            If (Me.smsputOperationCompleted Is Nothing) Then
                Me.smsputOperationCompleted = AddressOf Me.OnsmsputOperationCompleted
            End If
            Me.InvokeAsync("smsput", New Object() {c2, c1, cestado, cid}, Me.smsputOperationCompleted, userState)
        End Sub
        
        Private Sub OnsmsputOperationCompleted(ByVal arg As Object)
            If (Not (Me.smsputCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent smsputCompleted(Me, New smsputCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call registered under this userState. Its completion
        ''' event then reports Cancelled, and reading Result from those args throws instead of
        ''' returning a value.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' Nothing and the empty string are treated as non-local, so the credential logic
                ' never switches them on.
                Return false
            End If
            ' System.Uri throws for a relative or malformed string, so an address like that fails
            ' here instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one asynchronous abrirconexion3 call. The results array comes
    ''' straight from InvokeCompletedEventArgs, and Result unpacks element 0 the same way the
    ''' synchronous method does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class abrirconexion3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these args; the completion handler is the
        ''' one caller shown. Error, cancellation and userState go to the base
        ''' AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any cast if the call failed or was cancelled: a stored error comes
                ' back wrapped in a TargetInvocationException, and a cancellation raises an
                ' InvalidOperationException. Handlers should check Error and Cancelled before
                ' reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern for miacceso: results(0) becomes a String only after the error and cancellation
    ''' check.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class miaccesoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed result of an asynchronous smsget call, unpacked like the synchronous version.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class smsgetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed result of an asynchronous smsenviar call; built by OnsmsenviarOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class smsenviarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed result of an asynchronous AddIntegers call; unlike the others, Result is an Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddIntegersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' As in the synchronous method, a Nothing in element 0 becomes 0 through CType
                ' instead of raising an error.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed result of an asynchronous BuscarCUITv1 call, read through the same error check before
    ''' the cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarCUITv1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
