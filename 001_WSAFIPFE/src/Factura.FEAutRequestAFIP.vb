' Builds an electronic-invoice authorization request from this Factura's header count, service
' flag and detail lines in aFEDetalle, and sends it with the cuit, token and sign through the
' afipTest.Service proxy. It copies the reply header and its detail lines into the FERespuesta
' fields and the aFERespuestaDetalle array, and records the service's error text and code. The
' Test mode and the other mode build and read the request the same way. The other mode also points
' the proxy at DireccionServicioURL and may set its timeout. The request and reply can be saved as
' XML files, and success ends as a Boolean plus the last-error fields.
Option Strict Off
Option Explicit On
Imports System.Xml.Serialization
Imports System.IO
Partial Public Class Factura




    ''' <summary>
    ''' Returns True only when the ticket is valid, the call answers with a header, no detail line
    ''' carries the cae "NULL" and the header resultado is "A". cIdentificador must not be Nothing,
    ''' because Trim is called on it. A blank or whitespace-only value sends header id 0.
    ''' </summary>
    Public Function FEAutRequestAFIP(ByVal cIdentificador As String) As Boolean

        Dim iIndice As Integer

        Dim bRet As Boolean
        Dim uId As Int64
        Dim iCantReg As Integer

        ' Clears the service error from any earlier call so a failure that stops before the reply
        ' is read leaves no stale text. iUltimoNumeroError and strUltimoMensajeError are not
        ' cleared here; each failure path sets them itself.
        iPerCode = 0
        strPermsg = ""
        bRet = True

        uId = 0


        ' The count is read once and used both to size the outgoing detail array and to bound the
        ' copy loop. Me.aFEDetalle must hold at least this many entries, or the loop reads past
        ' its end.
        iCantReg = Me.FECabeceraCantReg


        ' Both branches repeat the same build, send and parse sequence. The only difference is
        ' that the non-Test branch sets the proxy Url and optionally its Timeout. A change to one
        ' branch usually has to be made in the other too.
        If Modo = modoFiscal.Test Then

            ' If the ticket is not valid, no request is built and the call ends with error 15.
            If TicketValido Then

                Dim FEAuRequest As New afipTest.FEAuthRequest
                ' Any exception while filling the authentication object is turned into error 20
                ' with the exception's message. bRet then stays False, so no request is sent.
                Try
                    ' Inicializa la clase para tener el token y sign de autenticación
                    FEAuRequest.cuit = cuit
                    FEAuRequest.Token = token
                    FEAuRequest.Sign = sign

                    ' Si llego hasta acá asigna los datos a la clase que se usa
                    ' para invocar al WS


                Catch ex As Exception

                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    bRet = False

                End Try

                If bRet Then
                    Dim FERequest As New afipTest.FERequest
                    Dim FECabeceraRequest As New afipTest.FECabeceraRequest
                    ' The array is sized as count minus one, so a count of 2 gives slots 0 and 1,
                    ' and a count of 0 gives an empty array and skips the loop.
                    Dim aFEDetalleRequest(iCantReg - 1) As afipTest.FEDetalleRequest
                    Dim FEDetalleRequest As afipTest.FEDetalleRequest
                    Dim FEResponse As afipTest.FEResponse

                    ' A blank identifier becomes id 0. Any other text is assigned as given, after
                    ' trimming is used only for the test and not applied to the value sent.
                    If cIdentificador.Trim = "" Then
                        FECabeceraRequest.id = 0
                    Else
                        FECabeceraRequest.id = cIdentificador
                    End If

                    FECabeceraRequest.cantidadreg = Me.FECabeceraCantReg
                    FECabeceraRequest.presta_serv = Me.FECabeceraPresta_serv
                    FERequest.Fecr = FECabeceraRequest
                    ' Each outgoing line is a fresh object copied field by field from the matching
                    ' aFEDetalle entry, so the request never shares objects with this class's own
                    ' detail array.
                    For iIndice = 0 To iCantReg - 1

                        FEDetalleRequest = New afipTest.FEDetalleRequest
                        FEDetalleRequest.cbt_desde = Me.aFEDetalle(iIndice).cbt_desde
                        FEDetalleRequest.cbt_hasta = Me.aFEDetalle(iIndice).cbt_hasta
                        FEDetalleRequest.fecha_cbte = Me.aFEDetalle(iIndice).fecha_cbte
                        FEDetalleRequest.fecha_serv_desde = Me.aFEDetalle(iIndice).fecha_serv_desde
                        FEDetalleRequest.fecha_serv_hasta = Me.aFEDetalle(iIndice).fecha_serv_hasta
                        FEDetalleRequest.fecha_venc_pago = Me.aFEDetalle(iIndice).fecha_venc_pago


                        FEDetalleRequest.imp_neto = Me.aFEDetalle(iIndice).imp_neto
                        FEDetalleRequest.imp_op_ex = Me.aFEDetalle(iIndice).imp_op_ex
                        FEDetalleRequest.imp_tot_conc = Me.aFEDetalle(iIndice).imp_tot_conc
                        FEDetalleRequest.imp_total = Me.aFEDetalle(iIndice).imp_total
                        FEDetalleRequest.impto_liq = Me.aFEDetalle(iIndice).impto_liq
                        FEDetalleRequest.impto_liq_rni = Me.aFEDetalle(iIndice).impto_liq_rni
                        FEDetalleRequest.nro_doc = Me.aFEDetalle(iIndice).nro_doc
                        FEDetalleRequest.punto_vta = Me.aFEDetalle(iIndice).punto_vta
                        FEDetalleRequest.tipo_cbte = Me.aFEDetalle(iIndice).tipo_cbte
                        FEDetalleRequest.tipo_doc = Me.aFEDetalle(iIndice).tipo_doc

                        aFEDetalleRequest(iIndice) = FEDetalleRequest

                    Next


                    FERequest.Fedr = aFEDetalleRequest

                    Dim proxy As New afipTest.Service

                    ' An empty ProxyUserName leaves the proxy's default network settings. Any
                    ' other value installs whatever proxydatos returns.
                    If ProxyUserName = "" Then
                    Else
                        proxy.Proxy = proxydatos()
                    End If

                    ' The request is written before the call, so the file exists even if the call
                    ' fails. A write error only fills strArchivoXMLError and does not change the
                    ' result.
                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim xs As XmlSerializer = New XmlSerializer(GetType(afipTest.FERequest))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            xs.Serialize(writer, FERequest)
                            writer.Close()
                        Catch exy As Exception
                            strArchivoXMLError = exy.Message
                        End Try
                    End If

                    ' Exceptions raised by this call are not caught in this method and reach the
                    ' caller, leaving bRet and the response fields unset for this call.
                    FEResponse = proxy.FEAutRequest(FEAuRequest, FERequest)

                    ' graba XML de respuesta en caso de que exista el atributo
                    If (ArchivoXMLRecibido <> "") Then
                        Try
                            Dim xs As XmlSerializer = New XmlSerializer(GetType(afipTest.FEResponse))
                            Dim writer As New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(writer, FEResponse)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' No reply at all ends with error 100 "Sin respuesta", and none of the
                    ' response fields are touched.
                    If FEResponse Is Nothing Then

                        bRet = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"

                    Else


                        ' Determinar la cantidad de registros
                        Dim FECabeceraResponse As afipTest.FECabeceraResponse
                        FECabeceraResponse = FEResponse.FecResp
                        ' A reply without a header sets the count to 0 and fails.
                        ' aFERespuestaDetalle and the other header fields keep whatever a previous
                        ' call left in them.
                        If FECabeceraResponse Is Nothing Then
                            Me.iFERespuestaCantidadReg = 0

                            bRet = False

                        Else
                            Me.iFERespuestaCantidadReg = FECabeceraResponse.cantidadreg

                            Dim iCantRegRespuesta As Integer

                            ' The count is read back through the FERespuestaCantidadReg property
                            ' rather than from the field just assigned.
                            iCantRegRespuesta = Me.FERespuestaCantidadReg

                            ' The array is sized from the header count, not from FedResp. For
                            ' example, cantidadreg 3 gives indices 0 to 2, and 0 gives an empty
                            ' array. The loop below copies no more lines than both FedResp and the
                            ' header count hold, and none when FedResp is missing.
                            ReDim aFERespuestaDetalle(iCantRegRespuesta - 1)


                            ' Cargar todos los objetos para el response
                            Me.iFERespuestaPresta_serv = FECabeceraResponse.presta_serv
                            Me.uFERespuestaCuit = FECabeceraResponse.cuit
                            Me.uFERespuestaId = FECabeceraResponse.id

                            Me.strFERespuestaFecha_cae = FECabeceraResponse.fecha_cae
                            Me.strFERespuestaMotivo = FECabeceraResponse.motivo
                            Me.strFERespuestaReproceso = FECabeceraResponse.reproceso
                            Me.strFERespuestaResultado = FECabeceraResponse.resultado

                            ' Worked example: FedResp has 2 lines and cantidadreg is 3. Min gives
                            ' 2, so indices 0 and 1 are copied, and slot 2 of aFERespuestaDetalle
                            ' keeps its default value.
                            For iIndice = 0 To Math.Min(If(FEResponse.FedResp Is Nothing, 0, FEResponse.FedResp.Length), iCantRegRespuesta) - 1

                                Dim FEDetalleResponse As afipTest.FEDetalleResponse
                                FEDetalleResponse = FEResponse.FedResp(iIndice)

                                Me.aFERespuestaDetalle(iIndice).cae = FEDetalleResponse.cae

                                ' A cae equal to the literal text "NULL" marks the whole call as
                                ' failed. The loop still goes on, so every returned line is copied
                                ' for the caller to inspect.
                                If FEDetalleResponse.cae = "NULL" Then
                                    bRet = False
                                End If
                                Me.aFERespuestaDetalle(iIndice).cbt_desde = FEDetalleResponse.cbt_desde
                                Me.aFERespuestaDetalle(iIndice).cbt_hasta = FEDetalleResponse.cbt_hasta

                                Me.aFERespuestaDetalle(iIndice).fecha_cbte = FEDetalleResponse.fecha_cbte
                                Me.aFERespuestaDetalle(iIndice).fecha_serv_desde = FEDetalleResponse.fecha_serv_desde
                                Me.aFERespuestaDetalle(iIndice).fecha_serv_hasta = FEDetalleResponse.fecha_serv_hasta
                                Me.aFERespuestaDetalle(iIndice).fecha_venc_pago = FEDetalleResponse.fecha_venc_pago
                                Me.aFERespuestaDetalle(iIndice).fecha_vto = FEDetalleResponse.fecha_vto
                                Me.aFERespuestaDetalle(iIndice).imp_neto = FEDetalleResponse.imp_neto
                                Me.aFERespuestaDetalle(iIndice).imp_op_ex = FEDetalleResponse.imp_op_ex
                                Me.aFERespuestaDetalle(iIndice).imp_tot_conc = FEDetalleResponse.imp_tot_conc
                                Me.aFERespuestaDetalle(iIndice).imp_total = FEDetalleResponse.imp_total
                                Me.aFERespuestaDetalle(iIndice).impto_liq = FEDetalleResponse.impto_liq
                                Me.aFERespuestaDetalle(iIndice).impto_liq_rni = FEDetalleResponse.impto_liq_rni

                                Me.aFERespuestaDetalle(iIndice).motivo = FEDetalleResponse.motivo


                                Me.aFERespuestaDetalle(iIndice).nro_doc = FEDetalleResponse.nro_doc
                                Me.aFERespuestaDetalle(iIndice).punto_vta = FEDetalleResponse.punto_vta

                                Me.aFERespuestaDetalle(iIndice).resultado = FEDetalleResponse.resultado

                                Me.aFERespuestaDetalle(iIndice).tipo_cbte = FEDetalleResponse.tipo_cbte
                                Me.aFERespuestaDetalle(iIndice).tipo_doc = FEDetalleResponse.tipo_doc

                            Next
                        End If

                        ' The header resultado decides only when nothing has failed yet. "A" keeps
                        ' True, and any other value, such as "R" or an empty string, turns the
                        ' result False.
                        If bRet = True Then
                            If Me.FERespuestaResultado = "A" Then
                            Else
                                bRet = False
                            End If
                        End If

                        ' RError is read on every path that got a header or not. It must be
                        ' present in the reply, otherwise this line throws.
                        strPermsg = FEResponse.RError.perrmsg
                        iPerCode = FEResponse.RError.percode

                        ' Code 1000 and the service message are stored even on success,
                        ' overwriting any earlier error, so callers always see the service's own
                        ' text after a completed call.
                        strUltimoMensajeError = Me.Permsg
                        iUltimoNumeroError = 1000

                        ' Assigning the function name gives the same value that the final Return
                        ' bRet yields.
                        FEAutRequestAFIP = bRet


                    End If

                End If

            Else

                bRet = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"

            End If

        Else

            ' This is the non-Test mode. Steps match the Test branch except for the endpoint and
            ' timeout set on the proxy below.
            If TicketValido Then

                Dim FEAuRequest As New afipTest.FEAuthRequest
                ' As in the Test branch, a failure while filling the authentication object becomes
                ' error 20 and stops before any request is built.
                Try
                    ' Inicializa la clase para tener el token y sign de autenticación
                    FEAuRequest.cuit = cuit
                    FEAuRequest.Token = token
                    FEAuRequest.Sign = sign

                    ' Si llego hasta acá asigna los datos a la clase que se usa
                    ' para invocar al WS


                Catch ex As Exception

                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    bRet = False

                End Try

                If bRet Then

                    Dim FERequest As New afipTest.FERequest
                    Dim FECabeceraRequest As New afipTest.FECabeceraRequest
                    ' As above, a count of 0 gives an empty detail array, and aFEDetalle must have
                    ' at least iCantReg entries.
                    Dim aFEDetalleRequest(iCantReg - 1) As afipTest.FEDetalleRequest
                    Dim FEDetalleRequest As afipTest.FEDetalleRequest
                    Dim FEResponse As afipTest.FEResponse

                    ' Same identifier rule as the Test branch: blank or whitespace-only sends 0.
                    If cIdentificador.Trim = "" Then
                        FECabeceraRequest.id = 0
                    Else
                        FECabeceraRequest.id = cIdentificador
                    End If

                    FECabeceraRequest.cantidadreg = Me.FECabeceraCantReg
                    FECabeceraRequest.presta_serv = Me.FECabeceraPresta_serv
                    FERequest.Fecr = FECabeceraRequest

                    For iIndice = 0 To iCantReg - 1

                        FEDetalleRequest = New afipTest.FEDetalleRequest
                        FEDetalleRequest.cbt_desde = Me.aFEDetalle(iIndice).cbt_desde
                        FEDetalleRequest.cbt_hasta = Me.aFEDetalle(iIndice).cbt_hasta
                        FEDetalleRequest.fecha_cbte = Me.aFEDetalle(iIndice).fecha_cbte
                        FEDetalleRequest.fecha_serv_desde = Me.aFEDetalle(iIndice).fecha_serv_desde
                        FEDetalleRequest.fecha_serv_hasta = Me.aFEDetalle(iIndice).fecha_serv_hasta
                        FEDetalleRequest.fecha_venc_pago = Me.aFEDetalle(iIndice).fecha_venc_pago


                        FEDetalleRequest.imp_neto = Me.aFEDetalle(iIndice).imp_neto
                        FEDetalleRequest.imp_op_ex = Me.aFEDetalle(iIndice).imp_op_ex
                        FEDetalleRequest.imp_tot_conc = Me.aFEDetalle(iIndice).imp_tot_conc
                        FEDetalleRequest.imp_total = Me.aFEDetalle(iIndice).imp_total
                        FEDetalleRequest.impto_liq = Me.aFEDetalle(iIndice).impto_liq
                        FEDetalleRequest.impto_liq_rni = Me.aFEDetalle(iIndice).impto_liq_rni
                        FEDetalleRequest.nro_doc = Me.aFEDetalle(iIndice).nro_doc
                        FEDetalleRequest.punto_vta = Me.aFEDetalle(iIndice).punto_vta
                        FEDetalleRequest.tipo_cbte = Me.aFEDetalle(iIndice).tipo_cbte
                        FEDetalleRequest.tipo_doc = Me.aFEDetalle(iIndice).tipo_doc

                        aFEDetalleRequest(iIndice) = FEDetalleRequest

                    Next

                    FERequest.Fedr = aFEDetalleRequest

                    Dim proxy As New afipTest.Service

                    If ProxyUserName = "" Then
                    Else
                        proxy.Proxy = proxydatos()
                    End If

                    ' Only this branch sets the endpoint, taken from DireccionServicioURL. The
                    ' Test branch keeps the proxy's built-in address.
                    proxy.Url = DireccionServicioURL

                    ' TimeOut is compared with Nothing, which matches the default value of its
                    ' type. A TimeOut equal to that default leaves the proxy's own timeout
                    ' unchanged.
                    If Not TimeOut = Nothing Then
                        proxy.Timeout = TimeOut
                    End If

                    ' Same as the Test branch: the request is saved first, and write errors only
                    ' reach strArchivoXMLError.
                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim xs As XmlSerializer = New XmlSerializer(GetType(afipTest.FERequest))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            xs.Serialize(writer, FERequest)
                            writer.Close()
                        Catch exy As Exception
                            strArchivoXMLError = exy.Message
                        End Try
                    End If

                    ' Exceptions from the call are not caught here and propagate to the caller.
                    FEResponse = proxy.FEAutRequest(FEAuRequest, FERequest)

                    ' graba XML de respuesta en caso de que exista el atributo
                    If (ArchivoXMLRecibido <> "") Then
                        Try
                            Dim xs As XmlSerializer = New XmlSerializer(GetType(afipTest.FEResponse))
                            Dim writer As New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(writer, FEResponse)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A missing reply ends with error 100 and leaves the response fields
                    ' unchanged.
                    If FEResponse Is Nothing Then

                        bRet = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"

                    Else


                        ' Determinar la cantidad de registros
                        Dim FECabeceraResponse As afipTest.FECabeceraResponse
                        FECabeceraResponse = FEResponse.FecResp
                        ' A missing header gives count 0 and failure, but RError is still read
                        ' below.
                        If FECabeceraResponse Is Nothing Then
                            Me.iFERespuestaCantidadReg = 0

                            bRet = False

                        Else
                            Me.iFERespuestaCantidadReg = FECabeceraResponse.cantidadreg

                            Dim iCantRegRespuesta As Integer

                            iCantRegRespuesta = Me.FERespuestaCantidadReg

                            ReDim aFERespuestaDetalle(iCantRegRespuesta - 1)


                            ' Cargar todos los objetos para el response
                            Me.iFERespuestaPresta_serv = FECabeceraResponse.presta_serv
                            Me.uFERespuestaCuit = FECabeceraResponse.cuit
                            Me.uFERespuestaId = FECabeceraResponse.id

                            Me.strFERespuestaFecha_cae = FECabeceraResponse.fecha_cae
                            Me.strFERespuestaMotivo = FECabeceraResponse.motivo
                            Me.strFERespuestaReproceso = FECabeceraResponse.reproceso
                            Me.strFERespuestaResultado = FECabeceraResponse.resultado

                            ' Same bound as the Test branch: the smaller of FedResp's length and
                            ' the header count, and 0 when FedResp is absent.
                            For iIndice = 0 To Math.Min(If(FEResponse.FedResp Is Nothing, 0, FEResponse.FedResp.Length), iCantRegRespuesta) - 1

                                Dim FEDetalleResponse As afipTest.FEDetalleResponse
                                FEDetalleResponse = FEResponse.FedResp(iIndice)

                                Me.aFERespuestaDetalle(iIndice).cae = FEDetalleResponse.cae

                                ' A "NULL" cae fails the call while copying continues for the
                                ' remaining lines.
                                If FEDetalleResponse.cae = "NULL" Then
                                    bRet = False
                                End If
                                Me.aFERespuestaDetalle(iIndice).cbt_desde = FEDetalleResponse.cbt_desde
                                Me.aFERespuestaDetalle(iIndice).cbt_hasta = FEDetalleResponse.cbt_hasta

                                Me.aFERespuestaDetalle(iIndice).fecha_cbte = FEDetalleResponse.fecha_cbte
                                Me.aFERespuestaDetalle(iIndice).fecha_serv_desde = FEDetalleResponse.fecha_serv_desde
                                Me.aFERespuestaDetalle(iIndice).fecha_serv_hasta = FEDetalleResponse.fecha_serv_hasta
                                Me.aFERespuestaDetalle(iIndice).fecha_venc_pago = FEDetalleResponse.fecha_venc_pago
                                Me.aFERespuestaDetalle(iIndice).fecha_vto = FEDetalleResponse.fecha_vto
                                Me.aFERespuestaDetalle(iIndice).imp_neto = FEDetalleResponse.imp_neto
                                Me.aFERespuestaDetalle(iIndice).imp_op_ex = FEDetalleResponse.imp_op_ex
                                Me.aFERespuestaDetalle(iIndice).imp_tot_conc = FEDetalleResponse.imp_tot_conc
                                Me.aFERespuestaDetalle(iIndice).imp_total = FEDetalleResponse.imp_total
                                Me.aFERespuestaDetalle(iIndice).impto_liq = FEDetalleResponse.impto_liq
                                Me.aFERespuestaDetalle(iIndice).impto_liq_rni = FEDetalleResponse.impto_liq_rni

                                Me.aFERespuestaDetalle(iIndice).motivo = FEDetalleResponse.motivo


                                Me.aFERespuestaDetalle(iIndice).nro_doc = FEDetalleResponse.nro_doc
                                Me.aFERespuestaDetalle(iIndice).punto_vta = FEDetalleResponse.punto_vta

                                Me.aFERespuestaDetalle(iIndice).resultado = FEDetalleResponse.resultado

                                Me.aFERespuestaDetalle(iIndice).tipo_cbte = FEDetalleResponse.tipo_cbte
                                Me.aFERespuestaDetalle(iIndice).tipo_doc = FEDetalleResponse.tipo_doc

                            Next
                        End If

                        ' Only "A" in the header resultado keeps a so-far-successful call True.
                        If bRet = True Then
                            If Me.FERespuestaResultado = "A" Then
                            Else
                                bRet = False
                            End If
                        End If

                        ' Needs RError in every reply that reaches this point, whether or not
                        ' earlier checks passed.
                        strPermsg = FEResponse.RError.perrmsg
                        iPerCode = FEResponse.RError.percode

                        ' Error code 1000 with the service message is recorded on every completed
                        ' call, successful or not.
                        strUltimoMensajeError = Me.Permsg
                        iUltimoNumeroError = 1000

                        FEAutRequestAFIP = bRet


                    End If

                End If

            Else

                bRet = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"

            End If


        End If
        ' Every failure path above sets bRet to False before reaching here, so this single return
        ' covers all branches, including the invalid-ticket ones.
        Return bRet
    End Function

End Class
