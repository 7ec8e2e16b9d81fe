' Queries the invoicing web service for the last authorized voucher number of a point of sale and
' voucher type, and keeps in-memory sets of field names that callers can add to, query and empty.
' The lookup functions all pass a list key to fxConsultarLista and return its result. The
' last-voucher query builds an auth request from the cuit, token and sign held on the object and
' calls the MTXCA service. It then copies the reply into the shared afxError and afxEvent arrays
' and their counts, and into iUltimoNumeroError and strUltimoMensajeError, which callers read
' after the call. The string variants repeat that logic but return the number as text.
#Region " Imports "

Imports System.Web.Services.Protocols

#End Region

Partial Public Class Factura

#Region " Propiedades Privadas "

#End Region

    ''' <summary>
    ''' Each lookup passes a list key and a second argument to fxConsultarLista and returns its
    ''' Boolean; the plain list lookups pass the text "0" that CStr(0) produces.
    ''' </summary>
    Public Function fxConsultarUnidadesMedida() As Boolean
        Return Me.fxConsultarLista("UNIDADESMEDIDA", CStr(0))
    End Function

    Public Function fxConsultarPuntosVenta() As Boolean
        Return Me.fxConsultarLista("PUNTOSVENTA", CStr(0))
    End Function

    Public Function fxConsultarPuntosVentaCAE() As Boolean
        Return Me.fxConsultarLista("PUNTOSVENTACAE", CStr(0))
    End Function

    Public Function fxConsultarPuntosVentaCAEA() As Boolean
        Return Me.fxConsultarLista("PUNTOSVENTACAEA", CStr(0))
    End Function


    Public Function fxConsultarMonedas() As Boolean
        Return Me.fxConsultarLista("MONEDAS", CStr(0))
    End Function

    Public Function fxConsultarTiposTributo() As Boolean
        Return Me.fxConsultarLista("TIPOSTRIBUTO", CStr(0))
    End Function


    Public Function fxConsultarTipoActividad() As Boolean

        Return Me.fxConsultarLista("TIPOACTIVIDADES", CStr(0))
    End Function

    ''' <summary>
    ''' Unlike the other lookups, the voucher type goes through as its decimal text in place of the
    ''' fixed "0", e.g. 6 becomes "6".
    ''' </summary>
    Public Function fxConsultarCondicionIvaReceptor(ByVal nTipoComprobante As Integer) As Boolean

        Return Me.fxConsultarLista("CONDICIONIVARECEPTOR", nTipoComprobante.ToString)
    End Function

