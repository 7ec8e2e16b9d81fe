' Adds blocking and event-based asynchronous SOAP calls to the LpgService client proxy, with one
' group of members for each remote operation sent through the SoapHttpClientProtocol base. Each
' blocking function passes its arguments, in declaration order, to Invoke under the operation's
' own method name, then casts the first element of the returned array to that operation's response
' type. Each asynchronous pair funnels into an overload that takes a userState. That overload
' lazily caches a completion callback in a field for its operation and starts InvokeAsync. When
' the request finishes, that callback wraps the base InvokeCompletedEventArgs in
' operation-specific event args and raises the matching Completed event, but only if a handler is
' attached.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion event for the cgConfirmarAnulacion asynchronous operation; subscribers are
        ''' told through it when that call ends, and the args carry either the result or the error
        ''' rather than an exception being thrown.
        ''' </summary>
        Public Event cgConfirmarAnulacionCompleted As cgConfirmarAnulacionCompletedEventHandler
        
        ''' <summary>
        ''' Completion event for the cgConsultarXCoe asynchronous operation, following the same
        ''' result-or-error delivery as the other Completed events.
        ''' </summary>
        Public Event cgConsultarXCoeCompleted As cgConsultarXCoeCompletedEventHandler
        
        ''' <summary>
        ''' Completion event for the cgConsultarXNroOrden asynchronous operation; attach a handler
        ''' before starting the call or the outcome is silently dropped.
        ''' </summary>
        Public Event cgConsultarXNroOrdenCompleted As cgConsultarXNroOrdenCompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style means the response body element itself, dummyResp, is deserialized
        ''' as the return value instead of being unwrapped from an outer element; the first
        ''' attribute argument is the SOAPAction value sent in the HTTP header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/dummy", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("dummyResp", Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> dummyRespType
            ' The operation takes no inputs, so an empty argument array is sent; Invoke looks up
            ' this method's attributes by the name string, so the string must match the function
            ' name exactly.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            ' Invoke returns the return value at index 0; a SOAP fault surfaces as an exception
            ' from Invoke before this cast runs.
            Return CType(results(0),dummyRespType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the call with no user state, so a caller cannot tell
        ''' overlapping dummy calls apart by UserState.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged to the completion event and is also the key the base class
        ''' CancelAsync uses to cancel this particular call.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            ' The callback delegate is created once and reused, so repeated async calls do not
            ' allocate a new delegate each time.
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            ' Returns immediately; the outcome arrives later through OndummyOperationCompleted,
            ' which the base class posts back on the context captured when the call started (for
            ' example a UI thread).
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync; arg is always the base
        ''' InvokeCompletedEventArgs, which is why the cast below is unconditional.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            ' Checks the compiler-generated backing field of the dummyCompleted event; with no
            ' subscribers nothing is built or raised and the result is discarded.
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                ' Error, Cancelled and UserState come straight from the base class; Results holds
                ' the deserialized response when the call succeeded.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Rewraps the base args into the operation-specific type so handlers get a typed
                ' result property instead of a raw object array.
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style packs the five parameters inside a liquidacionReq element and reads the
        ''' reply from inside liquidacionResp; Unqualified form on each parameter makes the child
        ''' elements carry no namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionAutorizar", RequestElementName:="liquidacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liquidacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionAutorizar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal liquidacion As LpgLiquidacionBaseType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal deducciones() As LpgDeduccionType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal retenciones() As LpgRetencionType, <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlArrayItemAttribute("percepcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)> ByVal percepciones() As LpgPercepcionType) As <System.Xml.Serialization.XmlElementAttribute("liqReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqReturnType
            ' Argument order in this array must match the parameter order of the function, because
            ' the base class pairs them positionally with the parameter metadata; the three arrays
            ' serialize as containers of deduccion, retencion and percepcion items.
            Dim results() As Object = Me.Invoke("liquidacionAutorizar", New Object() {auth, liquidacion, deducciones, retenciones, percepciones})
            ' The result is the liqReturn element inside the response wrapper, cast to the typed
            ' return object.
            Return CType(results(0),LpgLiqReturnType)
        End Function
        
        ''' <summary>
        ''' Same five inputs as the blocking call, started with no user state.
        ''' </summary>
        Public Overloads Sub liquidacionAutorizarAsync(ByVal auth As LpgAuthType, ByVal liquidacion As LpgLiquidacionBaseType, ByVal deducciones() As LpgDeduccionType, ByVal retenciones() As LpgRetencionType, ByVal percepciones() As LpgPercepcionType)
            Me.liquidacionAutorizarAsync(auth, liquidacion, deducciones, retenciones, percepciones, Nothing)
        End Sub
        
        ''' <summary>
        ''' The array parameters are not copied here; they are serialized when the base class sends
        ''' the request, so mutating them before completion can change what is sent.
        ''' </summary>
        Public Overloads Sub liquidacionAutorizarAsync(ByVal auth As LpgAuthType, ByVal liquidacion As LpgLiquidacionBaseType, ByVal deducciones() As LpgDeduccionType, ByVal retenciones() As LpgRetencionType, ByVal percepciones() As LpgPercepcionType, ByVal userState As Object)
            ' Lazily binds the completion callback once per proxy instance, as every async
            ' overload here does.
            If (Me.liquidacionAutorizarOperationCompleted Is Nothing) Then
                Me.liquidacionAutorizarOperationCompleted = AddressOf Me.OnliquidacionAutorizarOperationCompleted
            End If
            ' Builds the argument array in the same order as the blocking call so both paths
            ' serialize identically.
            Me.InvokeAsync("liquidacionAutorizar", New Object() {auth, liquidacion, deducciones, retenciones, percepciones}, Me.liquidacionAutorizarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the authorization request ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnliquidacionAutorizarOperationCompleted(ByVal arg As Object)
            ' No handler attached means the outcome, including any error, is dropped without
            ' notice.
            If (Not (Me.liquidacionAutorizarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose the liqReturn object decoded from invokeArgs.Results.
                RaiseEvent liquidacionAutorizarCompleted(Me, New liquidacionAutorizarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Request is wrapped in provinciasReq and the reply read from provinciasResp; the only
        ''' input is the authentication element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/provinciasConsultar", RequestElementName:="provinciasReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="provinciasResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function provinciasConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("provinciasReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgProvinciasReturnType
            ' Only the authentication object is sent; Invoke serializes it as an unqualified auth
            ' child of the wrapper.
            Dim results() As Object = Me.Invoke("provinciasConsultar", New Object() {auth})
            Return CType(results(0),LpgProvinciasReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the province query with no user state attached.
        ''' </summary>
        Public Overloads Sub provinciasConsultarAsync(ByVal auth As LpgAuthType)
            Me.provinciasConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same lazy-callback-then-InvokeAsync sequence as the other operations, keyed by the
        ''' method name string.
        ''' </summary>
        Public Overloads Sub provinciasConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.provinciasConsultarOperationCompleted Is Nothing) Then
                Me.provinciasConsultarOperationCompleted = AddressOf Me.OnprovinciasConsultarOperationCompleted
            End If
            ' Passes the single auth argument in a one-element array, matching the blocking call's
            ' signature.
            Me.InvokeAsync("provinciasConsultar", New Object() {auth}, Me.provinciasConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises provinciasConsultarCompleted with the typed args only when a handler is
        ''' registered.
        ''' </summary>
        Private Sub OnprovinciasConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.provinciasConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent provinciasConsultarCompleted(Me, New provinciasConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two parameters, auth and codProvincia, are written as unqualified children of
        ''' localidadReq in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/localidadXProvinciaConsultar", RequestElementName:="localidadReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="localidadResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function localidadXProvinciaConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codProvincia As String) As <System.Xml.Serialization.XmlElementAttribute("localidadesReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLocalidadesReturnType
            ' codProvincia is sent as a string as given; a Nothing value is passed through to the
            ' serializer unchanged.
            Dim results() As Object = Me.Invoke("localidadXProvinciaConsultar", New Object() {auth, codProvincia})
            Return CType(results(0),LpgLocalidadesReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the localities query for one province code with no user state.
        ''' </summary>
        Public Overloads Sub localidadXProvinciaConsultarAsync(ByVal auth As LpgAuthType, ByVal codProvincia As String)
            Me.localidadXProvinciaConsultarAsync(auth, codProvincia, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState lets a caller match each localities result to the province code it asked for
        ''' when several queries overlap.
        ''' </summary>
        Public Overloads Sub localidadXProvinciaConsultarAsync(ByVal auth As LpgAuthType, ByVal codProvincia As String, ByVal userState As Object)
            If (Me.localidadXProvinciaConsultarOperationCompleted Is Nothing) Then
                Me.localidadXProvinciaConsultarOperationCompleted = AddressOf Me.OnlocalidadXProvinciaConsultarOperationCompleted
            End If
            ' Argument order auth then codProvincia must stay aligned with the function signature.
            Me.InvokeAsync("localidadXProvinciaConsultar", New Object() {auth, codProvincia}, Me.localidadXProvinciaConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion args into localidadXProvinciaConsultarCompletedEventArgs
        ''' before raising the event.
        ''' </summary>
        Private Sub OnlocalidadXProvinciaConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.localidadXProvinciaConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent localidadXProvinciaConsultarCompleted(Me, New localidadXProvinciaConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The numeric activity code is serialized as an unqualified nroActLiquida element inside
        ''' tipoOperacionReq.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoOperacionXActividadConsultar", RequestElementName:="tipoOperacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoOperacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoOperacionXActividadConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroActLiquida As Long) As <System.Xml.Serialization.XmlElementAttribute("tipoOperacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoOperacionReturnType
            ' nroActLiquida is a Long boxed into the object array; the serializer writes it using
            ' the Long type declared on the parameter.
            Dim results() As Object = Me.Invoke("tipoOperacionXActividadConsultar", New Object() {auth, nroActLiquida})
            Return CType(results(0),LpgTipoOperacionReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the operation-type query for one activity number with no user state.
        ''' </summary>
        Public Overloads Sub tipoOperacionXActividadConsultarAsync(ByVal auth As LpgAuthType, ByVal nroActLiquida As Long)
            Me.tipoOperacionXActividadConsultarAsync(auth, nroActLiquida, Nothing)
        End Sub
        
        ''' <summary>
        ''' The per-operation callback field keeps completions of this query separate from every
        ''' other operation's callback.
        ''' </summary>
        Public Overloads Sub tipoOperacionXActividadConsultarAsync(ByVal auth As LpgAuthType, ByVal nroActLiquida As Long, ByVal userState As Object)
            If (Me.tipoOperacionXActividadConsultarOperationCompleted Is Nothing) Then
                Me.tipoOperacionXActividadConsultarOperationCompleted = AddressOf Me.OntipoOperacionXActividadConsultarOperationCompleted
            End If
            ' Same positional argument array as the blocking call: auth first, then the activity
            ' number.
            Me.InvokeAsync("tipoOperacionXActividadConsultar", New Object() {auth, nroActLiquida}, Me.tipoOperacionXActividadConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for the operation-type query; a cancelled call is reported with
        ''' Cancelled set rather than skipped.
        ''' </summary>
        Private Sub OntipoOperacionXActividadConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.tipoOperacionXActividadConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoOperacionXActividadConsultarCompleted(Me, New tipoOperacionXActividadConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Port catalogue query: request wrapper puertoReq, response wrapper puertoResp, only auth
        ''' as input.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/puertoConsultar", RequestElementName:="puertoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="puertoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function puertoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("puertoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgPuertoReturnType
            ' Result is read from the puertoReturn element inside the response.
            Dim results() As Object = Me.Invoke("puertoConsultar", New Object() {auth})
            Return CType(results(0),LpgPuertoReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the port query with no user state.
        ''' </summary>
        Public Overloads Sub puertoConsultarAsync(ByVal auth As LpgAuthType)
            Me.puertoConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the cached callback if an earlier port query already created it.
        ''' </summary>
        Public Overloads Sub puertoConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.puertoConsultarOperationCompleted Is Nothing) Then
                Me.puertoConsultarOperationCompleted = AddressOf Me.OnpuertoConsultarOperationCompleted
            End If
            ' Non-blocking; any transport or SOAP fault is reported through the event args Error
            ' instead of being thrown here.
            Me.InvokeAsync("puertoConsultar", New Object() {auth}, Me.puertoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises puertoConsultarCompleted only for attached handlers.
        ''' </summary>
        Private Sub OnpuertoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.puertoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent puertoConsultarCompleted(Me, New puertoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Activity-type catalogue query; its result type is shared with
        ''' tipoActividadRepresentadoConsultar below, and both decode a tipoActividadReturn element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoActividadConsultar", RequestElementName:="tipoActividadReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoActividadResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoActividadConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoActividadReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoActividadReturnType
            ' The name string selects this method's metadata; reusing another operation's name
            ' here would send the wrong SOAPAction.
            Dim results() As Object = Me.Invoke("tipoActividadConsultar", New Object() {auth})
            Return CType(results(0),LpgTipoActividadReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the activity-type query with no user state.
        ''' </summary>
        Public Overloads Sub tipoActividadConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoActividadConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds the callback, then starts the non-blocking request.
        ''' </summary>
        Public Overloads Sub tipoActividadConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoActividadConsultarOperationCompleted Is Nothing) Then
                Me.tipoActividadConsultarOperationCompleted = AddressOf Me.OntipoActividadConsultarOperationCompleted
            End If
            Me.InvokeAsync("tipoActividadConsultar", New Object() {auth}, Me.tipoActividadConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base completion args as tipoActividadConsultarCompletedEventArgs.
        ''' </summary>
        Private Sub OntipoActividadConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.tipoActividadConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoActividadConsultarCompleted(Me, New tipoActividadConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Differs from tipoActividadConsultar only in its action and wrapper element names; it
        ''' returns the same LpgTipoActividadReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoActividadRepresentadoConsultar", RequestElementName:="tipoActividadRepresentadoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoActividadRepresentadoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoActividadRepresentadoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoActividadReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoActividadReturnType
            ' A distinct method name is needed here even though the inputs and result type match
            ' the previous operation, because the name picks the SOAP metadata.
            Dim results() As Object = Me.Invoke("tipoActividadRepresentadoConsultar", New Object() {auth})
            Return CType(results(0),LpgTipoActividadReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the represented-activity query with no user state.
        ''' </summary>
        Public Overloads Sub tipoActividadRepresentadoConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoActividadRepresentadoConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Keeps its own callback field, so its completions raise
        ''' tipoActividadRepresentadoConsultarCompleted rather than the plain activity event.
        ''' </summary>
        Public Overloads Sub tipoActividadRepresentadoConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoActividadRepresentadoConsultarOperationCompleted Is Nothing) Then
                Me.tipoActividadRepresentadoConsultarOperationCompleted = AddressOf Me.OntipoActividadRepresentadoConsultarOperationCompleted
            End If
            ' Sends the single auth argument under the represented-activity method name.
            Me.InvokeAsync("tipoActividadRepresentadoConsultar", New Object() {auth}, Me.tipoActividadRepresentadoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises the represented-activity completion event only when a handler is attached.
        ''' </summary>
        Private Sub OntipoActividadRepresentadoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.tipoActividadRepresentadoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoActividadRepresentadoConsultarCompleted(Me, New tipoActividadRepresentadoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Deposit-certificate type query: request wrapper tipoCertificadoDepReq, response element
        ''' tipoCertDepReturn inside tipoCertificadoDepResp.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoCertificadoDepositoConsultar", RequestElementName:="tipoCertificadoDepReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoCertificadoDepResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoCertificadoDepositoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoCertDepReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoCertDepReturnType
            ' Only auth is sent; the reply is cast to LpgTipoCertDepReturnType.
            Dim results() As Object = Me.Invoke("tipoCertificadoDepositoConsultar", New Object() {auth})
            Return CType(results(0),LpgTipoCertDepReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the certificate-type query with no user state.
        ''' </summary>
        Public Overloads Sub tipoCertificadoDepositoConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoCertificadoDepositoConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds this operation's callback on first use, then starts InvokeAsync with the caller's
        ''' state.
        ''' </summary>
        Public Overloads Sub tipoCertificadoDepositoConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoCertificadoDepositoConsultarOperationCompleted Is Nothing) Then
                Me.tipoCertificadoDepositoConsultarOperationCompleted = AddressOf Me.OntipoCertificadoDepositoConsultarOperationCompleted
            End If
            ' Passes the same one-element argument array as the blocking call.
            Me.InvokeAsync("tipoCertificadoDepositoConsultar", New Object() {auth}, Me.tipoCertificadoDepositoConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for the certificate-type query, wrapped into its own typed args.
        ''' </summary>
        Private Sub OntipoCertificadoDepositoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.tipoCertificadoDepositoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tipoCertificadoDepositoConsultarCompleted(Me, New tipoCertificadoDepositoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Withholding-type catalogue query, wrapped in tipoRetencionReq and read back from
        ''' tipoRetencionResp.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/tipoRetencionConsultar", RequestElementName:="tipoRetencionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="tipoRetencionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tipoRetencionConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType) As <System.Xml.Serialization.XmlElementAttribute("tipoRetencionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgTipoRetencionReturnType
            ' Invoke blocks the calling thread until the reply arrives or the request times out.
            Dim results() As Object = Me.Invoke("tipoRetencionConsultar", New Object() {auth})
            Return CType(results(0),LpgTipoRetencionReturnType)
        End Function
        
        ''' <summary>
        ''' Starts the withholding-type query with no user state.
        ''' </summary>
        Public Overloads Sub tipoRetencionConsultarAsync(ByVal auth As LpgAuthType)
            Me.tipoRetencionConsultarAsync(auth, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy callback setup as every other async overload here.
        ''' </summary>
        Public Overloads Sub tipoRetencionConsultarAsync(ByVal auth As LpgAuthType, ByVal userState As Object)
            If (Me.tipoRetencionConsultarOperationCompleted Is Nothing) Then
                Me.tipoRetencionConsultarOperationCompleted = AddressOf Me.OntipoRetencionConsultarOperationCompleted
            End If
            ' The result reaches subscribers through tipoRetencionConsultarCompleted once the
            ' request ends.
            Me.InvokeAsync("tipoRetencionConsultar", New Object() {auth}, Me.tipoRetencionConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips all work when no handler is subscribed to the withholding-type event.
        ''' </summary>
        Private Sub OntipoRetencionConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.tipoRetencionConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands Results, Error, Cancelled and UserState unchanged into the typed args for
                ' tipoRetencionConsultarCompleted.
                RaiseEvent tipoRetencionConsultarCompleted(Me, New tipoRetencionConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
