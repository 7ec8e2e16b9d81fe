' Client proxy for the wslpg SOAP service. Each operation appears as a blocking function that
' sends its arguments through the base class's Invoke and casts the first result. A pair of Async
' overloads and a private completion handler deliver the same call as an event instead. The Async
' overloads store a callback delegate in a per-operation field on first use and pass it to
' InvokeAsync with the caller's userState; the handler later turns the InvokeCompletedEventArgs
' into the operation's own event args. Operation name strings and argument array order must match
' the method names and parameter lists, because the base class finds the SOAP metadata by name and
' pairs values by position.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion event for the cgConfirmarAnulacion call, with the signature of
        ''' cgConfirmarAnulacionCompletedEventHandler; as with every event, VB keeps its subscribers
        ''' in a backing field named with an Event suffix, the kind of field the handlers below
        ''' test.
        ''' </summary>
        Public Event cgConfirmarAnulacionCompleted As cgConfirmarAnulacionCompletedEventHandler
        
        Public Event cgConsultarXCoeCompleted As cgConsultarXCoeCompletedEventHandler
        
        Public Event cgConsultarXNroOrdenCompleted As cgConsultarXNroOrdenCompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style with no parameters means the request body is empty, and the reply's
        ''' dummyResp element in the wslpg namespace is mapped straight onto dummyRespType with no
        ''' wrapper element around it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResp", Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> dummyRespType
            ' New Object(-1) {} is a zero-length array (upper bound -1 gives no slots), matching
            ' dummy's empty parameter list; a SOAP fault from the service comes back as a
            ' SoapException thrown by Invoke, not as a returned value.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' results(0) holds the deserialized return value; the cast fails with
            ' InvalidCastException if the response maps to a different type.
            Return CType(results(0),dummyRespType)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState means the completed event's UserState is Nothing, so
        ''' concurrent dummy calls started this way cannot be told apart by that value.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the call without blocking the caller. The callback delegate is created only when
        ''' the field is still Nothing, so later calls reuse the same instance. InvokeAsync reports
        ''' completion through the synchronization context current at the call, so in a UI
        ''' application the event arrives on the UI thread.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' The empty argument array and operation name here must match the blocking dummy call,
            ' since both paths resolve the same SOAP metadata.
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous dummy call, whether it succeeded, failed or was
        ''' cancelled. Failures are not thrown here but travel inside the event args as
        ''' invokeArgs.Error.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' dummyCompletedEvent is the backing field VB creates for the dummyCompleted event;
            ' when it is Nothing nobody has subscribed, so no event args are built at all.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object; the
                ' cast recovers Results, Error, Cancelled and UserState, which are forwarded into
                ' the operation-specific args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style: the request body is a liquidacionReq element in the wslpg namespace whose
        ''' unqualified children are auth, liquidacion, deducciones, retenciones and percepciones,
        ''' and the reply's liquidacionResp wrapper contains liqReturn. Each array becomes a
        ''' container with one item element per entry, e.g. two deductions give deducciones holding
        ''' two deduccion elements; IsNullable false means a Nothing item is not written as an
        ''' xsi:nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionAutorizar", RequestElementName:="liquidacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liquidacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionAutorizar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal liquidacion As LpgLiquidacionBaseType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal deducciones() As LpgDeduccionType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal retenciones() As LpgRetencionType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("percepcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal percepciones() As LpgPercepcionType) As <System.Xml.Serialization.XmlElementAttribute("liqReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqReturnType
            ' Order matters: the base class pairs each value with the parameter metadata by
            ' position, so swapping retenciones and percepciones here would serialize each list
            ' under the other's element names.
            Dim results() As Object = Me.Invoke("liquidacionAutorizar", New Object() {auth, liquidacion, deducciones, retenciones, percepciones})
            ' There are no ByRef parameters, so results has only the return value at index 0, the
            ' deserialized liqReturn element.
            Return CType(results(0),LpgLiqReturnType)
        End Function
        
        Public Overloads Sub liquidacionAutorizarAsync(ByVal auth As LpgAuthType, ByVal liquidacion As LpgLiquidacionBaseType, ByVal deducciones() As LpgDeduccionType, ByVal retenciones() As LpgRetencionType, ByVal percepciones() As LpgPercepcionType)
            ' Forwards with a Nothing userState, keeping the argument order of the blocking call.
            Me.liquidacionAutorizarAsync(auth, liquidacion, deducciones, retenciones, percepciones, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of liquidacionAutorizar; the array order must stay identical to the
        ''' blocking version because both feed the same parameter metadata.
        ''' </summary>
        Public Overloads Sub liquidacionAutorizarAsync(ByVal auth As LpgAuthType, ByVal liquidacion As LpgLiquidacionBaseType, ByVal deducciones() As LpgDeduccionType, ByVal retenciones() As LpgRetencionType, ByVal percepciones() As LpgPercepcionType, ByVal userState As Object)
            If (Me.liquidacionAutorizarOperationCompleted Is Nothing) Then
                Me.liquidacionAutorizarOperationCompleted = AddressOf Me.OnliquidacionAutorizarOperationCompleted
            End If
            ' The same delegate field is passed on every call, so all pending liquidacionAutorizar
            ' calls complete through OnliquidacionAutorizarOperationCompleted and are told apart
            ' only by userState.
            Me.InvokeAsync("liquidacionAutorizar", New Object() {auth, liquidacion, deducciones, retenciones, percepciones}, Me.liquidacionAutorizarOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionAutorizarOperationCompleted(ByVal arg As Object)
            ' Skips building args when the liquidacionAutorizarCompleted event has no subscribers.
            If (Not (Me.liquidacionAutorizarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent liquidacionAutorizarCompleted(Me, New liquidacionAutorizarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The provinciasReq wrapper carries only auth; the provinciasReturn child of the
        ''' provinciasResp reply is deserialized into LpgProvinciasReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/provinciasConsultar", RequestElementName:="provinciasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="provinciasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function provinciasConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("provinciasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgProvinciasReturnType
            ' A single-element argument array, matching the one auth parameter.
            Dim results() As Object = Me.Invoke("provinciasConsultar", New Object() {auth})
            Return CType(results(0),LpgProvinciasReturnType)
        End Function
        
        Public Overloads Sub provinciasConsultarAsync(ByVal auth As LpgAuthType)
            Me.provinciasConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of provinciasConsultar; the delegate field is filled on first use and
        ''' reused afterwards.
        ''' </summary>
        Public Overloads Sub provinciasConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.provinciasConsultarOperationCompleted Is Nothing) Then
                Me.provinciasConsultarOperationCompleted = AddressOf Me.OnprovinciasConsultarOperationCompleted
            End If
            Me.InvokeAsync("provinciasConsultar", New Object() {auth}, Me.provinciasConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnprovinciasConsultarOperationCompleted(ByVal arg As Object)
            ' Raises provinciasConsultarCompleted only when at least one handler is attached.
            If (Not (Me.provinciasConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent provinciasConsultarCompleted(Me, New provinciasConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The localidadReq wrapper holds auth and codProvincia as unqualified elements;
        ''' codProvincia is sent as plain text with no conversion, so its format is whatever the
        ''' caller passes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/localidadXProvinciaConsultar", RequestElementName:="localidadReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="localidadResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function localidadXProvinciaConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codProvincia As String) As <System.Xml.Serialization.XmlElementAttribute("localidadesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLocalidadesReturnType
            ' auth must come before codProvincia, matching the signature, or each value would be
            ' written under the other's element name.
            Dim results() As Object = Me.Invoke("localidadXProvinciaConsultar", New Object() {auth, codProvincia})
            Return CType(results(0),LpgLocalidadesReturnType)
        End Function
        
        Public Overloads Sub localidadXProvinciaConsultarAsync(ByVal auth As LpgAuthType, ByVal codProvincia As String)
            Me.localidadXProvinciaConsultarAsync(auth, codProvincia, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of localidadXProvinciaConsultar; the province code is passed through
        ''' to InvokeAsync in the same position as in the blocking call.
        ''' </summary>
        Public Overloads Sub localidadXProvinciaConsultarAsync(ByVal auth As LpgAuthType, ByVal codProvincia As String, ByVal userState As Object)
            If (Me.localidadXProvinciaConsultarOperationCompleted Is Nothing) Then
                Me.localidadXProvinciaConsultarOperationCompleted = AddressOf Me.OnlocalidadXProvinciaConsultarOperationCompleted
            End If
            Me.InvokeAsync("localidadXProvinciaConsultar", New Object() {auth, codProvincia}, Me.localidadXProvinciaConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnlocalidadXProvinciaConsultarOperationCompleted(ByVal arg As Object)
            ' Skips building args when localidadXProvinciaConsultarCompleted has no subscribers.
            If (Not (Me.localidadXProvinciaConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent localidadXProvinciaConsultarCompleted(Me, New localidadXProvinciaConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The tipoOperacionReq wrapper holds auth and nroActLiquida; the Long is serialized as its
        ''' decimal text, so 12 goes out as the element content 12.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoOperacionXActividadConsultar", RequestElementName:="tipoOperacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoOperacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoOperacionXActividadConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroActLiquida As Long) As <System.Xml.Serialization.XmlElementAttribute("tipoOperacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoOperacionReturnType
            ' nroActLiquida is boxed into the Object array; the serializer reads it back as a Long
            ' from the parameter metadata.
            Dim results() As Object = Me.Invoke("tipoOperacionXActividadConsultar", New Object() {auth, nroActLiquida})
            Return CType(results(0),LpgTipoOperacionReturnType)
        End Function
        
        Public Overloads Sub tipoOperacionXActividadConsultarAsync(ByVal auth As LpgAuthType, ByVal nroActLiquida As Long)
            Me.tipoOperacionXActividadConsultarAsync(auth, nroActLiquida, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of tipoOperacionXActividadConsultar, using the same argument order as
        ''' the blocking call.
        ''' </summary>
        Public Overloads Sub tipoOperacionXActividadConsultarAsync(ByVal auth As LpgAuthType, ByVal nroActLiquida As Long, ByVal userState As Object)
            If (Me.tipoOperacionXActividadConsultarOperationCompleted Is Nothing) Then
                Me.tipoOperacionXActividadConsultarOperationCompleted = AddressOf Me.OntipoOperacionXActividadConsultarOperationCompleted
            End If
            Me.InvokeAsync("tipoOperacionXActividadConsultar", New Object() {auth, nroActLiquida}, Me.tipoOperacionXActividadConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OntipoOperacionXActividadConsultarOperationCompleted(ByVal arg As Object)
            ' Skips building args when tipoOperacionXActividadConsultarCompleted has no
            ' subscribers.
            If (Not (Me.tipoOperacionXActividadConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoOperacionXActividadConsultarCompleted(Me, New tipoOperacionXActividadConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The puertoReq wrapper carries only auth; the puertoReturn child of the puertoResp reply
        ''' becomes LpgPuertoReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/puertoConsultar", RequestElementName:="puertoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="puertoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function puertoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("puertoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgPuertoReturnType
            Dim results() As Object = Me.Invoke("puertoConsultar", New Object() {auth})
            Return CType(results(0),LpgPuertoReturnType)
        End Function
        
        Public Overloads Sub puertoConsultarAsync(ByVal auth As LpgAuthType)
            Me.puertoConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of puertoConsultar; the callback delegate is created on the first call
        ''' and kept in its field.
        ''' </summary>
        Public Overloads Sub puertoConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.puertoConsultarOperationCompleted Is Nothing) Then
                Me.puertoConsultarOperationCompleted = AddressOf Me.OnpuertoConsultarOperationCompleted
            End If
            Me.InvokeAsync("puertoConsultar", New Object() {auth}, Me.puertoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnpuertoConsultarOperationCompleted(ByVal arg As Object)
            ' Skips building args when puertoConsultarCompleted has no subscribers.
            If (Not (Me.puertoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent puertoConsultarCompleted(Me, New puertoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The tipoActividadReq wrapper carries only auth; the reply's tipoActividadReturn element
        ''' is also what tipoActividadRepresentadoConsultar returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoActividadConsultar", RequestElementName:="tipoActividadReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoActividadResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoActividadConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoActividadReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoActividadReturnType
            Dim results() As Object = Me.Invoke("tipoActividadConsultar", New Object() {auth})
            Return CType(results(0),LpgTipoActividadReturnType)
        End Function
        
        Public Overloads Sub tipoActividadConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoActividadConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of tipoActividadConsultar, completing through its own delegate field
        ''' and event.
        ''' </summary>
        Public Overloads Sub tipoActividadConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoActividadConsultarOperationCompleted Is Nothing) Then
                Me.tipoActividadConsultarOperationCompleted = AddressOf Me.OntipoActividadConsultarOperationCompleted
            End If
            Me.InvokeAsync("tipoActividadConsultar", New Object() {auth}, Me.tipoActividadConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OntipoActividadConsultarOperationCompleted(ByVal arg As Object)
            ' Skips building args when tipoActividadConsultarCompleted has no subscribers.
            If (Not (Me.tipoActividadConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoActividadConsultarCompleted(Me, New tipoActividadConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI and wrapper names differ from tipoActividadConsultar, but the return
        ''' element name and type are the same, so callers can process both answers with the same
        ''' code.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoActividadRepresentadoConsultar", RequestElementName:="tipoActividadRepresentadoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoActividadRepresentadoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoActividadRepresentadoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoActividadReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoActividadReturnType
            ' Same single-argument shape as tipoActividadConsultar; only the operation name
            ' chooses which SOAP action is sent.
            Dim results() As Object = Me.Invoke("tipoActividadRepresentadoConsultar", New Object() {auth})
            Return CType(results(0),LpgTipoActividadReturnType)
        End Function
        
        Public Overloads Sub tipoActividadRepresentadoConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoActividadRepresentadoConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of tipoActividadRepresentadoConsultar. It keeps its own delegate field
        ''' and event, separate from tipoActividadConsultar's, so their completions do not mix.
        ''' </summary>
        Public Overloads Sub tipoActividadRepresentadoConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoActividadRepresentadoConsultarOperationCompleted Is Nothing) Then
                Me.tipoActividadRepresentadoConsultarOperationCompleted = AddressOf Me.OntipoActividadRepresentadoConsultarOperationCompleted
            End If
            Me.InvokeAsync("tipoActividadRepresentadoConsultar", New Object() {auth}, Me.tipoActividadRepresentadoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OntipoActividadRepresentadoConsultarOperationCompleted(ByVal arg As Object)
            ' Skips building args when tipoActividadRepresentadoConsultarCompleted has no
            ' subscribers.
            If (Not (Me.tipoActividadRepresentadoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoActividadRepresentadoConsultarCompleted(Me, New tipoActividadRepresentadoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The wrapper and return element names are abbreviated (tipoCertificadoDepReq,
        ''' tipoCertDepReturn) and do not repeat the method name. A rename here must follow the
        ''' service's schema, not the method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoCertificadoDepositoConsultar", RequestElementName:="tipoCertificadoDepReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoCertificadoDepResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoCertificadoDepositoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoCertDepReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoCertDepReturnType
            ' Only auth is sent; the reply is deserialized into LpgTipoCertDepReturnType.
            Dim results() As Object = Me.Invoke("tipoCertificadoDepositoConsultar", New Object() {auth})
            Return CType(results(0),LpgTipoCertDepReturnType)
        End Function
        
        Public Overloads Sub tipoCertificadoDepositoConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoCertificadoDepositoConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of tipoCertificadoDepositoConsultar, passing userState through to the
        ''' completed event unchanged.
        ''' </summary>
        Public Overloads Sub tipoCertificadoDepositoConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoCertificadoDepositoConsultarOperationCompleted Is Nothing) Then
                Me.tipoCertificadoDepositoConsultarOperationCompleted = AddressOf Me.OntipoCertificadoDepositoConsultarOperationCompleted
            End If
            Me.InvokeAsync("tipoCertificadoDepositoConsultar", New Object() {auth}, Me.tipoCertificadoDepositoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OntipoCertificadoDepositoConsultarOperationCompleted(ByVal arg As Object)
            ' Skips building args when tipoCertificadoDepositoConsultarCompleted has no
            ' subscribers.
            If (Not (Me.tipoCertificadoDepositoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoCertificadoDepositoConsultarCompleted(Me, New tipoCertificadoDepositoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The tipoRetencionReq wrapper carries only auth; the tipoRetencionReturn child of the
        ''' reply becomes LpgTipoRetencionReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoRetencionConsultar", RequestElementName:="tipoRetencionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoRetencionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoRetencionConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoRetencionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoRetencionReturnType
            Dim results() As Object = Me.Invoke("tipoRetencionConsultar", New Object() {auth})
            Return CType(results(0),LpgTipoRetencionReturnType)
        End Function
        
        Public Overloads Sub tipoRetencionConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoRetencionConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of tipoRetencionConsultar; the delegate field is set once and reused.
        ''' </summary>
        Public Overloads Sub tipoRetencionConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoRetencionConsultarOperationCompleted Is Nothing) Then
                Me.tipoRetencionConsultarOperationCompleted = AddressOf Me.OntipoRetencionConsultarOperationCompleted
            End If
            Me.InvokeAsync("tipoRetencionConsultar", New Object() {auth}, Me.tipoRetencionConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OntipoRetencionConsultarOperationCompleted(ByVal arg As Object)
            ' Skips building args when tipoRetencionConsultarCompleted has no subscribers;
            ' otherwise the result, error, cancellation flag and userState reach the handler
            ' through tipoRetencionConsultarCompletedEventArgs.
            If (Not (Me.tipoRetencionConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoRetencionConsultarCompleted(Me, New tipoRetencionConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