#Region " NoEspecificar "

    ''' <summary>
    ''' Agrega un campo que no se informará en el XML
    ''' </summary>
    ''' <param name="strCampo">Nombre del Campo</param>
    ''' <param name="nInformar">0 - Agregar el campo en Memoria 1 - Remove el Campo de Memoria 2 - Consultar si el campo existe</param>
    Public Function fxNoEspecificar(ByVal strCampo As String, ByVal nInformar As Integer) As Boolean
        ' Upper-casing and trimming makes " campo " and "CAMPO" the same key, so adds, queries and
        ' removals match however the caller wrote the name.
        strCampo = strCampo.ToUpper.Trim
        Dim bExiste As Boolean = False

        ' The collection is created on first use, so a first call in any mode works; a query on
        ' the fresh empty collection returns False.
        If ccfxNoEspecificar Is Nothing Then
            ccfxNoEspecificar = New Collection
        End If

        'Agregamos el código a la Collection
        If nInformar = 0 Then

            Try
                ' The name is both value and key. Adding an existing key makes Collection throw,
                ' and the empty Catch turns a duplicate add into a no-op, so each name is held
                ' once.
                ccfxNoEspecificar.Add(strCampo, strCampo, )
            Catch ex As Exception
            End Try

        ElseIf nInformar = 2 Then 'Consultado

            Dim value As String = ""

            Try
                ' Item with an unknown key throws, which the Catch maps to False; a stored value
                ' always equals its key, so a found name gives True.
                value = ccfxNoEspecificar.Item(strCampo)
                If value = strCampo Then
                    bExiste = True
                End If

            Catch ex As Exception
                bExiste = False

            End Try

        Else
            Try
                ' Any nInformar other than 0 and 2 lands here, so 1, 3 or -1 all remove. Removing
                ' a missing name throws and is ignored. Add and remove always return False; only
                ' mode 2 can return True.
                ccfxNoEspecificar.Remove(strCampo)
            Catch ex As Exception

            End Try
        End If

        Return bExiste
    End Function

#End Region

#Region " G1NoEspecificar "

    ''' <summary>
    ''' Remueve un campo de la información que se enviará a AFIP
    ''' </summary>
    ''' <param name="strCampo">Nombre del Campo. Ver los nombre de los campos en la ayuda los campos @NoEspecificar</param>
    ''' <param name="nInformar">0=Agregar el campo en Memoria 1=Remove el Campo de Memoria 2=Consultar si el campo existe</param>
    Public Function g1NoEspecificar(ByVal strCampo As String, ByVal nInformar As Integer) As Boolean
        ' Same three-mode logic as fxNoEspecificar, but over its own collection g1ccNoEspecificar,
        ' so names stored through one function are not seen by the other.
        strCampo = strCampo.ToUpper.Trim
        Dim bExiste As Boolean = False

        ' Unlike fxNoEspecificar, this clears the last error number and message on every call, so
        ' after it a caller sees 0 and an empty text even if an earlier call had set them.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        If g1ccNoEspecificar Is Nothing Then
            g1ccNoEspecificar = New Collection
        End If

        'Agregamos el código a la Collection
        If nInformar = 0 Then

            Try
                g1ccNoEspecificar.Add(strCampo, strCampo, )
            Catch ex As Exception
            End Try

        ElseIf nInformar = 2 Then 'Consultado

            Dim value As String = ""

            Try
                value = g1ccNoEspecificar.Item(strCampo)
                If value = strCampo Then
                    bExiste = True
                End If

            Catch ex As Exception
                bExiste = False

            End Try

        Else
            Try
                g1ccNoEspecificar.Remove(strCampo)
            Catch ex As Exception

            End Try
        End If

        Return bExiste
    End Function

#End Region

