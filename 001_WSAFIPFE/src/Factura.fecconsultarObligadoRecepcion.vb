' Sends queries and an acceptance operation to the FECred web service and leaves the outcome in
' shared instance fields instead of returning it. Each public method first resets the last error
' text, the error number, ifecErrorItemCantidad and its own response fields. It then either calls
' the test service (WSAFIPFEC.FECTest types, fecDireccionServicioTestURL) or the production
' service (WSAFIPFE.afipFEC types, fecDireccionServicioURL), depending on Modo. The response is
' stored in a field for that mode, and its error arrays go to the matching loader. When
' ArchivoXMLEnviado or ArchivoXMLRecibido hold a path, the request and response are also written
' there as XML.
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Security.Cryptography
Imports System.Web
Imports System.ServiceModel.Security
Imports System.Net.Security
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.Web.Mail
Imports System.Web.Mail.SmtpMail
Imports System.Web.UI
Imports System.Security.Cryptography.Xml
Imports System.Web.Services.Protocols


Partial Public Class Factura

#Region "FECRed: Facturacion electronica Pyme Federal"

''' <summary>
''' Returns True when the service answered, even if the answer carries format errors. Those errors
''' are loaded through fecCargarErrores2 instead of failing the call.
''' </summary>
Public Function fecconsultarObligadoRecepcion(ByVal cCuit As String) As Boolean

        Dim res As Boolean
        Dim mBar As Integer
        Dim lcuit As Long

        ' Shared error state is cleared first, so after the call a caller reads only this
        ' request's outcome; the error loaders called below run against this zeroed count.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        res = True
        ifecErrorItemCantidad = 0
        ' Cleared before the request, so a failed call leaves Nothing here rather than the
        ' response of an earlier call.
        xfecRespuestaconsultarObligadoRecepcion = Nothing
        
        mBar = 0

        ' An empty CUIT becomes "0", and the implicit conversion below then gives lcuit = 0; a
        ' non-numeric string throws during that conversion, outside any Try, so the exception
        ' reaches the caller.
        If cCuit = "" Then
            cCuit = "0"
        End If
        lcuit = cCuit

        If Modo = modoFiscal.Test Then
            Dim xAuth As New WSAFIPFEC.FECTest.AuthRequestType
            ' The header is filled from instance state, not from the argument: cuitRepresentada
            ' takes the field cuit, while cCuit is the CUIT being queried; any exception here sets
            ' code 55 and skips the request.
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = fectoken
                xAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False
            End Try

            ' res doubles as the gate: a header failure leaves it False and no service object is
            ' created.
            If res Then
                Dim xRes As WSAFIPFEC.FECTest.consultarObligadoRecepcionReturnType
                xRes = Nothing
                Try
                    Dim svc As WSAFIPFEC.FECTest.FECredService = New WSAFIPFEC.FECTest.FECredService()
                    svc.Url = fecDireccionServicioTestURL
                    ' With an empty ProxyUserName the service object keeps its default proxy;
                    ' otherwise proxydatos() supplies one.
                    If ProxyUserName = "" Then
                    Else
                        svc.Proxy = proxydatos()
                    End If
                    xRes = svc.consultarObligadoRecepcion(xAuth, lcuit)
                    ' The response is stored before the Nothing check, so callers can inspect it
                    ' even when res ends up False.
                    xfecRespuestaconsultarObligadoRecepcion = xRes
                    If xRes Is Nothing Then
                        res = False
                    Else
                        res = True
                        ' Only the format-error array is read from this response type, always with
                        ' 0 as the second argument.
                        If Not (xRes.arrayErroresFormato Is Nothing) Then
                            Call fecCargarErrores2(xRes.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception
                    ' Exceptions from building the service or from the call itself get code 66,
                    ' which keeps them apart from the header failures marked 55.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    res = False
                End Try

                ' The response is written whenever a path is set, even after a failed call, and
                ' the StreamWriter replaces any existing file; write errors go only to
                ' strArchivoXMLError and never change res.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.FECTest.consultarObligadoRecepcionReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xRes)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else
            ' Outside test mode no request is made: the result is False and the message says why.
            strUltimoMensajeError = "modo real WSFEcred no soportado en esta versión"
            res = False
        End If

        Return res
    End Function

''' <summary>
''' Like the method above, but it takes a date and supports both modes, keeping the test response
''' and the production response in separate fields.
''' </summary>
Public Function fecconsultarMontoObligadoRecepcion(ByVal strCuit As String, ByVal strFecha As String) As Boolean
        Dim res As Boolean
        Dim mBar As Integer
        Dim d1 As Date
        Dim lcuit As Long

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        res = True
        ifecErrorItemCantidad = 0
        ' Both mode fields are cleared, so the field for the mode not used stays Nothing after the
        ' call.
        xfecrespuestaConsultarMontoObligadoRecepcion = Nothing
        xfecRealrespuestaConsultarMontoObligadoRecepcion = Nothing
        mBar = 0

        If strCuit = "" Then
            strCuit = "0"
        End If
        lcuit = strCuit

        ' The date must match yyyyMMdd exactly (eight digits, parsed with the current culture); a
        ' mismatch throws FormatException here, before the mode branch and outside any Try, so it
        ' reaches the caller.
        d1 = Date.ParseExact(strFecha, "yyyyMMdd", Nothing)

        If Modo = modoFiscal.Test Then
            Dim xAuth As New WSAFIPFEC.FECTest.AuthRequestType
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = fectoken
                xAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False
            End Try

            If res Then

                Dim xRes As WSAFIPFEC.FECTest.ConsultarMontoObligadoRecepcionReturnType
                xRes = Nothing
                Try
                    Dim svc As WSAFIPFEC.FECTest.FECredService = New WSAFIPFEC.FECTest.FECredService()
                    svc.Url = fecDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        svc.Proxy = proxydatos()
                    End If
                    ' CLng(strCuit) yields the same value as lcuit, since strCuit was already
                    ' normalised to "0" when empty.
                    xRes = svc.consultarMontoObligadoRecepcion(xAuth, CLng(strCuit), d1)
                    xfecrespuestaConsultarMontoObligadoRecepcion = xRes
                    If xRes Is Nothing Then
                        res = False
                    Else
                        res = True
                        ' Three arrays may be loaded: observations with argument 2, format errors
                        ' with 0 and errors with 1; res stays True even when errors are loaded, so
                        ' callers must check the loaded errors, not only the return value.
                        If Not (xRes.arrayObservacion Is Nothing) Then
                            Call fecCargarErrores(xRes.arrayObservacion, 2)
                        End If
                        If Not (xRes.arrayErroresFormato Is Nothing) Then
                            Call fecCargarErrores2(xRes.arrayErroresFormato, 0)
                        End If

                        If Not (xRes.arrayErrores Is Nothing) Then
                            Call fecCargarErrores(xRes.arrayErrores, 1)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    res = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarMontoObligadoRecepcionReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xRes)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' The production branch mirrors the test branch but uses the production types and URL,
            ' stores into the Real response field and loads errors through the fecReal loaders;
            ' unlike fecAceptarCtaCte it does no licence check.
            Dim xAuth As New WSAFIPFE.afipFEC.AuthRequestType
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = fectoken
                xAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False
            End Try

            If res Then

                Dim xRes As WSAFIPFE.afipFEC.ConsultarMontoObligadoRecepcionReturnType
                xRes = Nothing
                Try
                    Dim svc As WSAFIPFE.afipFEC.FECredService = New WSAFIPFE.afipFEC.FECredService()
                    svc.Url = fecDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        svc.Proxy = proxydatos()
                    End If
                    xRes = svc.consultarMontoObligadoRecepcion(xAuth, CLng(strCuit), d1)
                    ' The production response goes to its own field, since its type differs from
                    ' the test response type.
                    xfecRealrespuestaConsultarMontoObligadoRecepcion = xRes
                    If xRes Is Nothing Then
                        res = False
                    Else
                        res = True
                        If Not (xRes.arrayObservacion Is Nothing) Then
                            Call fecRealCargarErrores(xRes.arrayObservacion, 2)
                        End If
                        If Not (xRes.arrayErroresFormato Is Nothing) Then
                            Call fecRealCargarErrores2(xRes.arrayErroresFormato, 0)
                        End If

                        If Not (xRes.arrayErrores Is Nothing) Then
                            Call fecRealCargarErrores(xRes.arrayErrores, 1)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    res = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarMontoObligadoRecepcionReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xRes)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        Return res
    End Function


