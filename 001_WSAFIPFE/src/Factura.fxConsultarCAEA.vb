' Queries a CAEA and reports a CAEA as unused through the MTXCA SOAP client, on the shared state
' of the Factura partial class. Both methods follow one path: reset the result fields, require
' fxTicketValido, build an auth request from cuit, fxtoken and fxsign, call the service through an
' optional proxy, optionally dump the response to ArchivoXMLRecibido, then copy the returned
' errors and event into afxError and afxEvent. Outcome is the Boolean result plus
' iUltimoNumeroError and strUltimoMensajeError, where 15 means invalid ticket, 20 auth build
' failure, 13 SOAP fault and 516 any other exception. Modo picks between two near-identical
' branches, and only the non-Test branch sets the client Url from fxDireccionServicioURL.
Option Explicit On
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.IO

Imports WSAFIPFEC
Imports System
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography



Partial Public Class Factura




    ''' <summary>   
    ''' CONSULTAR CAEA
    ''' Con este método se consulta un CAEA
    ''' </summary>
    ''' <param name="strCAEA">Cadena que contiene un numero de CAEA </param>
    ''' <returns>True si es exitoso, False en caso de error</returns>
    ''' <remarks>Si se trata de un error SOAP se informa en la propiedad strUltimoMensajeError y en la propiedad iUltimoNumeroError se guarda el valor 13.
    ''' En caso de error registra la descripcion y el numero de error en las propiedades strUltimoMensajeError y iUltimoNumeroError.</remarks>
    Public Function fxConsultarCAEA(strCAEA As String) As Boolean
        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '/// FUNCION     : fxConsultarCAEA
        '/// FINALIDAD   : Consultar un CAEA
        '/// PARÁMETROS: 
        '///     : STR_CAEA          : Cadena que contiene un numero de CAEA
        '/// RETORNO: True/False
        '///     en caso de error soap se pone en STR_ULTIMO_ERROR el mens1.msg
        '///                                   ,IUltimoNumeroError = 13
        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////

        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0
        ' The result starts True so the later If fxConsultarCAEA test can tell whether building
        ' the auth request failed; each failing path below sets it False.
        fxConsultarCAEA = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        ' Exactly one CAEA slot is kept per query, and fxIndiceItem is set to 0 below so the write
        ' after a successful answer lands in that single slot.
        ifxCAEAItemCantidad = 1
        ReDim aFxCAEAs(0)
        aFxCAEAs(0).strFxRespuestaCAEA = ""
        aFxCAEAs(0).iFxRespuestaCAEAPeriodo = 0
        aFxCAEAs(0).iFxRespuestaCAEAOrden = 0
        ' All four dates are reset to one fixed date so a failed or empty query never leaves the
        ' dates of a previous call in aFxCAEAs(0).
        aFxCAEAs(0).dFxRespuestaCAEAFechaDesde = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaHasta = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaTopeInforme = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaProceso = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        ' Must stay 0 here, since aFxCAEAs was just redimensioned to index 0 only and the success
        ' path writes aFxCAEAs(fxIndiceItem).
        Me.fxIndiceItem = 0
        Dim objAuth As WSAFIPFEC.FXTEST.AuthRequestType

        ' Test and non-Test branches run the same steps; the non-Test one also points the client
        ' at fxDireccionServicioURL, while this one leaves the client's Url as constructed.
        If Modo = modoFiscal.Test Then
            ' Without a valid ticket no request is built and the method returns False with code
            ' 15.
            If fxTicketValido = True Then
                objAuth = New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    ' If Me.cuit cannot be converted to Long, the Catch records code 20 with the
                    ' exception text, the result turns False and the service is never called.
                    objAuth.cuitRepresentada = CType(Me.cuit, Long)
                    objAuth.token = Me.fxtoken
                    objAuth.sign = Me.fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    fxConsultarCAEA = False
                End Try
                If fxConsultarCAEA Then
                    Dim miResultado3 As New WSAFIPFEC.FXTEST.SolicitudCAEAType
                    ' These receive the response, error list and event that consultarCAEA hands
                    ' back; starting them as Nothing lets the Is Nothing tests below tell whether
                    ' the service supplied each one.
                    Dim miResultadoGet3 As WSAFIPFEC.FXTEST.CAEAResponseType = Nothing
                    Dim miResultadoError3 As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                    Dim miResultadoEvents3 As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim lngCAEA As Long
                    Dim miResultadoService3 As New WSAFIPFEC.FXTEST.MTXCAService
                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' client keeps its own proxy setting.
                    If ProxyUserName = "" Then

                    Else
                        miResultadoService3.Proxy = proxydatos()
                    End If

                    ' strCAEA must hold a whole number within Long range; this conversion sits
                    ' outside the Try, so a value like "abc" raises to the caller instead of being
                    ' recorded as 516.
                    lngCAEA = CType(strCAEA, Long)
                    Try
                        ' The auth request carries the represented CUIT, token and sign; errors
                        ' and event come back through the extra arguments rather than the return
                        ' value.
                        miResultadoGet3 = miResultadoService3.consultarCAEA(objAuth, lngCAEA, miResultadoError3, miResultadoEvents3)
                        ' The XML dump is optional and overwrites the file on each call; a write
                        ' failure is kept only in strArchivoXMLError and does not change the
                        ' result.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim XMLSerial3 As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CAEAResponseType))
                                Dim XMLArchivo3 As New StreamWriter(ArchivoXMLRecibido)
                                'Escribe el nuevo documento en el archivo XML.
                                XMLSerial3.Serialize(XMLArchivo3, miResultadoGet3)
                                XMLArchivo3.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' No error list from the service means a count of zero; a ReDim bound of 0
                        ' To -1 gives an empty array in VB, and the loop body never runs.
                        If miResultadoError3 Is Nothing Then
                            ifxErrorItemCantidad = 0
                            Dim i As Integer
                            ReDim afxError(0 To fxErrorItemCantidad - 1)
                            For i = 0 To fxErrorItemCantidad - 1
                                afxError(i).code = CInt(miResultadoError3(i).codigo)
                                afxError(i).msg = miResultadoError3(i).descripcion
                            Next
                        Else
                            ' One afxError entry per service error, with each codigo converted by
                            ' CInt; for example two errors fill afxError(0) and afxError(1) in the
                            ' service's order.
                            ifxErrorItemCantidad = miResultadoError3.Length
                            Dim i As Integer
                            ReDim afxError(0 To fxErrorItemCantidad - 1)

                            For i = 0 To fxErrorItemCantidad - 1
                                afxError(i).code = CInt(miResultadoError3(i).codigo)
                                afxError(i).msg = miResultadoError3(i).descripcion
                            Next
                        End If
                        ' These are taken after afxError has been rebuilt from this response; the
                        ' Boolean result is decided separately and does not look at them.
                        strUltimoMensajeError = fxErrorMsg1
                        iUltimoNumeroError = fxErrorCode1
                        ' The service returns a single event object, not a list, so the event
                        ' count can only be 0 or 1.
                        If miResultadoEvents3 Is Nothing Then
                            ifxEventItemCantidad = 0
                            Dim i As Integer
                            ReDim afxEvent(0 To fxEventItemCantidad - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = CInt(miResultadoEvents3.codigo)
                                afxEvent(i).msg = miResultadoEvents3.descripcion
                            Next
                        Else
                            ' With an event present, afxEvent gets one entry, afxEvent(0), holding
                            ' that event's code and description.
                            ifxEventItemCantidad = 1
                            Dim i As Integer
                            ReDim afxEvent(0 To fxEventItemCantidad - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = CInt(miResultadoEvents3.codigo)
                                afxEvent(i).msg = miResultadoEvents3.descripcion
                            Next

                        End If
                        ' A missing response returns False and exits at once, leaving aFxCAEAs(0)
                        ' with its reset values while the error, event and last-error fields
                        ' already set here remain.
                        If miResultadoGet3 Is Nothing Then
                            fxConsultarCAEA = False
                            Exit Function
                        End If

                        ' The CAEA number is stored as text, and orden is narrowed with CInt; a
                        ' value beyond Integer range would throw and land in the general Catch as
                        ' code 516.
                        aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = CStr(miResultadoGet3.caea)
                        aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAPeriodo = miResultadoGet3.periodo
                        aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAOrden = CInt(miResultadoGet3.orden)
                        aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaHasta = miResultadoGet3.fechaHasta
                        aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaDesde = miResultadoGet3.fechaDesde
                        aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaTopeInforme = miResultadoGet3.fechaTopeInforme
                        aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaProceso = miResultadoGet3.fechaProceso
                        ' Success is reported even if fxErrorCode1 placed a nonzero code in
                        ' iUltimoNumeroError above.
                        fxConsultarCAEA = True
                    Catch ex As SoapException
                        ' A SOAP fault replaces the error list with one entry whose code is 0 and
                        ' whose text is the fault message.
                        fxConsultarCAEA = False
                        ifxErrorItemCantidad = 1
                        Dim i As Integer
                        ReDim afxError(0 To fxErrorItemCantidad - 1)
                        For i = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next
                        ' The last message joins the fault text and the fault code with a dot, so
                        ' a message "X" becomes "X." followed by the code text.
                        strUltimoMensajeError = ex.Message + "." + ex.Code.ToString()
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Any non-SOAP failure inside the Try, such as a transport error or a CInt
                        ' overflow, is reported as 516 with the exception text.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        fxConsultarCAEA = False
                    End Try
                End If
            Else
                ' Invalid ticket in the Test branch: no request is built, code 15 is set.
                fxConsultarCAEA = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else

            ' Production branch: identical steps to the Test branch except that the client Url is
            ' set from fxDireccionServicioURL before the call.
            If fxTicketValido = True Then
                Dim objAuth2 As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    ' A cuit that cannot convert to Long gives code 20 and skips the service call.
                    objAuth2.cuitRepresentada = CType(Me.cuit, Long)
                    objAuth2.token = Me.fxtoken
                    objAuth2.sign = Me.fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    fxConsultarCAEA = False
                End Try
                If fxConsultarCAEA Then
                    Dim miResultado3 As New WSAFIPFEC.FXTEST.SolicitudCAEAType
                    Dim miResultadoGet3 As WSAFIPFEC.FXTEST.CAEAResponseType = Nothing
                    Dim miResultadoError3 As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                    Dim miResultadoEvents3 As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim lngCAEA As Long
                    Dim miResultadoService3 As New WSAFIPFEC.FXTEST.MTXCAService
                    ' Proxy handling matches the Test branch: only a non-empty ProxyUserName
                    ' attaches proxydatos().
                    If ProxyUserName = "" Then

                    Else
                        miResultadoService3.Proxy = proxydatos()
                    End If

                    ' The endpoint comes from fxDireccionServicioURL, so that field must be set
                    ' before calling in this mode.
                    miResultadoService3.Url = fxDireccionServicioURL
                    ' Same precondition as in the Test branch: a non-numeric strCAEA raises
                    ' outside the Try.
                    lngCAEA = CType(strCAEA, Long)
                    Try
                        miResultadoGet3 = miResultadoService3.consultarCAEA(objAuth2, lngCAEA, miResultadoError3, miResultadoEvents3)
                        ' Optional response dump; failures go only to strArchivoXMLError.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim XMLSerial3 As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CAEAResponseType))
                                Dim XMLArchivo3 As New StreamWriter(ArchivoXMLRecibido)
                                'Escribe el nuevo documento en el archivo XML.
                                XMLSerial3.Serialize(XMLArchivo3, miResultadoGet3)
                                XMLArchivo3.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' Error list rebuilt exactly as in the Test branch: empty when the service
                        ' sent none.
                        If miResultadoError3 Is Nothing Then
                            ifxErrorItemCantidad = 0
                            Dim i As Integer
                            ReDim afxError(0 To fxErrorItemCantidad - 1)
                            For i = 0 To fxErrorItemCantidad - 1
                                afxError(i).code = CInt(miResultadoError3(i).codigo)
                                afxError(i).msg = miResultadoError3(i).descripcion
                            Next
                        Else
                            ifxErrorItemCantidad = miResultadoError3.Length
                            Dim i As Integer
                            ReDim afxError(0 To fxErrorItemCantidad - 1)

                            For i = 0 To fxErrorItemCantidad - 1
                                afxError(i).code = CInt(miResultadoError3(i).codigo)
                                afxError(i).msg = miResultadoError3(i).descripcion
                            Next
                        End If
                        strUltimoMensajeError = fxErrorMsg1
                        iUltimoNumeroError = fxErrorCode1
                        ' Event count is 0 or 1, since a single event object is returned.
                        If miResultadoEvents3 Is Nothing Then
                            ifxEventItemCantidad = 0
                            Dim i As Integer
                            ReDim afxEvent(0 To fxEventItemCantidad - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = CInt(miResultadoEvents3.codigo)
                                afxEvent(i).msg = miResultadoEvents3.descripcion
                            Next
                        Else
                            ifxEventItemCantidad = 1
                            Dim i As Integer
                            ReDim afxEvent(0 To fxEventItemCantidad - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = CInt(miResultadoEvents3.codigo)
                                afxEvent(i).msg = miResultadoEvents3.descripcion
                            Next

                        End If
                        ' No response object: returns False without touching aFxCAEAs(0).
                        If miResultadoGet3 Is Nothing Then
                            fxConsultarCAEA = False
                            Exit Function
                        End If

                        ' Response fields copied into slot 0, with orden narrowed by CInt.
                        aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = CStr(miResultadoGet3.caea)
                        aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAPeriodo = miResultadoGet3.periodo
                        aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAOrden = CInt(miResultadoGet3.orden)
                        aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaHasta = miResultadoGet3.fechaHasta
                        aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaDesde = miResultadoGet3.fechaDesde
                        aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaTopeInforme = miResultadoGet3.fechaTopeInforme
                        aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaProceso = miResultadoGet3.fechaProceso
                        fxConsultarCAEA = True
                    Catch ex As SoapException
                        ' SOAP fault handling matches the Test branch: one error entry with code 0
                        ' and code 13.
                        fxConsultarCAEA = False
                        ifxErrorItemCantidad = 1
                        Dim i As Integer
                        ReDim afxError(0 To fxErrorItemCantidad - 1)
                        For i = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next
                        strUltimoMensajeError = ex.Message + "." + ex.Code.ToString()
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Other failures give code 516 with the exception text.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        fxConsultarCAEA = False
                    End Try
                End If
            Else
                ' Invalid ticket in production mode: code 15, no call.
                fxConsultarCAEA = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If


    End Function


    ''' <summary>
    ''' INFORMAR CAEA NO UTILIZADO
    ''' El método informarCAEANoUtilizado se puede invocar luego que venció la emisión con CAEA 
    ''' (procedimiento en caso de informa comprobante con CAEA en contingencia ) , 
    ''' y sólo para aquellos CAEA cuya fecha tope de informe haya vencido y contengan comprobantes sin utilizar. 
    ''' </summary>
    ''' <param name="strCAEA">Cadena que contiene un numero de CAEA a informar</param>
    ''' <returns>True 
    ''' En caso de True se puede acceder a dfxRespuestaFechaEmision para obtener el valor de Fecha de emision
    ''' Si se trata de un error SOAP en la propiedad iUltimoNumeroError se guarda el valor 13.
    ''' En caso de error registra la descripcion y el numero de error en las propiedades strUltimoMensajeError y iUltimoNumeroError.</returns>
    Public Function fxInformarCAEANoUtilizado(strCAEA As String) As Boolean
        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        '/// FUNCION     : fxInformarCAEANoUtilizado
        '/// FINALIDAD   : Comunicar al sistema de AFIP que se considerarán invalidos todos los 
        '///               comprobantes restantes de ese CAEA
        '/// PARÁMETROS: 
        '///         strCAEA     : Cadena que contiene un numero de CAEA a informar
        '/// RETORNO: True/False
        '///     En caso de True se puede acceder a dfxRespuestaFechaEmision
        '///     en caso de error soap IUltimoNumeroError = 13
        '///     en caso de error registra la descripcion y el numero de error en iUltimoNumeroError, strUltimoMensajeError
        '/////////////////////////////////////////////////////////////////////////////////////////////////////////////////
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0
        ' Starts True so the If below can detect a failure while building the auth request.
        fxInformarCAEANoUtilizado = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        ' Cleared so strfxRespuestaResultado stays empty unless the service answers with a result.
        strfxRespuestaResultado = ""
        Dim objAuth As WSAFIPFEC.FXTEST.AuthRequestType
        ' Receives the emission date through informarCAEANoUtilizado; declared once and shared by
        ' both branches.
        Dim miFecha As Date
        If Modo = modoFiscal.Test Then
            ' Without a valid ticket the method returns False with code 15.
            If Me.fxTicketValido = True Then

                objAuth = New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    ' A cuit that cannot convert to Long gives code 20 and prevents the call.
                    objAuth.cuitRepresentada = CType(Me.cuit, Long)
                    objAuth.token = Me.fxtoken
                    objAuth.sign = Me.fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    fxInformarCAEANoUtilizado = False
                End Try
                If fxInformarCAEANoUtilizado Then
                    Dim miResultado2 As WSAFIPFEC.FXTEST.ResultadoSimpleType
                    Dim miResultadoError3 As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                    Dim miResultadoEvents3 As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim lngCAEA As Long
                    Dim miResultadoService3 As New WSAFIPFEC.FXTEST.MTXCAService
                    ' strCAEA must hold a whole number within Long range; the conversion is
                    ' outside the Try, so bad input raises to the caller.
                    lngCAEA = CType(strCAEA, Long)
                    ' Proxy is attached only when ProxyUserName is non-empty.
                    If ProxyUserName = "" Then

                    Else
                        miResultadoService3.Proxy = proxydatos()
                    End If
                    Try

                        ' Returns the result code, while the emission date, error list and event
                        ' come back through the extra arguments.
                        miResultado2 = miResultadoService3.informarCAEANoUtilizado(objAuth, lngCAEA, miFecha, miResultadoError3, miResultadoEvents3)
                        ' The date is stored before the result is checked, so it is updated even
                        ' when the answer is R; if the call throws, dfxRespuestaFechaEmision keeps
                        ' its earlier value.
                        dfxRespuestaFechaEmision = miFecha
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                ' Only the result code is serialized, not the date, errors or
                                ' event; the file is overwritten each call and write failures go
                                ' to strArchivoXMLError.
                                Dim XMLSerial3 As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ResultadoSimpleType))
                                Dim XMLArchivo3 As New StreamWriter(ArchivoXMLRecibido)
                                'Escribe el nuevo documento en el archivo XML.
                                XMLSerial3.Serialize(XMLArchivo3, miResultado2)
                                XMLArchivo3.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' Empty error list when the service sent none.
                        If miResultadoError3 Is Nothing Then
                            ifxErrorItemCantidad = 0
                            Dim i As Integer
                            ReDim afxError(0 To fxErrorItemCantidad - 1)
                            For i = 0 To fxErrorItemCantidad - 1
                                afxError(i).code = CInt(miResultadoError3(i).codigo)
                                afxError(i).msg = miResultadoError3(i).descripcion
                            Next
                        Else
                            ' One entry per service error, codigo converted by CInt.
                            ifxErrorItemCantidad = miResultadoError3.Length
                            Dim i As Integer
                            ReDim afxError(0 To fxErrorItemCantidad - 1)

                            For i = 0 To fxErrorItemCantidad - 1
                                afxError(i).code = CInt(miResultadoError3(i).codigo)
                                afxError(i).msg = miResultadoError3(i).descripcion
                            Next
                        End If
                        ' Taken after afxError is rebuilt; the Boolean result is decided below
                        ' from the result code alone.
                        strUltimoMensajeError = fxErrorMsg1
                        iUltimoNumeroError = fxErrorCode1
                        ' Single event object, so the count is 0 or 1.
                        If miResultadoEvents3 Is Nothing Then
                            ifxEventItemCantidad = 0
                            Dim i As Integer
                            ReDim afxEvent(0 To fxEventItemCantidad - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = CInt(miResultadoEvents3.codigo)
                                afxEvent(i).msg = miResultadoEvents3.descripcion
                            Next
                        Else
                            ifxEventItemCantidad = 1
                            Dim i As Integer
                            ReDim afxEvent(0 To fxEventItemCantidad - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = CInt(miResultadoEvents3.codigo)
                                afxEvent(i).msg = miResultadoEvents3.descripcion
                            Next

                        End If
                        ' Holds the member name of the result, for example "A" or "R".
                        strfxRespuestaResultado = miResultado2.ToString
                        ' An R answer returns False; Exit Try jumps past the Catch blocks to the
                        ' code after End Try, skipping the True assignment.
                        If miResultado2 = WSAFIPFEC.FXTEST.ResultadoSimpleType.R Then
                            fxInformarCAEANoUtilizado = False
                            Exit Try
                        End If

                        ' Any answer other than R counts as success.
                        fxInformarCAEANoUtilizado = True
                    Catch ex As SoapException
                        ' A SOAP fault leaves one error entry with code 0 and sets code 13.
                        fxInformarCAEANoUtilizado = False
                        ifxErrorItemCantidad = 1
                        Dim i As Integer
                        ReDim afxError(0 To fxErrorItemCantidad - 1)
                        For i = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next
                        strUltimoMensajeError = ex.Message + "." + ex.Code.ToString()
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Non-SOAP failures, such as transport errors, are reported as 516 with
                        ' the exception text.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        fxInformarCAEANoUtilizado = False
                    End Try

                    ' On every path through the Try above, including the SOAP Catch, the last
                    ' message is replaced here by fxErrorMsg1, and iUltimoNumeroError keeps 13.
                    ' After any other failure (516) the exception text stays.
                    If iUltimoNumeroError <> 516 Then strUltimoMensajeError = fxErrorMsg1
                End If
            Else
                ' Invalid ticket: code 15, no request built.
                fxInformarCAEANoUtilizado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If

        Else


            ' Production branch: same steps as the Test branch plus the Url from
            ' fxDireccionServicioURL.
            If Me.fxTicketValido = True Then

                Dim objAuth2 As New WSAFIPFEC.FXTEST.AuthRequestType

                Try
                    ' A cuit that cannot convert to Long gives code 20 and skips the call.
                    objAuth2.cuitRepresentada = CType(Me.cuit, Long)
                    objAuth2.token = Me.fxtoken
                    objAuth2.sign = Me.fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    fxInformarCAEANoUtilizado = False
                End Try
                If fxInformarCAEANoUtilizado Then
                    ' Initialized to A before the call, which replaces it with the service's
                    ' answer.
                    Dim miResultado2 As WSAFIPFEC.FXTEST.ResultadoSimpleType = WSAFIPFEC.FXTEST.ResultadoSimpleType.A
                    Dim miResultadoError3 As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                    Dim miResultadoEvents3 As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim lngCAEA As Long
                    Dim miResultadoService3 As New WSAFIPFEC.FXTEST.MTXCAService
                    ' Same numeric precondition on strCAEA, raised outside the Try.
                    lngCAEA = CType(strCAEA, Long)
                    If ProxyUserName = "" Then

                    Else
                        miResultadoService3.Proxy = proxydatos()
                    End If
                    ' The endpoint must be set in fxDireccionServicioURL before calling in this
                    ' mode.
                    miResultadoService3.Url = fxDireccionServicioURL
                    Try

                        ' The date, errors and event arrive through the extra arguments, as in the
                        ' Test branch.
                        miResultado2 = miResultadoService3.informarCAEANoUtilizado(objAuth2, lngCAEA, miFecha, miResultadoError3, miResultadoEvents3)
                        ' Stored before the result is checked, so it is updated even when the
                        ' answer is R.
                        dfxRespuestaFechaEmision = miFecha
                        ' Optional dump of the result code only, overwriting the file.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim XMLSerial3 As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ResultadoSimpleType))
                                Dim XMLArchivo3 As New StreamWriter(ArchivoXMLRecibido)
                                'Escribe el nuevo documento en el archivo XML.
                                XMLSerial3.Serialize(XMLArchivo3, miResultado2)
                                XMLArchivo3.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' Error list rebuilt from this response, empty when none came back.
                        If miResultadoError3 Is Nothing Then
                            ifxErrorItemCantidad = 0
                            Dim i As Integer
                            ReDim afxError(0 To fxErrorItemCantidad - 1)
                            For i = 0 To fxErrorItemCantidad - 1
                                afxError(i).code = CInt(miResultadoError3(i).codigo)
                                afxError(i).msg = miResultadoError3(i).descripcion
                            Next
                        Else
                            ifxErrorItemCantidad = miResultadoError3.Length
                            Dim i As Integer
                            ReDim afxError(0 To fxErrorItemCantidad - 1)

                            For i = 0 To fxErrorItemCantidad - 1
                                afxError(i).code = CInt(miResultadoError3(i).codigo)
                                afxError(i).msg = miResultadoError3(i).descripcion
                            Next
                        End If
                        strUltimoMensajeError = fxErrorMsg1
                        iUltimoNumeroError = fxErrorCode1
                        ' Event count is 0 or 1.
                        If miResultadoEvents3 Is Nothing Then
                            ifxEventItemCantidad = 0
                            Dim i As Integer
                            ReDim afxEvent(0 To fxEventItemCantidad - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = CInt(miResultadoEvents3.codigo)
                                afxEvent(i).msg = miResultadoEvents3.descripcion
                            Next
                        Else
                            ifxEventItemCantidad = 1
                            Dim i As Integer
                            ReDim afxEvent(0 To fxEventItemCantidad - 1)
                            For i = 0 To fxEventItemCantidad - 1
                                afxEvent(i).code = CInt(miResultadoEvents3.codigo)
                                afxEvent(i).msg = miResultadoEvents3.descripcion
                            Next

                        End If
                        ' Member name of the result, such as "A" or "R".
                        strfxRespuestaResultado = miResultado2.ToString
                        ' An R answer returns False and leaves the Try early.
                        If miResultado2 = WSAFIPFEC.FXTEST.ResultadoSimpleType.R Then
                            fxInformarCAEANoUtilizado = False
                            Exit Try
                        End If

                        fxInformarCAEANoUtilizado = True
                    Catch ex As SoapException
                        ' SOAP fault: one error entry with code 0 and code 13.
                        fxInformarCAEANoUtilizado = False
                        ifxErrorItemCantidad = 1
                        Dim i As Integer
                        ReDim afxError(0 To fxErrorItemCantidad - 1)
                        For i = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next
                        strUltimoMensajeError = ex.Message + "." + ex.Code.ToString()
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Any other failure gives 516 and keeps the exception text.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        fxInformarCAEANoUtilizado = False
                    End Try

                    ' On every path through the Try above, including the SOAP Catch, the last
                    ' message is replaced here by fxErrorMsg1, and iUltimoNumeroError keeps 13.
                    ' After any other failure (516) the exception text stays.
                    If iUltimoNumeroError <> 516 Then strUltimoMensajeError = fxErrorMsg1
                End If
            Else
                ' Invalid ticket in production mode: code 15, no call.
                fxInformarCAEANoUtilizado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If


    End Function
End Class