#Region " Items "

    ''' <summary>
    ''' Agrega un campo que no se informará en el XML
    ''' </summary>
    ''' <param name="strCampo">Nombre del Campo</param>
    ''' <param name="nInformar">0 - Agregar el campo en Memoria 1 - Remove el Campo de Memoria 2 - Consultar si el campo existe</param>
    Public Function fxNoEspecificarItem(ByVal strCampo As String, ByVal nInformar As Integer) As Boolean

        ' Works on the collection of the item at position fxIndiceItem in aFxItems, so the index
        ' must point at the wanted item before the call; each item keeps its own name set.
        strCampo = strCampo.ToUpper.Trim
        Dim bExiste As Boolean = False

        ' This array access is outside any Try, so an fxIndiceItem beyond the bounds of aFxItems
        ' raises to the caller instead of returning False.
        If aFxItems(Me.fxIndiceItem).ccNoEspecificado Is Nothing Then
            aFxItems(Me.fxIndiceItem).ccNoEspecificado = New Collection
        End If

        'Agregamos el código a la Collection
        If nInformar = 0 Then

            Try
                ' Duplicate names are ignored, as in fxNoEspecificar.
                aFxItems(Me.fxIndiceItem).ccNoEspecificado.Add(strCampo, strCampo, )
            Catch ex As Exception
            End Try

        ElseIf nInformar = 2 Then 'Consultado

            Dim value As String = ""

            Try
                ' A missing name makes Item throw, and the Catch turns that into False.
                value = aFxItems(Me.fxIndiceItem).ccNoEspecificado.Item(strCampo)
                If value = strCampo Then
                    bExiste = True
                End If

            Catch ex As Exception
                bExiste = False

            End Try

        Else
            Try
                ' Any mode other than 0 and 2 removes; a missing name is ignored.
                aFxItems(Me.fxIndiceItem).ccNoEspecificado.Remove(strCampo)
            Catch ex As Exception

            End Try
        End If

        Return bExiste
    End Function

    ''' <summary>
    ''' Agrega un campo que no se informará en el XML
    ''' </summary>
    ''' <param name="strCampo">Nombre del Campo</param>
    ''' <param name="nInformar">0 - Agregar el campo en Memoria 1 - Remove el Campo de Memoria 2 - Consultar si el campo existe</param>
    Public Function fxNoEspecificarItemAsociado(ByVal strCampo As String, ByVal nInformar As Integer) As Boolean

        ' Same logic on the elements of aFxComprobantesAsociados, selected by the same
        ' fxIndiceItem that fxNoEspecificarItem uses for aFxItems.
        strCampo = strCampo.ToUpper.Trim
        Dim bExiste As Boolean = False

        ' The element's collection is created on first use, and an index beyond
        ' aFxComprobantesAsociados throws here, outside any Try.
        If aFxComprobantesAsociados(Me.fxIndiceItem).ccNoEspecificado Is Nothing Then
            aFxComprobantesAsociados(Me.fxIndiceItem).ccNoEspecificado = New Collection
        End If

        'Agregamos el código a la Collection
        If nInformar = 0 Then

            Try
                aFxComprobantesAsociados(Me.fxIndiceItem).ccNoEspecificado.Add(strCampo, strCampo, )
            Catch ex As Exception
            End Try

        ElseIf nInformar = 2 Then 'Consultado

            Dim value As String = ""

            Try
                value = aFxComprobantesAsociados(Me.fxIndiceItem).ccNoEspecificado.Item(strCampo)
                If value = strCampo Then
                    bExiste = True
                End If

            Catch ex As Exception
                bExiste = False

            End Try

        Else
            Try
                aFxComprobantesAsociados(Me.fxIndiceItem).ccNoEspecificado.Remove(strCampo)
            Catch ex As Exception

            End Try
        End If

        Return bExiste
    End Function

