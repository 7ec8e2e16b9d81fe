Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIPTest
    
    ''' <summary>
    ''' Client proxy for the meat shipping-note SOAP binding. Every operation goes through the base
    ''' Invoke or InvokeAsync, keyed by a method-name string, so each string must match the name of
    ''' the method that carries the SOAP attribute. DebuggerStepThrough makes the debugger step over
    ''' these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RemCarneServiceSOAP", [Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class RemCarneService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion callback per operation. Each stays Nothing until that operation is first
        ''' called asynchronously.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the completion delegate for generarRemitoAsync, pointing at
        ''' OngenerarRemitoOperationCompleted. emitirRemito and the other generating calls return
        ''' the same RemitoReturnType but each keeps its own field, so each completed event fires
        ''' only for its own operation.
        ''' </summary>
        Private generarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for autorizarRemitoAsync. The field belongs to the instance, so two
        ''' proxies each build their own delegate and raise autorizarRemitoCompleted only on the
        ''' proxy that started the call.
        ''' </summary>
        Private autorizarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for anularRemitoAsync. It is assigned inside the overload that takes
        ''' userState, and the shorter overload always passes through that one, so both paths share
        ''' it.
        ''' </summary>
        Private anularRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for emitirRemitoAsync. It leads to OnemitirRemitoOperationCompleted
        ''' and from there to the emitirRemitoCompleted event.
        ''' </summary>
        Private emitirRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for registrarRecepcionAsync, the operation that sends an array of
        ''' recepcionMercaderia items together with the Short categoriaReceptor.
        ''' </summary>
        Private registrarRecepcionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for modificarViajeAsync. Apart from the consultar queries,
        ''' modificarViaje is the one operation with a value governed by a Specified flag.
        ''' </summary>
        Private modificarViajeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for informarContingenciaAsync. Like every field of this group,
        ''' nothing in the class sets it back to Nothing once it has been assigned.
        ''' </summary>
        Private informarContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarUltimoRemitoEmitidoAsync. The operation shares its
        ''' result type with consultarRemito, but the two callbacks and events stay separate.
        ''' </summary>
        Private consultarUltimoRemitoEmitidoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarRemitoAsync, the lookup that takes six key values, each
        ''' with its own Specified flag.
        ''' </summary>
        Private consultarRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarTiposComprobanteAsync, the first of the catalogue
        ''' queries that send nothing but authRequest.
        ''' </summary>
        Private consultarTiposComprobanteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarTiposEstadoAsync, another query that sends only
        ''' authRequest.
        ''' </summary>
        Private consultarTiposEstadoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarTiposCategoriaReceptorAsync. Its event is named after
        ''' the operation, not after the consultarCategoriasReceptorReturn element the service
        ''' answers with.
        ''' </summary>
        Private consultarTiposCategoriaReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarTiposCategoriaEmisorAsync. Its event follows the
        ''' operation name, while the response element reads consultarCategoriasEmisorReturn.
        ''' </summary>
        Private consultarTiposCategoriaEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarTiposContingenciaAsync, the catalogue query whose codes
        ''' relate to informarContingencia.
        ''' </summary>
        Private consultarTiposContingenciaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarCodigosDomicilioAsync, which sends one Long besides
        ''' authRequest.
        ''' </summary>
        Private consultarCodigosDomicilioOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarPuntosEmisionAsync, a query that sends only
        ''' authRequest.
        ''' </summary>
        Private consultarPuntosEmisionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarTiposCarneAsync, the one query whose extra argument is
        ''' a String.
        ''' </summary>
        Private consultarTiposCarneOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarGruposCarneAsync, a query that sends only authRequest.
        ''' </summary>
        Private consultarGruposCarneOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarRemitosEmisorAsync. It is one of three paged queries
        ''' that read the shared consultarRemitosReturn element.
        ''' </summary>
        Private consultarRemitosEmisorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarRemitosAutorizadorAsync, the second paged query that
        ''' reads consultarRemitosReturn.
        ''' </summary>
        Private consultarRemitosAutorizadorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarRemitosReceptorAsync, the third paged query that reads
        ''' consultarRemitosReturn.
        ''' </summary>
        Private consultarRemitosReceptorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarEstadosRemitoAsync. The operation repeats
        ''' consultarRemito's six key and flag pairs but returns its own type.
        ''' </summary>
        Private consultarEstadosRemitoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for generarRemitoRecNoCategAsync, the operation that sets its own
        ''' response wrapper name.
        ''' </summary>
        Private generarRemitoRecNoCategOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarProvinciasAsync, a query that sends only authRequest.
        ''' </summary>
        Private consultarProvinciasOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for generarRemitoRecNoCategImporteAsync. That operation answers with
        ''' the same generarRemitoReturn element as generarRemito.
        ''' </summary>
        Private generarRemitoRecNoCategImporteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for generarRemitoImporteAsync, one more generating call that returns
        ''' RemitoReturnType.
        ''' </summary>
        Private generarRemitoImporteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarRemitoImporteAsync, the third operation built on the
        ''' six key and flag pairs.
        ''' </summary>
        Private consultarRemitoImporteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for consultarReceptoresValidosAsync, the last operation in the
        ''' class, which sends an array of ReceptoresType.
        ''' </summary>
        Private consultarReceptoresValidosOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor's own choice stands, which means a localhost endpoint
        ''' with default credentials switched on. Once it is True, changing Url never touches
        ''' UseDefaultCredentials.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first so the base Url and credential properties exist
            ' before the endpoint is assigned.
            MyBase.New
            ' The endpoint is read from application settings once, at construction. Later edits to
            ' the setting do not reach an instance that already exists. The assignment goes
            ' through the shadowing Url setter below, not straight to the base.
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_rcAFIPTest_RemCarneService
            ' A localhost endpoint on port 1024 or above gets default Windows credentials, and the
            ' flag stays False so a later move to a remote Url turns them back off. Any other
            ' endpoint marks the choice as explicit at once. A settings value that is not an
            ' absolute URI throws here or in the setter.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This assignment goes through the Shadows UseDefaultCredentials setter below, not
                ' straight to the base. Besides switching credentials on, that setter sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' This line must come after the one above. The property setter has just marked the
                ' choice as explicit, and clearing the flag here is what lets a later move to a
                ' remote Url switch credentials off again. With the two lines swapped, the flag
                ' would stay True for good and credentials would remain on for any endpoint.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A remote endpoint, or localhost below port 1024, leaves UseDefaultCredentials at
                ' the base default. Setting the flag here means later Url changes never touch
                ' credentials. Only a direct set of the property changes them from then on.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows, not Overrides. Code that holds this object through a SoapHttpClientProtocol or
        ''' WebClientProtocol reference sets the base Url directly and skips the credential reset
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base, so a value set through a base-typed reference
                ' shows up here as well. Only the setter differs from the base behaviour.
                Return MyBase.Url
            End Get
            Set
                ' All three tests must pass: the current endpoint is local, the credential choice
                ' is not explicit, and the new value is not local. Example: moving from localhost
                ' on port 8080 to a remote host gives True, True, True, so credentials go off.
                ' Moving back to localhost afterwards fails the first test, so nothing turns them
                ' on again. The third test runs only when the first two pass, so only then can a
                ' malformed value throw here, and base Url then keeps its old value.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property, not Me.UseDefaultCredentials. Going through
                    ' the shadowing setter would set the explicit flag, and the choice would stop
                    ' being automatic. Here the flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The check above reads MyBase.Url before this line replaces it. Assigning first
                ' would compare the new endpoint against itself, and the reset could never fire.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows. A set made through a base-typed reference does not mark the choice as
        ''' explicit, so a later Url change can still undo it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Returns the base value, whichever path set it: the constructor, the Url setter's
                ' reset or a direct assignment.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base is written first and then the flag. The flag is set even when the new
                ' value equals the current one, so a bare assignment of the same value still stops
                ' later Url changes from touching credentials.
                MyBase.UseDefaultCredentials = value
                ' From here on the Url setter leaves credentials alone, even when the value set
                ' was False. Nothing in this class ever clears the flag again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        '''<remarks/>
        Public Event generarRemitoCompleted As generarRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event autorizarRemitoCompleted As autorizarRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event anularRemitoCompleted As anularRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event emitirRemitoCompleted As emitirRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event registrarRecepcionCompleted As registrarRecepcionCompletedEventHandler
        
        '''<remarks/>
        Public Event modificarViajeCompleted As modificarViajeCompletedEventHandler
        
        '''<remarks/>
        Public Event informarContingenciaCompleted As informarContingenciaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarUltimoRemitoEmitidoCompleted As consultarUltimoRemitoEmitidoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitoCompleted As consultarRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposComprobanteCompleted As consultarTiposComprobanteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposEstadoCompleted As consultarTiposEstadoCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposCategoriaReceptorCompleted As consultarTiposCategoriaReceptorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposCategoriaEmisorCompleted As consultarTiposCategoriaEmisorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposContingenciaCompleted As consultarTiposContingenciaCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarCodigosDomicilioCompleted As consultarCodigosDomicilioCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarPuntosEmisionCompleted As consultarPuntosEmisionCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarTiposCarneCompleted As consultarTiposCarneCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarGruposCarneCompleted As consultarGruposCarneCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosEmisorCompleted As consultarRemitosEmisorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosAutorizadorCompleted As consultarRemitosAutorizadorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitosReceptorCompleted As consultarRemitosReceptorCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarEstadosRemitoCompleted As consultarEstadosRemitoCompletedEventHandler
        
        '''<remarks/>
        Public Event generarRemitoRecNoCategCompleted As generarRemitoRecNoCategCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarProvinciasCompleted As consultarProvinciasCompletedEventHandler
        
        '''<remarks/>
        Public Event generarRemitoRecNoCategImporteCompleted As generarRemitoRecNoCategImporteCompletedEventHandler
        
        '''<remarks/>
        Public Event generarRemitoImporteCompleted As generarRemitoImporteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarRemitoImporteCompleted As consultarRemitoImporteCompletedEventHandler
        
        '''<remarks/>
        Public Event consultarReceptoresValidosCompleted As consultarReceptoresValidosCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResponse", [Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")> DummyResponseType
            ' dummy is the only Bare operation. It has no request wrapper and no parameters, and
            ' the body element dummyResponse is itself read as DummyResponseType. New Object(-1)
            ' {} has upper bound -1, which means zero elements.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke throws SoapException on a SOAP fault, and throws on transport failures before
            ' this line is reached. results(0) holds the deserialized return element.
            Return CType(results(0),DummyResponseType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub dummyAsync()
            ' Starts the call with Nothing as its state. Use the other overload to get a state
            ' object back in the completed event or to target this call with CancelAsync.
            Me.dummyAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The callback is built on the first async call of this operation and cached in its
            ' field. Every later call reuses it.
            If (Me.dummyOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the handler to this proxy instance, so the outcome of any
                ' dummyAsync call is reported through this object's dummyCompleted event and never
                ' through another proxy.
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' The state object comes back as UserState in the completed event, and CancelAsync
            ' uses it to pick which pending call to cancel.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class reports completion through its async operation. Where the starting thread
        ''' had a synchronization context, such as a Windows Forms UI thread, this runs on that
        ''' context.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' With no handler attached the outcome is dropped, errors included. Attach the handler
            ' before starting the call. The test reads the backing field VB creates for the event.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs the base class passes to the callback. Its
                ' Results, Error, Cancelled and UserState are handed unchanged to the typed event
                ' args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes into dummyCompletedEventArgs. For this Bare
                ' operation its first entry is the DummyResponseType read from dummyResponse.
                ' Handlers should check Error and Cancelled before they use it.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/generarRemito", RequestElementName:="generarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Invoke maps this array onto the method's parameters by position, so it must follow
            ' the signature order exactly. idReq is a plain Long with no Specified flag and is
            ' always sent, 0 included. In Wrapped style the three values become children of
            ' generarRemitoRequest. Because they are Unqualified they carry no namespace; only the
            ' wrapper does.
            Dim results() As Object = Me.Invoke("generarRemito", New Object() {authRequest, idReq, remito})
            ' The serializer has already built a RemitoReturnType from the generarRemitoReturn
            ' element, so CType only changes the static type. If results(0) is Nothing, CType
            ' gives Nothing and the caller receives Nothing instead of an exception. A value of
            ' any other type would raise InvalidCastException.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoType)
            ' Forwards with Nothing as userState. Every call made through this overload then
            ' reports UserState as Nothing, so when several run at once the generarRemitoCompleted
            ' handler cannot tell which request an event belongs to.
            Me.generarRemitoAsync(authRequest, idReq, remito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub generarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoType, ByVal userState As Object)
            ' The first async generarRemito call on this instance builds the delegate, and later
            ' calls find it already set. If two threads race here, each assigns a delegate to the
            ' same handler, so the field ends up pointing at the same method either way.
            If (Me.generarRemitoOperationCompleted Is Nothing) Then
                ' AddressOf Me ties the callback to this proxy, so completion is raised on the
                ' object that started the call.
                Me.generarRemitoOperationCompleted = AddressOf Me.OngenerarRemitoOperationCompleted
            End If
            ' InvokeAsync looks up the SOAP metadata of the method named in the string. The name
            ' and array order must therefore stay in step with generarRemito above.
            Me.InvokeAsync("generarRemito", New Object() {authRequest, idReq, remito}, Me.generarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this once when a generarRemitoAsync call ends. The outcome arrives
        ''' typed as Object because SendOrPostCallback takes a single Object argument.
        ''' </summary>
        Private Sub OngenerarRemitoOperationCompleted(ByVal arg As Object)
            ' Reads the hidden generarRemitoCompletedEvent field that VB creates for the event.
            ' Nothing there means no handler is attached, and the outcome of this call is then
            ' lost.
            If (Not (Me.generarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set after a SOAP fault or a transport failure, and Cancelled is set
                ' after CancelAsync with the matching state. Handlers should check both before
                ' using the result.
                RaiseEvent generarRemitoCompleted(Me, New generarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/autorizarRemito", RequestElementName:="autorizarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function autorizarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As AutorizacionSimpleType) As <System.Xml.Serialization.XmlElementAttribute("autorizarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> AutorizarRemitoReturnType
            ' codRemito has no Specified flag and is always written, 0 included, along with the
            ' estado value.
            Dim results() As Object = Me.Invoke("autorizarRemito", New Object() {authRequest, codRemito, estado})
            ' The autorizarRemitoReturn element is read as AutorizarRemitoReturnType. If
            ' results(0) is Nothing it comes back as Nothing rather than as an error.
            Return CType(results(0),AutorizarRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub autorizarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As AutorizacionSimpleType)
            ' Passes Nothing as userState, so there is no distinct state object to hand to
            ' CancelAsync or to match in the completed event.
            Me.autorizarRemitoAsync(authRequest, codRemito, estado, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub autorizarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As AutorizacionSimpleType, ByVal userState As Object)
            ' The same lazy set-up as the other operations, but keyed to this operation's own
            ' field, so starting autorizarRemitoAsync never disturbs another operation's callback.
            If (Me.autorizarRemitoOperationCompleted Is Nothing) Then
                Me.autorizarRemitoOperationCompleted = AddressOf Me.OnautorizarRemitoOperationCompleted
            End If
            ' The entries authRequest, codRemito and estado must keep the parameter order of
            ' autorizarRemito, because InvokeAsync reads the SOAP shape from that method by name.
            Me.InvokeAsync("autorizarRemito", New Object() {authRequest, codRemito, estado}, Me.autorizarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for autorizarRemitoAsync. It raises nothing unless an
        ''' autorizarRemitoCompleted handler is attached when the call finishes.
        ''' </summary>
        Private Sub OnautorizarRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.autorizarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values from the base args are passed on unchanged. Nothing is checked
                ' or unwrapped here, so a fault reaches the caller only through Error on the event
                ' args.
                RaiseEvent autorizarRemitoCompleted(Me, New autorizarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/anularRemito", RequestElementName:="anularRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function anularRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long) As <System.Xml.Serialization.XmlElementAttribute("anularRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> AnularRemitoReturnType
            ' codRemito is always sent, 0 included. The result type is specific to this operation.
            Dim results() As Object = Me.Invoke("anularRemito", New Object() {authRequest, codRemito})
            ' This operation sends two values and gets an AnularRemitoReturnType back. Invoke
            ' raises a SOAP fault from the service as SoapException before this cast runs, so a
            ' return here means a normal response arrived.
            Return CType(results(0),AnularRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub anularRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long)
            ' Passes Nothing as the state, exactly as the other two-step async overloads do.
            Me.anularRemitoAsync(authRequest, codRemito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub anularRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal userState As Object)
            ' The first call through either anularRemitoAsync overload creates the delegate, since
            ' the short overload always ends up here.
            If (Me.anularRemitoOperationCompleted Is Nothing) Then
                Me.anularRemitoOperationCompleted = AddressOf Me.OnanularRemitoOperationCompleted
            End If
            ' The array has only two entries, authRequest and codRemito, in the order anularRemito
            ' declares them.
            Me.InvokeAsync("anularRemito", New Object() {authRequest, codRemito}, Me.anularRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for anularRemitoAsync. The base class passes the outcome through the
        ''' delegate cached above.
        ''' </summary>
        Private Sub OnanularRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.anularRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args get the base Results, Error, Cancelled and UserState in that
                ' order. Changing the order would hand the wrong value to each constructor
                ' argument.
                RaiseEvent anularRemitoCompleted(Me, New anularRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/emitirRemito", RequestElementName:="emitirRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function emitirRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal viaje As ViajeType) As <System.Xml.Serialization.XmlElementAttribute("emitirRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Returns the same RemitoReturnType as generarRemito. codRemito is always written, and
            ' viaje is left out when it is Nothing.
            Dim results() As Object = Me.Invoke("emitirRemito", New Object() {authRequest, codRemito, viaje})
            ' emitirRemitoReturn is read as RemitoReturnType, the same type generarRemito returns,
            ' so callers can handle both results with the same code.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType)
            ' Passes Nothing as userState, so all calls from this overload look alike in
            ' emitirRemitoCompleted.
            Me.emitirRemitoAsync(authRequest, codRemito, viaje, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub emitirRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal viaje As ViajeType, ByVal userState As Object)
            ' The delegate is built only once per instance. Later emitirRemitoAsync calls skip
            ' straight to InvokeAsync.
            If (Me.emitirRemitoOperationCompleted Is Nothing) Then
                Me.emitirRemitoOperationCompleted = AddressOf Me.OnemitirRemitoOperationCompleted
            End If
            ' viaje may be Nothing, in which case it is left out of the request, the same as in
            ' the synchronous call.
            Me.InvokeAsync("emitirRemito", New Object() {authRequest, codRemito, viaje}, Me.emitirRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for emitirRemitoAsync, reached through
        ''' emitirRemitoOperationCompleted.
        ''' </summary>
        Private Sub OnemitirRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.emitirRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the base results. A Cancelled call also comes through here,
                ' with Cancelled set to True.
                RaiseEvent emitirRemitoCompleted(Me, New emitirRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/registrarRecepcion", RequestElementName:="registrarRecepcionRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function registrarRecepcion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As EstadoRecepcionSimpleType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayRecepcionMercaderia() As RecepcionMercaderiaType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal categoriaReceptor As Short) As <System.Xml.Serialization.XmlElementAttribute("registrarRecepcionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RegistrarRecepcionReturnType
            ' The array is written inside an arrayRecepcionMercaderia element, with one
            ' recepcionMercaderia child per item. IsNullable False means Nothing items are not
            ' written as nil elements. categoriaReceptor is a Short, so values above 32767 cannot
            ' be passed.
            Dim results() As Object = Me.Invoke("registrarRecepcion", New Object() {authRequest, codRemito, estado, arrayRecepcionMercaderia, categoriaReceptor})
            ' registrarRecepcionReturn is read as RegistrarRecepcionReturnType. An
            ' arrayRecepcionMercaderia of Nothing is written as no element at all rather than as
            ' an empty wrapper, following XmlSerializer's handling of a null array.
            Return CType(results(0),RegistrarRecepcionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub registrarRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As EstadoRecepcionSimpleType, ByVal arrayRecepcionMercaderia() As RecepcionMercaderiaType, ByVal categoriaReceptor As Short)
            ' The short overload passes Nothing as the state. The five request values keep the
            ' same order in the full overload.
            Me.registrarRecepcionAsync(authRequest, codRemito, estado, arrayRecepcionMercaderia, categoriaReceptor, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub registrarRecepcionAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal estado As EstadoRecepcionSimpleType, ByVal arrayRecepcionMercaderia() As RecepcionMercaderiaType, ByVal categoriaReceptor As Short, ByVal userState As Object)
            ' The first registrarRecepcionAsync call on this instance creates the delegate, and
            ' later calls reuse it.
            If (Me.registrarRecepcionOperationCompleted Is Nothing) Then
                Me.registrarRecepcionOperationCompleted = AddressOf Me.OnregistrarRecepcionOperationCompleted
            End If
            ' Five entries in signature order. The array is passed as it is, so editing it after
            ' this call and before the request is written could change what gets sent.
            Me.InvokeAsync("registrarRecepcion", New Object() {authRequest, codRemito, estado, arrayRecepcionMercaderia, categoriaReceptor}, Me.registrarRecepcionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for registrarRecepcionAsync.
        ''' </summary>
        Private Sub OnregistrarRecepcionOperationCompleted(ByVal arg As Object)
            If (Not (Me.registrarRecepcionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives whatever the base class collected, including any Error from
                ' serializing the recepcionMercaderia items.
                RaiseEvent registrarRecepcionCompleted(Me, New registrarRecepcionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/modificarViaje", RequestElementName:="modificarViajeRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function modificarViaje(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTransportista As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitConductor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitConductorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal vehiculo As VehiculoType) As <System.Xml.Serialization.XmlElementAttribute("modificarViajeReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ModificarViajeReturnType
            ' With cuitConductorSpecified False, cuitConductor stays out of the request whatever
            ' it holds. cuitTransportista and codRemito have no such flag and are always written,
            ' 0 included. XmlIgnore on the flag keeps it from being written as an element of its
            ' own.
            Dim results() As Object = Me.Invoke("modificarViaje", New Object() {authRequest, codRemito, cuitTransportista, cuitConductor, cuitConductorSpecified, vehiculo})
            ' modificarViajeReturn is read as ModificarViajeReturnType. Example: with
            ' cuitConductorSpecified False and cuitConductor 0, the request carries codRemito,
            ' cuitTransportista and vehiculo, and no cuitConductor element.
            Return CType(results(0),ModificarViajeReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub modificarViajeAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal cuitTransportista As Long, ByVal cuitConductor As Long, ByVal cuitConductorSpecified As Boolean, ByVal vehiculo As VehiculoType)
            ' Passes Nothing as the state. The six request values are forwarded in the same order,
            ' with the flag right after cuitConductor.
            Me.modificarViajeAsync(authRequest, codRemito, cuitTransportista, cuitConductor, cuitConductorSpecified, vehiculo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub modificarViajeAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal cuitTransportista As Long, ByVal cuitConductor As Long, ByVal cuitConductorSpecified As Boolean, ByVal vehiculo As VehiculoType, ByVal userState As Object)
            ' The delegate is built only once for this operation on this instance.
            If (Me.modificarViajeOperationCompleted Is Nothing) Then
                Me.modificarViajeOperationCompleted = AddressOf Me.OnmodificarViajeOperationCompleted
            End If
            ' The flag sits at index 4, directly after cuitConductor at index 3. Moving either one
            ' breaks the pairing the serializer relies on.
            Me.InvokeAsync("modificarViaje", New Object() {authRequest, codRemito, cuitTransportista, cuitConductor, cuitConductorSpecified, vehiculo}, Me.modificarViajeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for modificarViajeAsync.
        ''' </summary>
        Private Sub OnmodificarViajeOperationCompleted(ByVal arg As Object)
            If (Not (Me.modificarViajeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises modificarViajeCompleted with the four base values unchanged.
                RaiseEvent modificarViajeCompleted(Me, New modificarViajeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/informarContingencia", RequestElementName:="informarContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function informarContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal contingencia As ContingenciaType) As <System.Xml.Serialization.XmlElementAttribute("informarContingenciaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> InformarContingenciaReturnType
            ' codRemito is always sent. contingencia is left out of the request when it is
            ' Nothing.
            Dim results() As Object = Me.Invoke("informarContingencia", New Object() {authRequest, codRemito, contingencia})
            ' informarContingenciaReturn is read as InformarContingenciaReturnType. A Nothing in
            ' results(0) comes back to the caller as Nothing.
            Return CType(results(0),InformarContingenciaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal contingencia As ContingenciaType)
            ' Passes Nothing as the state, like every other short overload.
            Me.informarContingenciaAsync(authRequest, codRemito, contingencia, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub informarContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal contingencia As ContingenciaType, ByVal userState As Object)
            ' The first informarContingenciaAsync call creates the delegate, and every later call
            ' reuses it.
            If (Me.informarContingenciaOperationCompleted Is Nothing) Then
                Me.informarContingenciaOperationCompleted = AddressOf Me.OninformarContingenciaOperationCompleted
            End If
            ' Three entries in the order informarContingencia declares them.
            Me.InvokeAsync("informarContingencia", New Object() {authRequest, codRemito, contingencia}, Me.informarContingenciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for informarContingenciaAsync.
        ''' </summary>
        Private Sub OninformarContingenciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.informarContingenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The outcome goes to informarContingenciaCompleted unchanged. Without an attached
                ' handler, even a fault goes unseen.
                RaiseEvent informarContingenciaCompleted(Me, New informarContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarUltimoRemitoEmitido", RequestElementName:="consultarUltimoRemitoEmitidoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarUltimoRemitoEmitido(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer) As <System.Xml.Serialization.XmlElementAttribute("consultarUltimoRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' The response element is consultarUltimoRemitoReturn, not a name ending in
            ' EmitidoReturn. It is read into the same ConsultarRemitoReturnType that
            ' consultarRemito uses. tipoComprobante, a Short, and puntoEmision, an Integer, have
            ' no flags and are always sent, 0 included.
            Dim results() As Object = Me.Invoke("consultarUltimoRemitoEmitido", New Object() {authRequest, tipoComprobante, puntoEmision})
            ' The cast target is ConsultarRemitoReturnType, so code that reads consultarRemito
            ' results can read this one too. Example: tipoComprobante 0 and puntoEmision 0 are
            ' still sent as elements holding 0, because neither value has a flag.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarUltimoRemitoEmitidoAsync(ByVal authRequest As AuthRequestType, ByVal tipoComprobante As Short, ByVal puntoEmision As Integer)
            ' Passes Nothing as the state and forwards both numeric keys unchanged.
            Me.consultarUltimoRemitoEmitidoAsync(authRequest, tipoComprobante, puntoEmision, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarUltimoRemitoEmitidoAsync(ByVal authRequest As AuthRequestType, ByVal tipoComprobante As Short, ByVal puntoEmision As Integer, ByVal userState As Object)
            ' The delegate for this operation is created once per instance.
            If (Me.consultarUltimoRemitoEmitidoOperationCompleted Is Nothing) Then
                Me.consultarUltimoRemitoEmitidoOperationCompleted = AddressOf Me.OnconsultarUltimoRemitoEmitidoOperationCompleted
            End If
            ' tipoComprobante is boxed as a Short and puntoEmision as an Integer. Both must stay
            ' in that order to match the method's parameters.
            Me.InvokeAsync("consultarUltimoRemitoEmitido", New Object() {authRequest, tipoComprobante, puntoEmision}, Me.consultarUltimoRemitoEmitidoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarUltimoRemitoEmitidoAsync.
        ''' </summary>
        Private Sub OnconsultarUltimoRemitoEmitidoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarUltimoRemitoEmitidoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarUltimoRemitoEmitidoCompleted with the base outcome unchanged.
                RaiseEvent consultarUltimoRemitoEmitidoCompleted(Me, New consultarUltimoRemitoEmitidoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemito", RequestElementName:="consultarRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idReqSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroComprobanteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoReturnType
            ' Six lookup keys, each paired with a Specified flag. A key goes into the request only
            ' when its flag is True; otherwise it is left out, whatever its value. With
            ' codRemitoSpecified True and every other flag False, only authRequest and codRemito
            ' are sent. The array interleaves each value with its flag in signature order.
            ' Dropping or swapping one entry shifts every later position onto the wrong parameter.
            Dim results() As Object = Me.Invoke("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified})
            ' consultarRemitoReturn is read as ConsultarRemitoReturnType. When every flag is
            ' False, only authRequest goes out, and what the service does with such a request
            ' depends on the service alone.
            Return CType(results(0),ConsultarRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean)
            ' Forwards all thirteen request values and adds Nothing as the state. Each value stays
            ' next to its flag.
            Me.consultarRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal userState As Object)
            ' The delegate is created once for consultarRemito on this instance.
            If (Me.consultarRemitoOperationCompleted Is Nothing) Then
                Me.consultarRemitoOperationCompleted = AddressOf Me.OnconsultarRemitoOperationCompleted
            End If
            ' The same thirteen-entry interleaved array as the synchronous call. Index 0 is
            ' authRequest, and the odd indexes hold values while the even indexes after 0 hold
            ' their flags.
            Me.InvokeAsync("consultarRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified}, Me.consultarRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarRemitoAsync.
        ''' </summary>
        Private Sub OnconsultarRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitoCompleted with the four base values.
                RaiseEvent consultarRemitoCompleted(Me, New consultarRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposComprobante", RequestElementName:="consultarTiposComprobanteRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposComprobante(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposComprobanteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposComprobanteReturnType
            ' Catalogue lookup that takes only the authentication block. The same single-argument
            ' pattern repeats for the other catalogue queries below.
            Dim results() As Object = Me.Invoke("consultarTiposComprobante", New Object() {authRequest})
            ' consultarTiposComprobanteReturn is read as ConsultarTiposComprobanteReturnType.
            Return CType(results(0),ConsultarTiposComprobanteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as the state, so concurrent catalogue requests through this overload
            ' cannot be told apart in the event.
            Me.consultarTiposComprobanteAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposComprobanteAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the delegate for this catalogue query.
            If (Me.consultarTiposComprobanteOperationCompleted Is Nothing) Then
                Me.consultarTiposComprobanteOperationCompleted = AddressOf Me.OnconsultarTiposComprobanteOperationCompleted
            End If
            ' A one-entry array, because the only value sent is authRequest.
            Me.InvokeAsync("consultarTiposComprobante", New Object() {authRequest}, Me.consultarTiposComprobanteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarTiposComprobanteAsync.
        ''' </summary>
        Private Sub OnconsultarTiposComprobanteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposComprobanteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposComprobanteCompleted with the base outcome.
                RaiseEvent consultarTiposComprobanteCompleted(Me, New consultarTiposComprobanteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposEstado", RequestElementName:="consultarTiposEstadoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposEstado(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposEstadoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposEstadoReturnType
            ' Same single-argument pattern. The response element name here matches the operation
            ' name.
            Dim results() As Object = Me.Invoke("consultarTiposEstado", New Object() {authRequest})
            ' consultarTiposEstadoReturn is read as ConsultarTiposEstadoReturnType. A Nothing in
            ' results(0) comes back as Nothing.
            Return CType(results(0),ConsultarTiposEstadoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as the state.
            Me.consultarTiposEstadoAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposEstadoAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' The delegate is created on the first consultarTiposEstadoAsync call.
            If (Me.consultarTiposEstadoOperationCompleted Is Nothing) Then
                Me.consultarTiposEstadoOperationCompleted = AddressOf Me.OnconsultarTiposEstadoOperationCompleted
            End If
            ' Sends only authRequest.
            Me.InvokeAsync("consultarTiposEstado", New Object() {authRequest}, Me.consultarTiposEstadoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarTiposEstadoAsync.
        ''' </summary>
        Private Sub OnconsultarTiposEstadoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposEstadoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposEstadoCompleted with the base outcome unchanged.
                RaiseEvent consultarTiposEstadoCompleted(Me, New consultarTiposEstadoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposCategoriaReceptor", RequestElementName:="consultarTiposCategoriaReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposCategoriaReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCategoriasReceptorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCategoriasReceptorReturnType
            ' The response element is consultarCategoriasReceptorReturn, which does not follow the
            ' operation's TiposCategoria wording. It must stay as the service spells it.
            Dim results() As Object = Me.Invoke("consultarTiposCategoriaReceptor", New Object() {authRequest})
            ' The cast target ConsultarCategoriasReceptorReturnType follows the response element's
            ' wording, not the method name. Renaming the type alone would break compilation here.
            Return CType(results(0),ConsultarCategoriasReceptorReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposCategoriaReceptorAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as the state.
            Me.consultarTiposCategoriaReceptorAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposCategoriaReceptorAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' The delegate is built once per instance for this query.
            If (Me.consultarTiposCategoriaReceptorOperationCompleted Is Nothing) Then
                Me.consultarTiposCategoriaReceptorOperationCompleted = AddressOf Me.OnconsultarTiposCategoriaReceptorOperationCompleted
            End If
            ' The string still uses the operation name consultarTiposCategoriaReceptor, because
            ' InvokeAsync looks up the method, not the response element.
            Me.InvokeAsync("consultarTiposCategoriaReceptor", New Object() {authRequest}, Me.consultarTiposCategoriaReceptorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarTiposCategoriaReceptorAsync.
        ''' </summary>
        Private Sub OnconsultarTiposCategoriaReceptorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposCategoriaReceptorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposCategoriaReceptorCompleted with the base outcome.
                RaiseEvent consultarTiposCategoriaReceptorCompleted(Me, New consultarTiposCategoriaReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposCategoriaEmisor", RequestElementName:="consultarTiposCategoriaEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposCategoriaEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarCategoriasEmisorReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCategoriasEmisorReturnType
            ' As with the receptor query, the response element reads
            ' consultarCategoriasEmisorReturn rather than following the operation name.
            Dim results() As Object = Me.Invoke("consultarTiposCategoriaEmisor", New Object() {authRequest})
            ' The cast target ConsultarCategoriasEmisorReturnType matches the response element's
            ' wording.
            Return CType(results(0),ConsultarCategoriasEmisorReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposCategoriaEmisorAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as the state.
            Me.consultarTiposCategoriaEmisorAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposCategoriaEmisorAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' The delegate is created on first use and kept for the life of the proxy.
            If (Me.consultarTiposCategoriaEmisorOperationCompleted Is Nothing) Then
                Me.consultarTiposCategoriaEmisorOperationCompleted = AddressOf Me.OnconsultarTiposCategoriaEmisorOperationCompleted
            End If
            ' Sends only authRequest under the operation name consultarTiposCategoriaEmisor.
            Me.InvokeAsync("consultarTiposCategoriaEmisor", New Object() {authRequest}, Me.consultarTiposCategoriaEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarTiposCategoriaEmisorAsync.
        ''' </summary>
        Private Sub OnconsultarTiposCategoriaEmisorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposCategoriaEmisorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposCategoriaEmisorCompleted with the four base values.
                RaiseEvent consultarTiposCategoriaEmisorCompleted(Me, New consultarTiposCategoriaEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposContingencia", RequestElementName:="consultarTiposContingenciaRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposContingencia(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposContingenciaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposContingenciaReturnType
            ' Takes only the authentication block. The response element matches the operation
            ' name.
            Dim results() As Object = Me.Invoke("consultarTiposContingencia", New Object() {authRequest})
            ' The result is read as ConsultarTiposContingenciaReturnType.
            Return CType(results(0),ConsultarTiposContingenciaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as the state.
            Me.consultarTiposContingenciaAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposContingenciaAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the delegate for this query.
            If (Me.consultarTiposContingenciaOperationCompleted Is Nothing) Then
                Me.consultarTiposContingenciaOperationCompleted = AddressOf Me.OnconsultarTiposContingenciaOperationCompleted
            End If
            ' A one-entry array holding authRequest.
            Me.InvokeAsync("consultarTiposContingencia", New Object() {authRequest}, Me.consultarTiposContingenciaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarTiposContingenciaAsync.
        ''' </summary>
        Private Sub OnconsultarTiposContingenciaOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposContingenciaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposContingenciaCompleted unchanged.
                RaiseEvent consultarTiposContingenciaCompleted(Me, New consultarTiposContingenciaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarCodigosDomicilio", RequestElementName:="consultarCodigosDomicilioRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarCodigosDomicilio(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitTitularDomicilio As Long) As <System.Xml.Serialization.XmlElementAttribute("consultarCodigosDomicilioReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarCodigosDomicilioReturnType
            ' cuitTitularDomicilio has no Specified flag and is always sent, 0 included.
            Dim results() As Object = Me.Invoke("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio})
            ' consultarCodigosDomicilioReturn is read as ConsultarCodigosDomicilioReturnType.
            ' Example: cuitTitularDomicilio 0 is still sent, as an element holding 0.
            Return CType(results(0),ConsultarCodigosDomicilioReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long)
            ' Passes Nothing as the state and forwards the Long unchanged.
            Me.consultarCodigosDomicilioAsync(authRequest, cuitTitularDomicilio, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarCodigosDomicilioAsync(ByVal authRequest As AuthRequestType, ByVal cuitTitularDomicilio As Long, ByVal userState As Object)
            ' The delegate is built once for this operation.
            If (Me.consultarCodigosDomicilioOperationCompleted Is Nothing) Then
                Me.consultarCodigosDomicilioOperationCompleted = AddressOf Me.OnconsultarCodigosDomicilioOperationCompleted
            End If
            ' Two entries, authRequest and then cuitTitularDomicilio, matching the method's
            ' parameters.
            Me.InvokeAsync("consultarCodigosDomicilio", New Object() {authRequest, cuitTitularDomicilio}, Me.consultarCodigosDomicilioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarCodigosDomicilioAsync.
        ''' </summary>
        Private Sub OnconsultarCodigosDomicilioOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarCodigosDomicilioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarCodigosDomicilioCompleted with the base outcome.
                RaiseEvent consultarCodigosDomicilioCompleted(Me, New consultarCodigosDomicilioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarPuntosEmision", RequestElementName:="consultarPuntosEmisionRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarPuntosEmision(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarPuntosEmisionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarPuntosEmisionReturnType
            ' Takes only the authentication block.
            Dim results() As Object = Me.Invoke("consultarPuntosEmision", New Object() {authRequest})
            ' consultarPuntosEmisionReturn is read as ConsultarPuntosEmisionReturnType.
            Return CType(results(0),ConsultarPuntosEmisionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as the state.
            Me.consultarPuntosEmisionAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarPuntosEmisionAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' The delegate is created on first use.
            If (Me.consultarPuntosEmisionOperationCompleted Is Nothing) Then
                Me.consultarPuntosEmisionOperationCompleted = AddressOf Me.OnconsultarPuntosEmisionOperationCompleted
            End If
            ' Sends only authRequest.
            Me.InvokeAsync("consultarPuntosEmision", New Object() {authRequest}, Me.consultarPuntosEmisionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarPuntosEmisionAsync.
        ''' </summary>
        Private Sub OnconsultarPuntosEmisionOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarPuntosEmisionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarPuntosEmisionCompleted with the four base values.
                RaiseEvent consultarPuntosEmisionCompleted(Me, New consultarPuntosEmisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarTiposCarne", RequestElementName:="consultarTiposCarneRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarTiposCarne(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrupoCarne As String) As <System.Xml.Serialization.XmlElementAttribute("consultarTiposCarneReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarTiposCarneReturnType
            ' codGrupoCarne is a String. Nothing leaves the element out of the request, while an
            ' empty string sends an empty element.
            Dim results() As Object = Me.Invoke("consultarTiposCarne", New Object() {authRequest, codGrupoCarne})
            ' consultarTiposCarneReturn is read as ConsultarTiposCarneReturnType.
            Return CType(results(0),ConsultarTiposCarneReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarTiposCarneAsync(ByVal authRequest As AuthRequestType, ByVal codGrupoCarne As String)
            ' Passes Nothing as the state. codGrupoCarne goes through as it is, Nothing included.
            Me.consultarTiposCarneAsync(authRequest, codGrupoCarne, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarTiposCarneAsync(ByVal authRequest As AuthRequestType, ByVal codGrupoCarne As String, ByVal userState As Object)
            ' The delegate is built once per instance.
            If (Me.consultarTiposCarneOperationCompleted Is Nothing) Then
                Me.consultarTiposCarneOperationCompleted = AddressOf Me.OnconsultarTiposCarneOperationCompleted
            End If
            ' authRequest first, then codGrupoCarne, as the method declares them.
            Me.InvokeAsync("consultarTiposCarne", New Object() {authRequest, codGrupoCarne}, Me.consultarTiposCarneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarTiposCarneAsync.
        ''' </summary>
        Private Sub OnconsultarTiposCarneOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarTiposCarneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarTiposCarneCompleted with the base outcome.
                RaiseEvent consultarTiposCarneCompleted(Me, New consultarTiposCarneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarGruposCarne", RequestElementName:="consultarGruposCarneRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarGruposCarne(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarGruposCarneReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarGruposCarneReturnType
            ' Takes only the authentication block.
            Dim results() As Object = Me.Invoke("consultarGruposCarne", New Object() {authRequest})
            ' consultarGruposCarneReturn is read as ConsultarGruposCarneReturnType.
            Return CType(results(0),ConsultarGruposCarneReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarGruposCarneAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as the state.
            Me.consultarGruposCarneAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarGruposCarneAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.consultarGruposCarneOperationCompleted Is Nothing) Then
                Me.consultarGruposCarneOperationCompleted = AddressOf Me.OnconsultarGruposCarneOperationCompleted
            End If
            ' A one-entry array holding authRequest.
            Me.InvokeAsync("consultarGruposCarne", New Object() {authRequest}, Me.consultarGruposCarneOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarGruposCarneAsync.
        ''' </summary>
        Private Sub OnconsultarGruposCarneOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarGruposCarneCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarGruposCarneCompleted unchanged.
                RaiseEvent consultarGruposCarneCompleted(Me, New consultarGruposCarneCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemitosEmisor", RequestElementName:="consultarRemitosEmisorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosEmisor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFechas As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estado As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' puntoEmision is always sent. tipoComprobante and nroPagina go out only when their
            ' flags are True. estado and rangoFechas are left out when they are Nothing. nroPagina
            ' is a Short, so at most 32767. The response element and type are shared with
            ' consultarRemitosAutorizador and consultarRemitosReceptor.
            Dim results() As Object = Me.Invoke("consultarRemitosEmisor", New Object() {authRequest, rangoFechas, puntoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified})
            ' The cast target ConsultarRemitosReturnType is shared by the three remitos queries.
            ' Example: with nroPaginaSpecified False the request has no nroPagina element, while
            ' puntoEmision 0 is still sent.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal rangoFechas As RangoFechasType, ByVal puntoEmision As Integer, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal estado As String, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Passes Nothing as the state and forwards all eight values in order.
            Me.consultarRemitosEmisorAsync(authRequest, rangoFechas, puntoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosEmisorAsync(ByVal authRequest As AuthRequestType, ByVal rangoFechas As RangoFechasType, ByVal puntoEmision As Integer, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal estado As String, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            ' The delegate is created once for this paged query.
            If (Me.consultarRemitosEmisorOperationCompleted Is Nothing) Then
                Me.consultarRemitosEmisorOperationCompleted = AddressOf Me.OnconsultarRemitosEmisorOperationCompleted
            End If
            ' Eight entries. tipoComprobante sits at index 3 with its flag at index 4, and
            ' nroPagina at index 6 with its flag at index 7.
            Me.InvokeAsync("consultarRemitosEmisor", New Object() {authRequest, rangoFechas, puntoEmision, tipoComprobante, tipoComprobanteSpecified, estado, nroPagina, nroPaginaSpecified}, Me.consultarRemitosEmisorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarRemitosEmisorAsync.
        ''' </summary>
        Private Sub OnconsultarRemitosEmisorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosEmisorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosEmisorCompleted with the base outcome.
                RaiseEvent consultarRemitosEmisorCompleted(Me, New consultarRemitosEmisorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemitosAutorizador", RequestElementName:="consultarRemitosAutorizadorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosAutorizador(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rolAutorizador As RolAutorizadorSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFechas As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' cuitEmisor and nroPagina go out only when their flags are True. The role and state
            ' values have no flag and are always sent. The array follows this method's own
            ' signature order.
            Dim results() As Object = Me.Invoke("consultarRemitosAutorizador", New Object() {authRequest, rolAutorizador, estadoAutorizacion, rangoFechas, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified})
            ' The result is read as the shared ConsultarRemitosReturnType. rolAutorizador and
            ' estadoAutorizacion have no flags, so their current values are always sent.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosAutorizadorAsync(ByVal authRequest As AuthRequestType, ByVal rolAutorizador As RolAutorizadorSimpleType, ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, ByVal rangoFechas As RangoFechasType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Passes Nothing as the state.
            Me.consultarRemitosAutorizadorAsync(authRequest, rolAutorizador, estadoAutorizacion, rangoFechas, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosAutorizadorAsync(ByVal authRequest As AuthRequestType, ByVal rolAutorizador As RolAutorizadorSimpleType, ByVal estadoAutorizacion As EstadoAutorizacionSimpleType, ByVal rangoFechas As RangoFechasType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            ' The delegate is built once per instance.
            If (Me.consultarRemitosAutorizadorOperationCompleted Is Nothing) Then
                Me.consultarRemitosAutorizadorOperationCompleted = AddressOf Me.OnconsultarRemitosAutorizadorOperationCompleted
            End If
            ' Eight entries. cuitEmisor sits at index 4 with its flag at index 5, and rangoFechas
            ' at index 3, before both.
            Me.InvokeAsync("consultarRemitosAutorizador", New Object() {authRequest, rolAutorizador, estadoAutorizacion, rangoFechas, cuitEmisor, cuitEmisorSpecified, nroPagina, nroPaginaSpecified}, Me.consultarRemitosAutorizadorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarRemitosAutorizadorAsync.
        ''' </summary>
        Private Sub OnconsultarRemitosAutorizadorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosAutorizadorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosAutorizadorCompleted with the four base values.
                RaiseEvent consultarRemitosAutorizadorCompleted(Me, New consultarRemitosAutorizadorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemitosReceptor", RequestElementName:="consultarRemitosReceptorRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitosReceptor(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal estadoRecepcion As EstadoRecepcionSimpleType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal rangoFechas As RangoFechasType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPagina As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroPaginaSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitosReturnType
            ' The parameter order here differs from consultarRemitosAutorizador: cuitEmisor and
            ' its flag come before rangoFechas. The array follows this signature, not that one.
            Dim results() As Object = Me.Invoke("consultarRemitosReceptor", New Object() {authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFechas, nroPagina, nroPaginaSpecified})
            ' The result is read as the shared ConsultarRemitosReturnType. estadoRecepcion has no
            ' flag and is always sent.
            Return CType(results(0),ConsultarRemitosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal estadoRecepcion As EstadoRecepcionSimpleType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal rangoFechas As RangoFechasType, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean)
            ' Passes Nothing as the state and keeps the receptor query's own order.
            Me.consultarRemitosReceptorAsync(authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFechas, nroPagina, nroPaginaSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitosReceptorAsync(ByVal authRequest As AuthRequestType, ByVal estadoRecepcion As EstadoRecepcionSimpleType, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal rangoFechas As RangoFechasType, ByVal nroPagina As Short, ByVal nroPaginaSpecified As Boolean, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.consultarRemitosReceptorOperationCompleted Is Nothing) Then
                Me.consultarRemitosReceptorOperationCompleted = AddressOf Me.OnconsultarRemitosReceptorOperationCompleted
            End If
            ' Seven entries. cuitEmisor and its flag come at indexes 2 and 3, ahead of rangoFechas
            ' at index 4.
            Me.InvokeAsync("consultarRemitosReceptor", New Object() {authRequest, estadoRecepcion, cuitEmisor, cuitEmisorSpecified, rangoFechas, nroPagina, nroPaginaSpecified}, Me.consultarRemitosReceptorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarRemitosReceptorAsync.
        ''' </summary>
        Private Sub OnconsultarRemitosReceptorOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitosReceptorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitosReceptorCompleted unchanged.
                RaiseEvent consultarRemitosReceptorCompleted(Me, New consultarRemitosReceptorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarEstadosRemito", RequestElementName:="consultarEstadosRemitoRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarEstadosRemito(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idReqSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroComprobanteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("estadosRemitosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarEstadosRemitoReturnType
            ' Uses the same six optional key and flag pairs as consultarRemito, in the same
            ' interleaved order. The response element is estadosRemitosReturn, unlike the
            ' operation name.
            Dim results() As Object = Me.Invoke("consultarEstadosRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified})
            ' The result is read as ConsultarEstadosRemitoReturnType, under the response element
            ' name estadosRemitosReturn.
            Return CType(results(0),ConsultarEstadosRemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean)
            ' Forwards the thirteen values and adds Nothing as the state.
            Me.consultarEstadosRemitoAsync(authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarEstadosRemitoAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal userState As Object)
            ' The delegate is created once for this operation.
            If (Me.consultarEstadosRemitoOperationCompleted Is Nothing) Then
                Me.consultarEstadosRemitoOperationCompleted = AddressOf Me.OnconsultarEstadosRemitoOperationCompleted
            End If
            ' The same interleaved layout as consultarRemito. Copying that array into this one is
            ' valid only while both signatures stay identical.
            Me.InvokeAsync("consultarEstadosRemito", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified}, Me.consultarEstadosRemitoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarEstadosRemitoAsync.
        ''' </summary>
        Private Sub OnconsultarEstadosRemitoOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarEstadosRemitoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarEstadosRemitoCompleted with the base outcome.
                RaiseEvent consultarEstadosRemitoCompleted(Me, New consultarEstadosRemitoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/generarRemitoRecNoCateg", RequestElementName:="generarRemitoRecNoCategRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseElementName:="GenerarRemitoRecNoCategResponse", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemitoRecNoCateg(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoNoCategType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' This is the only operation that names its response wrapper, and it spells it with a
            ' capital G. XML names are case-sensitive, so the string must keep the exact spelling
            ' the service sends. Its return element is generarRemitoReturn, the same as
            ' generarRemito, and it returns the same RemitoReturnType.
            Dim results() As Object = Me.Invoke("generarRemitoRecNoCateg", New Object() {authRequest, idReq, remito})
            ' The result is read as RemitoReturnType, the same type generarRemito returns,
            ' although the request carries a RemitoNoCategType.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub generarRemitoRecNoCategAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoNoCategType)
            ' Passes Nothing as the state.
            Me.generarRemitoRecNoCategAsync(authRequest, idReq, remito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub generarRemitoRecNoCategAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoNoCategType, ByVal userState As Object)
            ' The delegate is built once per instance.
            If (Me.generarRemitoRecNoCategOperationCompleted Is Nothing) Then
                Me.generarRemitoRecNoCategOperationCompleted = AddressOf Me.OngenerarRemitoRecNoCategOperationCompleted
            End If
            ' The same three-entry layout as generarRemito. Only the type of remito differs.
            Me.InvokeAsync("generarRemitoRecNoCateg", New Object() {authRequest, idReq, remito}, Me.generarRemitoRecNoCategOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for generarRemitoRecNoCategAsync.
        ''' </summary>
        Private Sub OngenerarRemitoRecNoCategOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarRemitoRecNoCategCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarRemitoRecNoCategCompleted with the four base values.
                RaiseEvent generarRemitoRecNoCategCompleted(Me, New generarRemitoRecNoCategCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarProvincias", RequestElementName:="consultarProvinciasRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarProvincias(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType) As <System.Xml.Serialization.XmlElementAttribute("consultarProvinciasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarProvinciasReturnType
            ' Takes only the authentication block.
            Dim results() As Object = Me.Invoke("consultarProvincias", New Object() {authRequest})
            ' consultarProvinciasReturn is read as ConsultarProvinciasReturnType.
            Return CType(results(0),ConsultarProvinciasReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarProvinciasAsync(ByVal authRequest As AuthRequestType)
            ' Passes Nothing as the state.
            Me.consultarProvinciasAsync(authRequest, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarProvinciasAsync(ByVal authRequest As AuthRequestType, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.consultarProvinciasOperationCompleted Is Nothing) Then
                Me.consultarProvinciasOperationCompleted = AddressOf Me.OnconsultarProvinciasOperationCompleted
            End If
            ' Sends only authRequest.
            Me.InvokeAsync("consultarProvincias", New Object() {authRequest}, Me.consultarProvinciasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarProvinciasAsync.
        ''' </summary>
        Private Sub OnconsultarProvinciasOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarProvinciasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarProvinciasCompleted unchanged.
                RaiseEvent consultarProvinciasCompleted(Me, New consultarProvinciasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/generarRemitoRecNoCategImporte", RequestElementName:="generarRemitoRecNoCategImporteRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemitoRecNoCategImporte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoNoCategImporteType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' The response element is generarRemitoReturn, as with generarRemito. Unlike
            ' generarRemitoRecNoCateg, the response wrapper name is left unset here. idReq is
            ' always sent.
            Dim results() As Object = Me.Invoke("generarRemitoRecNoCategImporte", New Object() {authRequest, idReq, remito})
            ' The result is read as RemitoReturnType, shared with generarRemito.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub generarRemitoRecNoCategImporteAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoNoCategImporteType)
            ' Passes Nothing as the state.
            Me.generarRemitoRecNoCategImporteAsync(authRequest, idReq, remito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub generarRemitoRecNoCategImporteAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoNoCategImporteType, ByVal userState As Object)
            ' The delegate is created once for this operation.
            If (Me.generarRemitoRecNoCategImporteOperationCompleted Is Nothing) Then
                Me.generarRemitoRecNoCategImporteOperationCompleted = AddressOf Me.OngenerarRemitoRecNoCategImporteOperationCompleted
            End If
            ' Three entries, with remito typed as RemitoNoCategImporteType.
            Me.InvokeAsync("generarRemitoRecNoCategImporte", New Object() {authRequest, idReq, remito}, Me.generarRemitoRecNoCategImporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for generarRemitoRecNoCategImporteAsync.
        ''' </summary>
        Private Sub OngenerarRemitoRecNoCategImporteOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarRemitoRecNoCategImporteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarRemitoRecNoCategImporteCompleted with the base outcome.
                RaiseEvent generarRemitoRecNoCategImporteCompleted(Me, New generarRemitoRecNoCategImporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/generarRemitoImporte", RequestElementName:="generarRemitoImporteRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function generarRemitoImporte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal remito As RemitoImporteType) As <System.Xml.Serialization.XmlElementAttribute("generarRemitoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> RemitoReturnType
            ' Also returns generarRemitoReturn as RemitoReturnType. idReq is always sent, 0
            ' included.
            Dim results() As Object = Me.Invoke("generarRemitoImporte", New Object() {authRequest, idReq, remito})
            ' The result is read as RemitoReturnType, so this operation, generarRemito and both
            ' RecNoCateg variants all produce the same type.
            Return CType(results(0),RemitoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub generarRemitoImporteAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoImporteType)
            ' Passes Nothing as the state.
            Me.generarRemitoImporteAsync(authRequest, idReq, remito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub generarRemitoImporteAsync(ByVal authRequest As AuthRequestType, ByVal idReq As Long, ByVal remito As RemitoImporteType, ByVal userState As Object)
            ' Lazy creation of the delegate.
            If (Me.generarRemitoImporteOperationCompleted Is Nothing) Then
                Me.generarRemitoImporteOperationCompleted = AddressOf Me.OngenerarRemitoImporteOperationCompleted
            End If
            ' Three entries, with remito typed as RemitoImporteType.
            Me.InvokeAsync("generarRemitoImporte", New Object() {authRequest, idReq, remito}, Me.generarRemitoImporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for generarRemitoImporteAsync.
        ''' </summary>
        Private Sub OngenerarRemitoImporteOperationCompleted(ByVal arg As Object)
            If (Not (Me.generarRemitoImporteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises generarRemitoImporteCompleted unchanged.
                RaiseEvent generarRemitoImporteCompleted(Me, New generarRemitoImporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarRemitoImporte", RequestElementName:="consultarRemitoImporteRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarRemitoImporte(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codRemito As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal codRemitoSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idReq As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idReqSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitEmisor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitEmisorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoComprobante As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal tipoComprobanteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal puntoEmision As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal puntoEmisionSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroComprobante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal nroComprobanteSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("consultarRemitoImporteReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ConsultarRemitoImporteReturnType
            ' Uses the same six optional key and flag pairs as consultarRemito, in the same order.
            ' The result type is specific to this operation.
            Dim results() As Object = Me.Invoke("consultarRemitoImporte", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified})
            ' The result is read as ConsultarRemitoImporteReturnType. Example: with only
            ' nroComprobanteSpecified True, the request carries authRequest and nroComprobante and
            ' no other key.
            Return CType(results(0),ConsultarRemitoImporteReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarRemitoImporteAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean)
            ' Forwards all thirteen values and adds Nothing as the state.
            Me.consultarRemitoImporteAsync(authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarRemitoImporteAsync(ByVal authRequest As AuthRequestType, ByVal codRemito As Long, ByVal codRemitoSpecified As Boolean, ByVal idReq As Long, ByVal idReqSpecified As Boolean, ByVal cuitEmisor As Long, ByVal cuitEmisorSpecified As Boolean, ByVal tipoComprobante As Short, ByVal tipoComprobanteSpecified As Boolean, ByVal puntoEmision As Integer, ByVal puntoEmisionSpecified As Boolean, ByVal nroComprobante As Long, ByVal nroComprobanteSpecified As Boolean, ByVal userState As Object)
            ' The delegate is built once per instance.
            If (Me.consultarRemitoImporteOperationCompleted Is Nothing) Then
                Me.consultarRemitoImporteOperationCompleted = AddressOf Me.OnconsultarRemitoImporteOperationCompleted
            End If
            ' The same interleaved thirteen-entry layout as consultarRemito and
            ' consultarEstadosRemito.
            Me.InvokeAsync("consultarRemitoImporte", New Object() {authRequest, codRemito, codRemitoSpecified, idReq, idReqSpecified, cuitEmisor, cuitEmisorSpecified, tipoComprobante, tipoComprobanteSpecified, puntoEmision, puntoEmisionSpecified, nroComprobante, nroComprobanteSpecified}, Me.consultarRemitoImporteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarRemitoImporteAsync.
        ''' </summary>
        Private Sub OnconsultarRemitoImporteOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarRemitoImporteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarRemitoImporteCompleted with the four base values.
                RaiseEvent consultarRemitoImporteCompleted(Me, New consultarRemitoImporteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://ar.gob.afip.wsremcarne/RemCarneService/consultarReceptoresValidos", RequestElementName:="consultarReceptoresValidosRequest", RequestNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", ResponseNamespace:="http://ar.gob.afip.wsremcarne/RemCarneService/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function consultarReceptoresValidos(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal authRequest As AuthRequestType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("receptores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal arrayReceptores() As ReceptoresType) As <System.Xml.Serialization.XmlElementAttribute("consultarReceptoresValidosReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> consultarReceptoresValidosReturnType
            ' Each entry of arrayReceptores is written as a receptores element inside an
            ' arrayReceptores wrapper, and Nothing items are skipped. The return type name starts
            ' in lower case and must be used exactly as declared.
            Dim results() As Object = Me.Invoke("consultarReceptoresValidos", New Object() {authRequest, arrayReceptores})
            ' The cast target consultarReceptoresValidosReturnType keeps its lower-case start. If
            ' results(0) is Nothing, the caller receives Nothing.
            Return CType(results(0),consultarReceptoresValidosReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub consultarReceptoresValidosAsync(ByVal authRequest As AuthRequestType, ByVal arrayReceptores() As ReceptoresType)
            ' Starts the call with Nothing as its state, like the other single-call async
            ' overloads.
            Me.consultarReceptoresValidosAsync(authRequest, arrayReceptores, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub consultarReceptoresValidosAsync(ByVal authRequest As AuthRequestType, ByVal arrayReceptores() As ReceptoresType, ByVal userState As Object)
            ' The delegate is created on the first consultarReceptoresValidosAsync call.
            If (Me.consultarReceptoresValidosOperationCompleted Is Nothing) Then
                Me.consultarReceptoresValidosOperationCompleted = AddressOf Me.OnconsultarReceptoresValidosOperationCompleted
            End If
            ' Two entries, authRequest and then the array. The array is passed as it is, without
            ' being copied here.
            Me.InvokeAsync("consultarReceptoresValidos", New Object() {authRequest, arrayReceptores}, Me.consultarReceptoresValidosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for consultarReceptoresValidosAsync, the last operation this proxy
        ''' exposes.
        ''' </summary>
        Private Sub OnconsultarReceptoresValidosOperationCompleted(ByVal arg As Object)
            If (Not (Me.consultarReceptoresValidosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises consultarReceptoresValidosCompleted with the base outcome unchanged.
                RaiseEvent consultarReceptoresValidosCompleted(Me, New consultarReceptoresValidosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class. A cancelled call still completes through its
            ' On...Completed handler with Cancelled set, so the event fires if a handler is
            ' attached.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as local: it must parse as an absolute URI, use port
        ''' 1024 or higher, and name the host localhost. The constructor calls it with the settings
        ''' value, and the Url setter calls it with both the old and the new endpoint.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and String.Empty return False without reaching the Uri parse below.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' When the current Url is unset, the setter's first test sees False here, so the
                ' credential reset cannot fire while no endpoint has been assigned yet.
                Return false
            End If
            ' A relative or malformed value makes this constructor throw UriFormatException. The
            ' exception escapes to whoever set Url or built the instance.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the effective port. A URL without an explicit port reports its scheme
            ' default, 80 or 443, so it falls below 1024.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other URI that parses ends here, including localhost with no explicit port and
            ' any other host on any port.
            Return false
        End Function
    End Class
    
End Namespace
