' Reports to the MTXCA service that a CAEA went unused at one point of sale, and asks the same
' service which points of sale have not yet reported a CAEA. Both functions follow one path: clear
' the shared result fields, check fxTicketValido, and build an AuthRequestType from cuit, fxtoken
' and fxsign. They then optionally set a proxy, call the service, optionally save the response as
' XML, and copy its errors into afxError and its event into afxEvent. Callers read the outcome
' from these Factura fields once the Boolean returns, so each call overwrites what the last one
' left. The non-test branches also point the service at fxDireccionServicioURL.
Imports WSAFIPFEC
Imports System.Xml.Serialization
Imports System.IO
Imports Google.GData.Spreadsheets
Imports Google.GData.Extensions
Imports Google.GData.Client
Imports QRCoder
Imports System.Drawing.Imaging

Partial Public Class Factura


#Region "Funciones Factura"
    ''' <summary>
    ''' Returns True when the service accepts the report. Returns False when the ticket is invalid,
    ''' the credentials cannot be set, the call throws, or the service answers R. iUltimoNumeroError
    ''' tells these cases apart: 15 for an invalid ticket, 20 for a credential failure, 13 for a
    ''' SOAP fault and 516 for any other exception inside the call block. Otherwise it holds the
    ''' value of fxErrorCode1, read after the service's errors are copied.
    ''' </summary>
    Public Function fxInformarCAEANoUtilizadoPtoVta(ByVal strCAEA As String, ByVal iPtoVta As Integer) As Boolean
        Dim blnVal As Boolean
        ' The counts, error number, message and result text are cleared before anything else.
        ' dfxRespuestaFechaEmision, afxError and afxEvent are not reset here, so on the
        ' invalid-ticket and credential-failure paths they still hold what the previous call left.
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0
        blnVal = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strfxRespuestaResultado = ""

        ' Any Modo value other than modoFiscal.Test takes the Else branch, which runs the same
        ' steps against fxDireccionServicioURL.
        If Modo = modoFiscal.Test Then
            'variable auxiliar URL
            If fxTicketValido Then
                Dim objAuthRequest As New WSAFIPFEC.FXTEST.AuthRequestType
                ' The credential assignments are wrapped so that an exception while reading cuit,
                ' fxtoken or fxsign becomes error 20 and skips the service call instead of
                ' reaching the caller.
                Try
                    objAuthRequest.cuitRepresentada = cuit
                    objAuthRequest.token = fxtoken
                    objAuthRequest.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    blnVal = False
                End Try

                If blnVal Then
                    Dim objRespuesta As FXTEST.ResultadoSimpleType
                    Dim objEvento As FXTEST.CodigoDescripcionType
                    Dim objError() As FXTEST.CodigoDescripcionType
                    ' The locals get a known value before the call. For the enum result, Nothing
                    ' means the enum's default value.
                    objRespuesta = Nothing
                    objEvento = Nothing
                    objError = Nothing
                    Dim objFacServicioRef As New FXTEST.MTXCAService

                    Dim lCAEA As Long
                    Dim iPuntoVenta As Short
                    Dim dFechaRespuesta As Date

                    ' strCAEA is converted implicitly to Long. This line is outside the Try below,
                    ' so a non-numeric or out-of-range string raises an exception to the caller
                    ' instead of setting an error number.
                    lCAEA = strCAEA
                    ' This narrows Integer to Short. With Visual Basic's default overflow
                    ' checking, a point of sale above 32767, such as 40000, throws here, also
                    ' outside the Try.
                    iPuntoVenta = iPtoVta

                    'IF_PROXY _
                    If ProxyUserName = "" Then
                    Else
                        ' An empty ProxyUserName leaves the service object's proxy untouched. Any
                        ' other value installs the proxy returned by proxydatos.
                        objFacServicioRef.Proxy = proxydatos()
                    End If
                    '_PROXY


                    Try
                        ' The call returns the result and also hands back the response date, the
                        ' error list and the event through its last three arguments. The date is
                        ' copied to dfxRespuestaFechaEmision first, so it is kept even when the
                        ' answer is R.
                        objRespuesta = objFacServicioRef.informarCAEANoUtilizadoPtoVta(objAuthRequest, lCAEA, iPuntoVenta, dFechaRespuesta, objError, objEvento)
                        dfxRespuestaFechaEmision = dFechaRespuesta

                        ' When ArchivoXMLRecibido names a file, the result is serialized there,
                        ' replacing any existing content. A write failure only sets
                        ' strArchivoXMLError and does not change the return value or the error
                        ' number.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim objStreamWrite As StreamWriter
                                Dim objXMLSerial As XmlSerializer
                                objXMLSerial = New XmlSerializer(GetType(FXTEST.ResultadoSimpleType))
                                objStreamWrite = New StreamWriter(ArchivoXMLRecibido)
                                objXMLSerial.Serialize(objStreamWrite, objRespuesta)
                                objStreamWrite.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' Both arms size afxError from ifxErrorItemCantidad before copying. With
                        ' no error list the count is 0, and ReDim afxError(-1) gives an empty
                        ' array. With three errors, ReDim afxError(2) gives indices 0 to 2, filled
                        ' in the order the service sent them.
                        If objError Is Nothing Then
                            Dim iCont As Integer
                            Dim iLimite As Integer
                            ifxErrorItemCantidad = 0
                            iLimite = fxErrorItemCantidad
                            ReDim afxError(iLimite - 1)
                            For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                                ' Each code passes through CInt before it is stored. A conversion
                                ' failure here is caught by the general Catch and reported as 516.
                                afxError(iCont).code = CInt(objError(iCont).codigo)
                                afxError(iCont).msg = objError(iCont).descripcion
                            Next
                        Else
                            ifxErrorItemCantidad = objError.Length
                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxErrorItemCantidad
                            ReDim afxError(iLimite - 1)
                            For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                                afxError(iCont).code = CInt(objError(iCont).codigo)
                                afxError(iCont).msg = objError(iCont).descripcion
                            Next
                        End If

                        ' fxErrorMsg1 and fxErrorCode1 are read only after afxError has been
                        ' rebuilt for this call.
                        strUltimoMensajeError = fxErrorMsg1
                        iUltimoNumeroError = fxErrorCode1

                        ' objEvento is a single object, not a list, so ifxEventItemCantidad is set
                        ' to 0 or 1 and afxEvent is resized to match: ReDim afxEvent(-1) for none,
                        ' ReDim afxEvent(0) for one.
                        If objEvento Is Nothing Then
                            ifxEventItemCantidad = 0

                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxEventItemCantidad
                            ReDim afxEvent(iLimite - 1)
                            For iCont = 0 To fxEventItemCantidad - 1 Step 1
                                afxEvent(iCont).code = objEvento.codigo
                                afxEvent(iCont).msg = objEvento.descripcion
                            Next
                        Else
                            ifxEventItemCantidad = 1

                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxEventItemCantidad
                            ReDim afxEvent(iLimite - 1)
                            For iCont = 0 To fxEventItemCantidad - 1 Step 1
                                afxEvent(iCont).code = objEvento.codigo
                                afxEvent(iCont).msg = objEvento.descripcion
                            Next
                        End If

                        ' The enum's name, for example "A" or "R", is kept as text in
                        ' strfxRespuestaResultado before the return value is decided.
                        strfxRespuestaResultado = objRespuesta.ToString()

                        ' After a completed call, R is the only answer that gives False; any other
                        ' value falls through to True. Exit Try jumps past the Catch blocks, so
                        ' the error fields filled above still describe the rejection.
                        If objRespuesta = FXTEST.ResultadoSimpleType.R Then
                            blnVal = False
                            Exit Try
                        End If

                        blnVal = True
                    Catch ex As Web.Services.Protocols.SoapException
                        blnVal = False

                        ' A SOAP fault becomes a single afxError entry with code 0 and the fault
                        ' text. Callers that only walk afxError still see the fault.
                        ifxErrorItemCantidad = 1
                        Dim iCont As Integer
                        Dim iLimite As Integer

                        iLimite = fxErrorItemCantidad
                        ReDim afxError(iLimite - 1)
                        For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                            afxError(iCont).msg = ex.Message
                            afxError(iCont).code = 0
                        Next

                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                        Exit Try
                    Catch ex As Exception
                        ' Any other exception in the call block, including one raised while
                        ' copying errors or events, returns at once with 516 and keeps its own
                        ' message.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        blnVal = False
                        Return blnVal
                    End Try
                    ' This runs after every path out of the Try except the general Catch block,
                    ' which returns at once. The message set by the SOAP Catch is replaced by
                    ' fxErrorMsg1, while iUltimoNumeroError keeps 13.
                    strUltimoMensajeError = fxErrorMsg1
                End If
            Else
                ' Without a valid ticket no request is built and the service is not contacted. The
                ' function reports 15 with a fixed message.
                blnVal = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else
            ' This branch repeats the test branch step for step, and also sets the service URL
            ' before the call.
            If fxTicketValido Then
                Dim objAuthRequest As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    objAuthRequest.cuitRepresentada = cuit
                    objAuthRequest.token = fxtoken
                    objAuthRequest.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    blnVal = False
                End Try

                If blnVal Then

                    Dim objRespuesta As WSAFIPFEC.FXTEST.ResultadoSimpleType
                    Dim objEvento As WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim objError() As WSAFIPFEC.FXTEST.CodigoDescripcionType
                    ' Starting from A instead of Nothing does not change the outcome. A completed
                    ' call overwrites the variable, and neither failure path reads it.
                    objRespuesta = WSAFIPFEC.FXTEST.ResultadoSimpleType.A
                    objEvento = Nothing
                    objError = Nothing
                    Dim objFacServicioRef As New WSAFIPFEC.FXTEST.MTXCAService

                    Dim lCAEA As Long
                    Dim iPuntoVenta As Short
                    Dim dFechaRespuesta As Date
                    ' The conversions match the test branch: strCAEA to Long and iPtoVta to Short,
                    ' both outside the Try, so bad input reaches the caller as an exception.
                    lCAEA = strCAEA
                    iPuntoVenta = iPtoVta


                    'IF_PROXY _
                    If ProxyUserName = "" Then
                    Else
                        objFacServicioRef.Proxy = proxydatos()
                    End If
                    '_PROXY

                    objFacServicioRef.Url = fxDireccionServicioURL

                    ' In this branch the Url set just above decides the endpoint. The test branch
                    ' leaves Url as the proxy class sets it.
                    Try


                        ' The response date is copied out at once, as in the test branch.
                        objRespuesta = objFacServicioRef.informarCAEANoUtilizadoPtoVta(objAuthRequest, lCAEA, iPuntoVenta, dFechaRespuesta, objError, objEvento)
                        dfxRespuestaFechaEmision = dFechaRespuesta

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim objStreamWrite As StreamWriter
                                Dim objXMLSerial As XmlSerializer
                                objXMLSerial = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ResultadoSimpleType))
                                objStreamWrite = New StreamWriter(ArchivoXMLRecibido)
                                objXMLSerial.Serialize(objStreamWrite, objRespuesta)
                                objStreamWrite.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' afxError ends up with objError.Length entries, or none when the service
                        ' sends no list, exactly as in the test branch.
                        If objError Is Nothing Then
                            Dim iCont As Integer
                            Dim iLimite As Integer
                            ifxErrorItemCantidad = 0
                            iLimite = fxErrorItemCantidad
                            ReDim afxError(iLimite - 1)
                            For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                                afxError(iCont).code = CInt(objError(iCont).codigo)
                                afxError(iCont).msg = objError(iCont).descripcion
                            Next
                        Else
                            ifxErrorItemCantidad = objError.Length
                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxErrorItemCantidad
                            ReDim afxError(iLimite - 1)
                            For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                                afxError(iCont).code = CInt(objError(iCont).codigo)
                                afxError(iCont).msg = objError(iCont).descripcion
                            Next
                        End If

                        strUltimoMensajeError = fxErrorMsg1
                        iUltimoNumeroError = fxErrorCode1

                        If objEvento Is Nothing Then
                            ifxEventItemCantidad = 0

                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxEventItemCantidad
                            ReDim afxEvent(iLimite - 1)
                            For iCont = 0 To fxEventItemCantidad - 1 Step 1
                                afxEvent(iCont).code = objEvento.codigo
                                afxEvent(iCont).msg = objEvento.descripcion
                            Next
                        Else
                            ifxEventItemCantidad = 1

                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxEventItemCantidad
                            ReDim afxEvent(iLimite - 1)
                            For iCont = 0 To fxEventItemCantidad - 1 Step 1
                                afxEvent(iCont).code = objEvento.codigo
                                afxEvent(iCont).msg = objEvento.descripcion
                            Next
                        End If

                        strfxRespuestaResultado = objRespuesta.ToString()

                        ' The mapping from R to False matches the test branch, and
                        ' strfxRespuestaResultado already holds the result name.
                        If objRespuesta = WSAFIPFEC.FXTEST.ResultadoSimpleType.R Then
                            blnVal = False
                            Exit Try
                        End If

                        blnVal = True
                    Catch ex As Web.Services.Protocols.SoapException
                        blnVal = False

                        ' The SOAP fault is recorded as one entry with code 0, as in the test
                        ' branch.
                        ifxErrorItemCantidad = 1
                        Dim iCont As Integer
                        Dim iLimite As Integer

                        iLimite = fxErrorItemCantidad
                        ReDim afxError(iLimite - 1)
                        For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                            afxError(iCont).msg = ex.Message
                            afxError(iCont).code = 0
                        Next

                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                        Exit Try
                    Catch ex As Exception
                        ' Any other exception returns 516 here. The ticket and credential failures
                        ' instead fall through to the Return at the end.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        blnVal = False
                        Return blnVal
                    End Try
                    ' This runs after every path out of the Try except the general Catch block,
                    ' which returns at once. The message set by the SOAP Catch is replaced by
                    ' fxErrorMsg1. The error number set there is kept.
                    strUltimoMensajeError = fxErrorMsg1
                End If
            Else
                ' An invalid ticket gives the same result as in the test branch: False, 15 and the
                ' fixed message.
                blnVal = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If

        ' Every path that does not end in a general Catch reaches this Return, carrying the blnVal
        ' set along the way.
        Return blnVal
    End Function

    ''' <summary>
    ''' Asks which points of sale have not yet reported the given CAEA. Their details go into
    ''' aFxRespuestaDetalleCAEA, and the count into iFxRespuestaCAEAItemCantidad. It returns False
    ''' on an invalid ticket (15), a credential failure (20), a SOAP fault (13), any other exception
    ''' (516), or when the service sends no list at all. The Nothing check does not treat an empty
    ''' list as a failure.
    ''' </summary>
    Public Function fxconsultarPtosVtaCAEANoInformados(ByVal strCAEA As String) As Boolean
        Dim blnVal As Boolean
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0
        blnVal = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strfxRespuestaResultado = ""
        iFxRespuestaCAEAItemCantidad = 0

        ' The detail array starts with one default element while the count is 0. After a False
        ' return the array length stays 1, so only iFxRespuestaCAEAItemCantidad tells whether any
        ' data came back.
        ReDim aFxRespuestaDetalleCAEA(0)

        If Modo = modoFiscal.Test Then
            'variable auxiliar URL
            If fxTicketValido Then
                Dim objAuthRequest As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    objAuthRequest.cuitRepresentada = cuit
                    objAuthRequest.token = fxtoken
                    objAuthRequest.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    blnVal = False
                End Try

                If blnVal Then
                    Dim objRespuesta() As FXTEST.PuntoVentaType
                    Dim objEvento As FXTEST.CodigoDescripcionType
                    Dim objError() As FXTEST.CodigoDescripcionType
                    objRespuesta = Nothing
                    objEvento = Nothing
                    objError = Nothing
                    Dim objFacServicioRef As New FXTEST.MTXCAService

                    Dim lCAEA As Long
                    ' Only the CAEA is sent. As in the first function, the implicit String-to-Long
                    ' conversion is outside the Try, so a non-numeric value reaches the caller as
                    ' an exception.
                    lCAEA = strCAEA

                    'IF_PROXY _
                    If ProxyUserName = "" Then
                    Else
                        objFacServicioRef.Proxy = proxydatos()
                    End If
                    '_PROXY


                    Try
                        objRespuesta = objFacServicioRef.consultarPtosVtaCAEANoInformados(objAuthRequest, lCAEA, objError, objEvento)

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim objStreamWrite As StreamWriter
                                Dim objXMLSerial As XmlSerializer
                                ' The serializer is built for the array type PuntoVentaType(),
                                ' because the whole list is written to ArchivoXMLRecibido as one
                                ' document.
                                objXMLSerial = New XmlSerializer(GetType(FXTEST.PuntoVentaType()))
                                objStreamWrite = New StreamWriter(ArchivoXMLRecibido)
                                objXMLSerial.Serialize(objStreamWrite, objRespuesta)
                                objStreamWrite.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' The error list is copied into afxError in the same way as when reporting
                        ' an unused CAEA. The count comes from objError.Length, and there are no
                        ' entries when the list is absent.
                        If objError Is Nothing Then
                            Dim iCont As Integer
                            Dim iLimite As Integer
                            ifxErrorItemCantidad = 0
                            iLimite = fxErrorItemCantidad
                            ReDim afxError(iLimite - 1)
                            For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                                afxError(iCont).code = CInt(objError(iCont).codigo)
                                afxError(iCont).msg = objError(iCont).descripcion
                            Next
                        Else
                            ifxErrorItemCantidad = objError.Length
                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxErrorItemCantidad
                            ReDim afxError(iLimite - 1)
                            For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                                afxError(iCont).code = CInt(objError(iCont).codigo)
                                afxError(iCont).msg = objError(iCont).descripcion
                            Next
                        End If

                        strUltimoMensajeError = fxErrorMsg1
                        iUltimoNumeroError = fxErrorCode1


                        ' The single event is copied into afxEvent, which is resized to zero or
                        ' one entry.
                        If objEvento Is Nothing Then
                            ifxEventItemCantidad = 0

                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxEventItemCantidad
                            ReDim afxEvent(iLimite - 1)
                            For iCont = 0 To fxEventItemCantidad - 1 Step 1
                                afxEvent(iCont).code = objEvento.codigo
                                afxEvent(iCont).msg = objEvento.descripcion
                            Next
                        Else
                            ifxEventItemCantidad = 1

                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxEventItemCantidad
                            ReDim afxEvent(iLimite - 1)
                            For iCont = 0 To fxEventItemCantidad - 1 Step 1
                                afxEvent(iCont).code = objEvento.codigo
                                afxEvent(iCont).msg = objEvento.descripcion
                            Next
                        End If

                        ' When no list comes back at all, the function returns False and keeps the
                        ' count of 0 and the one-element array set at the start. The error fields
                        ' already hold whatever the service sent with the empty answer.
                        If objRespuesta Is Nothing Then
                            blnVal = False
                            Exit Try
                        End If

                        blnVal = True

                        ' The count comes from the returned array. With two points of sale, ReDim
                        ' aFxRespuestaDetalleCAEA(1) gives indices 0 and 1. Each entry then copies
                        ' bloqueado, numeroPuntoVenta and fechaBaja in the order the service sent
                        ' them. An array of length 0 leads to ReDim aFxRespuestaDetalleCAEA(-1),
                        ' an empty array.
                        iFxRespuestaCAEAItemCantidad = objRespuesta.Length

                        Dim iContDetalle As Integer
                        Dim iLimiteDetalle As Integer

                        iLimiteDetalle = iFxRespuestaCAEAItemCantidad
                        ReDim aFxRespuestaDetalleCAEA(iLimiteDetalle - 1)
                        For iContDetalle = 0 To FxRespuestaCAEAItemCantidad - 1 Step 1
                            aFxRespuestaDetalleCAEA(iContDetalle).Bloqueado = objRespuesta(iContDetalle).bloqueado
                            aFxRespuestaDetalleCAEA(iContDetalle).NumeroPuntoDeventa = objRespuesta(iContDetalle).numeroPuntoVenta
                            aFxRespuestaDetalleCAEA(iContDetalle).Fechabaja = objRespuesta(iContDetalle).fechaBaja
                        Next

                    Catch ex As Web.Services.Protocols.SoapException
                        ' A SOAP fault leaves the count at 0 and the detail array as set at the
                        ' start, and records the fault as one afxError entry with code 0.
                        blnVal = False

                        ifxErrorItemCantidad = 1
                        Dim iCont As Integer
                        Dim iLimite As Integer

                        iLimite = fxErrorItemCantidad
                        ReDim afxError(iLimite - 1)
                        For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                            afxError(iCont).msg = ex.Message
                            afxError(iCont).code = 0
                        Next

                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                        Exit Try
                    Catch ex As Exception
                        ' Any other exception, including one raised while filling the detail
                        ' array, returns 516 at once. In that case the detail array may already
                        ' have been resized while the count is nonzero.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        blnVal = False
                        Return blnVal
                    End Try
                    ' This runs after every path out of the Try except the general Catch block,
                    ' which returns at once. The message set by the SOAP Catch is replaced by
                    ' fxErrorMsg1. The error number set there is kept.
                    strUltimoMensajeError = fxErrorMsg1
                End If
            Else
                blnVal = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else
            ' This branch repeats the test branch and also sets the service URL before the call.
            If fxTicketValido Then
                Dim objAuthRequest As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    objAuthRequest.cuitRepresentada = cuit
                    objAuthRequest.token = fxtoken
                    objAuthRequest.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    blnVal = False
                End Try

                If blnVal Then
                    Dim objRespuesta() As WSAFIPFEC.FXTEST.PuntoVentaType
                    Dim objEvento As WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim objError() As WSAFIPFEC.FXTEST.CodigoDescripcionType
                    objRespuesta = Nothing
                    objEvento = Nothing
                    objError = Nothing
                    Dim objFacServicioRef As New WSAFIPFEC.FXTEST.MTXCAService

                    Dim lCAEA As Long
                    lCAEA = strCAEA
                    'IF_PROXY _
                    If ProxyUserName = "" Then
                    Else
                        objFacServicioRef.Proxy = proxydatos()
                    End If
                    '_PROXY

                    objFacServicioRef.Url = fxDireccionServicioURL


                    Try
                        ' The Url set before this Try sends the query to fxDireccionServicioURL.
                        ' Everything after the call matches the test branch.
                        objRespuesta = objFacServicioRef.consultarPtosVtaCAEANoInformados(objAuthRequest, lCAEA, objError, objEvento)

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim objStreamWrite As StreamWriter
                                Dim objXMLSerial As XmlSerializer
                                objXMLSerial = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.PuntoVentaType()))
                                objStreamWrite = New StreamWriter(ArchivoXMLRecibido)
                                objXMLSerial.Serialize(objStreamWrite, objRespuesta)
                                objStreamWrite.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        If objError Is Nothing Then
                            Dim iCont As Integer
                            Dim iLimite As Integer
                            ifxErrorItemCantidad = 0
                            iLimite = fxErrorItemCantidad
                            ReDim afxError(iLimite - 1)
                            For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                                afxError(iCont).code = CInt(objError(iCont).codigo)
                                afxError(iCont).msg = objError(iCont).descripcion
                            Next
                        Else
                            ifxErrorItemCantidad = objError.Length
                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxErrorItemCantidad
                            ReDim afxError(iLimite - 1)
                            For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                                afxError(iCont).code = CInt(objError(iCont).codigo)
                                afxError(iCont).msg = objError(iCont).descripcion
                            Next
                        End If

                        strUltimoMensajeError = fxErrorMsg1
                        iUltimoNumeroError = fxErrorCode1


                        If objEvento Is Nothing Then
                            ifxEventItemCantidad = 0

                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxEventItemCantidad
                            ReDim afxEvent(iLimite - 1)
                            For iCont = 0 To fxEventItemCantidad - 1 Step 1
                                afxEvent(iCont).code = objEvento.codigo
                                afxEvent(iCont).msg = objEvento.descripcion
                            Next
                        Else
                            ifxEventItemCantidad = 1

                            Dim iCont As Integer
                            Dim iLimite As Integer
                            iLimite = fxEventItemCantidad
                            ReDim afxEvent(iLimite - 1)
                            For iCont = 0 To fxEventItemCantidad - 1 Step 1
                                afxEvent(iCont).code = objEvento.codigo
                                afxEvent(iCont).msg = objEvento.descripcion
                            Next
                        End If

                        ' A missing list gives False here, as in the test branch, with the count
                        ' still 0.
                        If objRespuesta Is Nothing Then
                            blnVal = False
                            Exit Try
                        End If

                        blnVal = True

                        ' The detail array is resized to the returned count and filled field by
                        ' field, as in the test branch.
                        iFxRespuestaCAEAItemCantidad = objRespuesta.Length

                        Dim iContDetalle As Integer
                        Dim iLimiteDetalle As Integer

                        iLimiteDetalle = iFxRespuestaCAEAItemCantidad
                        ReDim aFxRespuestaDetalleCAEA(iLimiteDetalle - 1)
                        For iContDetalle = 0 To FxRespuestaCAEAItemCantidad - 1 Step 1
                            aFxRespuestaDetalleCAEA(iContDetalle).Bloqueado = objRespuesta(iContDetalle).bloqueado
                            aFxRespuestaDetalleCAEA(iContDetalle).NumeroPuntoDeventa = objRespuesta(iContDetalle).numeroPuntoVenta
                            aFxRespuestaDetalleCAEA(iContDetalle).Fechabaja = objRespuesta(iContDetalle).fechaBaja
                        Next

                    Catch ex As Web.Services.Protocols.SoapException
                        blnVal = False

                        ifxErrorItemCantidad = 1
                        Dim iCont As Integer
                        Dim iLimite As Integer

                        iLimite = fxErrorItemCantidad
                        ReDim afxError(iLimite - 1)
                        For iCont = 0 To fxErrorItemCantidad - 1 Step 1
                            afxError(iCont).msg = ex.Message
                            afxError(iCont).code = 0
                        Next

                        ' The fault text and code are combined with a dot, and error number 13 is
                        ' set, as in the test branch.
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                        Exit Try
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        blnVal = False
                        Return blnVal
                    End Try
                    ' This runs after every path out of the Try except the general Catch block,
                    ' which returns at once. The message set by the SOAP Catch is replaced by
                    ' fxErrorMsg1. The error number set there is kept.
                    strUltimoMensajeError = fxErrorMsg1
                End If
            Else
                blnVal = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If
        ' Returns the outcome of the ticket check, the credential setup or the query, for every
        ' path that did not already return from a general Catch.
        Return blnVal
    End Function


#End Region

End Class