#End Region

    ''' <summary>
    ''' Indica cual fue el último número de comprobante autorizado • Para fxConsultarUltimoComprobanteAutorizado_Sin disponibilidad del Métodos de Negocio • Si tiene Disponibilidad del Métodos de Negocio, ya se informo este valor.
    ''' </summary>
    Public Function fxConsultarUltimoComprobanteAutorizado(ByVal iPtoVta As Integer, ByVal iCbteTipo As Integer) As Integer
        ' Both counts are cleared first, so a call that stops early because of an invalid ticket
        ' or an auth failure keeps no counts from the previous call; the arrays themselves are
        ' only redimensioned once the service is reached.
        Me.ifxErrorItemCantidad = 0
        Me.ifxEventItemCantidad = 0

        ' lOk stays True while nothing has failed. Each failure sets it False, and that skips
        ' the request.
        Dim lOk As Boolean = True
        ' After return, iUltimoNumeroError is 0 when the request ran without exception, 15 for an
        ' invalid ticket, 20 when building the auth request failed, 13 for a SOAP fault and 516
        ' for any other exception.
        Me.iUltimoNumeroError = 0
        Me.strUltimoMensajeError = ""
        Dim iCbteNro As Long = 0
        Dim bResultado As Boolean = False
        ' iRetorno defaults to 0 and is set only when the service reports success, so every
        ' failure path, and an unsuccessful result, returns 0.
        Dim iRetorno As Integer

        ' Both branches build the same request with the FXTEST proxy types. The only difference is
        ' that the other branch sends the request to fxDireccionServicioURL, while this one keeps
        ' the proxy's own default address.
        If Me.Modo = modoFiscal.Test Then
            ' A ticket that fxTicketValido rejects skips the service call entirely and sets error
            ' 15.
            If Me.fxTicketValido = True Then 'Verifica que el ticket de acceso seas valido
                'Creamos la autorizacion
                Dim fxAuth As New WSAFIPFEC.FXTEST.AuthRequestType

                Try
                    ' Reading cuit, token and sign is wrapped so that an exception from any of
                    ' these members sets error 20 and lOk False, which skips the request.
                    fxAuth.cuitRepresentada = Me.cuit
                    fxAuth.token = Me.fxtoken
                    fxAuth.sign = Me.fxsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 20
                    Me.strUltimoMensajeError = ex.Message
                    lOk = False
                End Try

                If lOk Then
                    Dim fxconsul As New WSAFIPFEC.FXTEST.ConsultaUltimoComprobanteAutorizadoRequestType()
                    ' fxEvent starts as a new, non-Nothing instance, while fxEvento starts as
                    ' Nothing; the checks after the call use these starting values whenever the
                    ' call leaves the variables unchanged.
                    Dim fxEvent As New WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim fxEvento() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim fxMT As New WSAFIPFEC.FXTEST.MTXCAService

                    ' An empty ProxyUserName leaves the service proxy at its default; any other
                    ' value makes proxydatos supply it.
                    If Me.ProxyUserName = "" Then

                    Else
                        fxMT.Proxy = Me.proxydatos()
                    End If

                    ' The voucher type and the point of sale are the only request fields set.
                    fxconsul.codigoTipoComprobante = iCbteTipo
                    fxconsul.numeroPuntoVenta = iPtoVta

                    Try
                        ' The number, the success flag, the error array and the single event come
                        ' back through ByRef arguments.
                        fxMT.consultarUltimoComprobanteAutorizado(fxAuth, fxconsul, iCbteNro, bResultado, fxEvento, fxEvent)
                    Catch ex As SoapException

                        ' A SOAP fault becomes a single afxError entry with code 0 and the fault
                        ' text. The message gets a dot and then the fault code's text appended.
                        lOk = False
                        Me.ifxErrorItemCantidad = 1
                        ReDim Me.afxError(Me.fxErrorItemCantidad - 1)
                        For i As Integer = 0 To Me.fxErrorItemCantidad - 1
                            Me.afxError(i).msg = ex.Message
                            Me.afxError(i).code = 0
                        Next

                        Me.strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        Me.iUltimoNumeroError = 13
                        lOk = False

                    Catch ex As Exception
                        ' Other exceptions set error 516 but leave afxError alone here; the
                        ' fxEvento check below then empties it while fxEvento is still Nothing.
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        lOk = False
                    End Try

                    ' The event list holds one entry at most. Since fxEvent starts non-Nothing, a
                    ' call that does not replace it still gives count 1 with the starting
                    ' instance's codigo and descripcion.
                    If fxEvent Is Nothing Then
                        Me.ifxEventItemCantidad = 0
                        ReDim Me.afxEvent(Me.fxEventItemCantidad)
                    Else
                        Me.ifxEventItemCantidad = 1
                        ReDim Me.afxEvent(Me.fxEventItemCantidad - 1)

                        For i As Integer = 0 To Me.fxEventItemCantidad - 1
                            Me.afxEvent(i).code = fxEvent.codigo
                            Me.afxEvent(i).msg = fxEvent.descripcion
                        Next

                    End If


                    ' This step also runs after either Catch. It replaces afxError with
                    ' whatever fxEvento holds, except the SOAP fault entry.
                    If fxEvento Is Nothing Then
                        ' After a clean call with no errors, or after error 516, the error count
                        ' drops to 0; only the 13 case keeps its entry.
                        If Me.iUltimoNumeroError <> 13 Then
                            Me.ifxErrorItemCantidad = 0
                            ReDim Me.afxError(Me.fxErrorItemCantidad)
                        End If
                    Else
                        ' The count follows the length of the array, so every entry is
                        ' copied.
                        Me.ifxErrorItemCantidad = fxEvento.Length
                        ' An empty but non-Nothing array gives count 0 and ReDim with upper bound
                        ' -1, which produces a zero-length array, so the copy loop does not run.
                        ReDim Me.afxError(Me.fxErrorItemCantidad - 1)

                        For i As Integer = 0 To Me.fxErrorItemCantidad - 1
                            Me.afxError(i).code = fxEvento(i).codigo
                            Me.afxError(i).msg = fxEvento(i).descripcion
                        Next

                    End If


                    'Resultado
                    If bResultado Then 'Fue OK
                        ' iCbteNro is a Long. Assigning it to the Integer result narrows it, so a
                        ' value beyond the Integer range raises OverflowException, and nothing
                        ' here catches it.
                        iRetorno = iCbteNro

                    Else 'Hubieron observaciones

                    End If

                    ' This runs only when nothing failed, so the messages set in the Catch
                    ' blocks stay. iUltimoNumeroError keeps 13 or 516.
                    If lOk Then Me.strUltimoMensajeError = fxErrorMsg1

                End If


            Else
                lOk = False
                Me.iUltimoNumeroError = 15
                Me.strUltimoMensajeError = "Ticket inválido"
            End If

        Else 'Solicita CAE

            ' Non-test mode repeats the test branch step for step and also sets the service
            ' address.
            If Me.fxTicketValido = True Then 'Verifica que el ticket de acceso seas valido
                'Creamos la autorizacion
                Dim fxAuth As New WSAFIPFEC.FXTEST.AuthRequestType

                Try
                    fxAuth.cuitRepresentada = Me.cuit
                    fxAuth.token = Me.fxtoken
                    fxAuth.sign = Me.fxsign
                Catch ex As Exception
                    ' As in test mode, a failure reading the credentials sets error 20 and skips
                    ' the request.
                    Me.iUltimoNumeroError = 20
                    Me.strUltimoMensajeError = ex.Message
                    lOk = False
                End Try

                If lOk Then
                    Dim fxconsul As New WSAFIPFEC.FXTEST.ConsultaUltimoComprobanteAutorizadoRequestType()
                    Dim fxEvent As New WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim fxEvento() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim fxMT As New WSAFIPFEC.FXTEST.MTXCAService

                    If Me.ProxyUserName = "" Then

                    Else
                        fxMT.Proxy = Me.proxydatos()
                    End If

                    ' Setting Url here sends the request to fxDireccionServicioURL instead of the
                    ' address built into the proxy.
                    fxMT.Url = Me.fxDireccionServicioURL
                    'Call the web service
                    fxconsul.codigoTipoComprobante = iCbteTipo
                    fxconsul.numeroPuntoVenta = iPtoVta

                    Try
                        ' The results return through the same ByRef arguments as in test mode.
                        fxMT.consultarUltimoComprobanteAutorizado(fxAuth, fxconsul, iCbteNro, bResultado, fxEvento, fxEvent)
                    Catch ex As SoapException

                        lOk = False
                        Me.ifxErrorItemCantidad = 1
                        ReDim Me.afxError(Me.fxErrorItemCantidad - 1)
                        For i As Integer = 0 To Me.fxErrorItemCantidad - 1
                            Me.afxError(i).msg = ex.Message
                            Me.afxError(i).code = 0
                        Next

                        ' The fault is handled as in test mode: one entry with code 0, then the
                        ' message with a dot and the code, and error 13.
                        Me.strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        Me.iUltimoNumeroError = 13
                        lOk = False

                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        ' Any other exception sets error 516, and the fxEvento check below then
                        ' clears afxError.
                        Me.iUltimoNumeroError = 516
                        lOk = False
                    End Try

                    'Chequemos si tenemos observaciones para informar
                    If fxEvent Is Nothing Then
                        Me.ifxEventItemCantidad = 0
                        ReDim Me.afxEvent(Me.fxEventItemCantidad)
                    Else
                        Me.ifxEventItemCantidad = 1
                        ReDim Me.afxEvent(Me.fxEventItemCantidad - 1)

                        For i As Integer = 0 To Me.fxEventItemCantidad - 1
                            Me.afxEvent(i).code = fxEvent.codigo
                            Me.afxEvent(i).msg = fxEvent.descripcion
                        Next

                    End If


                    'Chequemos si tenemos errores para informar
                    If fxEvento Is Nothing Then
                        ' As in test mode, checking for 13 keeps the single SOAP fault entry.
                        If Me.iUltimoNumeroError <> 13 Then
                            Me.ifxErrorItemCantidad = 0
                            ReDim Me.afxError(Me.fxErrorItemCantidad)
                        End If
                    Else
                        Me.ifxErrorItemCantidad = fxEvento.Length
                        ReDim Me.afxError(Me.fxErrorItemCantidad - 1)

                        For i As Integer = 0 To Me.fxErrorItemCantidad - 1
                            Me.afxError(i).code = fxEvento(i).codigo
                            Me.afxError(i).msg = fxEvento(i).descripcion
                        Next

                    End If


                    'Resultado
                    If bResultado Then 'Fue OK
                        ' The result narrows from Long to Integer here, as in test mode.
                        iRetorno = iCbteNro

                    Else 'Hubieron observaciones

                    End If

                    ' As in test mode, this keeps any message set by the Catch blocks.
                    If lOk Then Me.strUltimoMensajeError = fxErrorMsg1


                End If


            Else
                ' An invalid ticket leaves the return value at 0 and the arrays as they were, with
                ' only the counts cleared.
                lOk = False
                Me.iUltimoNumeroError = 15
                Me.strUltimoMensajeError = "Ticket inválido"
            End If
        End If


        ' A returned 0 can be a real result or a failure, so callers must check iUltimoNumeroError
        ' or the error arrays to tell the two apart.
        Return iRetorno
    End Function

    ''' <summary>
    ''' Indica cual fue el último número de comprobante autorizado • Para fxConsultarUltimoComprobanteAutorizado_Sin disponibilidad del Métodos de Negocio • Si tiene Disponibilidad del Métodos de Negocio, ya se informo este valor.
    ''' </summary>
    Public Function fxConsultarUltimoComprobanteAutorizadoSS(ByVal iPtoVta As String, ByVal iCbteTipo As Integer) As String
        ' iPtoVta arrives as text and is converted implicitly to the Integer parameter of
        ' fxConsultarUltimoComprobanteAutorizadoS, e.g. "0005" becomes 5. Text that is not a
        ' number throws InvalidCastException before any error state is reset.
        Return Me.fxConsultarUltimoComprobanteAutorizadoS(iPtoVta, iCbteTipo)
    End Function

    ''' <summary>
    ''' Same flow as fxConsultarUltimoComprobanteAutorizado, with the same error numbers and array
    ''' handling, but the number is held in a Long and returned as text.
    ''' </summary>
    Public Function fxConsultarUltimoComprobanteAutorizadoS(ByVal iPtoVta As Integer, ByVal iCbteTipo As Integer) As String
        Me.ifxErrorItemCantidad = 0
        Me.ifxEventItemCantidad = 0

        Dim lOk As Boolean = True
        Me.iUltimoNumeroError = 0
        Me.strUltimoMensajeError = ""
        Dim iCbteNro As Long = 0
        Dim bResultado As Boolean = False
        ' Because iRetorno is a Long, it takes any iCbteNro without narrowing, and it stays 0
        ' unless the service reports success.
        Dim iRetorno As Long

        If Me.Modo = modoFiscal.Test Then
            If Me.fxTicketValido = True Then 'Verifica que el ticket de acceso seas valido
                'Creamos la autorizacion
                Dim fxAuth As New WSAFIPFEC.FXTEST.AuthRequestType

                Try
                    fxAuth.cuitRepresentada = Me.cuit
                    fxAuth.token = Me.fxtoken
                    fxAuth.sign = Me.fxsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 20
                    Me.strUltimoMensajeError = ex.Message
                    lOk = False
                End Try

                If lOk Then
                    Dim fxconsul As New WSAFIPFEC.FXTEST.ConsultaUltimoComprobanteAutorizadoRequestType()
                    Dim fxEvent As New WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim fxEvento() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim fxMT As New WSAFIPFEC.FXTEST.MTXCAService

                    If Me.ProxyUserName = "" Then

                    Else
                        ' An empty ProxyUserName keeps the default proxy, as in the Integer
                        ' version.
                        fxMT.Proxy = Me.proxydatos()
                    End If

                    fxconsul.codigoTipoComprobante = iCbteTipo
                    fxconsul.numeroPuntoVenta = iPtoVta

                    Try
                        ' As in the Integer version, this test branch leaves the proxy's default
                        ' address in place.
                        fxMT.consultarUltimoComprobanteAutorizado(fxAuth, fxconsul, iCbteNro, bResultado, fxEvento, fxEvent)
                    Catch ex As SoapException

                        lOk = False
                        Me.ifxErrorItemCantidad = 1
                        ReDim Me.afxError(Me.fxErrorItemCantidad - 1)
                        For i As Integer = 0 To Me.fxErrorItemCantidad - 1
                            Me.afxError(i).msg = ex.Message
                            Me.afxError(i).code = 0
                        Next

                        Me.strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        ' A SOAP fault gives error 13 and one afxError entry, which the check
                        ' below keeps.
                        Me.iUltimoNumeroError = 13
                        lOk = False

                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        lOk = False
                    End Try

                    If fxEvent Is Nothing Then
                        Me.ifxEventItemCantidad = 0
                        ReDim Me.afxEvent(Me.fxEventItemCantidad)
                    Else
                        Me.ifxEventItemCantidad = 1
                        ReDim Me.afxEvent(Me.fxEventItemCantidad - 1)

                        For i As Integer = 0 To Me.fxEventItemCantidad - 1
                            Me.afxEvent(i).code = fxEvent.codigo
                            Me.afxEvent(i).msg = fxEvent.descripcion
                        Next

                    End If


                    If fxEvento Is Nothing Then
                        ' Unless a SOAP fault occurred, a Nothing fxEvento clears the error count.
                        If Me.iUltimoNumeroError <> 13 Then
                            Me.ifxErrorItemCantidad = 0
                            ReDim Me.afxError(Me.fxErrorItemCantidad)
                        End If
                    Else
                        Me.ifxErrorItemCantidad = fxEvento.Length
                        ReDim Me.afxError(Me.fxErrorItemCantidad - 1)

                        For i As Integer = 0 To Me.fxErrorItemCantidad - 1
                            Me.afxError(i).code = fxEvento(i).codigo
                            Me.afxError(i).msg = fxEvento(i).descripcion
                        Next

                    End If


                    'Resultado
                    If bResultado Then 'Fue OK
                        ' The Long is copied as is, so large numbers are kept exactly.
                        iRetorno = iCbteNro

                    Else 'Hubieron observaciones

                    End If

                    ' As in the Integer version, this keeps the Catch messages and the
                    ' error number.
                    If lOk Then Me.strUltimoMensajeError = fxErrorMsg1

                End If


            Else
                lOk = False
                Me.iUltimoNumeroError = 15
                Me.strUltimoMensajeError = "Ticket inválido"
            End If

        Else 'Solicita CAE

            ' Non-test mode differs from the test branch only in the service address.
            If Me.fxTicketValido = True Then 'Verifica que el ticket de acceso seas valido
                'Creamos la autorizacion
                Dim fxAuth As New WSAFIPFEC.FXTEST.AuthRequestType

                Try
                    fxAuth.cuitRepresentada = Me.cuit
                    fxAuth.token = Me.fxtoken
                    fxAuth.sign = Me.fxsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 20
                    Me.strUltimoMensajeError = ex.Message
                    lOk = False
                End Try

                If lOk Then
                    Dim fxconsul As New WSAFIPFEC.FXTEST.ConsultaUltimoComprobanteAutorizadoRequestType()
                    Dim fxEvent As New WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim fxEvento() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim fxMT As New WSAFIPFEC.FXTEST.MTXCAService

                    If Me.ProxyUserName = "" Then

                    Else
                        fxMT.Proxy = Me.proxydatos()
                    End If

                    ' Only this branch sets the address, as in the Integer version.
                    fxMT.Url = Me.fxDireccionServicioURL
                    'Call the web service
                    fxconsul.codigoTipoComprobante = iCbteTipo
                    fxconsul.numeroPuntoVenta = iPtoVta

                    Try
                        fxMT.consultarUltimoComprobanteAutorizado(fxAuth, fxconsul, iCbteNro, bResultado, fxEvento, fxEvent)
                    Catch ex As SoapException

                        lOk = False
                        Me.ifxErrorItemCantidad = 1
                        ReDim Me.afxError(Me.fxErrorItemCantidad - 1)
                        For i As Integer = 0 To Me.fxErrorItemCantidad - 1
                            Me.afxError(i).msg = ex.Message
                            Me.afxError(i).code = 0
                        Next

                        Me.strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        Me.iUltimoNumeroError = 13
                        lOk = False

                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        lOk = False
                    End Try

                    'Chequemos si tenemos observaciones para informar
                    If fxEvent Is Nothing Then
                        Me.ifxEventItemCantidad = 0
                        ReDim Me.afxEvent(Me.fxEventItemCantidad)
                    Else
                        Me.ifxEventItemCantidad = 1
                        ReDim Me.afxEvent(Me.fxEventItemCantidad - 1)

                        For i As Integer = 0 To Me.fxEventItemCantidad - 1
                            Me.afxEvent(i).code = fxEvent.codigo
                            Me.afxEvent(i).msg = fxEvent.descripcion
                        Next

                    End If


                    'Chequemos si tenemos errores para informar
                    If fxEvento Is Nothing Then
                        ' Error 13 again keeps the single fault entry.
                        If Me.iUltimoNumeroError <> 13 Then
                            Me.ifxErrorItemCantidad = 0
                            ReDim Me.afxError(Me.fxErrorItemCantidad)
                        End If
                    Else
                        Me.ifxErrorItemCantidad = fxEvento.Length
                        ReDim Me.afxError(Me.fxErrorItemCantidad - 1)

                        For i As Integer = 0 To Me.fxErrorItemCantidad - 1
                            Me.afxError(i).code = fxEvento(i).codigo
                            Me.afxError(i).msg = fxEvento(i).descripcion
                        Next

                    End If


                    'Resultado
                    If bResultado Then 'Fue OK
                        ' The assignment copies Long to Long with no overflow risk.
                        iRetorno = iCbteNro

                    Else 'Hubieron observaciones

                    End If

                    ' As in the Integer version, this keeps the Catch messages and the
                    ' error number.
                    If lOk Then Me.strUltimoMensajeError = fxErrorMsg1


                End If


            Else
                ' An invalid ticket returns "0" with error 15.
                lOk = False
                Me.iUltimoNumeroError = 15
                Me.strUltimoMensajeError = "Ticket inválido"
            End If
        End If


        ' ToString on the Long gives plain digits with no padding, e.g. 123 becomes "123"; every
        ' failure path gives "0".
        Return iRetorno.ToString
    End Function

End Class
