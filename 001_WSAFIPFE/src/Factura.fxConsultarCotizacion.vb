' Queries the fiscal web service for a currency's exchange rate on a given date, and also converts
' text-typed voucher lookup arguments to integers before forwarding them. The quote method picks a
' branch from Me.Modo, builds an auth request from the stored cuit, token and sign, optionally
' attaches a proxy, and calls consultarCotizacionMoneda. It then copies the returned event and
' error descriptions into the shared afxEvent and afxError arrays and their counters. Callers must
' read iUltimoNumeroError and strUltimoMensajeError after the call, because the returned text is
' "0" both for a real zero rate and for a failure.
Imports System.Xml.Serialization
Imports System.Web
Imports System.Web.Caching
Imports System.Web.Mail
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates


Imports System.ServiceModel.Channels
Imports System.ServiceModel

Imports MySql.Data.MySqlClient

Imports System.Drawing.Imaging

Imports System.Xml.Serialization.XmlSerializer
Imports QRCoder
Imports System.Web.Services
Imports System.Web.Services.Protocols



Partial Public Class Factura


#Region "Funciones genericas"

    ''' <summary>
    ''' Returns the quote as text from the Decimal output, formatted with the current culture, so
    ''' the decimal separator depends on the server locale. Error state is cleared first so that
    ''' values from earlier calls are not reported. Error codes are 20 when building the auth
    ''' request fails, 13 for a SOAP fault, 516 for any other call failure, and 15 when the ticket
    ''' is not valid.
    ''' </summary>
    Public Function fxConsultarCotizacion(strCodMon As String, cFecha As String) As String

        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0
        Dim blnOk As Boolean = True

        ' Fallback date: if cFecha cannot be parsed, the quote is requested for the current date
        ' and time instead, and no error is recorded.
        Dim dateFCH As Date = Now()
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        Dim dblCotiz As Decimal = 0
        Dim booResultadoConsulta As Boolean = False


        'Inicio Fx
        If Me.Modo = modoFiscal.Test Then


            ' Without a valid ticket no service call is made; the method sets error 15 and returns
            ' "0".
            If fxTicketValido Then
                Dim fxTicketRequest As New WSAFIPFEC.FXTEST.AuthRequestType
                ' A failure while reading cuit, token or sign sets error 20 and skips the service
                ' call entirely.
                Try
                    fxTicketRequest.cuitRepresentada = cuit
                    fxTicketRequest.token = Me.fxtoken
                    fxTicketRequest.sign = Me.fxsign
                Catch eAuthTicket As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = eAuthTicket.Message
                    blnOk = False
                End Try

                If blnOk Then


                    Dim fxParamRequest As New WSAFIPFEC.FXTEST.ConsultaUltimoComprobanteAutorizadoRequestType
                    ' Because fxParamResponse starts as a new object, it is still not Nothing when
                    ' the call throws, so afxEvent then receives one entry holding that object's
                    ' default codigo and descripcion.
                    Dim fxParamResponse As New WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim objResultado() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing

                    Dim wsfe As New WSAFIPFEC.FXTEST.MTXCAService

                    ' A proxy is attached only when a proxy user name is configured; an empty name
                    ' leaves the client's default connection settings.
                    If Me.ProxyUserName = "" Then

                    Else
                        wsfe.Proxy = proxydatos()
                    End If

                    Try
                        ' The text must be exactly eight digits in year, month, day order;
                        ' anything else is swallowed, and dateFCH keeps the value of Now().
                        dateFCH = Date.ParseExact(cFecha, "yyyyMMdd", Nothing)
                    Catch ex As Exception

                    End Try


                    'Llamada al  metodo de obtención
                    Try
                        ' The last four arguments are read afterwards as outputs: the quote, a
                        ' result flag, an array of error descriptions and a single event
                        ' description.
                        wsfe.consultarCotizacionMoneda(fxTicketRequest, strCodMon, dateFCH, dblCotiz, booResultadoConsulta, objResultado, fxParamResponse)

                    Catch ex As System.Web.Services.Protocols.SoapException
                        blnOk = False

                        ' A SOAP fault becomes a single error entry with code 0 and the fault
                        ' text. The fault code is also appended to the last message after a dot.
                        ifxErrorItemCantidad = 1
                        ReDim afxError(fxErrorItemCantidad - 1)
                        For i As Integer = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next

                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                        blnOk = False
                    Catch ex As System.Exception
                        strUltimoMensajeError = ex.Message
                        ' Other failures, such as a network error, do not touch afxError. Because
                        ' blnOk is now False, the block below does not reset it either, so earlier
                        ' entries remain.
                        iUltimoNumeroError = 516
                        blnOk = False

                    End Try




                    ' After this check afxEvent is never Nothing: it has one real entry, or one
                    ' empty slot with the count left at 0.
                    If fxParamResponse Is Nothing Then
                        ifxEventItemCantidad = 0
                        ReDim afxEvent(0)


                    Else
                        'Else de no nothing 1
                        ifxEventItemCantidad = 1
                        ReDim afxEvent(fxEventItemCantidad - 1)
                        For i As Integer = 0 To fxEventItemCantidad - 1
                            afxEvent(i).code = fxParamResponse.codigo
                            afxEvent(i).msg = fxParamResponse.descripcion
                        Next

                    End If

                    ' When the service returned no error array, afxError is reset to one empty
                    ' slot only on success, so the entry built for a SOAP fault survives.
                    If objResultado Is Nothing Then
                        If blnOk Then
                            ifxErrorItemCantidad = 0
                            ReDim afxError(0)
                        End If

                    Else
                        'Else de no nothing 1
                        ifxErrorItemCantidad = objResultado.Length
                        ' Every entry of objResultado is copied.
                        ReDim afxError(fxErrorItemCantidad - 1)
                        For i As Integer = 0 To fxErrorItemCantidad - 1
                            afxError(i).code = objResultado(i).codigo
                            afxError(i).msg = objResultado(i).descripcion
                        Next


                    End If

                    ' A non-blank fxErrorMsg1 replaces the last message, including one just set by
                    ' a catch block.
                    If fxErrorMsg1.Trim = "" Then
                    Else

                        strUltimoMensajeError = fxErrorMsg1

                    End If

                End If

            Else
                blnOk = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"


            End If

        Else


            'Si es de producción
            If fxTicketValido Then
                ' The production branch repeats the test branch step for step, using the same
                ' request and client types.
                Dim fxTicketRequest As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    fxTicketRequest.cuitRepresentada = cuit
                    fxTicketRequest.token = Me.fxtoken
                    fxTicketRequest.sign = Me.fxsign
                Catch eAuthTicket As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = eAuthTicket.Message
                    blnOk = False
                End Try

                If blnOk Then


                    Dim fxParamRequest As New WSAFIPFEC.FXTEST.ConsultaUltimoComprobanteAutorizadoRequestType
                    Dim fxParamResponse As New WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim objResultado() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing

                    Dim wsfe As New WSAFIPFEC.FXTEST.MTXCAService

                    If Me.ProxyUserName = "" Then

                    Else
                        wsfe.Proxy = proxydatos()
                    End If


                    Try
                        dateFCH = Date.ParseExact(cFecha, "yyyyMMdd", Nothing)
                    Catch ex As Exception

                    End Try

                    ' Only this branch points the client at fxDireccionServicioURL; the test
                    ' branch keeps the URL built into the proxy class.
                    wsfe.Url = fxDireccionServicioURL

                    'Llamada al metodo de obtencion 
                    Try
                        ' Same outputs and fault handling as the test call; a fault leaves
                        ' dblCotiz at 0, so "0" is returned.
                        wsfe.consultarCotizacionMoneda(fxTicketRequest, strCodMon, dateFCH, dblCotiz, booResultadoConsulta, objResultado, fxParamResponse)
                    Catch ex As System.Web.Services.Protocols.SoapException
                        blnOk = False

                        ifxErrorItemCantidad = 1
                        ReDim afxError(fxErrorItemCantidad - 1)
                        For i As Integer = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next

                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                        blnOk = False
                    Catch ex As System.Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        blnOk = False

                    End Try


                    If fxParamResponse Is Nothing Then
                        ifxEventItemCantidad = 0
                        ReDim afxEvent(0)


                    Else
                        'Else de no nothing 1
                        ifxEventItemCantidad = 1
                        ReDim afxEvent(fxEventItemCantidad - 1)
                        For i As Integer = 0 To fxEventItemCantidad - 1
                            afxEvent(i).code = fxParamResponse.codigo
                            afxEvent(i).msg = fxParamResponse.descripcion
                        Next

                    End If

                    If objResultado Is Nothing Then
                        If blnOk Then
                            ifxErrorItemCantidad = 0
                            ReDim afxError(0)
                        End If

                    Else
                        'Else de no nothing 1
                        ifxErrorItemCantidad = objResultado.Length
                        ReDim afxError(fxErrorItemCantidad - 1)
                        For i As Integer = 0 To fxErrorItemCantidad - 1
                            afxError(i).code = objResultado(i).codigo
                            afxError(i).msg = objResultado(i).descripcion
                        Next


                    End If

                    If fxErrorMsg1.Trim = "" Then
                    Else

                        strUltimoMensajeError = fxErrorMsg1

                    End If

                End If

            Else
                blnOk = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"


            End If

        End If


        'Fin Fx


        Return dblCotiz.ToString


    End Function


    ''' <summary>
    ''' Both point of sale and voucher number arrive as text. CInt raises an exception for
    ''' non-numeric text and rounds fractional text to the nearest integer, ties to even, so "7.5"
    ''' becomes 8. The Boolean from fxConsultarComprobante is returned unchanged.
    ''' </summary>
    Public Function fxConsultarComprobanteSS(iPtoVta As String, iCbteTipo As Integer, strCbteNro As String) _
    As Boolean

        Return fxConsultarComprobante(CInt(iPtoVta), iCbteTipo, CInt(strCbteNro))


    End Function

    Public Function fxConsultarComprobanteS(iPtoVta As Integer, iCbteTipo As Integer, strCbteNro As String) _
    As Boolean


        ' Only the voucher number needs conversion here, with the same CInt rounding and exception
        ' rules as the overload above.
        Return fxConsultarComprobante(iPtoVta, iCbteTipo, CInt(strCbteNro))

    End Function

#End Region

End Class
