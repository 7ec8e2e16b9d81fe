' Queries the electronic-invoicing web service for three parameter lists (voucher types, permitted
' activities and receiver IVA conditions) and copies each reply into arrays and counters held on
' the Factura instance. Each public function takes the same path: zero the counters, check
' f1TicketValido, build an FEAuthRequest from cuit, f1token and f1sign, call the service through
' the f1AFIPTest proxy, then copy the reply's Errors, Events and ResultGet into af1Error, af1Event
' and a result array. The test and non-test branches differ only in what address, if any, is put
' on ws.Url. Activities and IVA conditions share af1TiposActividad and its counter, so each call
' replaces what the other loaded. Failures surface through iUltimoNumeroError and
' strUltimoMensajeError: 55 when the request cannot be built, 516 when the call or the copying
' throws.
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography.X509Certificates


Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.IO

Imports System.Net.Security
Imports System.Security
Imports System.Security.Cryptography
Imports System.ServiceModel.Channels


Imports WSAFIPFE.Funciones
Imports WSAFIPFE.ConfiguracionCertificado


Imports WSAFIPFE.f1AFIPTest
Imports WSAFIPFE.f1AFIP


Partial Public Class Factura


#Region "Funcionalidad1 Variables"


#End Region

#Region "Funcionalidad1 Funciones Publicas"


    ''' <summary>
    ''' Returns True only when the ticket is valid, the request was built and the call plus copying
    ''' finished without an exception. Errors reported inside the reply still give True, so callers
    ''' must check the error count as well as the return value. Unlike the other two functions, it
    ''' writes no XML copy of the reply.
    ''' </summary>
    Function f1ParamGetTiposCbte() As Boolean

        Dim blnreturn As Boolean = True
        ' IndiceItem goes back to 0 on every call, whatever the outcome.
        Me.IndiceItem = 0

        Dim iItemCount As Integer = 0
        Dim i As Integer = 0

        ' The counters are zeroed before the ticket check, so an invalid ticket or an early
        ' failure leaves them at zero even though the arrays may still hold entries from a
        ' previous call. This function does not reset if1TiposActividadItemCantidad, so a
        ' previously loaded activities list stays readable.
        Me.if1TiposCbteItemCantidad = 0
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0

        ' An invalid ticket returns False at once without setting any error number or message, so
        ' iUltimoNumeroError and strUltimoMensajeError keep whatever an earlier call left.
        If Me.f1TicketValido = True Then
            If Me.Modo = modoFiscal.Test Then
                Dim authRequest As New f1AFIPTest.FEAuthRequest()
                Try
                    ' CType throws when cuit cannot be converted to a Long, for example a value
                    ' containing dashes or letters. That gives error 55, and the service is never
                    ' called.
                    authRequest.Cuit = CType(Me.cuit, Long)
                    authRequest.Token = Me.f1token
                    authRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    ' This flag is what keeps the service call below from running once the request
                    ' could not be built.
                    blnreturn = False
                End Try
                If (blnreturn = True) Then
                    Try
                        Dim ws As New f1AFIPTest.Service()
                        ' Only ProxyUserName decides whether a proxy is used. When it is empty, ws
                        ' keeps its default proxy setting and proxydatos is not called.
                        If Me.ProxyUserName = "" Then
                        Else
                            ws.Proxy = proxydatos()
                        End If

                        Dim serviceResponse As f1AFIPTest.CbteTipoResponse = ws.FEParamGetTiposCbte(authRequest)

                        If serviceResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = Me.f1ErrorItemCantidad
                            ' With the count at 0 the bounds are 0 To -1, which yields a
                            ' zero-length array rather than Nothing, so callers can read Length
                            ' without a null check.
                            ReDim Me.af1Error(0 To iItemCount - 1)
                        Else
                            Me.if1ErrorItemCantidad = serviceResponse.Errors.Length
                            iItemCount = Me.f1ErrorItemCantidad
                            ' The upper bound is the count minus one. For two errors it becomes 0
                            ' To 1, and slots 0 and 1 are filled in reply order.
                            ReDim Me.af1Error(0 To iItemCount - 1)
                            For i = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(i).code = serviceResponse.Errors(i).Code
                                Me.af1Error(i).msg = serviceResponse.Errors(i).Msg
                            Next
                        End If

                        If serviceResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = Me.f1EventItemCantidad
                            ' Events follow the same rule as Errors: Nothing in the reply gives an
                            ' empty af1Event, and otherwise each code and msg pair is copied in
                            ' order.
                            ReDim Me.af1Event(0 To iItemCount - 1)
                        Else
                            Me.if1EventItemCantidad = serviceResponse.Events.Length
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                            For i = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(i).code = serviceResponse.Events(i).Code
                                Me.af1Event(i).msg = serviceResponse.Events(i).Msg
                            Next
                        End If

                        ' These run only after the call returned and both lists were rebuilt. A
                        ' successful round trip therefore replaces a 55 or 516 left by an earlier
                        ' failure with whatever f1ErrorMsg1 and f1ErrorCode1 yield now.
                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1

                        ' A reply with errors only has no ResultGet and gives a count of zero.
                        If serviceResponse.ResultGet Is Nothing Then
                            Me.if1TiposCbteItemCantidad = 0
                        Else
                            Me.if1TiposCbteItemCantidad = serviceResponse.ResultGet.Length
                        End If
                        iItemCount = Me.f1TiposCbteItemCantidad
                        ' af1TiposCbte is re-dimensioned even when ResultGet is Nothing. After a
                        ' completed call its length always equals the count, and ReDim without
                        ' Preserve discards every entry from the previous call.
                        ReDim Me.af1TiposCbte(0 To iItemCount - 1)
                        For i = 0 To Me.f1TiposCbteItemCantidad - 1
                            ' Each entry copies id, desc and the fchDesde and fchHasta validity
                            ' bounds exactly as the service returned them, without conversion.
                            Me.af1TiposCbte(i).id = serviceResponse.ResultGet(i).Id
                            Me.af1TiposCbte(i).desc = serviceResponse.ResultGet(i).Desc
                            Me.af1TiposCbte(i).fchDesde = serviceResponse.ResultGet(i).FchDesde
                            Me.af1TiposCbte(i).fchHasta = serviceResponse.ResultGet(i).FchHasta
                        Next
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        blnreturn = False
                    End Try
                End If
            Else
                ' The non-test branch uses the same f1AFIPTest request and Service types as the
                ' test branch. Pointing ws.Url elsewhere is what sends the call to another
                ' endpoint.
                Dim authRequest As New f1AFIPTest.FEAuthRequest()
                Try
                    authRequest.Cuit = CType(Me.cuit, Long)
                    authRequest.Token = Me.f1token
                    authRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    blnreturn = False
                End Try
                If (blnreturn = True) Then
                    Try
                        Dim ws As New f1AFIPTest.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            ws.Proxy = proxydatos()
                        End If

                        ' The address must be set before FEParamGetTiposCbte is invoked, because
                        ' the proxy reads Url when it makes the request.
                        ws.Url = Me.f1DireccionServicioURL
                        Dim serviceResponse As f1AFIPTest.CbteTipoResponse = ws.FEParamGetTiposCbte(authRequest)

                        If serviceResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                            ' The count was just set to zero, so this loop body does not execute
                            ' and Errors, which is Nothing here, is never indexed.
                            For i = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(i).code = serviceResponse.Errors(i).Code
                                Me.af1Error(i).msg = serviceResponse.Errors(i).Msg
                            Next
                        Else
                            Me.if1ErrorItemCantidad = serviceResponse.Errors.Length
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                            For i = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(i).code = serviceResponse.Errors(i).Code
                                Me.af1Error(i).msg = serviceResponse.Errors(i).Msg
                            Next
                        End If

                        If serviceResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                            ' As with errors, the zero count set on the line above keeps this loop
                            ' from touching the Nothing Events array.
                            For i = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(i).code = serviceResponse.Events(i).Code
                                Me.af1Event(i).msg = serviceResponse.Events(i).Msg
                            Next
                        Else
                            Me.if1EventItemCantidad = serviceResponse.Events.Length
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                            For i = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(i).code = serviceResponse.Events(i).Code
                                Me.af1Event(i).msg = serviceResponse.Events(i).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1

                        If serviceResponse.ResultGet Is Nothing Then
                            Me.if1TiposCbteItemCantidad = 0
                        Else
                            Me.if1TiposCbteItemCantidad = serviceResponse.ResultGet.Length
                        End If
                        iItemCount = Me.f1TiposCbteItemCantidad
                        ' The result copy in this branch matches the test branch field for field,
                        ' so a change to one branch must be repeated in the other.
                        ReDim Me.af1TiposCbte(0 To iItemCount - 1)
                        For i = 0 To Me.f1TiposCbteItemCantidad - 1
                            Me.af1TiposCbte(i).id = serviceResponse.ResultGet(i).Id
                            Me.af1TiposCbte(i).desc = serviceResponse.ResultGet(i).Desc
                            Me.af1TiposCbte(i).fchDesde = serviceResponse.ResultGet(i).FchDesde
                            Me.af1TiposCbte(i).fchHasta = serviceResponse.ResultGet(i).FchHasta
                        Next

                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        blnreturn = False
                    End Try
                End If
            End If
        Else
            ' A False result with unchanged error fields is how a caller can tell that the ticket
            ' check failed.
            blnreturn = False
        End If

        ' The result is returned by assigning it to the function name. No other path can change
        ' blnreturn after this point.
        f1ParamGetTiposCbte = blnreturn

    End Function

    'FUNCION PARA PEDIR LOS TIPOS DE ACTIVIDADES PERMITIDAS
    Public Function f1ParamgetActividades() As Boolean

        Dim blnreturn As Boolean = True
        Me.IndiceItem = 0

        Dim iItemCount As Integer = 0
        Dim i As Integer = 0

        ' Zeroing if1TiposCbteItemCantidad here means a voucher-type list loaded earlier reads as
        ' empty after this call, even though af1TiposCbte itself is left untouched.
        Me.if1TiposCbteItemCantidad = 0
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0
        ' This counter is shared with f1ParamGetCondicionIva, so it is cleared on every call
        ' whichever of the two loaded the array last.
        Me.if1TiposActividadItemCantidad = 0

        If Me.f1TicketValido = True Then
            If Me.Modo = modoFiscal.Test Then

                Dim authRequest As New f1AFIPTest.FEAuthRequest()
                Try
                    authRequest.Cuit = CType(Me.cuit, Long)
                    authRequest.Token = Me.f1token
                    authRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    blnreturn = False
                End Try
                If (blnreturn = True) Then
                    Try
                        Dim ws As New f1AFIPTest.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            ws.Proxy = proxydatos()
                        End If

                        ' The reply type is FEActividadesResponse, and the serializer below is
                        ' built for this same type.
                        Dim serviceResponse As f1AFIPTest.FEActividadesResponse = ws.FEParamGetActividades(authRequest)

                        If serviceResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                        Else
                            Me.if1ErrorItemCantidad = serviceResponse.Errors.Length
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                            For i = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(i).code = serviceResponse.Errors(i).Code
                                Me.af1Error(i).msg = serviceResponse.Errors(i).Msg
                            Next
                        End If

                        If serviceResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                        Else
                            Me.if1EventItemCantidad = serviceResponse.Events.Length
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                            For i = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(i).code = serviceResponse.Events(i).Code
                                Me.af1Event(i).msg = serviceResponse.Events(i).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1

                        ' When ResultGet is Nothing, only the count is zeroed and
                        ' af1TiposActividad is not re-dimensioned. The array can still hold
                        ' activities or IVA conditions from an earlier call, so it must be read
                        ' only up to the count.
                        If serviceResponse.ResultGet Is Nothing Then
                            Me.if1TiposActividadItemCantidad = 0
                        Else
                            Me.if1TiposActividadItemCantidad = serviceResponse.ResultGet.Length
                            iItemCount = Me.f1TiposActividadItemCantidad
                            ' ReDim without Preserve builds a fresh array, so clase values left by
                            ' f1ParamGetCondicionIva do not survive into the activity entries.
                            ReDim Me.af1TiposActividad(0 To iItemCount - 1)
                            For i = 0 To Me.f1TiposActividadItemCantidad - 1
                                Me.af1TiposActividad(i).id = serviceResponse.ResultGet(i).Id
                                Me.af1TiposActividad(i).desc = serviceResponse.ResultGet(i).Desc
                                ' orden is copied as returned, and any ordering of the list is
                                ' left to the caller, since the entries stay in reply order.
                                Me.af1TiposActividad(i).orden = serviceResponse.ResultGet(i).Orden
                            Next
                        End If

                        ' The reply is saved only when a path is set. StreamWriter with a path
                        ' creates or overwrites that file, so each call replaces the previous
                        ' copy, and the whole response is written, Errors and Events included.
                        If Me.ArchivoXMLRecibido <> "" Then
                            Try
                                Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(f1AFIPTest.FEActividadesResponse))
                                Dim myWriter As New StreamWriter(Me.ArchivoXMLRecibido)
                                mySerializer.Serialize(myWriter, serviceResponse)
                                myWriter.Close()
                            Catch ex As Exception
                                ' A failure to write the file goes only into strArchivoXMLError.
                                ' This inner Catch keeps it from reaching the 516 handler, so the
                                ' function can still return True.
                                Me.strArchivoXMLError = ex.Message
                            End Try
                        End If


                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        blnreturn = False
                    End Try
                End If
            Else
                Dim authRequest As New f1AFIPTest.FEAuthRequest()
                Try
                    authRequest.Cuit = CType(Me.cuit, Long)
                    authRequest.Token = Me.f1token
                    authRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message

                    ' As in the test branch, a request that cannot be built stops the function
                    ' before any proxy is created.
                    blnreturn = False
                End Try
                If (blnreturn = True) Then
                    Try
                        Dim ws As New f1AFIPTest.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            ws.Proxy = proxydatos()
                        End If

                        ' This branch calls f1DireccionServicioURL, while the test branch above
                        ' leaves the Service address unchanged.
                        ws.Url = Me.f1DireccionServicioURL
                        Dim serviceResponse As f1AFIPTest.FEActividadesResponse = ws.FEParamGetActividades(authRequest)

                        If serviceResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                        Else
                            Me.if1ErrorItemCantidad = serviceResponse.Errors.Length
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                            For i = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(i).code = serviceResponse.Errors(i).Code
                                Me.af1Error(i).msg = serviceResponse.Errors(i).Msg
                            Next
                        End If

                        If serviceResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                        Else
                            Me.if1EventItemCantidad = serviceResponse.Events.Length
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                            For i = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(i).code = serviceResponse.Events(i).Code
                                Me.af1Event(i).msg = serviceResponse.Events(i).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1

                        If serviceResponse.ResultGet Is Nothing Then
                            ' The same rule applies here: a missing ResultGet zeroes only the
                            ' count and leaves the previous array contents in place.
                            Me.if1TiposActividadItemCantidad = 0
                        Else
                            Me.if1TiposActividadItemCantidad = serviceResponse.ResultGet.Length
                            iItemCount = Me.f1TiposActividadItemCantidad
                            ReDim Me.af1TiposActividad(0 To iItemCount - 1)
                            For i = 0 To Me.f1TiposActividadItemCantidad - 1
                                Me.af1TiposActividad(i).id = serviceResponse.ResultGet(i).Id
                                Me.af1TiposActividad(i).desc = serviceResponse.ResultGet(i).Desc
                                Me.af1TiposActividad(i).orden = serviceResponse.ResultGet(i).Orden
                            Next
                        End If

                        ' The XML copy is written after the arrays are filled, so a write failure
                        ' cannot leave the in-memory lists partly loaded.
                        If Me.ArchivoXMLRecibido <> "" Then
                            Try
                                Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(f1AFIPTest.FEActividadesResponse))
                                Dim myWriter As New StreamWriter(Me.ArchivoXMLRecibido)
                                mySerializer.Serialize(myWriter, serviceResponse)
                                myWriter.Close()
                            Catch ex As Exception
                                Me.strArchivoXMLError = ex.Message
                            End Try
                        End If


                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        blnreturn = False
                    End Try
                End If
            End If
        Else
            ' A False return here leaves the activity count at the zero set at entry.
            blnreturn = False
        End If

        f1ParamgetActividades = blnreturn

    End Function


    'FUNCION PARA CONSULTAR LAS CONDICIONES DE IVA
    Public Function f1ParamGetCondicionIva(cClase As String) As Boolean

        Dim blnreturn As Boolean = True
        Me.IndiceItem = 0

        Dim iItemCount As Integer = 0
        Dim i As Integer = 0

        Me.if1TiposCbteItemCantidad = 0
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0
        ' This function fills the activities array, so its counter must start at zero here too, or
        ' a failed call would report the previous list's length.
        Me.if1TiposActividadItemCantidad = 0

        If Me.f1TicketValido = True Then
            If Me.Modo = modoFiscal.Test Then

                Dim authRequest As New f1AFIPTest.FEAuthRequest()
                Try
                    authRequest.Cuit = CType(Me.cuit, Long)
                    authRequest.Token = Me.f1token
                    authRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    blnreturn = False
                End Try
                If (blnreturn = True) Then
                    Try
                        Dim ws As New f1AFIPTest.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            ws.Proxy = proxydatos()
                        End If

                        ' This method points the test Service at f1DireccionServicioTestURL, as
                        ' F1ParamGetCotizacion2 and F1CompUltimoAutorizado do. The other test calls use the
                        ' Service's own address.
                        ws.Url = Me.f1DireccionServicioTestURL

                        ' The reply variable is declared without a value because one of the two
                        ' calls below always assigns it before it is read.
                        Dim serviceResponse As f1AFIPTest.CondicionIvaReceptorResponse

                        ' For example, "   " trims to "" and sends Nothing, while "A" is sent as
                        ' "A".
                        If cClase.Trim = "" Then
                            serviceResponse = ws.FEParamGetCondicionIvaReceptor(authRequest, Nothing)
                        Else
                            serviceResponse = ws.FEParamGetCondicionIvaReceptor(authRequest, cClase)
                        End If

                        If serviceResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = Me.f1ErrorItemCantidad
                            ' The error-list handling is the same as in the other functions: an
                            ' absent Errors gives an empty, non-Nothing af1Error.
                            ReDim Me.af1Error(0 To iItemCount - 1)
                        Else
                            Me.if1ErrorItemCantidad = serviceResponse.Errors.Length
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                            For i = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(i).code = serviceResponse.Errors(i).Code
                                Me.af1Error(i).msg = serviceResponse.Errors(i).Msg
                            Next
                        End If

                        If serviceResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                        Else
                            Me.if1EventItemCantidad = serviceResponse.Events.Length
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                            For i = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(i).code = serviceResponse.Events(i).Code
                                Me.af1Event(i).msg = serviceResponse.Events(i).Msg
                            Next
                        End If

                        ' The last-error fields are refreshed here, before the results are copied,
                        ' so a later throw during copying overwrites them with 516.
                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1

                        If serviceResponse.ResultGet Is Nothing Then
                            Me.if1TiposActividadItemCantidad = 0
                        Else
                            Me.if1TiposActividadItemCantidad = serviceResponse.ResultGet.Length
                            iItemCount = Me.f1TiposActividadItemCantidad
                            ' Rebuilding the array drops every field of the earlier entries. After
                            ' this call orden reads as its default value and does not keep the
                            ' activity order from f1ParamgetActividades.
                            ReDim Me.af1TiposActividad(0 To iItemCount - 1)
                            For i = 0 To Me.f1TiposActividadItemCantidad - 1
                                Me.af1TiposActividad(i).id = serviceResponse.ResultGet(i).Id
                                Me.af1TiposActividad(i).desc = serviceResponse.ResultGet(i).Desc
                                ' Cmp_Clase from the reply is stored in clase, which is the only
                                ' field that this function fills and the activities call does not.
                                Me.af1TiposActividad(i).clase = serviceResponse.ResultGet(i).Cmp_Clase
                            Next
                        End If

                        If Me.ArchivoXMLRecibido <> "" Then
                            Try
                                ' The serializer type must match the reply type. Building it for
                                ' FEActividadesResponse here would make Serialize throw, and that
                                ' would only show up in strArchivoXMLError.
                                Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(f1AFIPTest.CondicionIvaReceptorResponse))
                                Dim myWriter As New StreamWriter(Me.ArchivoXMLRecibido)
                                mySerializer.Serialize(myWriter, serviceResponse)
                                myWriter.Close()
                            Catch ex As Exception
                                Me.strArchivoXMLError = ex.Message
                            End Try
                        End If


                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        blnreturn = False
                    End Try
                End If
            Else
                Dim authRequest As New f1AFIPTest.FEAuthRequest()
                Try
                    authRequest.Cuit = CType(Me.cuit, Long)
                    authRequest.Token = Me.f1token
                    authRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message

                    ' Setting the flag to False skips the Try block below, so no Service is
                    ' created and no address is used.
                    blnreturn = False
                End Try
                If (blnreturn = True) Then
                    Try
                        Dim ws As New f1AFIPTest.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            ws.Proxy = proxydatos()
                        End If
                        ' The Url is assigned before the class check, so a Nothing cClase still
                        ' fails with 516 after the Service has been created but before any request
                        ' is sent.
                        ws.Url = Me.f1DireccionServicioURL

                        Dim serviceResponse As f1AFIPTest.CondicionIvaReceptorResponse

                        If cClase.Trim = "" Then
                            serviceResponse = ws.FEParamGetCondicionIvaReceptor(authRequest, Nothing)
                        Else
                            ' The same trimming rule as in the test branch decides between Nothing
                            ' and the caller's string.
                            serviceResponse = ws.FEParamGetCondicionIvaReceptor(authRequest, cClase)
                        End If

                        If serviceResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                        Else
                            Me.if1ErrorItemCantidad = serviceResponse.Errors.Length
                            iItemCount = Me.f1ErrorItemCantidad
                            ReDim Me.af1Error(0 To iItemCount - 1)
                            For i = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(i).code = serviceResponse.Errors(i).Code
                                Me.af1Error(i).msg = serviceResponse.Errors(i).Msg
                            Next
                        End If

                        If serviceResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                        Else
                            Me.if1EventItemCantidad = serviceResponse.Events.Length
                            iItemCount = Me.f1EventItemCantidad
                            ReDim Me.af1Event(0 To iItemCount - 1)
                            For i = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(i).code = serviceResponse.Events(i).Code
                                Me.af1Event(i).msg = serviceResponse.Events(i).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1

                        If serviceResponse.ResultGet Is Nothing Then
                            ' The array is left as it was in this case, so a caller that iterates
                            ' af1TiposActividad by its Length instead of by the count can see
                            ' stale IVA-condition or activity entries.
                            Me.if1TiposActividadItemCantidad = 0
                        Else
                            Me.if1TiposActividadItemCantidad = serviceResponse.ResultGet.Length
                            iItemCount = Me.f1TiposActividadItemCantidad
                            ReDim Me.af1TiposActividad(0 To iItemCount - 1)
                            For i = 0 To Me.f1TiposActividadItemCantidad - 1
                                Me.af1TiposActividad(i).id = serviceResponse.ResultGet(i).Id
                                Me.af1TiposActividad(i).desc = serviceResponse.ResultGet(i).Desc
                                Me.af1TiposActividad(i).clase = serviceResponse.ResultGet(i).Cmp_Clase
                            Next
                        End If

                        If Me.ArchivoXMLRecibido <> "" Then
                            Try
                                Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(f1AFIPTest.CondicionIvaReceptorResponse))
                                Dim myWriter As New StreamWriter(Me.ArchivoXMLRecibido)
                                mySerializer.Serialize(myWriter, serviceResponse)
                                myWriter.Close()
                            Catch ex As Exception
                                ' This catch handles only the file write. The IVA-condition arrays
                                ' and counters loaded above stay valid when it runs.
                                Me.strArchivoXMLError = ex.Message
                            End Try
                        End If


                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        blnreturn = False
                    End Try
                End If
            End If
        Else
            ' An invalid ticket leaves strUltimoMensajeError as it was, so callers should check
            ' f1TicketValido before relying on that message.
            blnreturn = False
        End If

        ' True here means only that the round trip completed. A reply carrying error codes and no
        ' ResultGet also returns True with a count of zero.
        f1ParamGetCondicionIva = blnreturn

    End Function


#End Region

End Class
