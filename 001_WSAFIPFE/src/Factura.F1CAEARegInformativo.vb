' Reports invoices issued under a CAEA code to the service's FECAEARegInformativo method, then
' copies the reply into the class's result fields. The single function first checks the licence
' for multi-record sends. Then, depending on Modo, ticket validity and the CAEA licence flag, it
' builds one FECAEARequest from the class's F1Cabecera and F1Detalle values, sends it, and unpacks
' the header, errors, events, per-row results and observations. The two sending branches follow
' the same build, send and unpack path; the Fiscal branch also sets the endpoint from
' f1DireccionServicioURL and sets the Specified flags that decide whether CondicionIVAReceptorId
' and MonCotiz are serialized. Callers load the header, detail rows, ticket (cuit, f1token,
' f1sign) and Modo before the call, and read the error, event and detail arrays after it. Option
' Strict Off lets text and numeric class values flow into the typed request fields by implicit
' conversion.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Web.Script.Serialization.JavaScriptSerializer
Imports System.ServiceModel
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports QRCoder

Partial Public Class Factura
    ''' <summary>
    ''' Returns True once a response with detail rows has been received. It returns False on a
    ''' licence or ticket refusal, a CUIT that will not convert, a Nothing response or an empty
    ''' detail list. True does not mean the rows were accepted: the service's verdict is in
    ''' strF1RespuestaResultado, af1Error and each aF1RespuestaDetalle(i).Resultado, so callers need
    ''' to read those as well.
    ''' </summary>
    Public Function F1CAEARegInformativo() As Boolean

        ' Result state from any earlier call is cleared before the first check. A caller that gets
        ' an early False therefore sees zero error and event counts, error number 0 and empty
        ' header strings rather than values left over from a previous send.
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0
        Dim Resultado As Boolean = True
        ' Assigning to the function name only sets a provisional return value. Every exit below is
        ' a Return statement, so the value the caller finally gets is either the literal False
        ' from the licence check or Resultado.
        F1CAEARegInformativo = Resultado

        Dim i As Integer
        Dim j As Integer
        Dim cantidadDeRegistros As Integer
        ' cantidadDeRegistros drives both the licence check and the size of FeDetReq, and the
        ' header's CantReg is sent from the same F1CabeceraCantReg value, so the declared count
        ' and the number of rows built agree.
        cantidadDeRegistros = F1CabeceraCantReg
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strPermsg = ""
        iF1RespuetaCantidadReg = 0
        strF1RespuestaFchProceso = ""
        strF1RespuestaReProceso = ""
        strF1RespuestaResultado = ""
        iF1RespuetaCantidadReg = 0
' licencia básica sólo permite enviar de a 1
        If Modo = modoFiscal.Fiscal And cantidadDeRegistros > 1 And LicenciaLote = False Then
            iUltimoNumeroError = 989
            strUltimoMensajeError = "Licencia inválida para el modo lote"
            Return False
        End If
        Dim k As Integer
        k = 0

        ' Each sending branch fills its own auth object. Only the one built in the branch that
        ' actually runs is passed to the service.
        Dim feAuth As f1AFIPTest.FEAuthRequest
        Dim feAuthAfip As f1AFIPTest.FEAuthRequest
        ' Test mode is handled entirely inside this branch, so the ElseIf below is only ever
        ' evaluated when Modo is not Test.
        If Modo = modoFiscal.Test Then ' nos mandan en test
            If f1TicketValido = True Then ' el test de ticket no está vencido
                feAuth = New f1AFIPTest.FEAuthRequest
                ' CLng turns the cuit text into the numeric CUIT. Text that is not a whole number
                ' throws here; the exception becomes error 20 with its message, and because
                ' Resultado turns False, nothing is built or sent.
                Try
                    feAuth.Cuit = CLng(cuit)
                    feAuth.Token = f1token
                    feAuth.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    F1CAEARegInformativo = False
                    Resultado = False
                End Try

                If Resultado = True Then
                    Dim feCAEARequest As f1AFIPTest.FECAEARequest
                    feCAEARequest = New f1AFIPTest.FECAEARequest

                    Dim FeCabReq As f1AFIPTest.FECAEACabRequest
                    FeCabReq = New f1AFIPTest.FECAEACabRequest
                    Dim FeDetReq() As f1AFIPTest.FECAEADetRequest
                    Dim FEDetSolChild As f1AFIPTest.FECAEADetRequest
                    ' FeDetReq gets one slot per record, with upper bound cantidadDeRegistros - 1.
                    ' With zero records it is an empty array, the row loop does not run, and an
                    ' empty detail list is sent.
                    ReDim FeDetReq(cantidadDeRegistros - 1)
                    ' These one-element arrays are only starting values. Each row either sets the
                    ' array to Nothing or ReDims it to that row's item count. ReDim without
                    ' Preserve allocates a fresh array, so rows never share an array even though
                    ' the same variables are reused for every row.
                    Dim CbtesAsoc() As f1AFIPTest.CbteAsoc
                    Dim CbteAsocChild As f1AFIPTest.CbteAsoc
                    ReDim CbtesAsoc(0)
                    Dim Iva() As f1AFIPTest.AlicIva
                    Dim IvaChild As f1AFIPTest.AlicIva
                    ReDim Iva(0)
                    Dim Opcionales() As f1AFIPTest.Opcional
                    Dim OpcionalesChild As f1AFIPTest.Opcional
                    ReDim Opcionales(0)
                    Dim Tributos() As f1AFIPTest.Tributo
                    Dim TributosChild As f1AFIPTest.Tributo
                    ReDim Tributos(0)
                    Dim Actividades() As f1AFIPTest.Actividad
                    Dim ActividadesChild As f1AFIPTest.Actividad
                    ReDim Actividades(0)
                    Dim Compradores() As f1AFIPTest.Comprador
                    Dim CompradoresChild As f1AFIPTest.Comprador
                    ReDim Compradores(0)
' =========================================================================
                    FeCabReq.CantReg = F1CabeceraCantReg
                    FeCabReq.CbteTipo = F1CabeceraCbteTipo
                    FeCabReq.PtoVta = F1CabeceraPtoVta
                    For i = 0 To cantidadDeRegistros - 1
                        ' The F1Detalle reads below take no row argument, and indice is the only
                        ' state this loop changes before them. Any difference between one row's
                        ' data and the next therefore has to come through that shared field.
                        ' IndiceItem plays the same part for the item loops inside each row.
                        indice = i
                        FEDetSolChild = New f1AFIPTest.FECAEADetRequest
                        FEDetSolChild.CbteDesde = F1DetalleCbteDesde
                        FEDetSolChild.CbteHasta = F1DetalleCbteHasta
                        ' F1Detalleqrtipocodigo is set to "A" for every row before the send. It
                        ' therefore already holds that value when f1qrGenerar is called in the
                        ' response loop.
                        F1Detalleqrtipocodigo = "A"
                        ' Carga Comprobantes Asociados
                        If F1DetalleCbtesAsocItemCantidad = 0 Then
                            CbtesAsoc = Nothing
                        Else
                            Dim cantidadItems As Integer
                            cantidadItems = F1DetalleCbtesAsocItemCantidad
                            ReDim CbtesAsoc(cantidadItems - 1)

                            ' IndiceItem is set to j before each read, so the item-level values
                            ' can differ per item. Example: a row with 2 associated vouchers runs
                            ' j = 0 and j = 1 and fills CbtesAsoc(0) and CbtesAsoc(1) in that
                            ' order.
                            For j = 0 To F1DetalleCbtesAsocItemCantidad - 1
                                CbteAsocChild = New f1AFIPTest.CbteAsoc
                                IndiceItem = j
                                CbteAsocChild.Nro = F1DetalleCbtesAsocNro
                                CbteAsocChild.PtoVta = F1DetalleCbtesAsocPtoVta
                                CbteAsocChild.Tipo = F1DetalleCbtesAsocTipo
                                CbteAsocChild.Cuit = F1DetalleCbtesAsocCUIT
                                CbteAsocChild.CbteFch = F1DetalleCbtesAsocCbteFch
                                CbtesAsoc(j) = CbteAsocChild
                            Next 'j
                        End If
                        FEDetSolChild.CbtesAsoc = CbtesAsoc

                        ' The VAT rate list is filled the same way: one AlicIva per item, carrying
                        ' base amount, rate id and tax amount, or Nothing when the row has no VAT
                        ' items.
                        If F1DetalleIvaItemCantidad = 0 Then
                            Iva = Nothing
                        Else
                            Dim cantidadItems As Integer
                            cantidadItems = F1DetalleIvaItemCantidad
                            ReDim Iva(cantidadItems - 1)
                            For j = 0 To F1DetalleIvaItemCantidad - 1
                                IvaChild = New f1AFIPTest.AlicIva
                                IndiceItem = j
                                IvaChild.BaseImp = F1DetalleIvaBaseImp
                                IvaChild.Id = F1DetalleIvaId
                                IvaChild.Importe = F1DetalleIvaImporte
                                Iva(j) = IvaChild
                            Next 'j
                        End If
                        FEDetSolChild.Iva = Iva
                        ' Unlike the other lists, a zero buyer count does not touch
                        ' FEDetSolChild.Compradores. The assignment happens only inside the Else,
                        ' so a row without buyers keeps whatever the new request object starts
                        ' with.
                        If F1DetalleCompradorItemCantidad = 0 Then
                            CompradoresChild = Nothing
                        Else
                            Dim cantidadItems As Integer
                            cantidadItems = F1DetalleCompradorItemCantidad
                            ReDim Compradores(cantidadItems - 1)
                            For j = 0 To F1DetalleCompradorItemCantidad - 1
                                CompradoresChild = New f1AFIPTest.Comprador
                                IndiceItem = j
                                CompradoresChild.DocNro = F1DetalleCompradorDocNro
                                CompradoresChild.DocTipo = F1DetalleCompradorDocTipo
                                CompradoresChild.Porcentaje = F1DetalleCompradorPorcentaje
                                Compradores(j) = CompradoresChild
                            Next 'j
                            FEDetSolChild.Compradores = Compradores
                        End If
' ==================Carga Opcionales
                        If F1DetalleOpcionalItemCantidad = 0 Then
                            Opcionales = Nothing
                        Else
                            Dim cantidadItems As Integer
                            cantidadItems = F1DetalleOpcionalItemCantidad
                            ReDim Opcionales(cantidadItems - 1)
                            For j = 0 To F1DetalleOpcionalItemCantidad - 1
                                OpcionalesChild = New f1AFIPTest.Opcional
                                IndiceItem = j
                                OpcionalesChild.Id = F1DetalleOpcionalId
                                OpcionalesChild.Valor = F1DetalleOpcionalValor
                                Opcionales(j) = OpcionalesChild
                            Next 'j
                        End If
                        FEDetSolChild.Opcionales = Opcionales
' =================Carga Tributos
                        If F1DetalleTributoItemCantidad = 0 Then
                            Tributos = Nothing
                        Else
                            Dim cantidadItems As Integer
                            cantidadItems = F1DetalleTributoItemCantidad
                            ReDim Tributos(cantidadItems - 1)
                            For j = 0 To F1DetalleTributoItemCantidad - 1
                                TributosChild = New f1AFIPTest.Tributo
                                IndiceItem = j
                                TributosChild.Alic = F1DetalleTributoAlic
                                TributosChild.BaseImp = F1DetalleTributoBaseImp
                                TributosChild.Desc = F1DetalleTributoDesc
                                TributosChild.Id = F1DetalleTributoId
                                TributosChild.Importe = F1DetalleTributoImporte
                                Tributos(j) = TributosChild
                            Next 'j
                        End If
                        FEDetSolChild.Tributos = Tributos
' ===================Carga Actividades
                        Try
                            If F1DetalleActividadItemCantidad = 0 Then
                                Actividades = Nothing
                            Else
                                Dim cantidadItems As Integer
                                cantidadItems = F1DetalleActividadItemCantidad
                                ReDim Actividades(cantidadItems - 1)
                                For j = 0 To F1DetalleActividadItemCantidad - 1
                                    ActividadesChild = New f1AFIPTest.Actividad
                                    IndiceItem = j
                                    ActividadesChild.Id = F1DetalleActividadId
                                    Actividades(j) = ActividadesChild
                                Next 'j
                            End If
                            FEDetSolChild.Actividades = Actividades
                        Catch exd As Exception

                        End Try

                        FEDetSolChild.Concepto = F1DetalleConcepto
                        ' An empty document number is sent as 0. Any other text is converted
                        ' implicitly under Option Strict Off, so it must be numeric; otherwise the
                        ' conversion throws, and nothing in this function catches it.
                        If F1DetalleDocNro = "" Then
                            FEDetSolChild.DocNro = 0
                        Else
                            FEDetSolChild.DocNro = F1DetalleDocNro
                        End If

                        ' In this branch CondicionIVAReceptorIdSpecified is never set. The Fiscal
                        ' branch instead sets it from whether the value is 0.
                        FEDetSolChild.CondicionIVAReceptorId = F1DetalleCondicionIvaReceptor

                        FEDetSolChild.Concepto = F1DetalleConcepto
                        FEDetSolChild.DocTipo = F1DetalleDocTipo
                        FEDetSolChild.CbteFch = F1DetalleCbteFch
                        ' When the generation timestamp is empty, the request's CbteFchHsGen is
                        ' left untouched and the class value F1DetalleCbteFchHsGen is set to
                        ' Nothing. Only a non-empty value is copied into the request.
                        If F1DetalleCbteFchHsGen = "" Then
                            F1DetalleCbteFchHsGen = Nothing
                        Else
                            FEDetSolChild.CbteFchHsGen = F1DetalleCbteFchHsGen
                        End If

                        FEDetSolChild.FchServDesde = F1DetalleFchServDesde
                        FEDetSolChild.FchServHasta = F1DetalleFchServHasta
                        FEDetSolChild.FchVtoPago = F1DetalleFchVtoPago
                        FEDetSolChild.ImpIVA = F1DetalleImpIva
                        FEDetSolChild.ImpNeto = F1DetalleImpNeto
                        FEDetSolChild.ImpOpEx = F1DetalleImpOpEx
                        FEDetSolChild.ImpTotal = F1DetalleImpTotal
                        FEDetSolChild.ImpTotConc = F1DetalleImpTotalConc
                        FEDetSolChild.ImpTrib = F1DetalleImpTrib
                        ' MonCotiz is copied here without setting MonCotizSpecified. The Fiscal
                        ' branch sets that flag from whether the rate is 0.
                        FEDetSolChild.MonCotiz = F1DetalleMonCotiz
                        FEDetSolChild.MonId = F1DetalleMonId
                        FEDetSolChild.CanMisMonExt = F1DetalleCanMisMonExt
                        FEDetSolChild.CAEA = F1DetalleCAEA
                        ' PeriodoAsoc is created only when FchDesde is non-empty, and FchHasta is
                        ' then written into that same object. A row that supplies FchHasta
                        ' therefore also needs FchDesde; otherwise PeriodoAsoc is Nothing when
                        ' FchHasta is assigned.
                        If F1DetallePeriodoAsocFchDesde = "" Then
                        Else
                            FEDetSolChild.PeriodoAsoc = New f1AFIPTest.Periodo
                            FEDetSolChild.PeriodoAsoc.FchDesde = F1DetallePeriodoAsocFchDesde
                        End If

                        If F1DetallePeriodoAsocFchHasta = "" Then
                        Else
                            FEDetSolChild.PeriodoAsoc.FchHasta = F1DetallePeriodoAsocFchHasta
                        End If
                        ' The finished row is stored at position i, so FeDetReq keeps the order in
                        ' which the rows were read.
                        FeDetReq(i) = FEDetSolChild
                    Next 'i

                    feCAEARequest.FeCabReq = FeCabReq
                    feCAEARequest.FeDetReq = FeDetReq

                    ' The service object is created fresh for each call. No Url is assigned in
                    ' this branch, so the proxy class's own endpoint is used, whereas the Fiscal
                    ' branch sets it from f1DireccionServicioURL.
                    Dim servicio As f1AFIPTest.Service
                    servicio = New f1AFIPTest.Service
                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' service keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' guarda los valores enviados en archvo XML
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(f1AFIPTest.FECAEARequest))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, feCAEARequest)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If


                    ' A TimeOut of 0 leaves the service's default timeout in place; any other
                    ' value replaces it.
                    If TimeOut = 0 Then ' no se definió el tiempo de espera del WS
                    Else
                        servicio.Timeout = TimeOut
                    End If
                    Dim F1RespuestaServidor As f1AFIPTest.FECAEAResponse
                    ' This is the only network call in the branch. It is not inside a Try, so an
                    ' exception it throws propagates to the caller and none of the response fields
                    ' below are filled.
                    F1RespuestaServidor = servicio.FECAEARegInformativo(feAuth, feCAEARequest)
                    ' guarda los valores recibidos en un xml
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(f1AFIPTest.FECAEAResponse))
                            Dim writer As New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, F1RespuestaServidor)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    Dim FeResp() As f1AFIPTest.FECAEADetResponse
                    ' indice and IndiceItem are reset to 0, so the shared cursors no longer point
                    ' at the last row and item used while building the request.
                    indice = 0
                    IndiceItem = 0
                    ' A Nothing response is the only case here that sets error 100. In every other
                    ' case the message is later replaced by f1ErrorMsg1.
                    If F1RespuestaServidor Is Nothing Then
                        Resultado = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        FeResp = F1RespuestaServidor.FeDetResp
                        ' Header fields are copied only when FeCabResp is present. The count taken
                        ' here is replaced further down by the real number of detail rows whenever
                        ' FeDetResp exists.
                        If F1RespuestaServidor.FeCabResp Is Nothing Then
                        Else
                            iF1RespuetaCantidadReg = F1RespuestaServidor.FeCabResp.CantReg
                            strF1RespuestaFchProceso = F1RespuestaServidor.FeCabResp.FchProceso
                            strF1RespuestaReProceso = F1RespuestaServidor.FeCabResp.Reproceso
                            strF1RespuestaResultado = F1RespuestaServidor.FeCabResp.Resultado
                        End If
                        ' When Errors is Nothing, af1Error is re-dimensioned with upper bound
                        ' f1ErrorItemCantidad - 1. If that count reads 0, ReDim gives an empty
                        ' array and the loop body never runs, so Errors is not dereferenced.
                        If F1RespuestaServidor.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For j = 0 To f1ErrorItemCantidad - 1
                                af1Error(j).code = F1RespuestaServidor.Errors(j).Code
                                af1Error(j).msg = F1RespuestaServidor.Errors(j).Msg
                            Next
                        Else
                            ' Example: a response carrying 2 errors sets the count to 2,
                            ' re-dimensions af1Error to indices 0 and 1, and copies each Code and
                            ' Msg in order.
                            if1ErrorItemCantidad = F1RespuestaServidor.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For j = 0 To f1ErrorItemCantidad - 1
                                af1Error(j).code = F1RespuestaServidor.Errors(j).Code
                                af1Error(j).msg = F1RespuestaServidor.Errors(j).Msg
                            Next
                        End If
' Carga eventos
                        If F1RespuestaServidor.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For j = 0 To f1EventItemCantidad - 1
                                af1Event(j).code = F1RespuestaServidor.Events(j).Code
                                af1Event(j).msg = F1RespuestaServidor.Events(j).Msg
                            Next
                        Else
                            if1EventItemCantidad = F1RespuestaServidor.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For j = 0 To f1EventItemCantidad - 1
                                af1Event(j).code = F1RespuestaServidor.Events(j).Code
                                af1Event(j).msg = F1RespuestaServidor.Events(j).Msg
                            Next
                        End If
                        ' With no detail rows the call returns False even if the header arrived.
                        ' The count is set to 0, so callers do not walk rows from an earlier call.
                        If FeResp Is Nothing Then
                            iF1RespuetaCantidadReg = 0
                            Resultado = False
                        Else
                            ' The row count comes from the array actually returned, not from the
                            ' header's CantReg. aF1RespuestaDetalle is re-dimensioned without
                            ' Preserve, so earlier results are discarded.
                            iF1RespuetaCantidadReg = F1RespuestaServidor.FeDetResp.Length
                            ReDim aF1RespuestaDetalle(F1RespuestaCantidadReg - 1)
                            For i = 0 To iF1RespuetaCantidadReg - 1
                                Dim renglon As f1AFIPTest.FECAEADetResponse
                                renglon = F1RespuestaServidor.FeDetResp(i)
                                ' CAE and CAEA both receive the row's CAEA code, CAEFchVto is left
                                ' empty, and EmisionTipo is the fixed text "CAEA" for every row
                                ' returned by this call.
                                aF1RespuestaDetalle(i).CAE = renglon.CAEA
                                aF1RespuestaDetalle(i).CAEA = renglon.CAEA
                                aF1RespuestaDetalle(i).CAEFchVto = ""
                                ' CInt narrows the voucher numbers to Integer. A number above
                                ' 2147483647 raises OverflowException, which this function does
                                ' not catch.
                                aF1RespuestaDetalle(i).CbteDesde = CInt(renglon.CbteDesde)
                                aF1RespuestaDetalle(i).CbteFch = renglon.CbteFch
                                aF1RespuestaDetalle(i).CbteHasta = CInt(renglon.CbteHasta)
                                aF1RespuestaDetalle(i).concepto = renglon.Concepto
                                ' ==========================================
                                aF1RespuestaDetalle(i).DocNro = renglon.DocNro
                                aF1RespuestaDetalle(i).DocTipo = renglon.DocTipo
                                aF1RespuestaDetalle(i).Resultado = renglon.Resultado
                                aF1RespuestaDetalle(i).EmisionTipo = "CAEA"
                                Dim k2 As Integer
                                k2 = F1CabeceraCantReg - 1
                                ' ObservacionItemCantidad records the full number of observations
                                ' the service sent, even when fewer are stored below.
                                If renglon.Observaciones Is Nothing Then
                                    aF1RespuestaDetalle(i).ObservacionItemCantidad = 0
                                Else
                                    aF1RespuestaDetalle(i).ObservacionItemCantidad = renglon.Observaciones.Length
                                    If renglon.Observaciones.Length >= k Then
                                        j = F1RespuestaDetalleObservacionItemCantidad - 1
                                    End If
                                    For j = 0 To renglon.Observaciones.Length - 1
                                        ' As in the production branch, a row keeps at most
                                        ' F1LimiteLote observations. ObservacionItemCantidad
                                        ' above still holds the full length the service sent.
                                        If j + 1 > F1LimiteLote Then
                                            Exit For
                                        End If
                                        ' aF1RespuestaDetalleObs is indexed by row and observation
                                        ' and is not re-dimensioned in this function. Its existing
                                        ' bounds must therefore cover every stored pair (i, j), or
                                        ' the assignment throws IndexOutOfRangeException.
                                        aF1RespuestaDetalleObs(i, j).code = renglon.Observaciones(j).Code
                                        aF1RespuestaDetalleObs(i, j).msg = renglon.Observaciones(j).Msg
                                    Next 'j
                                End If
                                ' Carga Observaciones
                                f1Indice = i
                                ' f1Indice is set to the current response row just above, so each
                                ' call to f1qrGenerar(1) runs while that index points at row i. No
                                ' QR is generated when F1DetalleQRArchivo is empty.
                                If Not F1DetalleQRArchivo = "" Then
                                    f1qrGenerar(1)
                                End If
                            Next 'i
                            ' The shared row index is returned to 0 once every row has been
                            ' processed.
                            f1Indice = 0
                        End If
                        ' This runs for every non-Nothing response, success included, so after the
                        ' call strUltimoMensajeError always holds f1ErrorMsg1 rather than any
                        ' earlier text from this branch.
                        strUltimoMensajeError = f1ErrorMsg1
                    End If
                End If
            Else
                ' A Test call with f1TicketValido False returns error 15 without contacting the
                ' service.
                Resultado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        ElseIf f1TicketValido = True And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And f1LicenciaValidaCaea = True)) Then
            ' nos mandan en homologación o en Fiscal con Licencia Ocupada, Reservada o Completa
            feAuthAfip = New f1AFIPTest.FEAuthRequest
            ' This branch is reached only when Modo is not Test, so the Test clause in its
            ' condition never matches; it runs only in Fiscal mode with a valid ticket and
            ' f1LicenciaValidaCaea True. As in the Test branch, a CUIT that will not convert
            ' becomes error 20.
            Try
                feAuthAfip.Cuit = CLng(cuit)
                feAuthAfip.Token = f1token
                feAuthAfip.Sign = f1sign
            Catch ex As Exception
                iUltimoNumeroError = 20
                strUltimoMensajeError = ex.Message
                F1CAEARegInformativo = False
                Resultado = False
            End Try
            If Resultado = True Then
                ' From here the request is built in the same order as in the Test branch. The
                ' differences are the Specified flags, the later CbteFchHsGen placement and the
                ' explicit Url.
                Dim F1Solicitud As f1AFIPTest.FECAEARequest
                F1Solicitud = New f1AFIPTest.FECAEARequest

                Dim FeCabReq As f1AFIPTest.FECAEACabRequest
                FeCabReq = New f1AFIPTest.FECAEACabRequest

                Dim FeDetReq() As f1AFIPTest.FECAEADetRequest
                Dim FEDetSolChild As f1AFIPTest.FECAEADetRequest
                ReDim FeDetReq(cantidadDeRegistros - 1)

                Dim CbtesAsoc() As f1AFIPTest.CbteAsoc
                Dim CbteAsocChild As f1AFIPTest.CbteAsoc
                ReDim CbtesAsoc(0)
                Dim Iva() As f1AFIPTest.AlicIva
                Dim IvaChild As f1AFIPTest.AlicIva
                ReDim Iva(0)
                Dim Opcionales() As f1AFIPTest.Opcional
                Dim OpcionalesChild As f1AFIPTest.Opcional
                ReDim Opcionales(0)
                Dim Tributos() As f1AFIPTest.Tributo
                Dim TributosChild As f1AFIPTest.Tributo
                ReDim Tributos(0)
                Dim Actividades() As f1AFIPTest.Actividad
                Dim ActividadesChild As f1AFIPTest.Actividad
                ReDim Actividades(0)
                Dim Compradores() As f1AFIPTest.Comprador
                Dim CompradoresChild As f1AFIPTest.Comprador
                ReDim Compradores(0)
' =========================================================================
                FeCabReq.CantReg = F1CabeceraCantReg
                FeCabReq.CbteTipo = F1CabeceraCbteTipo
                FeCabReq.PtoVta = F1CabeceraPtoVta
                For i = 0 To cantidadDeRegistros - 1
                    indice = i
                    FEDetSolChild = New f1AFIPTest.FECAEADetRequest
                    FEDetSolChild.CbteDesde = F1DetalleCbteDesde
                    FEDetSolChild.CbteHasta = F1DetalleCbteHasta
                    F1Detalleqrtipocodigo = "A"
                    ' Carga Comprobantes Asociados
                    If F1DetalleCbtesAsocItemCantidad = 0 Then
                        CbtesAsoc = Nothing
                    Else
                        Dim cantidadItems As Integer
                        cantidadItems = F1DetalleCbtesAsocItemCantidad
                        ReDim CbtesAsoc(cantidadItems - 1)
                        For j = 0 To F1DetalleCbtesAsocItemCantidad - 1
                            CbteAsocChild = New f1AFIPTest.CbteAsoc
                            IndiceItem = j
                            CbteAsocChild.Nro = F1DetalleCbtesAsocNro
                            CbteAsocChild.PtoVta = F1DetalleCbtesAsocPtoVta
                            CbteAsocChild.Tipo = F1DetalleCbtesAsocTipo
                            CbteAsocChild.Cuit = F1DetalleCbtesAsocCUIT
                            CbteAsocChild.CbteFch = F1DetalleCbtesAsocCbteFch
                            CbtesAsoc(j) = CbteAsocChild
                        Next 'j
                    End If
                    FEDetSolChild.CbtesAsoc = CbtesAsoc
                    ' Carga Base imponible IVA
                    If F1DetalleIvaItemCantidad = 0 Then
                        Iva = Nothing
                    Else
                        Dim cantidadItems As Integer
                        cantidadItems = F1DetalleIvaItemCantidad
                        ReDim Iva(cantidadItems - 1)
                        For j = 0 To F1DetalleIvaItemCantidad - 1
                            IvaChild = New f1AFIPTest.AlicIva
                            IndiceItem = j
                            IvaChild.BaseImp = F1DetalleIvaBaseImp
                            IvaChild.Id = F1DetalleIvaId
                            IvaChild.Importe = F1DetalleIvaImporte
                            Iva(j) = IvaChild
                        Next 'j
                    End If
                    FEDetSolChild.Iva = Iva
' ===================Carga Compradores
                    If F1DetalleCompradorItemCantidad = 0 Then
                        CompradoresChild = Nothing
                    Else
                        Dim cantidadItems As Integer
                        cantidadItems = F1DetalleCompradorItemCantidad
                        ReDim Compradores(cantidadItems - 1)
                        For j = 0 To F1DetalleCompradorItemCantidad - 1
                            CompradoresChild = New f1AFIPTest.Comprador
                            IndiceItem = j
                            CompradoresChild.DocNro = F1DetalleCompradorDocNro
                            CompradoresChild.DocTipo = F1DetalleCompradorDocTipo
                            CompradoresChild.Porcentaje = F1DetalleCompradorPorcentaje
                            Compradores(j) = CompradoresChild
                        Next 'j
                        FEDetSolChild.Compradores = Compradores
                    End If
                    ' ==================Carga Opcionales
                    If F1DetalleOpcionalItemCantidad = 0 Then
                        Opcionales = Nothing
                    Else
                        Dim cantidadItems As Integer
                        cantidadItems = F1DetalleOpcionalItemCantidad
                        ReDim Opcionales(cantidadItems - 1)
                        For j = 0 To F1DetalleOpcionalItemCantidad - 1
                            OpcionalesChild = New f1AFIPTest.Opcional
                            IndiceItem = j
                            OpcionalesChild.Id = F1DetalleOpcionalId
                            OpcionalesChild.Valor = F1DetalleOpcionalValor
                            Opcionales(j) = OpcionalesChild
                        Next 'j
                    End If
                    FEDetSolChild.Opcionales = Opcionales
                    ' =================Carga Tributos
                    If F1DetalleTributoItemCantidad = 0 Then
                        Tributos = Nothing
                    Else
                        Dim cantidadItems As Integer
                        cantidadItems = F1DetalleTributoItemCantidad
                        ReDim Tributos(cantidadItems - 1)
                        For j = 0 To F1DetalleTributoItemCantidad - 1
                            TributosChild = New f1AFIPTest.Tributo
                            IndiceItem = j
                            TributosChild.Alic = F1DetalleTributoAlic
                            TributosChild.BaseImp = F1DetalleTributoBaseImp
                            TributosChild.Desc = F1DetalleTributoDesc
                            TributosChild.Id = F1DetalleTributoId
                            TributosChild.Importe = F1DetalleTributoImporte
                            Tributos(j) = TributosChild
                        Next 'j
                    End If
                    FEDetSolChild.Tributos = Tributos
                    ' ===================Carga Actividades
                    Try
                        If F1DetalleActividadItemCantidad = 0 Then
                            Actividades = Nothing
                        Else
                            Dim cantidadItems As Integer
                            cantidadItems = F1DetalleActividadItemCantidad
                            ReDim Actividades(cantidadItems - 1)
                            For j = 0 To F1DetalleActividadItemCantidad - 1
                                ActividadesChild = New f1AFIPTest.Actividad
                                IndiceItem = j
                                ActividadesChild.Id = F1DetalleActividadId
                                Actividades(j) = ActividadesChild
                            Next 'j
                        End If
                        FEDetSolChild.Actividades = Actividades
                    Catch exd As Exception
                    End Try
                    FEDetSolChild.Concepto = F1DetalleConcepto
                    If F1DetalleDocNro = "" Then
                        FEDetSolChild.DocNro = 0
                    Else
                        FEDetSolChild.DocNro = F1DetalleDocNro
                    End If
                    ' XmlSerializer writes CondicionIVAReceptorId only when
                    ' CondicionIVAReceptorIdSpecified is True. A value of 0 is treated as absent,
                    ' so the element is left out rather than sent as 0.
                    If F1DetalleCondicionIvaReceptor = 0 Then
                        FEDetSolChild.CondicionIVAReceptorIdSpecified = False
                    Else
                        FEDetSolChild.CondicionIVAReceptorIdSpecified = True
                    End If
                    FEDetSolChild.CondicionIVAReceptorId = F1DetalleCondicionIvaReceptor

                    FEDetSolChild.Concepto = F1DetalleConcepto
                    FEDetSolChild.DocTipo = F1DetalleDocTipo
                    FEDetSolChild.CbteFch = F1DetalleCbteFch
                    FEDetSolChild.FchServDesde = F1DetalleFchServDesde
                    FEDetSolChild.FchServHasta = F1DetalleFchServHasta
                    FEDetSolChild.FchVtoPago = F1DetalleFchVtoPago
                    FEDetSolChild.ImpIVA = F1DetalleImpIva
                    FEDetSolChild.ImpNeto = F1DetalleImpNeto
                    FEDetSolChild.ImpOpEx = F1DetalleImpOpEx
                    FEDetSolChild.ImpTotal = F1DetalleImpTotal
                    FEDetSolChild.ImpTotConc = F1DetalleImpTotalConc
                    FEDetSolChild.ImpTrib = F1DetalleImpTrib
                    If F1DetalleCbteFchHsGen = "" Then
                        F1DetalleCbteFchHsGen = Nothing
                    Else
                        FEDetSolChild.CbteFchHsGen = F1DetalleCbteFchHsGen
                    End If
                    FEDetSolChild.MonCotiz = F1DetalleMonCotiz
                    ' Example: a MonCotiz of 0 sets MonCotizSpecified False, so the rate is left
                    ' out of the serialized request. A rate of 1, or any other non-zero rate, sets
                    ' the flag True and is sent.
                    If F1DetalleMonCotiz = 0 Then
                        FEDetSolChild.MonCotizSpecified = False
                    Else
                        FEDetSolChild.MonCotizSpecified = True
                    End If
                    FEDetSolChild.MonId = F1DetalleMonId
                    FEDetSolChild.CanMisMonExt = F1DetalleCanMisMonExt
                    FEDetSolChild.CAEA = F1DetalleCAEA
                    ' As in the Test branch, PeriodoAsoc exists only when FchDesde is non-empty,
                    ' so FchHasta relies on it.
                    If F1DetallePeriodoAsocFchDesde = "" Then
                    Else
                        FEDetSolChild.PeriodoAsoc = New f1AFIPTest.Periodo
                        FEDetSolChild.PeriodoAsoc.FchDesde = F1DetallePeriodoAsocFchDesde
                    End If

                    If F1DetallePeriodoAsocFchHasta = "" Then
                    Else
                        FEDetSolChild.PeriodoAsoc.FchHasta = F1DetallePeriodoAsocFchHasta
                    End If
                    FeDetReq(i) = FEDetSolChild
                Next 'i
                F1Solicitud.FeCabReq = FeCabReq
                F1Solicitud.FeDetReq = FeDetReq

                Dim servicio As f1AFIPTest.Service
                servicio = New f1AFIPTest.Service
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                ' The endpoint comes from f1DireccionServicioURL. This is the Test branch's main
                ' difference in sending, since that branch keeps the proxy's built-in Url.
                servicio.Url = f1DireccionServicioURL
                ' guarda los valores enviados en archvo XML
                If Not ArchivoXMLEnviado = "" Then
                    Try
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(f1AFIPTest.FECAEARequest))
                        Dim writer As New StreamWriter(ArchivoXMLEnviado)
                        serializer.Serialize(writer, F1Solicitud)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If
                If TimeOut = 0 Then ' no se definió el tiempo de espera del WS
                Else
                    servicio.Timeout = TimeOut
                End If
                Dim F1RespuestaServidor As f1AFIPTest.FECAEAResponse
                ' The call uses feAuthAfip. As in the Test branch, it is not wrapped in Try, so
                ' exceptions from the service reach the caller.
                F1RespuestaServidor = servicio.FECAEARegInformativo(feAuthAfip, F1Solicitud)
                ' guarda los valores recibidos en un xml
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(f1AFIPTest.FECAEAResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, F1RespuestaServidor)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
                Dim FeResp() As f1AFIPTest.FECAEADetResponse
                indice = 0
                IndiceItem = 0
                ' The response is unpacked exactly as in the Test branch: error 100 on Nothing,
                ' the header copy, the error and event arrays, per-row results, capped
                ' observations and the optional QR.
                If F1RespuestaServidor Is Nothing Then
                    Resultado = False
                    iUltimoNumeroError = 100
                    strUltimoMensajeError = "Sin respuesta"
                Else
                    FeResp = F1RespuestaServidor.FeDetResp
                    If F1RespuestaServidor.FeCabResp Is Nothing Then
                    Else
                        iF1RespuetaCantidadReg = F1RespuestaServidor.FeCabResp.CantReg
                        strF1RespuestaFchProceso = F1RespuestaServidor.FeCabResp.FchProceso
                        strF1RespuestaReProceso = F1RespuestaServidor.FeCabResp.Reproceso
                        strF1RespuestaResultado = F1RespuestaServidor.FeCabResp.Resultado
                    End If
                    If F1RespuestaServidor.Errors Is Nothing Then
                        if1ErrorItemCantidad = 0
                        ReDim af1Error(f1ErrorItemCantidad - 1)
                        For j = 0 To f1ErrorItemCantidad - 1
                            af1Error(j).code = F1RespuestaServidor.Errors(j).Code
                            af1Error(j).msg = F1RespuestaServidor.Errors(j).Msg
                        Next
                    Else
                        if1ErrorItemCantidad = F1RespuestaServidor.Errors.Length
                        ReDim af1Error(f1ErrorItemCantidad - 1)
                        For j = 0 To f1ErrorItemCantidad - 1
                            af1Error(j).code = F1RespuestaServidor.Errors(j).Code
                            af1Error(j).msg = F1RespuestaServidor.Errors(j).Msg
                        Next
                    End If
' Carga eventos
                    If F1RespuestaServidor.Events Is Nothing Then
                        if1EventItemCantidad = 0
                        ReDim af1Event(f1EventItemCantidad - 1)
                        For j = 0 To f1EventItemCantidad - 1
                            af1Event(j).code = F1RespuestaServidor.Events(j).Code
                            af1Event(j).msg = F1RespuestaServidor.Events(j).Msg
                        Next
                    Else
                        if1EventItemCantidad = F1RespuestaServidor.Events.Length
                        ReDim af1Event(f1EventItemCantidad - 1)
                        For j = 0 To f1EventItemCantidad - 1
                            af1Event(j).code = F1RespuestaServidor.Events(j).Code
                            af1Event(j).msg = F1RespuestaServidor.Events(j).Msg
                        Next
                    End If
                    If FeResp Is Nothing Then
                        iF1RespuetaCantidadReg = 0
                        Resultado = False
                    Else
                        iF1RespuetaCantidadReg = F1RespuestaServidor.FeDetResp.Length
                        ReDim aF1RespuestaDetalle(F1RespuestaCantidadReg - 1)
                        For i = 0 To iF1RespuetaCantidadReg - 1
                            Dim renglon As f1AFIPTest.FECAEADetResponse
                            renglon = F1RespuestaServidor.FeDetResp(i)
                            aF1RespuestaDetalle(i).CAE = renglon.CAEA
                            aF1RespuestaDetalle(i).CAEA = renglon.CAEA
                            aF1RespuestaDetalle(i).CAEFchVto = ""
                            aF1RespuestaDetalle(i).CbteDesde = CInt(renglon.CbteDesde)
                            aF1RespuestaDetalle(i).CbteFch = renglon.CbteFch
                            aF1RespuestaDetalle(i).CbteHasta = CInt(renglon.CbteHasta)
                            aF1RespuestaDetalle(i).concepto = renglon.Concepto
                            ' ==========================================
                            aF1RespuestaDetalle(i).DocNro = renglon.DocNro
                            aF1RespuestaDetalle(i).DocTipo = renglon.DocTipo
                            aF1RespuestaDetalle(i).Resultado = renglon.Resultado
                            aF1RespuestaDetalle(i).EmisionTipo = "CAEA"
                            Dim k2 As Integer
                            k2 = F1CabeceraCantReg - 1
                            If renglon.Observaciones Is Nothing Then
                                aF1RespuestaDetalle(i).ObservacionItemCantidad = 0
                            Else
                                aF1RespuestaDetalle(i).ObservacionItemCantidad = renglon.Observaciones.Length
                                If renglon.Observaciones.Length >= k Then
                                    j = F1RespuestaDetalleObservacionItemCantidad - 1
                                End If
                                For j = 0 To renglon.Observaciones.Length - 1
                                    ' Example: with F1LimiteLote 5 and 7 observations on a row, j
                                    ' = 0 to 4 are stored and the loop exits when j reaches 5,
                                    ' while ObservacionItemCantidad still says 7.
                                    If j + 1 > F1LimiteLote Then
                                        Exit For
                                    End If
                                    aF1RespuestaDetalleObs(i, j).code = renglon.Observaciones(j).Code
                                    aF1RespuestaDetalleObs(i, j).msg = renglon.Observaciones(j).Msg
                                Next 'j
                            End If
                            ' Carga Observaciones
                            f1Indice = i
                            If Not F1DetalleQRArchivo = "" Then
                                f1qrGenerar(1)
                            End If
                        Next 'i
                        f1Indice = 0
                    End If
                    strUltimoMensajeError = f1ErrorMsg1
                End If
            End If
        Else
            ' Execution lands here when neither sending branch applies, for example Fiscal mode
            ' with f1TicketValido False. Nothing is sent and the function returns False.
            Resultado = False
            ' Only a valid ticket in Fiscal mode without the CAEA licence gets a message, taken
            ' from getLicenciaMal() and replacing the fixed text set just before it. Other
            ' refusals, such as an invalid ticket in Fiscal mode, return False with
            ' iUltimoNumeroError still 0 and the empty message from the reset at the start.
            If f1TicketValido = True And Modo = modoFiscal.Fiscal And f1LicenciaValidaCaea = False Then
                strUltimoMensajeError = "Licencia no válida"
                F1CAEARegInformativo = False
                strUltimoMensajeError = getLicenciaMal()
            End If
        End If
        ' Resultado is False here after a ticket, licence or CUIT refusal, a Nothing response or
        ' an empty FeDetResp, and True after any other response that carried detail rows.
        Return Resultado
    End Function
End Class
