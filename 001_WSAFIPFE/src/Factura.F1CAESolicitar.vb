' Asks the electronic-invoicing web service for CAE authorisation codes for one or more invoice
' records and stores the reply on this Factura object. The first check is whether the object is in
' test mode or is fiscal with a valid ticket and CAE licence. The matching branch then builds one
' header plus one detail per record, reading the F1Detalle values for each record in turn. It
' optionally writes the request and reply as XML files, calls FECAESolicitar, and copies the reply
' header, errors, events, per-record results and observations into the object's response fields.
' If a QR file is configured, it generates one QR per returned record.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml.Serialization
Partial Public Class Factura
    ''' <summary>
    ''' Returns True only when authentication data was set, the call returned a reply with a detail
    ''' list, and every returned record has a CAE that is neither empty nor "NULL". Errors or events
    ''' in the reply are stored but do not by themselves make the result False.
    ''' </summary>
    Public Function F1CAESolicitar() As Boolean
        'obtiene el cae para varios registros
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0
        Dim i As Integer
        Dim s As Integer
        Dim res As Boolean
        Dim h As Integer
        Dim obsMax As Integer
        ' res starts True and is only ever set to False from here on, so any single failure below
        ' decides the final result.
        res = True
        ' h is the record count from the header and sizes the detail array. With h = 3 the array
        ' ad gets slots 0 to 2.
        h = F1CabeceraCantReg
        ' Clearing the error number and message lets the end of each branch tell whether this call
        ' produced a message, and fall back to f1ErrorMsg1 when it did not.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strPermsg = ""
        iF1RespuetaCantidadReg = 0
        strF1RespuestaFchProceso = ""
        strF1RespuestaReProceso = ""
        strF1RespuestaResultado = ""
        iF1RespuetaCantidadReg = 0
        strArchivoQRError = ""
        ' Batch requests (more than one record) in fiscal mode need LicenciaLote. Without it the
        ' method fails with code 989 before any network call. For example, h = 2 with LicenciaLote
        ' False returns False at once.
        If Modo = modoFiscal.Fiscal And h > 1 And LicenciaLote = False Then
            iUltimoNumeroError = 989
            strUltimoMensajeError = "Licencia inválida para el modo lote"
            Return False
        End If
        ' Test-mode branch. Unlike the fiscal branch below, it never assigns s1.Url, so the
        ' service proxy keeps its built-in address.
        If Modo = modoFiscal.Test Then
            ' A valid access ticket is required. Without one, the Else at the end of this branch
            ' sets error 15.
            If f1TicketValido Then

                Dim fea As New f1AFIPTest.FEAuthRequest
                ' The token, sign and CUIT are copied into the authentication header. Any
                ' exception here is recorded as error 20 and skips the whole request.
                Try
                    fea.Cuit = cuit
                    fea.Token = f1token
                    fea.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    res = False
                End Try
                If res Then
                    Dim r As f1AFIPTest.FECAEResponse = Nothing
                    Dim c As New f1AFIPTest.FECAERequest
                    Dim ch As New f1AFIPTest.FECAECabRequest
                    ' ad holds one detail per record and is indexed by the loop counter i, from 0
                    ' to h - 1.
                    Dim ad(h - 1) As f1AFIPTest.FECAEDetRequest  'detalle de la factura
                    ' These item arrays are declared once with one slot and rebuilt for each
                    ' record. ReDim without Preserve allocates a fresh array, so the array already
                    ' stored in the previous record's detail is not overwritten.
                    Dim cbma(0) As f1AFIPTest.CbteAsoc
                    Dim ai(0) As f1AFIPTest.AlicIva
                    Dim o(0) As f1AFIPTest.Opcional
                    Dim t(0) As f1AFIPTest.Tributo
                    Dim cp(0) As f1AFIPTest.Comprador

                    Dim a(0) As f1AFIPTest.Actividad
                    ' The header (record count, voucher type, point of sale) is built once and
                    ' shared by all details in the request.
                    ch.CantReg = F1CabeceraCantReg
                    ch.CbteTipo = F1CabeceraCbteTipo
                    ch.PtoVta = F1CabeceraPtoVta

                    ' Each pass builds one detail. The F1Detalle values read in the pass are read
                    ' after f1Indice has been set to i.
                    For i = 0 To h - 1
                        f1Indice = i
                        Dim d As New f1AFIPTest.FECAEDetRequest  'detalle de la factura
                        d.CbteDesde = F1DetalleCbteDesde
                        d.CbteHasta = F1DetalleCbteHasta

                        ' This QR code type is set to "E" for every record, whatever that record
                        ' contains.
                        F1Detalleqrtipocodigo = "E"
                        ' When there are no associated vouchers, the property is left Nothing.
                        ' Otherwise a new array of exactly that many items is built. With 2 items,
                        ' cbma gets slots 0 and 1.
                        If F1DetalleCbtesAsocItemCantidad = 0 Then
                            cbma = Nothing
                        Else
                            Dim q As Integer
                            q = F1DetalleCbtesAsocItemCantidad
                            ReDim cbma(q - 1)
                            For s = 0 To F1DetalleCbtesAsocItemCantidad - 1
                                Dim cb As New f1AFIPTest.CbteAsoc
                                ' IndiceItem is set to s before the item values are read, so each
                                ' read of the F1DetalleCbtesAsoc values happens with the current
                                ' item index in place.
                                IndiceItem = s
                                cb.Nro = F1DetalleCbtesAsocNro
                                cb.PtoVta = F1DetalleCbtesAsocPtoVta
                                cb.Tipo = F1DetalleCbtesAsocTipo
                                cb.Cuit = F1DetalleCbtesAsocCUIT
                                cb.CbteFch = F1DetalleCbtesAsocCbteFch

                                cbma(s) = cb
                            Next
                        End If
                        d.CbtesAsoc = cbma
                        ' VAT rates follow the same pattern: Nothing when the count is zero,
                        ' otherwise a new array filled item by item with IndiceItem = s.
                        If F1DetalleIvaItemCantidad = 0 Then
                            ai = Nothing
                        Else
                            Dim q As Integer
                            q = F1DetalleIvaItemCantidad
                            ReDim ai(q - 1)
                            For s = 0 To F1DetalleIvaItemCantidad - 1
                                Dim cb As New f1AFIPTest.AlicIva
                                IndiceItem = s
                                cb.BaseImp = F1DetalleIvaBaseImp
                                cb.Id = F1DetalleIvaId
                                cb.Importe = F1DetalleIvaImporte

                                ai(s) = cb
                            Next

                        End If
                        d.Iva = ai

                        ' Buyers are assigned to d only inside the Else. Because d is new on every
                        ' pass, Compradores stays Nothing for a record without buyers.
                        If F1DetalleCompradorItemCantidad = 0 Then
                            cp = Nothing
                        Else
                            Dim q As Integer
                            q = F1DetalleCompradorItemCantidad
                            ReDim cp(q - 1)
                            For s = 0 To F1DetalleCompradorItemCantidad - 1
                                Dim cb As New f1AFIPTest.Comprador
                                IndiceItem = s
                                cb.DocNro = F1DetalleCompradorDocNro
                                cb.DocTipo = F1DetalleCompradorDocTipo
                                cb.Porcentaje = F1DetalleCompradorPorcentaje

                                cp(s) = cb
                            Next
                            d.Compradores = cp
                        End If

                        ' Activities follow the same pattern, one Actividad per item with only its
                        ' Id filled.
                        If F1DetalleActividadItemCantidad = 0 Then
                            a = Nothing
                        Else
                            Dim q As Integer
                            q = F1DetalleActividadItemCantidad
                            ReDim a(q - 1)
                            For s = 0 To F1DetalleActividadItemCantidad - 1
                                Dim o1 As New f1AFIPTest.Actividad
                                IndiceItem = s
                                o1.Id = F1DetalleActividadId

                                a(s) = o1
                            Next
                        End If
                        d.Actividades = a

                        ' Optional data items carry an Id and a Valor, read with IndiceItem set to
                        ' each item in turn.
                        If F1DetalleOpcionalItemCantidad = 0 Then
                            o = Nothing
                        Else
                            Dim q As Integer
                            q = F1DetalleOpcionalItemCantidad
                            ReDim o(q - 1)
                            For s = 0 To F1DetalleOpcionalItemCantidad - 1
                                Dim o1 As New f1AFIPTest.Opcional
                                IndiceItem = s
                                o1.Id = F1DetalleOpcionalId
                                o1.Valor = F1DetalleOpcionalValor

                                o(s) = o1
                            Next
                        End If
                        d.Opcionales = o

                        ' Each tax item copies rate, taxable base, description, Id and amount.
                        ' When the count is zero, the detail's Tributos is Nothing.
                        If F1DetalleTributoItemCantidad = 0 Then
                            t = Nothing
                        Else
                            Dim q As Integer
                            q = F1DetalleTributoItemCantidad
                            ReDim t(q - 1)
                            For s = 0 To F1DetalleTributoItemCantidad - 1
                                Dim o1 As New f1AFIPTest.Tributo
                                IndiceItem = s
                                o1.Alic = F1DetalleTributoAlic
                                o1.BaseImp = F1DetalleTributoBaseImp
                                o1.Desc = F1DetalleTributoDesc
                                o1.Id = F1DetalleTributoId
                                o1.Importe = F1DetalleTributoImporte

                                t(s) = o1
                            Next
                        End If
                        d.Tributos = t

                        d.Concepto = F1DetalleConcepto

                        ' An empty document number is sent as 0. Any other text is converted
                        ' implicitly, and no Try surrounds this assignment, so a conversion
                        ' failure leaves the method as an exception.
                        If F1DetalleDocNro = "" Then
                            d.DocNro = 0
                        Else
                            d.DocNro = F1DetalleDocNro
                        End If
                        d.CondicionIVAReceptorId = F1DetalleCondicionIvaReceptor

                        d.CanMisMonExt = F1DetalleCanMisMonExt
                        d.Concepto = F1DetalleConcepto

                        d.DocTipo = F1DetalleDocTipo
                        d.CbteFch = F1DetalleCbteFch

                        d.FchServDesde = F1DetalleFchServDesde
                        d.FchServHasta = F1DetalleFchServHasta

                        d.FchVtoPago = F1DetalleFchVtoPago
                        d.ImpIVA = F1DetalleImpIva
                        d.ImpNeto = F1DetalleImpNeto
                        d.ImpOpEx = F1DetalleImpOpEx
                        d.ImpTotal = F1DetalleImpTotal
                        d.ImpTotConc = F1DetalleImpTotalConc
                        d.ImpTrib = F1DetalleImpTrib
                        d.MonCotiz = F1DetalleMonCotiz
                        ' XmlSerializer emits MonCotiz only when MonCotizSpecified is True, so an
                        ' exchange rate of 0 leaves the element out of the request.
                        If F1DetalleMonCotiz = 0 Then
                            d.MonCotizSpecified = False
                        Else
                            d.MonCotizSpecified = True
                        End If


                        d.MonId = F1DetalleMonId

                        ' PeriodoAsoc is created when FchDesde or FchHasta is given.
                        If F1DetallePeriodoAsocFchDesde = "" Then
                        Else
                            d.PeriodoAsoc = New f1AFIPTest.Periodo
                            d.PeriodoAsoc.FchDesde = F1DetallePeriodoAsocFchDesde
                        End If
                        If F1DetallePeriodoAsocFchHasta = "" Then
                        Else
                            If d.PeriodoAsoc Is Nothing Then d.PeriodoAsoc = New f1AFIPTest.Periodo
                            d.PeriodoAsoc.FchHasta = F1DetallePeriodoAsocFchHasta

                        End If

                        ' The finished detail goes into the slot for record i.
                        ad(i) = d
                    Next
                    c.FeCabReq = ch

                    c.FeDetReq = ad

                    ' A proxy is attached only when a proxy user name is configured. Otherwise the
                    ' service uses its default connection settings.
                    Dim s1 As New f1AFIPTest.Service


                    If ProxyUserName = "" Then

                    Else
                        s1.Proxy = proxydatos()
                    End If


                    ' When a file path is given, the request is written as XML before it is sent.
                    ' A failure to write only fills strArchivoXMLError and does not stop the
                    ' request.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x1 As New XmlSerializer(GetType(f1AFIPTest.FECAERequest))
                            Dim writer1 As New StreamWriter(ArchivoXMLEnviado)

                            x1.Serialize(writer1, c)
                            writer1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If


                    ' A TimeOut of 0 keeps the service's default timeout.
                    If Me.TimeOut <> 0 Then
                        s1.Timeout = TimeOut
                    End If


                    ' Any exception from the call, such as a network failure, leaves r as Nothing
                    ' and sets error 99 with the exception text appended to the message.
                    Try
                        r = s1.FECAESolicitar(fea, c)
                    Catch ex As Exception
                        r = Nothing
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión, ver reproceso:https://docs.example/documentacion-wsfev1/wsfev1/wsfev1-fallos-conexion " & ex.Message
                    End Try

                    ' The reply is saved the same way as the request, even when the call failed
                    ' and r is Nothing. Write failures only go to strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try

                            Dim x As New XmlSerializer(GetType(f1AFIPTest.FECAEResponse))
                            Dim writer As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(writer, r)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If

                    ' The barcode and item indices are reset before the reply is read.
                    indice = 0 'para el código de barras
                    IndiceItem = 0
                    ' With no reply there is nothing to copy, and the result is False.
                    If r Is Nothing Then
                        res = False
                    Else

                        Dim b As f1AFIPTest.FECAEDetResponse() = r.FeDetResp
                        Dim bd As f1AFIPTest.FECAEDetResponse

                        ' Header values from the reply are copied only when the reply has a
                        ' header. The record count taken here is replaced below by the length of
                        ' the detail list.
                        If r.FeCabResp Is Nothing Then
                        Else
                            iF1RespuetaCantidadReg = r.FeCabResp.CantReg
                            strF1RespuestaFchProceso = r.FeCabResp.FchProceso
                            strF1RespuestaReProceso = r.FeCabResp.Reproceso
                            strF1RespuestaResultado = r.FeCabResp.Resultado
                        End If

                        ' Reply errors are copied into af1Error, with the array sized to the
                        ' number received. Two errors give af1Error slots 0 and 1.
                        If r.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim Me.af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = r.Errors(i).Code
                                af1Error(i).msg = r.Errors(i).Msg

                            Next
                        Else
                            if1ErrorItemCantidad = r.Errors.Length
                            ReDim Me.af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = r.Errors(i).Code
                                af1Error(i).msg = r.Errors(i).Msg
                            Next
                        End If

                        ' Events are copied into af1Event in the same way as errors, with the
                        ' count taken from the reply.
                        If r.Events Is Nothing Then

                            if1EventItemCantidad = 0
                            ReDim Me.af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = r.Events(i).Code
                                af1Event(i).msg = r.Events(i).Msg

                            Next
                        Else
                            if1EventItemCantidad = r.Events.Length
                            ReDim Me.af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = r.Events(i).Code
                                af1Event(i).msg = r.Events(i).Msg
                            Next
                        End If


                        ' A reply without a detail list sets the record count to 0 and makes the
                        ' result False.
                        If b Is Nothing Then
                            iF1RespuetaCantidadReg = 0
                            res = False
                        Else
                            iF1RespuetaCantidadReg = r.FeDetResp.Length
                            ReDim aF1RespuestaDetalle(F1RespuestaCantidadReg - 1)
                            ' Every returned record is copied, even after one fails, so a caller
                            ' can read the CAEs that were granted within a partly failed batch.
                            For i = 0 To iF1RespuetaCantidadReg - 1
                                f1IndiceItem = i
                                bd = b(i)

                                aF1RespuestaDetalle(i).CAE = bd.CAE
                                ' A CAE of "NULL" or an empty CAE marks the record as not
                                ' authorised and lowers the overall result. With 3 records where
                                ' only the second lacks a CAE, the method returns False but still
                                ' stores the first and third CAEs.
                                If bd.CAE = "NULL" Or bd.CAE = "" Then
                                    res = False

                                End If

                                ' Every record filled here is tagged with emission type "CAE".
                                aF1RespuestaDetalle(i).EmisionTipo = "CAE"

                                aF1RespuestaDetalle(i).CAEFchVto = bd.CAEFchVto
                                aF1RespuestaDetalle(i).CbteDesde = bd.CbteDesde
                                aF1RespuestaDetalle(i).CbteFch = bd.CbteFch
                                aF1RespuestaDetalle(i).CbteHasta = bd.CbteHasta
                                aF1RespuestaDetalle(i).concepto = bd.Concepto
                                aF1RespuestaDetalle(i).DocNro = bd.DocNro
                                aF1RespuestaDetalle(i).DocTipo = bd.DocTipo
                                aF1RespuestaDetalle(i).Resultado = bd.Resultado
                                Dim d As Integer
                                d = F1CabeceraCantReg - 1

                                ' Per-record observations are stored with their full count, but
                                ' only the first F1LimiteLote entries are copied into
                                ' aF1RespuestaDetalleObs. With a limit of 5 and 7 observations,
                                ' entries 0 to 4 are copied and the count stays 7.
                                If bd.Observaciones Is Nothing Then
                                    aF1RespuestaDetalle(i).ObservacionItemCantidad = 0
                                Else
                                    aF1RespuestaDetalle(i).ObservacionItemCantidad = bd.Observaciones.Length
                                    If bd.Observaciones.Length >= obsMax Then
                                        d = F1RespuestaDetalleObservacionItemCantidad - 1
                                        obsMax = d + 1
                                    End If
                                    For s = 0 To bd.Observaciones.Length - 1
                                        If s + 1 > F1LimiteLote Then
                                            Exit For
                                        End If
                                        aF1RespuestaDetalleObs(i, s).code = bd.Observaciones(s).Code
                                        aF1RespuestaDetalleObs(i, s).msg = bd.Observaciones(s).Msg
                                    Next
                                End If

                                ' f1Indice is set to the returned record before f1qrGenerar runs,
                                ' so a QR is produced for each record only when a QR file is
                                ' configured.
                                f1Indice = i
                                If F1DetalleQRArchivo <> "" Then
                                    f1qrGenerar(0)
                                End If
                            Next
                            ' f1Indice is returned to the first record after the loop.
                            f1Indice = 0
                        End If
                    End If

                    ' If nothing in this call set a message, f1ErrorMsg1 is used as the final
                    ' message.
                    If strUltimoMensajeError.Trim() = "" Then
                        strUltimoMensajeError = f1ErrorMsg1
                    End If
                End If
            Else
                ' Test mode without a valid ticket fails with error 15 and makes no request.
                res = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
            '''''''''''''''''''''''''''''''produccion
        ElseIf f1TicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And f1LicenciaValidaCae)) Then
            ' As in the test branch, an exception while filling the authentication header becomes
            ' error 20 and skips the request.
            Dim fea As New f1AFIPTest.FEAuthRequest
            Try
                fea.Cuit = cuit
                fea.Token = f1token
                fea.Sign = f1sign
            Catch ex As Exception
                iUltimoNumeroError = 20
                strUltimoMensajeError = ex.Message
                res = False
            End Try
            If res Then
                Dim r As f1AFIPTest.FECAEResponse = Nothing
                Dim c As New f1AFIPTest.FECAERequest
                Dim ch As New f1AFIPTest.FECAECabRequest
                ' The request arrays mirror the test branch. ad is sized to h records, and the
                ' item arrays are rebuilt per record with ReDim.
                Dim ad(h - 1) As f1AFIPTest.FECAEDetRequest  'detalle de la factura
                Dim cbma(0) As f1AFIPTest.CbteAsoc
                Dim ai(0) As f1AFIPTest.AlicIva
                Dim o(0) As f1AFIPTest.Opcional
                Dim t(0) As f1AFIPTest.Tributo
                Dim cp(0) As f1AFIPTest.Comprador

                Dim a(0) As f1AFIPTest.Actividad
                ch.CantReg = F1CabeceraCantReg
                ch.CbteTipo = F1CabeceraCbteTipo
                ch.PtoVta = F1CabeceraPtoVta
                ' This loop sets indice, rather than f1Indice, to i before reading the F1Detalle
                ' values for the record.
                For i = 0 To h - 1
                    indice = i
                    Dim d As New f1AFIPTest.FECAEDetRequest  'detalle de la factura
                    d.CbteDesde = F1DetalleCbteDesde
                    d.CbteHasta = F1DetalleCbteHasta

                    F1Detalleqrtipocodigo = "E"
                    ' Associated vouchers, VAT rates, buyers, optional data and taxes are built
                    ' exactly as in the test branch. Each is Nothing when its count is zero.
                    If F1DetalleCbtesAsocItemCantidad = 0 Then
                        cbma = Nothing
                    Else
                        Dim q As Integer
                        q = F1DetalleCbtesAsocItemCantidad
                        ReDim cbma(q - 1)
                        For s = 0 To F1DetalleCbtesAsocItemCantidad - 1
                            Dim cb As New f1AFIPTest.CbteAsoc
                            IndiceItem = s
                            cb.Nro = F1DetalleCbtesAsocNro
                            cb.PtoVta = F1DetalleCbtesAsocPtoVta
                            cb.Tipo = F1DetalleCbtesAsocTipo
                            cb.Cuit = F1DetalleCbtesAsocCUIT
                            cb.CbteFch = F1DetalleCbtesAsocCbteFch

                            cbma(s) = cb
                        Next
                    End If
                    d.CbtesAsoc = cbma
                    If F1DetalleIvaItemCantidad = 0 Then
                        ai = Nothing
                    Else
                        Dim q As Integer
                        q = F1DetalleIvaItemCantidad
                        ReDim ai(q - 1)
                        For s = 0 To F1DetalleIvaItemCantidad - 1
                            Dim cb As New f1AFIPTest.AlicIva
                            IndiceItem = s
                            cb.BaseImp = F1DetalleIvaBaseImp
                            cb.Id = F1DetalleIvaId
                            cb.Importe = F1DetalleIvaImporte

                            ai(s) = cb
                        Next

                    End If
                    d.Iva = ai

                    ' As in the test branch, Compradores is assigned only when there is at least
                    ' one buyer.
                    If F1DetalleCompradorItemCantidad = 0 Then
                        cp = Nothing
                    Else
                        Dim q As Integer
                        q = F1DetalleCompradorItemCantidad
                        ReDim cp(q - 1)
                        For s = 0 To F1DetalleCompradorItemCantidad - 1
                            Dim cb As New f1AFIPTest.Comprador
                            IndiceItem = s
                            cb.DocNro = F1DetalleCompradorDocNro
                            cb.DocTipo = F1DetalleCompradorDocTipo
                            cb.Porcentaje = F1DetalleCompradorPorcentaje

                            cp(s) = cb
                        Next
                        d.Compradores = cp
                    End If

                    If F1DetalleOpcionalItemCantidad = 0 Then
                        o = Nothing
                    Else
                        Dim q As Integer
                        q = F1DetalleOpcionalItemCantidad
                        ReDim o(q - 1)
                        For s = 0 To F1DetalleOpcionalItemCantidad - 1
                            Dim o1 As New f1AFIPTest.Opcional
                            IndiceItem = s
                            o1.Id = F1DetalleOpcionalId
                            o1.Valor = F1DetalleOpcionalValor

                            o(s) = o1
                        Next
                    End If
                    d.Opcionales = o

                    If F1DetalleTributoItemCantidad = 0 Then
                        t = Nothing
                    Else
                        Dim q As Integer
                        q = F1DetalleTributoItemCantidad
                        ReDim t(q - 1)
                        For s = 0 To F1DetalleTributoItemCantidad - 1
                            Dim o1 As New f1AFIPTest.Tributo
                            IndiceItem = s
                            o1.Alic = F1DetalleTributoAlic
                            o1.BaseImp = F1DetalleTributoBaseImp
                            o1.Desc = F1DetalleTributoDesc
                            o1.Id = F1DetalleTributoId
                            o1.Importe = F1DetalleTributoImporte

                            t(s) = o1
                        Next
                    End If
                    d.Tributos = t

                    ' Any exception while building activities is swallowed. If it happens before
                    ' the assignment, the record is sent with Actividades left Nothing.
                    Try
                        If F1DetalleActividadItemCantidad = 0 Then
                            a = Nothing
                        Else
                            Dim q As Integer
                            q = F1DetalleActividadItemCantidad
                            ReDim a(q - 1)
                            For s = 0 To F1DetalleActividadItemCantidad - 1
                                Dim o1 As New f1AFIPTest.Actividad
                                IndiceItem = s
                                o1.Id = F1DetalleActividadId

                                a(s) = o1
                            Next
                        End If
                        d.Actividades = a
                    Catch ex As Exception
                    End Try
                    d.Concepto = F1DetalleConcepto

                    ' An empty document number becomes 0. Otherwise the text is converted
                    ' implicitly and a bad value escapes as an exception.
                    If F1DetalleDocNro = "" Then
                        d.DocNro = 0
                    Else
                        d.DocNro = F1DetalleDocNro
                    End If
                    ' A receiver VAT condition of 0 is treated as not given, so XmlSerializer
                    ' omits the element. Any other value is sent.
                    If F1DetalleCondicionIvaReceptor = 0 Then
                        d.CondicionIVAReceptorIdSpecified = False
                    Else
                        d.CondicionIVAReceptorIdSpecified = True
                    End If
                    d.CondicionIVAReceptorId = F1DetalleCondicionIvaReceptor
                    d.CanMisMonExt = F1DetalleCanMisMonExt
                    d.Concepto = F1DetalleConcepto

                    d.DocTipo = F1DetalleDocTipo
                    d.CbteFch = F1DetalleCbteFch

                    d.FchServDesde = F1DetalleFchServDesde
                    d.FchServHasta = F1DetalleFchServHasta

                    d.FchVtoPago = F1DetalleFchVtoPago
                    d.ImpIVA = F1DetalleImpIva
                    d.ImpNeto = F1DetalleImpNeto
                    d.ImpOpEx = F1DetalleImpOpEx
                    d.ImpTotal = F1DetalleImpTotal
                    d.ImpTotConc = F1DetalleImpTotalConc
                    d.ImpTrib = F1DetalleImpTrib
                    d.MonCotiz = F1DetalleMonCotiz
                    ' As with the receiver condition, an exchange rate of 0 keeps MonCotiz out of
                    ' the serialized request.
                    If F1DetalleMonCotiz = 0 Then
                        d.MonCotizSpecified = False
                    Else
                        d.MonCotizSpecified = True
                    End If

                    d.MonId = F1DetalleMonId

                    If F1DetallePeriodoAsocFchDesde = "" Then
                    Else
                        d.PeriodoAsoc = New f1AFIPTest.Periodo
                        d.PeriodoAsoc.FchDesde = F1DetallePeriodoAsocFchDesde
                    End If
                    ' As in the test branch, FchHasta creates the PeriodoAsoc object when an
                    ' empty FchDesde left it unset.
                    If F1DetallePeriodoAsocFchHasta = "" Then
                    Else
                        If d.PeriodoAsoc Is Nothing Then d.PeriodoAsoc = New f1AFIPTest.Periodo
                        d.PeriodoAsoc.FchHasta = F1DetallePeriodoAsocFchHasta

                    End If

                    ad(i) = d
                Next
                c.FeCabReq = ch

                c.FeDetReq = ad

                ' The service proxy gets the optional proxy and, unlike the test branch, the
                ' configured service URL from f1DireccionServicioURL.
                Dim s1 As New f1AFIPTest.Service


                If ProxyUserName = "" Then

                Else
                    s1.Proxy = proxydatos()
                End If
                s1.Url = f1DireccionServicioURL

                ' The request XML is written before the call. Errors while writing it go to
                ' strArchivoXMLError only.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim x1 As New XmlSerializer(GetType(f1AFIPTest.FECAERequest))
                        Dim writer1 As New StreamWriter(ArchivoXMLEnviado)

                        x1.Serialize(writer1, c)
                        writer1.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If


                ' A nonzero TimeOut replaces the service default.
                If Me.TimeOut <> 0 Then
                    s1.Timeout = TimeOut
                End If


                ' A failed call leaves r Nothing and records error 99 with the exception message.
                Try
                    r = s1.FECAESolicitar(fea, c)
                Catch ex As Exception
                    r = Nothing

                    iUltimoNumeroError = 99
                    strUltimoMensajeError = "error de conexión, ver reproceso:https://docs.example/documentacion-wsfev1/wsfev1/wsfev1-fallos-conexion " & ex.Message
                End Try

                ' The reply is written as XML whether or not the call succeeded.
                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim x As New XmlSerializer(GetType(f1AFIPTest.FECAEResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)

                        x.Serialize(writer, r)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

                indice = 0 'para el código de barras
                IndiceItem = 0
                ' Reading the reply follows the test branch: header, errors, events, then each
                ' detail record, with the result lowered for a missing reply, a missing detail
                ' list or a missing CAE.
                If r Is Nothing Then
                    res = False
                Else
                    Dim b As f1AFIPTest.FECAEDetResponse() = r.FeDetResp
                    Dim bd As f1AFIPTest.FECAEDetResponse

                    If r.FeCabResp Is Nothing Then
                    Else
                        iF1RespuetaCantidadReg = r.FeCabResp.CantReg
                        strF1RespuestaFchProceso = r.FeCabResp.FchProceso
                        strF1RespuestaReProceso = r.FeCabResp.Reproceso
                        strF1RespuestaResultado = r.FeCabResp.Resultado
                    End If

                    If r.Errors Is Nothing Then
                        if1ErrorItemCantidad = 0
                        ReDim Me.af1Error(f1ErrorItemCantidad - 1)
                        For i = 0 To f1ErrorItemCantidad - 1
                            af1Error(i).code = r.Errors(i).Code
                            af1Error(i).msg = r.Errors(i).Msg

                        Next
                    Else
                        if1ErrorItemCantidad = r.Errors.Length
                        ReDim Me.af1Error(f1ErrorItemCantidad - 1)
                        For i = 0 To f1ErrorItemCantidad - 1
                            af1Error(i).code = r.Errors(i).Code
                            af1Error(i).msg = r.Errors(i).Msg
                        Next
                    End If

                    If r.Events Is Nothing Then

                        if1EventItemCantidad = 0
                        ReDim Me.af1Event(f1EventItemCantidad - 1)
                        For i = 0 To f1EventItemCantidad - 1
                            af1Event(i).code = r.Events(i).Code
                            af1Event(i).msg = r.Events(i).Msg

                        Next
                    Else
                        if1EventItemCantidad = r.Events.Length
                        ReDim Me.af1Event(f1EventItemCantidad - 1)
                        For i = 0 To f1EventItemCantidad - 1
                            af1Event(i).code = r.Events(i).Code
                            af1Event(i).msg = r.Events(i).Msg
                        Next
                    End If


                    If b Is Nothing Then
                        iF1RespuetaCantidadReg = 0
                        res = False
                    Else
                        iF1RespuetaCantidadReg = r.FeDetResp.Length
                        ReDim aF1RespuestaDetalle(F1RespuestaCantidadReg - 1)
                        For i = 0 To iF1RespuetaCantidadReg - 1
                            f1IndiceItem = i
                            bd = b(i)

                            aF1RespuestaDetalle(i).CAE = bd.CAE
                            ' As in the test branch, both the literal "NULL" and an empty CAE
                            ' count as a failed record.
                            If bd.CAE = "NULL" Or bd.CAE = "" Then
                                res = False

                            End If
                            aF1RespuestaDetalle(i).CAEFchVto = bd.CAEFchVto
                            aF1RespuestaDetalle(i).CbteDesde = bd.CbteDesde
                            aF1RespuestaDetalle(i).CbteFch = bd.CbteFch
                            aF1RespuestaDetalle(i).CbteHasta = bd.CbteHasta
                            aF1RespuestaDetalle(i).concepto = bd.Concepto
                            aF1RespuestaDetalle(i).DocNro = bd.DocNro
                            aF1RespuestaDetalle(i).DocTipo = bd.DocTipo
                            aF1RespuestaDetalle(i).Resultado = bd.Resultado
                            aF1RespuestaDetalle(i).EmisionTipo = "CAE"

                            Dim d As Integer
                            d = F1CabeceraCantReg - 1

                            ' Observation counts are stored in full, while the copy into
                            ' aF1RespuestaDetalleObs stops after F1LimiteLote entries per record.
                            If bd.Observaciones Is Nothing Then
                                aF1RespuestaDetalle(i).ObservacionItemCantidad = 0
                            Else
                                aF1RespuestaDetalle(i).ObservacionItemCantidad = bd.Observaciones.Length
                                If bd.Observaciones.Length >= obsMax Then
                                    d = F1RespuestaDetalleObservacionItemCantidad - 1
                                    obsMax = d + 1
                                End If
                                For s = 0 To bd.Observaciones.Length - 1
                                    If s + 1 > F1LimiteLote Then
                                        Exit For
                                    End If
                                    aF1RespuestaDetalleObs(i, s).code = bd.Observaciones(s).Code
                                    aF1RespuestaDetalleObs(i, s).msg = bd.Observaciones(s).Msg
                                Next
                            End If

                            ' A QR is generated for each returned record, with f1Indice pointing
                            ' at it, when F1DetalleQRArchivo is set. f1Indice is then reset to 0.
                            f1Indice = i
                            If F1DetalleQRArchivo <> "" Then
                                f1qrGenerar(0)
                            End If
                        Next
                        f1Indice = 0
                    End If
                End If

                ' When this call set no message, f1ErrorMsg1 supplies the final message.
                If strUltimoMensajeError.Trim() = "" Then
                    strUltimoMensajeError = f1ErrorMsg1
                End If
            End If
        Else
            ' Reached when the ticket is invalid outside test mode, or when the CAE licence check
            ' fails. No request is sent and the result is False.
            res = False
            ' With a valid ticket in fiscal mode but no valid CAE licence, the message is
            ' overwritten at once, so it ends up as the text returned by getLicenciaMal.
            If f1TicketValido And Modo = modoFiscal.Fiscal And Not f1LicenciaValidaCae Then
                strUltimoMensajeError = "Licencia no válida"
                res = False
                strUltimoMensajeError = getLicenciaMal()
            End If

        End If


        ' res is True only if none of the failure checks along the chosen branch lowered it.
        Return res
    End Function
End Class
