' Queries one already issued voucher, identified by point of sale, voucher type and number, from
' the electronic invoicing web service and spreads the answer across the shared state of the
' Factura class. F1CompConsultar first resets the result and error fields and snapshots the QR
' settings. It then checks the access ticket flag, builds the auth header from cuit, f1token and
' f1sign, and can dump the request and response as XML files. Errors, events and the ResultGet
' detail are copied into counters, arrays and the F1Detalle* properties, and when a QR file path
' is set, f1qrGenerar(0) runs last. Test mode and the other mode run the same steps with the same
' proxy types, except that only the non-test path points the service at f1DireccionServicioURL.
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Imports System.IO
Imports System.Xml.Xsl
Imports System.Xml
Imports WSAFIPFE.WSAFIP
Imports WSAFIPFE.PadronA5.ServiceA5SoapClient
Imports WSAFIPFE.DummyService
Imports WSAFIPFE.LoginService
Imports WSAFIPFE.WinService
Imports WSAFIPFE.wsREST
Imports WSAFIPFE.ConstanciaInscripcion
Imports WSAFIPFE.Padron4

Partial Public Class Factura

    ''' <summary>
    ''' Returns True only when the service answered with a ResultGet block. Every other outcome
    ''' returns False, with the reason left in the error fields or arrays: the batch licence check,
    ''' an invalid ticket, a failed auth setup, a failed call, an empty answer, or an answer without
    ''' ResultGet. The three arguments go unchanged into the request, and no range check is made
    ''' here, so the service alone decides whether that voucher exists.
    ''' </summary>
    Public Function F1CompConsultar(ByVal iPtoVta As Integer, ByVal iCbteTipo As Integer, ByVal iCbteNro As Integer) As Boolean
        '---------------------------------------------------------------------------------------
        '-- Propósito:	Consulta de detalle y resultado de un comprobante emitido
        '--			    Los datos del ticket de acceso deben ser válidos 
        '--			    En caso de error, el detalle del mismo se almacena en la variable iUltimoNumeroError y strUltimoMensajeError
        '-------------------------------------------------------------------------------------
        Dim bReturn As Boolean = True
        ' Error and event counters are cleared first, so a caller never sees counts left over from
        ' a previous call, even when this call leaves early at the licence check.
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        ' seteo en cero para que no se confunda con la respuesta
        Dim strDetalleQR As String = ""
        ' The QR format, tolerance and resolution locals start at the Integer default 0 and keep
        ' that value if reading the properties below throws.
        Dim iDetalleQRformato As Integer
        Dim iDetalleQRtolerancia As Integer
        Dim iDetalleQRresolucion As Integer
        ' iF1lote is the batch size for this query; it is set to 1 here and not changed anywhere
        ' later in the method.
        Dim iF1lote As Integer = 1
        ' Resetting the last error number and message to 0 and empty lets the final check at the
        ' end of each branch tell whether anything during this call set a message.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strPermsg = ""
        iF1RespuetaCantidadReg = 0
        strF1RespuestaFchProceso = ""
        strF1RespuestaReProceso = ""
        strF1RespuestaResultado = ""
        iF1RespuetaCantidadReg = 0
        ' strArchivoQRError is cleared here but strArchivoXMLError is not, so strArchivoXMLError
        ' can still hold text from an earlier call when no XML write fails in this one.
        strArchivoQRError = ""
        strDetalleQR = ""
        ' xLimit is never assigned in this method, so it keeps the Integer default 0 when it is
        ' compared against the observation count further down.
        Dim xLimit As Integer

        ' The QR settings are copied into locals here and written back from those locals just
        ' before f1qrGenerar(0), after all detail properties have been filled. Any exception while
        ' reading them is swallowed, and the locals then keep their defaults: an empty path and
        ' zeros.
        Try
            ' Both item indexes are zeroed before the QR properties are read; f1Indice is zeroed
            ' again before they are written back at the end.
            f1Indice = 0
            f1IndiceItem = 0


            strDetalleQR = F1DetalleQRArchivo

            iDetalleQRformato = f1detalleqrformato
            iDetalleQRtolerancia = f1detalleqrtolerancia
            iDetalleQRresolucion = f1detalleqrresolucion

        Catch ex As Exception


        End Try


        ' Error 989 is raised only in fiscal mode, for a batch larger than one, when LicenciaLote
        ' is False. The check runs before any ticket or network work and returns at once.
        If Modo = modoFiscal.Fiscal And iF1lote > 1 And LicenciaLote = False Then
            iUltimoNumeroError = 989
            strUltimoMensajeError = "Licencia inválida para el modo lote"
            Return False
        End If
        ' Both modes use the same f1AFIPTest proxy types. The Test branch leaves service.Url as
        ' the proxy was constructed, while the other branch sets it from f1DireccionServicioURL,
        ' and the two branches differ in how an activity Id is assigned.
        If Modo = modoFiscal.Test Then
            ' f1TicketValido gates the whole exchange. When it is False, no request is built and
            ' the method ends with error 15.
            If f1TicketValido = True Then
                'Se define el ticket de acceso-----------------------------------------------------------------------------
                Dim f1AuthRequest As New WSAFIPFE.f1AFIPTest.FEAuthRequest
                ' Copying cuit, f1token and f1sign into the auth header is wrapped in a Try, so
                ' any failure there becomes error 20 with the exception text. The resulting
                ' bReturn False then skips the request entirely.
                Try
                    f1AuthRequest.Cuit = cuit
                    f1AuthRequest.Token = f1token
                    f1AuthRequest.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    bReturn = False
                End Try

                If bReturn = True Then
                    'Define el comprobante del tipo WSAFIPFE-----------------------------------------------------------------------
                    Dim f1CompConsultaReq As New WSAFIPFE.f1AFIPTest.FECompConsultaReq
                    Dim iTotalObs As Integer = 0

                    ' The request carries only the voucher number, type and point of sale, copied
                    ' straight from the arguments.
                    f1CompConsultaReq.CbteNro = iCbteNro
                    f1CompConsultaReq.CbteTipo = iCbteTipo
                    f1CompConsultaReq.PtoVta = iPtoVta
                    'Creamos el servicio
                    Dim service As New WSAFIPFE.f1AFIPTest.Service
                    ' A proxy from proxydatos() is attached only when ProxyUserName is non-empty.
                    ' With an empty name, the service keeps whatever proxy it was constructed
                    ' with.
                    If ProxyUserName = "" Then
                    Else
                        service.Proxy = proxydatos()
                    End If

                    Dim f1CompConsultarResponse As WSAFIPFE.f1AFIPTest.FECompConsultaResponse

                    ' When ArchivoXMLEnviado holds a path, the request is serialized to that file
                    ' before sending. A write failure only records its message in
                    ' strArchivoXMLError, and the query is still sent.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim Serializer As System.Xml.Serialization.XmlSerializer
                            Dim myWriter As System.IO.StreamWriter
                            Serializer = New  _
                              System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FECompConsultaReq))
                            myWriter = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            Serializer.Serialize(myWriter, f1CompConsultaReq)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If

                    ' Any exception from the call leaves the response Nothing and sets error 99
                    ' with a connection message, replacing any earlier number and text. That
                    ' Nothing response is what later makes the method return False.
                    Try
                        f1CompConsultarResponse = service.FECompConsultar(f1AuthRequest, f1CompConsultaReq)
                    Catch ex As Exception
                        f1CompConsultarResponse = Nothing
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión, ver timeout:https://ayuda.example/wsfev1/fallos-conexion "
                    End Try

                    ' The response file is written after the call whatever its outcome, so after a
                    ' failed call the serializer is handed a Nothing response. As with the request
                    ' file, failures only go to strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim Serializer As System.Xml.Serialization.XmlSerializer
                            Dim myWriter As System.IO.StreamWriter
                            Serializer = New  _
                              System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FECompConsultaResponse))
                            myWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            Serializer.Serialize(myWriter, f1CompConsultarResponse)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try


                    End If

                    ' indice and IndiceItem are zeroed before any item data is copied, so item
                    ' positions start from 0.
                    indice = 0
                    IndiceItem = 0

                    ' A Nothing response returns False, whether it comes from a failed call or
                    ' from an empty answer. After a failed call error 99 is already set; after an
                    ' empty answer the error number stays 0 and the message is filled from
                    ' f1ErrorMsg1 at the end.
                    If f1CompConsultarResponse Is Nothing Then

                        bReturn = False
                    Else
                        If f1CompConsultarResponse Is Nothing Then
                            iF1RespuetaCantidadReg = 0
                            strF1RespuestaFchProceso = ""
                            strF1RespuestaReProceso = ""
                            strF1RespuestaResultado = ""

                            bReturn = False
                        Else

                            ' Errors and events are copied into af1Error and af1Event before
                            ' ResultGet is checked. They are therefore available to the caller
                            ' even when the method returns False for a missing result, and True
                            ' can come back together with a non-zero error count.
                            If f1CompConsultarResponse.Errors Is Nothing Then
                                ' When the bound f1ErrorItemCantidad - 1 is -1, ReDim gives an
                                ' empty array and the 0 To -1 loop does not run, so the Errors
                                ' collection is never indexed.
                                If1ErrorItemCantidad = 0
                                ReDim af1Error(f1ErrorItemCantidad - 1)
                                For i As Integer = 0 To f1ErrorItemCantidad - 1
                                    af1Error(i).code = f1CompConsultarResponse.Errors(i).Code
                                    af1Error(i).msg = f1CompConsultarResponse.Errors(i).Msg
                                Next i
                            Else
                                ' ReDim without Preserve drops every entry from an earlier call.
                                ' For example, when three errors come back, the array is rebuilt
                                ' with indexes 0 to 2 and each code and message is copied in the
                                ' same order.
                                If1ErrorItemCantidad = f1CompConsultarResponse.Errors.Length
                                ReDim af1Error(f1ErrorItemCantidad - 1)
                                For i As Integer = 0 To f1ErrorItemCantidad - 1
                                    af1Error(i).code = f1CompConsultarResponse.Errors(i).Code
                                    af1Error(i).msg = f1CompConsultarResponse.Errors(i).Msg
                                Next i
                            End If
                            ' Events follow the same pattern as errors. The counter comes from the
                            ' array length, af1Event is rebuilt without Preserve, and code and
                            ' message are copied position by position.
                            If f1CompConsultarResponse.Events Is Nothing Then
                                if1EventItemCantidad = 0
                                ReDim af1Event(f1EventItemCantidad - 1)
                                For i As Integer = 0 To f1EventItemCantidad - 1
                                    af1Event(i).code = f1CompConsultarResponse.Events(i).Code
                                    af1Event(i).msg = f1CompConsultarResponse.Events(i).Msg
                                Next i
                            Else
                                if1EventItemCantidad = f1CompConsultarResponse.Events.Length
                                ReDim af1Event(f1EventItemCantidad - 1)
                                For i As Integer = 0 To f1EventItemCantidad - 1
                                    af1Event(i).code = f1CompConsultarResponse.Events(i).Code
                                    af1Event(i).msg = f1CompConsultarResponse.Events(i).Msg
                                Next i

                            End If
                            ' An answer without ResultGet returns False and sets the record count
                            ' to 0. The F1Detalle* properties are not touched on this path, so
                            ' they keep whatever an earlier call left in them.
                            If f1CompConsultarResponse.ResultGet Is Nothing Then
                                iF1RespuetaCantidadReg = 0
                                bReturn = False
                            Else
                                'contadores de lotes
                                iF1RespuetaCantidadReg = 1
                                ' Only one voucher is queried, so the header count is 1. The
                                ' header point of sale and voucher type are taken from the answer
                                ' rather than from the arguments.
                                F1CabeceraPtoVta = f1CompConsultarResponse.ResultGet.PtoVta
                                F1CabeceraCbteTipo = f1CompConsultarResponse.ResultGet.CbteTipo
                                F1CabeceraCantReg = 1

                                ' Only the processing date and the result are filled from
                                ' ResultGet; strF1RespuestaReProceso stays empty on this path.
                                strF1RespuestaFchProceso = f1CompConsultarResponse.ResultGet.FchProceso
                                strF1RespuestaResultado = f1CompConsultarResponse.ResultGet.Resultado
                                Dim ResultGet As WSAFIPFE.f1AFIPTest.FECompConsResponse = f1CompConsultarResponse.ResultGet

                                ' aF1RespuestaDetalle is rebuilt from F1RespuestaCantidadReg. With
                                ' one record the upper bound is 0, and the fixed index i = 0 fills
                                ' that single entry.
                                ReDim aF1RespuestaDetalle(F1RespuestaCantidadReg - 1)
                                Dim i As Integer = 0
                                ' CAE and CAEA are both cleared first, so only one of them ends up
                                ' holding CodAutorizacion, depending on EmisionTipo.
                                aF1RespuestaDetalle(i).CAE = ""
                                aF1RespuestaDetalle(i).CAEA = ""
                                aF1RespuestaDetalle(i).CodAutorizacion = ResultGet.CodAutorizacion
                                aF1RespuestaDetalle(i).EmisionTipo = ResultGet.EmisionTipo
                                ' Only the exact text "CAE" selects QR code type "E" and stores
                                ' the code in CAE. Any other EmisionTipo, such as "CAEA" or an
                                ' empty value, selects "A" and stores the code in CAEA.
                                If ResultGet.EmisionTipo = "CAE" Then
                                    F1Detalleqrtipocodigo = "E"
                                    aF1RespuestaDetalle(i).CAE = ResultGet.CodAutorizacion
                                Else
                                    F1Detalleqrtipocodigo = "A"
                                    aF1RespuestaDetalle(i).CAEA = ResultGet.CodAutorizacion
                                End If
                                ' The expiry date of the authorization code is taken from FchVto
                                ' and stored as CAEFchVto, whichever kind of code was issued.
                                aF1RespuestaDetalle(i).CAEFchVto = ResultGet.FchVto
                                aF1RespuestaDetalle(i).CbteDesde = ResultGet.CbteDesde
                                aF1RespuestaDetalle(i).CbteFch = ResultGet.CbteFch
                                aF1RespuestaDetalle(i).CbteHasta = ResultGet.CbteHasta
                                aF1RespuestaDetalle(i).concepto = ResultGet.Concepto
                                aF1RespuestaDetalle(i).DocNro = ResultGet.DocNro
                                aF1RespuestaDetalle(i).condicionivareceptor = ResultGet.CondicionIVAReceptorId
                                aF1RespuestaDetalle(i).CanMisMonExt = ResultGet.CanMisMonExt
                                aF1RespuestaDetalle(i).DocTipo = ResultGet.DocTipo
                                aF1RespuestaDetalle(i).Resultado = ResultGet.Resultado
                                'Observaciones
                                Dim xLimit2 As Integer = F1CabeceraCantReg - 1
                                Dim iUltimaObs As Integer
                                ' The observation count is stored on the detail entry even when
                                ' nothing is copied, and a Nothing list gives a count of 0.
                                If ResultGet.Observaciones Is Nothing Then
                                    aF1RespuestaDetalle(i).ObservacionItemCantidad = 0
                                Else

                                    aF1RespuestaDetalle(i).ObservacionItemCantidad = ResultGet.Observaciones.Length
                                    ' Because xLimit is 0, the Length < xLimit test is False for
                                    ' any array length. The copy branch therefore runs for every
                                    ' non-null observation list, including an empty one.
                                    If ResultGet.Observaciones.Length < xLimit Then
                                    Else
                                        ' The loop bound is read from
                                        ' F1RespuestaDetalleObservacionItemCantidad rather than
                                        ' from the array length assigned just above.
                                        iUltimaObs = F1RespuestaDetalleObservacionItemCantidad - 1
                                        For idx As Integer = 0 To F1RespuestaDetalleObservacionItemCantidad - 1
                                            ' Copying stops once F1LimiteLote entries are done.
                                            ' With a limit of 5 and 8 observations, indexes 0 to 4
                                            ' are copied, and at idx 5 the test 6 > 5 exits the
                                            ' loop.
                                            If idx + 1 > F1LimiteLote Then
                                                Exit For
                                            End If
                                            ' aF1RespuestaDetalleObs is not resized in this
                                            ' method, so its existing bounds must already cover
                                            ' row 0 and every column that is copied.
                                            aF1RespuestaDetalleObs(i, idx).code = ResultGet.Observaciones(idx).Code
                                            aF1RespuestaDetalleObs(i, idx).msg = ResultGet.Observaciones(idx).Msg
                                        Next
                                    End If
                                End If

                                'CbtesAsoc
                                indice = 0
                                ' Each optional list in ResultGet follows the same scheme. A
                                ' Nothing list gives a count of 0, otherwise the count is the
                                ' list's length, and items are visited only when that count is
                                ' above 0.
                                If ResultGet.CbtesAsoc Is Nothing Then
                                    F1DetalleCbtesAsocItemCantidad = 0
                                Else
                                    F1DetalleCbtesAsocItemCantidad = ResultGet.CbtesAsoc.Length

                                End If

                                If F1DetalleCbtesAsocItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleCbtesAsocItemCantidad
                                    ' Per-item values go through scalar properties, with
                                    ' IndiceItem set to the item's position before each group of
                                    ' assignments. After the loop, IndiceItem holds the last
                                    ' position, for example 2 for three associated vouchers.
                                    For i1 As Integer = 0 To F1DetalleCbtesAsocItemCantidad - 1
                                        Dim CbtesAsoc As WSAFIPFE.f1AFIPTest.CbteAsoc = ResultGet.CbtesAsoc(i1)
                                        IndiceItem = i1
                                        F1DetalleCbtesAsocNro = CbtesAsoc.Nro
                                        F1DetalleCbtesAsocPtoVta = CbtesAsoc.PtoVta
                                        F1DetalleCbtesAsocTipo = CbtesAsoc.Tipo
                                        F1DetalleCbtesAsocCUIT = CbtesAsoc.Cuit
                                    Next i1
                                End If


                                'PeriodoAsoc
                                F1DetallePeriodoAsocFchDesde = ""
                                F1DetallePeriodoAsocFchHasta = ""
                                ' The period dates are cleared just before this check, so a
                                ' voucher without PeriodoAsoc reports empty dates instead of the
                                ' values from an earlier call.
                                If ResultGet.PeriodoAsoc Is Nothing Then

                                Else
                                    F1DetallePeriodoAsocFchDesde = ResultGet.PeriodoAsoc.FchDesde
                                    F1DetallePeriodoAsocFchHasta = ResultGet.PeriodoAsoc.FchHasta
                                End If

                                'Iva---------------------------------------------------------------------------------------
                                If ResultGet.Iva Is Nothing Then
                                    F1DetalleIvaItemCantidad = 0
                                Else
                                    ' The number of VAT rates becomes F1DetalleIvaItemCantidad,
                                    ' which then bounds the loop; two rates, for example, are
                                    ' visited at indexes 0 and 1.
                                    F1DetalleIvaItemCantidad = ResultGet.Iva.Length
                                End If

                                If F1DetalleIvaItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleIvaItemCantidad
                                    ' For each rate, the base amount, rate id and amount are
                                    ' assigned while IndiceItem points at that rate's position.
                                    For i1 As Integer = 0 To F1DetalleIvaItemCantidad - 1
                                        Dim Iva As WSAFIPFE.f1AFIPTest.AlicIva = ResultGet.Iva(i1)
                                        IndiceItem = i1
                                        F1DetalleIvaBaseImp = Iva.BaseImp
                                        F1DetalleIvaId = Iva.Id
                                        F1DetalleIvaImporte = Iva.Importe
                                    Next i1
                                End If

                                'Compradores-------------------------------------------------------------------------------
                                If ResultGet.Compradores Is Nothing Then
                                    F1DetalleCompradorItemCantidad = 0
                                Else
                                    ' The buyer count comes from the Compradores length, with 0
                                    ' when the list is Nothing.
                                    F1DetalleCompradorItemCantidad = ResultGet.Compradores.Length
                                End If

                                If F1DetalleCompradorItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleCompradorItemCantidad
                                    For i1 As Integer = 0 To F1DetalleCompradorItemCantidad - 1
                                        Dim Comprador As WSAFIPFE.f1AFIPTest.Comprador = ResultGet.Compradores(i1)
                                        IndiceItem = i1
                                        ' Buyer DocNro is converted to text before it is assigned,
                                        ' while the document type and percentage are assigned as
                                        ' returned.
                                        F1DetalleCompradorDocNro = Comprador.DocNro.ToString
                                        F1DetalleCompradorDocTipo = Comprador.DocTipo
                                        F1DetalleCompradorPorcentaje = Comprador.Porcentaje
                                    Next i1
                                End If

                                'Opcionales -------------------------------------------------------------------------------
                                If ResultGet.Opcionales Is Nothing Then
                                    F1DetalleOpcionalItemCantidad = 0
                                Else
                                    ' Optional fields are counted the same way; each one
                                    ' contributes only an id and a value.
                                    F1DetalleOpcionalItemCantidad = ResultGet.Opcionales.Length
                                End If

                                If F1DetalleOpcionalItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleOpcionalItemCantidad
                                    ' Each optional entry's Id and Valor are assigned with
                                    ' IndiceItem set to its position.
                                    For i1 As Integer = 0 To F1DetalleOpcionalItemCantidad - 1
                                        Dim Opcional As WSAFIPFE.f1AFIPTest.Opcional = ResultGet.Opcionales(i1)
                                        IndiceItem = i1
                                        F1DetalleOpcionalId = Opcional.Id
                                        F1DetalleOpcionalValor = Opcional.Valor
                                    Next i1
                                End If


                                'Tributos------------------------------------------------------------------------------------
                                If ResultGet.Tributos Is Nothing Then
                                    F1DetalleTributoItemCantidad = 0
                                Else
                                    ' Taxes are counted from the Tributos length, with 0 when the
                                    ' list is Nothing.
                                    F1DetalleTributoItemCantidad = ResultGet.Tributos.Length
                                End If


                                If F1DetalleTributoItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleTributoItemCantidad
                                    ' Five values are assigned per tax: rate, base amount,
                                    ' description, id and amount. A single tax leaves IndiceItem
                                    ' at 0 after the loop.
                                    For i1 As Integer = 0 To F1DetalleTributoItemCantidad - 1
                                        Dim Tributo As WSAFIPFE.f1AFIPTest.Tributo = ResultGet.Tributos(i1)
                                        IndiceItem = i1
                                        F1DetalleTributoAlic = Tributo.Alic
                                        F1DetalleTributoBaseImp = Tributo.BaseImp
                                        F1DetalleTributoDesc = Tributo.Desc
                                        F1DetalleTributoId = Tributo.Id
                                        F1DetalleTributoImporte = Tributo.Importe
                                    Next i1
                                End If

                                'Actividades------------------------------------------------------------------------------------
                                If ResultGet.Actividades Is Nothing Then
                                    F1DetalleActividadItemCantidad = 0
                                Else
                                    ' Activities are counted from the Actividades length, with 0
                                    ' when the list is Nothing.
                                    F1DetalleActividadItemCantidad = ResultGet.Actividades.Length
                                End If

                                If F1DetalleActividadItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleActividadItemCantidad
                                    For i1 As Integer = 0 To F1DetalleActividadItemCantidad - 1
                                        Dim Actividad As WSAFIPFE.f1AFIPTest.Actividad = ResultGet.Actividades(i1)
                                        IndiceItem = i1
                                        ' In this branch the activity Id is assigned as returned,
                                        ' while the non-test branch converts it with ToString
                                        ' first.
                                        f1DetalleActividadId = Actividad.Id
                                    Next i1
                                End If

                                ' Header values are copied after all lists, taken directly from
                                ' ResultGet. Amounts, dates and the currency rate keep the types
                                ' the response uses, so any conversion happens in the receiving
                                ' properties.
                                F1DetalleConcepto = ResultGet.Concepto
                                F1DetalleDocNro = ResultGet.DocNro
                                F1DetalleDocTipo = ResultGet.DocTipo
                                F1DetalleCbteFch = ResultGet.CbteFch
                                F1DetalleFchServDesde = ResultGet.FchServDesde
                                F1DetalleFchServHasta = ResultGet.FchServHasta
                                F1DetalleFchVtoPago = ResultGet.FchVtoPago
                                F1DetalleImpIva = ResultGet.ImpIVA
                                F1DetalleImpNeto = ResultGet.ImpNeto
                                F1DetalleImpOpEx = ResultGet.ImpOpEx
                                F1DetalleImpTotal = ResultGet.ImpTotal
                                F1DetalleImpTotalConc = ResultGet.ImpTotConc
                                F1DetalleImpTrib = ResultGet.ImpTrib
                                F1DetalleMonCotiz = ResultGet.MonCotiz
                                F1DetalleMonId = ResultGet.MonId


                                ' The voucher range is stored both on the detail entry above and
                                ' in these header properties.
                                F1DetalleCbteDesde = ResultGet.CbteDesde
                                F1DetalleCbteHasta = ResultGet.CbteHasta
                                ' The QR settings captured at the start are written back just
                                ' before generation, so f1qrGenerar runs with the values that were
                                ' read when the call began.
                                F1DetalleQRArchivo = strDetalleQR
                                f1detalleqrresolucion = iDetalleQRresolucion
                                f1detalleqrtolerancia = iDetalleQRtolerancia
                                f1detalleqrformato = iDetalleQRformato
                                ' f1Indice is zeroed again, matching the index 0 passed to
                                ' f1qrGenerar.
                                f1Indice = 0
                                ' A QR image is produced only when a QR file path is set. With an
                                ' empty path, the query still succeeds without one.
                                If F1DetalleQRArchivo <> "" Then
                                    f1qrGenerar(0)
                                End If
                                ' This line and its twin in the other branch are the only places
                                ' where a call ends with True.
                                bReturn = True
                            End If
                        End If
                    End If
                    ' When nothing set a message, including after a successful query,
                    ' strUltimoMensajeError is filled from f1ErrorMsg1. An existing message, such
                    ' as the connection text, is kept.
                    If strUltimoMensajeError.Trim = "" Then

                        strUltimoMensajeError = f1ErrorMsg1
                    End If
                End If
            Else
                ' Error 15 is reported without building a request or contacting the service.
                bReturn = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else
            ' The non-test mode repeats the Test-mode steps one for one with the same proxy types.
            ' Comments below cover what differs or add detail.
            If f1TicketValido = True Then
                'Se define el ticket de acceso-----------------------------------------------------------------------------
                Dim f1AuthRequest As New WSAFIPFE.f1AFIPTest.FEAuthRequest
                ' The auth header is filled the same way, and a failure again gives error 20 and
                ' skips the request.
                Try
                    f1AuthRequest.Cuit = cuit
                    f1AuthRequest.Token = f1token
                    f1AuthRequest.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    bReturn = False
                End Try

                If bReturn = True Then
                    'Define el comprobante del tipo WSAFIPFE-----------------------------------------------------------------------
                    Dim f1CompConsultaReq As New WSAFIPFE.f1AFIPTest.FECompConsultaReq
                    Dim iTotalObs As Integer = 0

                    f1CompConsultaReq.CbteNro = iCbteNro
                    f1CompConsultaReq.CbteTipo = iCbteTipo
                    f1CompConsultaReq.PtoVta = iPtoVta
                    'Creamos el servicio
                    Dim service As New WSAFIPFE.f1AFIPTest.Service
                    ' The proxy rule is the same as in Test mode: a proxy is attached only when a
                    ' proxy user name is configured.
                    If ProxyUserName = "" Then
                    Else
                        service.Proxy = proxydatos()
                    End If
                    ' Only this branch sets the endpoint, so the request goes wherever
                    ' f1DireccionServicioURL points, and that property must hold a usable address
                    ' before the call.
                    service.Url = f1DireccionServicioURL
                    Dim f1CompConsultarResponse As WSAFIPFE.f1AFIPTest.FECompConsultaResponse

                    ' StreamWriter opened on a path replaces any existing file of that name, so
                    ' each call leaves only the latest request in ArchivoXMLEnviado.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim Serializer As System.Xml.Serialization.XmlSerializer
                            Dim myWriter As System.IO.StreamWriter
                            Serializer = New  _
                              System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FECompConsultaReq))
                            myWriter = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            Serializer.Serialize(myWriter, f1CompConsultaReq)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If

                    Try
                        ' Error 99 and its message replace whatever was set before. bReturn is not
                        ' changed here; the Nothing response decides the result further down.
                        f1CompConsultarResponse = service.FECompConsultar(f1AuthRequest, f1CompConsultaReq)
                    Catch ex As Exception
                        f1CompConsultarResponse = Nothing
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión, ver timeout:https://ayuda.example/wsfev1/fallos-conexion "
                    End Try

                    ' The response file is likewise replaced on every call, and a failed write
                    ' leaves only its message in strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim Serializer As System.Xml.Serialization.XmlSerializer
                            Dim myWriter As System.IO.StreamWriter
                            Serializer = New  _
                              System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FECompConsultaResponse))
                            myWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            Serializer.Serialize(myWriter, f1CompConsultarResponse)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try


                    End If

                    indice = 0
                    IndiceItem = 0

                    ' As in Test mode, a Nothing response ends the query with False and leaves the
                    ' detail properties untouched.
                    If f1CompConsultarResponse Is Nothing Then

                        bReturn = False
                    Else
                        If f1CompConsultarResponse Is Nothing Then
                            iF1RespuetaCantidadReg = 0
                            strF1RespuestaFchProceso = ""
                            strF1RespuestaReProceso = ""
                            strF1RespuestaResultado = ""

                            bReturn = False
                        Else

                            ' Errors are stored whether or not ResultGet is present. An empty list
                            ' gives an upper bound of -1, an empty array and no loop passes.
                            If f1CompConsultarResponse.Errors Is Nothing Then
                                if1ErrorItemCantidad = 0
                                ReDim af1Error(f1ErrorItemCantidad - 1)
                                For i As Integer = 0 To f1ErrorItemCantidad - 1
                                    af1Error(i).code = f1CompConsultarResponse.Errors(i).Code
                                    af1Error(i).msg = f1CompConsultarResponse.Errors(i).Msg
                                Next i
                            Else
                                ' The error counter takes the Errors length; two errors, for
                                ' example, fill af1Error at indexes 0 and 1.
                                if1ErrorItemCantidad = f1CompConsultarResponse.Errors.Length
                                ReDim af1Error(f1ErrorItemCantidad - 1)
                                For i As Integer = 0 To f1ErrorItemCantidad - 1
                                    af1Error(i).code = f1CompConsultarResponse.Errors(i).Code
                                    af1Error(i).msg = f1CompConsultarResponse.Errors(i).Msg
                                Next i
                            End If
                            ' Events are handled exactly like errors, and their counter is zeroed
                            ' when the answer has none.
                            If f1CompConsultarResponse.Events Is Nothing Then
                                if1EventItemCantidad = 0
                                ReDim af1Event(f1EventItemCantidad - 1)
                                For i As Integer = 0 To f1EventItemCantidad - 1
                                    af1Event(i).code = f1CompConsultarResponse.Events(i).Code
                                    af1Event(i).msg = f1CompConsultarResponse.Events(i).Msg
                                Next i
                            Else
                                if1EventItemCantidad = f1CompConsultarResponse.Events.Length
                                ReDim af1Event(f1EventItemCantidad - 1)
                                For i As Integer = 0 To f1EventItemCantidad - 1
                                    af1Event(i).code = f1CompConsultarResponse.Events(i).Code
                                    af1Event(i).msg = f1CompConsultarResponse.Events(i).Msg
                                Next i

                            End If
                            ' A missing ResultGet gives False with the record count at 0, while
                            ' errors and events remain loaded.
                            If f1CompConsultarResponse.ResultGet Is Nothing Then
                                iF1RespuetaCantidadReg = 0
                                bReturn = False
                            Else
                                'contadores de lotes
                                iF1RespuetaCantidadReg = 1
                                ' The header point of sale and type are taken from the answer, and
                                ' the header count is fixed at 1 for this single-voucher query.
                                F1CabeceraPtoVta = f1CompConsultarResponse.ResultGet.PtoVta
                                F1CabeceraCbteTipo = f1CompConsultarResponse.ResultGet.CbteTipo
                                F1CabeceraCantReg = 1

                                strF1RespuestaFchProceso = f1CompConsultarResponse.ResultGet.FchProceso
                                strF1RespuestaResultado = f1CompConsultarResponse.ResultGet.Resultado
                                Dim ResultGet As WSAFIPFE.f1AFIPTest.FECompConsResponse = f1CompConsultarResponse.ResultGet

                                ' The detail array is rebuilt without Preserve, so only the entry
                                ' filled below survives from this call.
                                ReDim aF1RespuestaDetalle(F1RespuestaCantidadReg - 1)
                                Dim i As Integer = 0
                                aF1RespuestaDetalle(i).CAE = ""
                                aF1RespuestaDetalle(i).CAEA = ""
                                aF1RespuestaDetalle(i).CodAutorizacion = ResultGet.CodAutorizacion
                                aF1RespuestaDetalle(i).EmisionTipo = ResultGet.EmisionTipo
                                ' "CAE" gives QR type "E" with the code in CAE; any other emission
                                ' type gives "A" with the code in CAEA.
                                If ResultGet.EmisionTipo = "CAE" Then
                                    F1Detalleqrtipocodigo = "E"
                                    aF1RespuestaDetalle(i).CAE = ResultGet.CodAutorizacion
                                Else
                                    F1Detalleqrtipocodigo = "A"
                                    aF1RespuestaDetalle(i).CAEA = ResultGet.CodAutorizacion
                                End If
                                aF1RespuestaDetalle(i).CAEFchVto = ResultGet.FchVto
                                aF1RespuestaDetalle(i).CbteDesde = ResultGet.CbteDesde
                                aF1RespuestaDetalle(i).CbteFch = ResultGet.CbteFch
                                aF1RespuestaDetalle(i).CbteHasta = ResultGet.CbteHasta
                                aF1RespuestaDetalle(i).concepto = ResultGet.Concepto
                                aF1RespuestaDetalle(i).DocNro = ResultGet.DocNro
                                aF1RespuestaDetalle(i).condicionivareceptor = ResultGet.CondicionIVAReceptorId
                                aF1RespuestaDetalle(i).CanMisMonExt = ResultGet.CanMisMonExt
                                aF1RespuestaDetalle(i).DocTipo = ResultGet.DocTipo
                                aF1RespuestaDetalle(i).Resultado = ResultGet.Resultado
                                'Observaciones
                                Dim xLimit2 As Integer = F1CabeceraCantReg - 1
                                Dim iUltimaObs As Integer
                                If ResultGet.Observaciones Is Nothing Then
                                    aF1RespuestaDetalle(i).ObservacionItemCantidad = 0
                                Else

                                    aF1RespuestaDetalle(i).ObservacionItemCantidad = ResultGet.Observaciones.Length
                                    ' With xLimit at 0, this test never takes the empty branch, so
                                    ' any non-null list reaches the copy loop.
                                    If ResultGet.Observaciones.Length < xLimit Then
                                    Else
                                        iUltimaObs = F1RespuestaDetalleObservacionItemCantidad - 1
                                        For idx As Integer = 0 To F1RespuestaDetalleObservacionItemCantidad - 1
                                            ' The F1LimiteLote cap applies here too. With a limit
                                            ' of 3 and 4 observations, indexes 0 to 2 are copied
                                            ' and the loop exits at idx 3.
                                            If idx + 1 > F1LimiteLote Then
                                                Exit For
                                            End If
                                            aF1RespuestaDetalleObs(i, idx).code = ResultGet.Observaciones(idx).Code
                                            aF1RespuestaDetalleObs(i, idx).msg = ResultGet.Observaciones(idx).Msg
                                        Next
                                    End If
                                End If

                                'CbtesAsoc
                                indice = 0
                                ' The associated-voucher count is 0 for a Nothing list and the
                                ' list length otherwise.
                                If ResultGet.CbtesAsoc Is Nothing Then
                                    F1DetalleCbtesAsocItemCantidad = 0
                                Else
                                    F1DetalleCbtesAsocItemCantidad = ResultGet.CbtesAsoc.Length

                                End If

                                If F1DetalleCbtesAsocItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleCbtesAsocItemCantidad
                                    ' Number, point of sale, type and CUIT of each associated
                                    ' voucher are assigned with IndiceItem at its position.
                                    For i1 As Integer = 0 To F1DetalleCbtesAsocItemCantidad - 1
                                        Dim CbtesAsoc As WSAFIPFE.f1AFIPTest.CbteAsoc = ResultGet.CbtesAsoc(i1)
                                        IndiceItem = i1
                                        F1DetalleCbtesAsocNro = CbtesAsoc.Nro
                                        F1DetalleCbtesAsocPtoVta = CbtesAsoc.PtoVta
                                        F1DetalleCbtesAsocTipo = CbtesAsoc.Tipo
                                        F1DetalleCbtesAsocCUIT = CbtesAsoc.Cuit
                                    Next i1
                                End If


                                'PeriodoAsoc
                                F1DetallePeriodoAsocFchDesde = ""
                                F1DetallePeriodoAsocFchHasta = ""
                                ' The period dates were just cleared, so they stay empty when the
                                ' answer has no PeriodoAsoc.
                                If ResultGet.PeriodoAsoc Is Nothing Then

                                Else
                                    F1DetallePeriodoAsocFchDesde = ResultGet.PeriodoAsoc.FchDesde
                                    F1DetallePeriodoAsocFchHasta = ResultGet.PeriodoAsoc.FchHasta
                                End If

                                'Iva---------------------------------------------------------------------------------------
                                If ResultGet.Iva Is Nothing Then
                                    F1DetalleIvaItemCantidad = 0
                                Else
                                    ' The VAT count comes from the Iva length and bounds the loop
                                    ' that follows.
                                    F1DetalleIvaItemCantidad = ResultGet.Iva.Length
                                End If

                                If F1DetalleIvaItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleIvaItemCantidad
                                    For i1 As Integer = 0 To F1DetalleIvaItemCantidad - 1
                                        Dim Iva As WSAFIPFE.f1AFIPTest.AlicIva = ResultGet.Iva(i1)
                                        IndiceItem = i1
                                        F1DetalleIvaBaseImp = Iva.BaseImp
                                        F1DetalleIvaId = Iva.Id
                                        F1DetalleIvaImporte = Iva.Importe
                                    Next i1
                                End If

                                'Compradores-------------------------------------------------------------------------------
                                If ResultGet.Compradores Is Nothing Then
                                    F1DetalleCompradorItemCantidad = 0
                                Else
                                    ' The buyer count comes from the Compradores length; DocNro is
                                    ' again converted to text inside the loop.
                                    F1DetalleCompradorItemCantidad = ResultGet.Compradores.Length
                                End If

                                If F1DetalleCompradorItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleCompradorItemCantidad
                                    For i1 As Integer = 0 To F1DetalleCompradorItemCantidad - 1
                                        Dim Comprador As WSAFIPFE.f1AFIPTest.Comprador = ResultGet.Compradores(i1)
                                        IndiceItem = i1
                                        F1DetalleCompradorDocNro = Comprador.DocNro.ToString
                                        F1DetalleCompradorDocTipo = Comprador.DocTipo
                                        F1DetalleCompradorPorcentaje = Comprador.Porcentaje
                                    Next i1
                                End If

                                'Opcionales -------------------------------------------------------------------------------
                                If ResultGet.Opcionales Is Nothing Then
                                    F1DetalleOpcionalItemCantidad = 0
                                Else
                                    ' The optional-field count comes from the Opcionales length,
                                    ' and each entry assigns an id and a value.
                                    F1DetalleOpcionalItemCantidad = ResultGet.Opcionales.Length
                                End If

                                If F1DetalleOpcionalItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleOpcionalItemCantidad
                                    For i1 As Integer = 0 To F1DetalleOpcionalItemCantidad - 1
                                        Dim Opcional As WSAFIPFE.f1AFIPTest.Opcional = ResultGet.Opcionales(i1)
                                        IndiceItem = i1
                                        F1DetalleOpcionalId = Opcional.Id
                                        F1DetalleOpcionalValor = Opcional.Valor
                                    Next i1
                                End If


                                'Tributos------------------------------------------------------------------------------------
                                If ResultGet.Tributos Is Nothing Then
                                    F1DetalleTributoItemCantidad = 0
                                Else
                                    ' The tax count comes from the Tributos length, and each tax
                                    ' assigns five values in turn.
                                    F1DetalleTributoItemCantidad = ResultGet.Tributos.Length
                                End If


                                If F1DetalleTributoItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleTributoItemCantidad
                                    For i1 As Integer = 0 To F1DetalleTributoItemCantidad - 1
                                        Dim Tributo As WSAFIPFE.f1AFIPTest.Tributo = ResultGet.Tributos(i1)
                                        IndiceItem = i1
                                        F1DetalleTributoAlic = Tributo.Alic
                                        F1DetalleTributoBaseImp = Tributo.BaseImp
                                        F1DetalleTributoDesc = Tributo.Desc
                                        F1DetalleTributoId = Tributo.Id
                                        F1DetalleTributoImporte = Tributo.Importe
                                    Next i1
                                End If

                                'Actividades------------------------------------------------------------------------------------
                                If ResultGet.Actividades Is Nothing Then
                                    F1DetalleActividadItemCantidad = 0
                                Else
                                    ' The activity count comes from the Actividades length, with 0
                                    ' when the list is Nothing.
                                    F1DetalleActividadItemCantidad = ResultGet.Actividades.Length
                                End If

                                If F1DetalleActividadItemCantidad = 0 Then
                                Else
                                    iTotalObs = F1DetalleActividadItemCantidad
                                    For i1 As Integer = 0 To F1DetalleActividadItemCantidad - 1
                                        Dim Actividad As WSAFIPFE.f1AFIPTest.Actividad = ResultGet.Actividades(i1)
                                        IndiceItem = i1
                                        ' Here the activity Id is converted with ToString, unlike
                                        ' the Test branch, which assigns it as returned.
                                        F1DetalleActividadId = Actividad.Id.ToString
                                    Next i1
                                End If

                                ' Header values are copied from ResultGet after the lists, as in
                                ' Test mode.
                                F1DetalleConcepto = ResultGet.Concepto
                                F1DetalleDocNro = ResultGet.DocNro
                                F1DetalleDocTipo = ResultGet.DocTipo
                                F1DetalleCbteFch = ResultGet.CbteFch
                                F1DetalleFchServDesde = ResultGet.FchServDesde
                                F1DetalleFchServHasta = ResultGet.FchServHasta
                                F1DetalleFchVtoPago = ResultGet.FchVtoPago
                                F1DetalleImpIva = ResultGet.ImpIVA
                                F1DetalleImpNeto = ResultGet.ImpNeto
                                F1DetalleImpOpEx = ResultGet.ImpOpEx
                                F1DetalleImpTotal = ResultGet.ImpTotal
                                F1DetalleImpTotalConc = ResultGet.ImpTotConc
                                F1DetalleImpTrib = ResultGet.ImpTrib
                                F1DetalleMonCotiz = ResultGet.MonCotiz
                                F1DetalleMonId = ResultGet.MonId


                                F1DetalleCbteDesde = ResultGet.CbteDesde
                                F1DetalleCbteHasta = ResultGet.CbteHasta
                                ' The QR settings read at the start are restored before
                                ' generation, so the QR uses the caller's settings from the start
                                ' of the call.
                                F1DetalleQRArchivo = strDetalleQR
                                f1detalleqrresolucion = iDetalleQRresolucion
                                f1detalleqrtolerancia = iDetalleQRtolerancia
                                f1detalleqrformato = iDetalleQRformato
                                f1Indice = 0
                                ' The QR image is generated only for index 0 and only when a file
                                ' path was set.
                                If F1DetalleQRArchivo <> "" Then
                                    f1qrGenerar(0)
                                End If
                                bReturn = True
                            End If
                        End If
                    End If
                    ' A message left empty is filled from f1ErrorMsg1, on success as well as on
                    ' failure.
                    If strUltimoMensajeError.Trim = "" Then

                        strUltimoMensajeError = f1ErrorMsg1
                    End If
                End If
            Else
                ' An invalid ticket is reported as error 15 without any network call.
                bReturn = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If
        ' bReturn carries the outcome of whichever branch ran, and the error number, message and
        ' arrays stay set for the caller to read.
        Return bReturn
    End Function

End Class
