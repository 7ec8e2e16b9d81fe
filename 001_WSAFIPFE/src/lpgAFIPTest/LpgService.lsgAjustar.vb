' Client-side SOAP proxy members that send a group of remote operations to the service over HTTP
' and return deserialized results. Each operation has the same three parts: a blocking function
' that passes its arguments, in declaration order, to Invoke and casts the first returned element;
' a pair of Async overloads that start the same request without blocking; and a private handler
' that turns the framework's InvokeCompletedEventArgs into an event specific to that operation. On
' the Async path, each operation has one callback delegate field that is created on first use and
' reused by every later call. Every request sends the same auth object first, and some optional
' scalars travel with a companion Specified flag that decides whether their element is written at
' all.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarUltimoNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call of this
            ' operation and is then kept in the field, so repeated calls reuse one delegate
            ' instead of allocating a new one each time. The field must be set before InvokeAsync
            ' below, which receives it as its callback.
            If (Me.lsgConsultarUltimoNroOrdenOperationCompleted Is Nothing) Then
                Me.lsgConsultarUltimoNroOrdenOperationCompleted = AddressOf Me.OnlsgConsultarUltimoNroOrdenOperationCompleted
            End If
            ' The order of the argument array must match the parameter order of the synchronous
            ' method named by the string, because the protocol base class serializes the array by
            ' position against that method's SOAP metadata: auth goes to index 0 and ptoEmision to
            ' index 1. userState is passed through untouched and comes back in the completed
            ' event; a non-null userState must not already be in use by a call still pending on
            ' this proxy.
            Me.InvokeAsync("lsgConsultarUltimoNroOrden", New Object() {auth, ptoEmision}, Me.lsgConsultarUltimoNroOrdenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, whether the call succeeded, failed or was cancelled; arg
        ''' is the framework's completion record for that call.
        ''' </summary>
        Private Sub OnlsgConsultarUltimoNroOrdenOperationCompleted(ByVal arg As Object)
            ' If nothing has subscribed to lsgConsultarUltimoNroOrdenCompleted, the outcome,
            ' including any error, is discarded without notice.
            If (Not (Me.lsgConsultarUltimoNroOrdenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged, so
                ' subscribers have to check Error and Cancelled before they read the result.
                RaiseEvent lsgConsultarUltimoNroOrdenCompleted(Me, New lsgConsultarUltimoNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAnular", RequestElementName:="lsgAnularReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAnularResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAnular(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("anulacionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAnulacionReturnType
            ' Blocks until the response arrives. pdfSpecified is marked XmlIgnore, so it is not
            ' written as an element of its own. Under the XmlSerializer convention for a member
            ' whose name adds a Specified suffix to another, it decides whether pdf is emitted:
            ' with False the request carries no pdf element, whatever pdf holds. A SOAP fault
            ' returned by the service surfaces as an exception thrown from Invoke.
            Dim results() As Object = Me.Invoke("lsgAnular", New Object() {auth, coe, pdf, pdfSpecified})
            ' Invoke returns the response parts as an array whose first element is the value read
            ' from the anulacionReturn element. The cast throws if a different type is found
            ' there.
            Return CType(results(0),LpgAnulacionReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAnularAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            ' Convenience overload that forwards with a Nothing user state, so overlapping
            ' lsgAnular calls started this way cannot be told apart by the UserState of the
            ' completed event.
            Me.lsgAnularAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAnularAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            ' Lazy wiring of the shared lsgAnular callback. Because the field is checked for
            ' Nothing first, a delegate assigned here by other code would be kept rather than
            ' replaced.
            If (Me.lsgAnularOperationCompleted Is Nothing) Then
                Me.lsgAnularOperationCompleted = AddressOf Me.OnlsgAnularOperationCompleted
            End If
            ' Sends the same four values in the same order as the blocking call, so pdfSpecified
            ' governs pdf here too. The request is started and this method returns at once, and
            ' the result arrives only through lsgAnularCompleted.
            Me.InvokeAsync("lsgAnular", New Object() {auth, coe, pdf, pdfSpecified}, Me.lsgAnularOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback target for every asynchronous lsgAnular call on this proxy instance.
        ''' </summary>
        Private Sub OnlsgAnularOperationCompleted(ByVal arg As Object)
            If (Not (Me.lsgAnularCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class always handing an InvokeCompletedEventArgs to
                ' the callback passed to InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array; the anulacion return value sits at
                ' position 0, just as in the blocking call.
                RaiseEvent lsgAnularCompleted(Me, New lsgAnularCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAjustarXCoe", RequestElementName:="lsgAjustarXCoeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAjustarXCoeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAjustarXCoe(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codLocalidad As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codProvincia As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteCredito As LsgAjusteBaseReqType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteDebito As LsgAjusteBaseReqType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal fusion As LsgFusionType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgAjustarXCoeContratoReturnType
            ' Nine values in signature order: index 0 auth, 1 coe, 2 ptoEmision, 3 nroOrden, 4
            ' codLocalidad, 5 codProvincia, 6 ajusteCredito, 7 ajusteDebito, 8 fusion. If two Long
            ' entries such as ptoEmision and nroOrden were swapped, the code would still compile
            ' and serialize, but each value would be sent in the other's element. A Nothing object
            ' argument produces no element for that argument.
            Dim results() As Object = Me.Invoke("lsgAjustarXCoe", New Object() {auth, coe, ptoEmision, nroOrden, codLocalidad, codProvincia, ajusteCredito, ajusteDebito, fusion})
            ' Both lsgAjustarXCoe and lsgAjustarXContrato read their result from an oReturn
            ' element into the same LsgAjustarXCoeContratoReturnType, so code that handles either
            ' response can be shared.
            Return CType(results(0),LsgAjustarXCoeContratoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAjustarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal codLocalidad As Long, ByVal codProvincia As Short, ByVal ajusteCredito As LsgAjusteBaseReqType, ByVal ajusteDebito As LsgAjusteBaseReqType, ByVal fusion As LsgFusionType)
            ' Forwards with Nothing as user state; the nine request values pass through unchanged.
            Me.lsgAjustarXCoeAsync(auth, coe, ptoEmision, nroOrden, codLocalidad, codProvincia, ajusteCredito, ajusteDebito, fusion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAjustarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal codLocalidad As Long, ByVal codProvincia As Short, ByVal ajusteCredito As LsgAjusteBaseReqType, ByVal ajusteDebito As LsgAjusteBaseReqType, ByVal fusion As LsgFusionType, ByVal userState As Object)
            ' Same lazy, one-time wiring as the other operations, kept in a field of its own so
            ' that completions of different operations never cross.
            If (Me.lsgAjustarXCoeOperationCompleted Is Nothing) Then
                Me.lsgAjustarXCoeOperationCompleted = AddressOf Me.OnlsgAjustarXCoeOperationCompleted
            End If
            ' The array must stay identical in content and order to the blocking lsgAjustarXCoe
            ' call. If a parameter is added to one, it has to be added at the same index in the
            ' other.
            Me.InvokeAsync("lsgAjustarXCoe", New Object() {auth, coe, ptoEmision, nroOrden, codLocalidad, codProvincia, ajusteCredito, ajusteDebito, fusion}, Me.lsgAjustarXCoeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of lsgAjustarXCoe calls started through the Async overloads.
        ''' </summary>
        Private Sub OnlsgAjustarXCoeOperationCompleted(ByVal arg As Object)
            ' Without subscribers the response, or its fault, is not reported anywhere.
            If (Not (Me.lsgAjustarXCoeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw outcome in lsgAjustarXCoeCompletedEventArgs and raises the event
                ' on this proxy as sender.
                RaiseEvent lsgAjustarXCoeCompleted(Me, New lsgAjustarXCoeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAjustarXContrato", RequestElementName:="lsgAjustarXContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAjustarXContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAjustarXContrato(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codLocalidad As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codProvincia As Short, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteCredito As LsgAjusteBaseReqType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ajusteDebito As LsgAjusteBaseReqType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgAjustarXCoeContratoReturnType
            ' Thirteen values. nroContrato is a String because its element is typed xs:integer,
            ' which the serializer maps to text, so it must hold an integer literal such as
            ' "12345". cuitCorredorSpecified at index 9 controls cuitCorredor at index 8: with
            ' False no cuitCorredor element is sent, even if cuitCorredor is nonzero. codProvincia
            ' is a Short, so only values from -32768 to 32767 can be passed.
            Dim results() As Object = Me.Invoke("lsgAjustarXContrato", New Object() {auth, nroContrato, ptoEmision, nroOrden, codLocalidad, codProvincia, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, ajusteCredito, ajusteDebito})
            ' Reads oReturn into the same return type that lsgAjustarXCoe uses.
            Return CType(results(0),LsgAjustarXCoeContratoReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAjustarXContratoAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal codLocalidad As Long, ByVal codProvincia As Short, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal ajusteCredito As LsgAjusteBaseReqType, ByVal ajusteDebito As LsgAjusteBaseReqType)
            ' Forwards all thirteen values with a Nothing user state.
            Me.lsgAjustarXContratoAsync(auth, nroContrato, ptoEmision, nroOrden, codLocalidad, codProvincia, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, ajusteCredito, ajusteDebito, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAjustarXContratoAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal codLocalidad As Long, ByVal codProvincia As Short, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal ajusteCredito As LsgAjusteBaseReqType, ByVal ajusteDebito As LsgAjusteBaseReqType, ByVal userState As Object)
            ' Creates the lsgAjustarXContrato completion delegate once and reuses it for later
            ' calls.
            If (Me.lsgAjustarXContratoOperationCompleted Is Nothing) Then
                Me.lsgAjustarXContratoOperationCompleted = AddressOf Me.OnlsgAjustarXContratoOperationCompleted
            End If
            ' Keeps the blocking call's order exactly, including the flag right after
            ' cuitCorredor. Moving the flag would make the serializer misread which value is the
            ' optional one.
            Me.InvokeAsync("lsgAjustarXContrato", New Object() {auth, nroContrato, ptoEmision, nroOrden, codLocalidad, codProvincia, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, ajusteCredito, ajusteDebito}, Me.lsgAjustarXContratoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the outcome of asynchronous lsgAjustarXContrato calls.
        ''' </summary>
        Private Sub OnlsgAjustarXContratoOperationCompleted(ByVal arg As Object)
            ' The test reads the compiler-generated backing field of the event, so it is skipped
            ' when no handler is attached.
            If (Not (Me.lsgAjustarXContratoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Error and Cancelled values from the framework are passed on without being
                ' inspected here.
                RaiseEvent lsgAjustarXContratoCompleted(Me, New lsgAjustarXContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAsociarAContrato", RequestElementName:="lsgAsociarAContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAsociarAContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAsociarAContrato(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgConsultaReturnType
            ' Eight values: auth, then coe at index 1 and nroContrato (an xs:integer carried as
            ' text) at index 2, then the three CUIT values, the cuitCorredorSpecified flag and
            ' codGrano. With the flag False, cuitCorredor is left out of the request.
            Dim results() As Object = Me.Invoke("lsgAsociarAContrato", New Object() {auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano})
            ' Unlike the two adjustment calls, this result is read from oReturn as
            ' LsgConsultaReturnType.
            Return CType(results(0),LsgConsultaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAsociarAContratoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long)
            ' Convenience overload that supplies Nothing as user state.
            Me.lsgAsociarAContratoAsync(auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAsociarAContratoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal userState As Object)
            ' One-time wiring of the lsgAsociarAContrato completion delegate.
            If (Me.lsgAsociarAContratoOperationCompleted Is Nothing) Then
                Me.lsgAsociarAContratoOperationCompleted = AddressOf Me.OnlsgAsociarAContratoOperationCompleted
            End If
            ' The same eight values in the same positions as the blocking call.
            Me.InvokeAsync("lsgAsociarAContrato", New Object() {auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano}, Me.lsgAsociarAContratoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework completion for lsgAsociarAContrato into its typed event.
        ''' </summary>
        Private Sub OnlsgAsociarAContratoOperationCompleted(ByVal arg As Object)
            ' The outcome is reported only when at least one handler is attached.
            If (Not (Me.lsgAsociarAContratoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results position 0 holds the LsgConsultaReturnType value once the call has
                ' succeeded.
                RaiseEvent lsgAsociarAContratoCompleted(Me, New lsgAsociarAContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgConsultarXContrato", RequestElementName:="lsgConsultarXContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgConsultarXContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgConsultarXContrato(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("liqPorContratoCons", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqPorContratoConsReturnType
            ' For cuitCorredorSpecified, XmlElement is listed before XmlIgnore in this signature.
            ' Attribute order has no effect, so the flag behaves as in lsgAsociarAContrato. The
            ' seven values carry no coe, and the result comes from the liqPorContratoCons element
            ' rather than oReturn.
            Dim results() As Object = Me.Invoke("lsgConsultarXContrato", New Object() {auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano})
            ' Casts position 0 to LpgLiqPorContratoConsReturnType; any other type found there
            ' makes the cast throw.
            Return CType(results(0),LpgLiqPorContratoConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXContratoAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long)
            ' Forwards with Nothing as user state.
            Me.lsgConsultarXContratoAsync(auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXContratoAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal userState As Object)
            ' Creates the lsgConsultarXContrato callback on first use only.
            If (Me.lsgConsultarXContratoOperationCompleted Is Nothing) Then
                Me.lsgConsultarXContratoOperationCompleted = AddressOf Me.OnlsgConsultarXContratoOperationCompleted
            End If
            ' The seven values in the blocking call's order. Control returns to the caller before
            ' the service answers.
            Me.InvokeAsync("lsgConsultarXContrato", New Object() {auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano}, Me.lsgConsultarXContratoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for asynchronous lsgConsultarXContrato calls.
        ''' </summary>
        Private Sub OnlsgConsultarXContratoOperationCompleted(ByVal arg As Object)
            ' Skips all work when no subscriber is attached.
            If (Not (Me.lsgConsultarXContratoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises lsgConsultarXContratoCompleted with the raw outcome repackaged.
                RaiseEvent lsgConsultarXContratoCompleted(Me, New lsgConsultarXContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgAutorizar", RequestElementName:="cgAutorizarReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgAutorizarResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgAutorizar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cabecera As CgCabeceraAutorizarType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal primaria As CgAutorizarPrimariaType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal retiroTransferencia As CgAutorizarRetiroTransferenciaType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal preexistente As CgAutorizarPreexistenteType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal preexistenteFusion As CgAutorizarPreexistenteFusionType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgAutorizarReturnType
            ' After auth, all six arguments are object graphs serialized by XmlSerializer, and any
            ' of them left as Nothing produces no element. The request therefore contains only the
            ' sections that were supplied: cabecera, primaria, retiroTransferencia, preexistente
            ' and preexistenteFusion.
            Dim results() As Object = Me.Invoke("cgAutorizar", New Object() {auth, cabecera, primaria, retiroTransferencia, preexistente, preexistenteFusion})
            ' Reads oReturn as CgAutorizarReturnType, a type of its own not shared with the lsg
            ' operations.
            Return CType(results(0),CgAutorizarReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub cgAutorizarAsync(ByVal auth As LpgAuthType, ByVal cabecera As CgCabeceraAutorizarType, ByVal primaria As CgAutorizarPrimariaType, ByVal retiroTransferencia As CgAutorizarRetiroTransferenciaType, ByVal preexistente As CgAutorizarPreexistenteType, ByVal preexistenteFusion As CgAutorizarPreexistenteFusionType)
            ' Forwards the six values with a Nothing user state.
            Me.cgAutorizarAsync(auth, cabecera, primaria, retiroTransferencia, preexistente, preexistenteFusion, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub cgAutorizarAsync(ByVal auth As LpgAuthType, ByVal cabecera As CgCabeceraAutorizarType, ByVal primaria As CgAutorizarPrimariaType, ByVal retiroTransferencia As CgAutorizarRetiroTransferenciaType, ByVal preexistente As CgAutorizarPreexistenteType, ByVal preexistenteFusion As CgAutorizarPreexistenteFusionType, ByVal userState As Object)
            ' One-time wiring of the cgAutorizar completion delegate into its own field.
            If (Me.cgAutorizarOperationCompleted Is Nothing) Then
                Me.cgAutorizarOperationCompleted = AddressOf Me.OncgAutorizarOperationCompleted
            End If
            ' Same six values and order as the blocking cgAutorizar call; the result comes back
            ' only through cgAutorizarCompleted.
            Me.InvokeAsync("cgAutorizar", New Object() {auth, cabecera, primaria, retiroTransferencia, preexistente, preexistenteFusion}, Me.cgAutorizarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for asynchronous cgAutorizar calls on this proxy.
        ''' </summary>
        Private Sub OncgAutorizarOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the authorization request is discarded.
            If (Not (Me.cgAutorizarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState on unchanged inside
                ' cgAutorizarCompletedEventArgs.
                RaiseEvent cgAutorizarCompleted(Me, New cgAutorizarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