''' <summary>
''' Queries invoices for an account id over a date range, in either mode; cDesde and cHasta use the
''' yyyyMMdd format.
''' </summary>
Public Function fecconsultarFacturasAgtDptoCltv(ByVal cId As String, ByVal cDesde As String, ByVal cHasta As String) As Boolean

        Dim res As Boolean
        Dim mBar As Integer
        Dim lcuit As Long

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        res = True
        ifecErrorItemCantidad = 0
        ' Both mode-specific response fields are reset for the same reason as in the method above.
        xfecRespuestaConsultarFacturasAgtDptoCltvReturnType = Nothing
        xfecRealRespuestaConsultarFacturasAgtDptoCltvReturnType = Nothing
        
        mBar = 0

        ' The field is normalised here, so an empty CUIT stays
        ' "0" afterwards.
        If strCuit = "" Then
            strCuit = "0"
        End If
        lcuit = strCuit

        If Modo = modoFiscal.Test Then
            Dim xAuth As New WSAFIPFEC.FECTest.AuthRequestType
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = fectoken
                xAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False
            End Try

            If res Then
                ' The filter and id objects are created outside the Try, but they are filled
                ' inside it, so bad input is caught there.
                Dim xFilFecha As New WSAFIPFEC.FECTest.FiltroFechaType
                Dim xId As New WSAFIPFEC.FECTest.IdCtaCteType
                Dim xRes As WSAFIPFEC.FECTest.ConsultarFacturasAgtDptoCltvReturnType
                xRes = Nothing
                Try
                    Dim svc As WSAFIPFEC.FECTest.FECredService = New WSAFIPFEC.FECTest.FECredService()
                    svc.Url = fecDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        svc.Proxy = proxydatos()
                    End If
                    ' CLng on the id and ParseExact on both dates run inside the Try: an empty or
                    ' non-numeric id, or a date not in yyyyMMdd, ends with code 66 and False, and
                    ' no request is sent.
                    xId.Item = CLng(cId)
                    xFilFecha.desde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                    xFilFecha.hasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)

                    ' The account id and the date filter go as separate objects; desde and hasta
                    ' are passed as parsed, with no check that desde precedes hasta.
                    xRes = svc.consultarFacturasAgtDptoCltv(xAuth, xId, xFilFecha)
                    xfecRespuestaConsultarFacturasAgtDptoCltvReturnType = xRes
                    If xRes Is Nothing Then
                        res = False
                    Else
                        res = True
                        ' Only format errors are loaded for this response type.
                        If Not (xRes.arrayErroresFormato Is Nothing) Then
                            Call fecCargarErrores2(xRes.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    res = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarFacturasAgtDptoCltvReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xRes)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else

            ' Production branch: same sequence with the production types, fecDireccionServicioURL,
            ' the Real response field and fecRealCargarErrores2.
            Dim xAuth As New WSAFIPFE.afipFEC.AuthRequestType
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = fectoken
                xAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False
            End Try

            If res Then
                Dim xFilFecha As New WSAFIPFE.afipFEC.FiltroFechaType
                Dim xId As New WSAFIPFE.afipFEC.IdCtaCteType
                Dim xRes As WSAFIPFE.afipFEC.ConsultarFacturasAgtDptoCltvReturnType
                xRes = Nothing
                Try
                    Dim svc As WSAFIPFE.afipFEC.FECredService = New WSAFIPFE.afipFEC.FECredService()
                    svc.Url = fecDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        svc.Proxy = proxydatos()
                    End If
                    xId.Item = CLng(cId)
                    xFilFecha.desde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                    xFilFecha.hasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)

                    xRes = svc.consultarFacturasAgtDptoCltv(xAuth, xId, xFilFecha)
                    xfecRealRespuestaConsultarFacturasAgtDptoCltvReturnType = xRes
                    If xRes Is Nothing Then
                        res = False
                    Else
                        res = True
                        If Not (xRes.arrayErroresFormato Is Nothing) Then
                            Call fecRealCargarErrores2(xRes.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    res = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarFacturasAgtDptoCltvReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xRes)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        Return res
    End Function

''' <summary>
''' Kept as a second entry point; it returns exactly what fecAceptarCtaCte returns and has the same
''' side effects.
''' </summary>
Public Function fecaceptarFeCred() As Boolean
        Return fecAceptarCtaCte()
    End Function

''' <summary>
''' Sends an acceptance whose data must already be in xfecAceptarCtaCte (test mode) or
''' xfecRealAceptarCtaCte (production); the method only forwards those fields to the service.
''' </summary>
Public Function fecAceptarCtaCte() As Boolean

        Dim res As Boolean
        Dim mBar As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        res = True
        ifecErrorItemCantidad = 0
        ' Both mode response fields are cleared, so only the one for the current Modo can be
        ' filled afterwards.
        xfecRespuestaOperacionFeCred = Nothing
        xfecRealRespuestaOperacionFeCred = Nothing
        mBar = 0

        If Modo = modoFiscal.Test Then
            Dim xAuth As New WSAFIPFEC.FECTest.AuthRequestType
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = fectoken
                xAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False
            End Try

            If res Then
                Dim xRes As WSAFIPFEC.FECTest.OperacionFECredReturnType
                xRes = Nothing
                Try
                    Dim svc As WSAFIPFEC.FECTest.FECredService = New WSAFIPFEC.FECTest.FECredService()
                    svc.Url = fecDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        svc.Proxy = proxydatos()
                    End If
                    ' The request is written to a file before the call, inside its own Try, so a
                    ' failed write is recorded in strArchivoXMLError and the request is still
                    ' sent.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim x As New XmlSerializer(GetType(xAceptarCtaCte))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xfecAceptarCtaCte)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The request object's fields are passed one by one; each optional value
                    ' travels with its matching specified flag, which the XmlSerializer-based
                    ' client uses to decide whether to send that value. If xfecAceptarCtaCte is
                    ' Nothing, the resulting exception is caught below as code 66.
                    xRes = svc.aceptarFECred(xAuth, xfecAceptarCtaCte.idctacte, xfecAceptarCtaCte.arrayconfirmarNotasDC, xfecAceptarCtaCte.arrayFromasCancelacion, xfecAceptarCtaCte.arrayRetenciones, xfecAceptarCtaCte.arrayAjustesOperacion, xfecAceptarCtaCte.tipoCancelacion, xfecAceptarCtaCte.tipoCancelacionspecified, xfecAceptarCtaCte.importecancelado, xfecAceptarCtaCte.importecanceladospecified, xfecAceptarCtaCte.importeTotalRetPesos, xfecAceptarCtaCte.importeTotalRetPesosspecified, xfecAceptarCtaCte.importeEmbargadoPeso, xfecAceptarCtaCte.importeEmbargadoPesospecified, xfecAceptarCtaCte.saldoAceptado, xfecAceptarCtaCte.codMoneda, xfecAceptarCtaCte.cotizacionMonedaUlt, xfecAceptarCtaCte.informarCBU, xfecAceptarCtaCte.informarCBUspecified, xfecAceptarCtaCte.cbucomprador)
                    xfecRespuestaOperacionFeCred = xRes
                    If xRes Is Nothing Then
                        res = False
                    Else
                        res = True
                        ' Format errors are loaded before business errors, with arguments 0 and 1,
                        ' so they are recorded in that order.
                        If Not (xRes.arrayErroresFormato Is Nothing) Then
                            Call fecCargarErrores2(xRes.arrayErroresFormato, 0)
                        End If
                        If Not (xRes.arrayErrores Is Nothing) Then
                            Call fecCargarErrores(xRes.arrayErrores, 1)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    res = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.FECTest.OperacionFECredReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xRes)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else
            ' Only production mode requires fecLicenciaValida2; without it the method returns
            ' before any header or request is built, with iUltimoNumeroError still 0 and the
            ' licence details appended to the message.
            If Not (fecLicenciaValida2) Then
                res = False
                strUltimoMensajeError = "falta licencia fec2 para operar el servidor. Licencia no válida. " & LicenciaDatos
                Return res
            End If

            Dim xAuth As New WSAFIPFE.afipFEC.AuthRequestType
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = fectoken
                xAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False
            End Try

            If res Then
                Dim xRes As WSAFIPFE.afipFEC.OperacionFECredReturnType
                xRes = Nothing
                Try
                    Dim svc As WSAFIPFE.afipFEC.FECredService = New WSAFIPFE.afipFEC.FECredService()
                    svc.Url = fecDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        svc.Proxy = proxydatos()
                    End If

                    ' Here the production request object is serialized with its own type,
                    ' xRealAceptarCtaCte, which differs from the test request type.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim x As New XmlSerializer(GetType(xRealAceptarCtaCte))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xfecRealAceptarCtaCte)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Same parameter list as the test call, taken from the production request
                    ' object; a Nothing object fails here and is caught as code 66.
                    xRes = svc.aceptarFECred(xAuth, xfecRealAceptarCtaCte.idctacte, xfecRealAceptarCtaCte.arrayconfirmarNotasDC, xfecRealAceptarCtaCte.arrayFromasCancelacion, xfecRealAceptarCtaCte.arrayRetenciones, xfecRealAceptarCtaCte.arrayAjustesOperacion, xfecRealAceptarCtaCte.tipoCancelacion, xfecRealAceptarCtaCte.tipoCancelacionspecified, xfecRealAceptarCtaCte.importecancelado, xfecRealAceptarCtaCte.importecanceladospecified, xfecRealAceptarCtaCte.importeTotalRetPesos, xfecRealAceptarCtaCte.importeTotalRetPesosspecified, xfecRealAceptarCtaCte.importeEmbargadoPeso, xfecRealAceptarCtaCte.importeEmbargadoPesospecified, xfecRealAceptarCtaCte.saldoAceptado, xfecRealAceptarCtaCte.codMoneda, xfecRealAceptarCtaCte.cotizacionMonedaUlt, xfecRealAceptarCtaCte.informarCBU, xfecRealAceptarCtaCte.informarCBUspecified, xfecRealAceptarCtaCte.cbucomprador)
                    xfecRealRespuestaOperacionFeCred = xRes
                    If xRes Is Nothing Then
                        res = False
                    Else
                        res = True
                        If Not (xRes.arrayErroresFormato Is Nothing) Then
                            Call fecRealCargarErrores2(xRes.arrayErroresFormato, 0)
                        End If
                        If Not (xRes.arrayErrores Is Nothing) Then
                            Call fecRealCargarErrores(xRes.arrayErrores, 1)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    res = False
                End Try

                ' The production response is written like the test one, even when the call failed
                ' or returned Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFE.afipFEC.OperacionFECredReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xRes)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' True only when the service returned a response; loaded errors do not change it, while a
        ' header failure, an exception or a Nothing response make it False.
        Return res
    End Function

#End Region
End Class
