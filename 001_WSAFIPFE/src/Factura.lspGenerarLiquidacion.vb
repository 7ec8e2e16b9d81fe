' Sends a liquidation request, or an Avicola liquidation request, to the liquidation web service
' and records the outcome on the Factura instance. Both functions pick the test or production
' proxy types by Modo and fill an Auth header from cuit, lsptoken and lspSign. When the dump paths
' are set, they write the request and header to ArchivoXMLEnviado, call the service, and store the
' response in a field specific to the mode. They then load any returned errors, write the returned
' PDF to lspPDF and dump the response to ArchivoXMLRecibido. The request objects must be filled
' before calling, and in production the call is made only when lspTicketValido and
' lspLicenciaValida are True. Failures show up as a False result plus iUltimoNumeroError and
' strUltimoMensajeError, while dump and PDF write failures only set strArchivoXMLError.
Option Explicit On

Imports System.Xml
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Imports WSAFIPFE.netAFIP
Imports System.Xml.Serialization
Imports System.IO
Imports WSAFIPFE.MTXCAAFIP
Imports QRCoder
Imports System.Web.Caching
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports Microsoft.VisualBasic
Imports WSAFIPFE.WSAFIPFEC
Imports System.ServiceModel
Imports System.Web.Services
Imports System.Web.Services.Protocols


Partial Public Class Factura
    ''' <summary>
    ''' Returns True when the service answered with a response that is not Nothing, even if that
    ''' response carries errors, so callers must also check the loaded errors. Returns False when
    ''' the Auth header cannot be filled, the call throws, or the answer is Nothing. The request
    ''' must already be in xlspGenerarLiquidacion for Test mode or in xlspGenerarRealLiquidacion
    ''' otherwise.
    ''' </summary>
    Public Function lspGenerarLiquidacion() As Boolean
        ' Error state and both response fields are cleared first so nothing from a previous call
        ' is read as this call's outcome. strArchivoXMLError is not cleared here, so it can still
        ' hold a message from an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        lspGenerarLiquidacion = True
        lspErrorItemCantidad = 0
        xlspRespuestaLiquidacion = Nothing
        xlspRespuestaRealLiquidacion = Nothing
        Dim n As Integer = 0
            ' Test mode uses the lspAFIPTest proxy types and lspDireccionServicioTestURL. Every
            ' other mode falls to the production branch below.
            If Modo = modoFiscal.Test Then
                Dim Auth As New WSAFIPFE.lspAFIPTest.Auth
                Try
                    ' CLng throws when cuit is not a whole number that fits in a Long, for example
                    ' an empty string or "20-123". The catch turns that into error 55 and skips
                    ' the service call.
                    Auth.cuit = CLng(cuit)
                    Auth.token = lsptoken
                    Auth.sign = lspSign
                Catch exx As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exx.Message
                    lspGenerarLiquidacion = False
                End Try
                ' The function result doubles as a success flag here: it is still True only if the
                ' header was filled without an exception.
                If lspGenerarLiquidacion = True Then
                    Dim miserv As New WSAFIPFE.lspAFIPTest.LspService
                    Dim lspRespuestaFE As WSAFIPFE.lspAFIPTest.LiquidacionDetalleRespuesta = Nothing

                    Try

                        miserv.Url = lspDireccionServicioTestURL
                        ' A proxy is attached only when ProxyUserName is not empty, using whatever
                        ' proxydatos returns. Otherwise the service client keeps its default
                        ' connection settings.
                        If ProxyUserName = "" Then
                        Else
                            miserv.Proxy = proxydatos()
                        End If
                        ' When ArchivoXMLEnviado is set, the request is serialized to that path
                        ' and the Auth header to the same path with "2" appended. Each
                        ' StreamWriter replaces an existing file, and a write failure only sets
                        ' strArchivoXMLError without stopping the call.
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim writer As System.IO.StreamWriter
                                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIPTest.GenerarLiquidacionSolicitud))
                                writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                                x.Serialize(writer, xlspGenerarLiquidacion)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                            Try
                                Dim writer As System.IO.StreamWriter
                                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIPTest.Auth))
                                writer = New System.IO.StreamWriter(ArchivoXMLEnviado & "2")
                                x.Serialize(writer, Auth)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                            If Not lspRespuestaFE Is Nothing Then
                                If lspPDF = "" Or lspRespuestaFE.pdf Is Nothing Then
                                Else
                                    Try
                                        File.WriteAllBytes(lspPDF, lspRespuestaFE.pdf)
                                    Catch ex As Exception
                                        strArchivoXMLError = ex.Message
                                    End Try
                                End If
                            End If
                        End If
                        ' A TimeOut of 0 keeps the service client's default timeout; any other
                        ' value is passed to the Timeout property.
                        If TimeOut = 0 Then
                        Else
                            miserv.Timeout = TimeOut
                        End If
                        If TimeOut = 0 Then
                        Else
                            miserv.Timeout = TimeOut
                        End If
                        ' The response is copied to xlspRespuestaLiquidacion so callers can read
                        ' it after return. That field stays Nothing if the call throws, because it
                        ' was cleared at the start.
                        lspRespuestaFE = miserv.generarLiquidacion(Auth, xlspGenerarLiquidacion)

                        xlspRespuestaLiquidacion = lspRespuestaFE

                        ' A Nothing response counts as failure but sets no error number or
                        ' message, so iUltimoNumeroError stays 0 in that case.
                        If lspRespuestaFE Is Nothing Then
                            lspGenerarLiquidacion = False
                        Else
                            lspGenerarLiquidacion = True
                            ' Errors returned inside the response are handed to lspCargarErrores,
                            ' and the function still returns True.
                            If lspRespuestaFE.errores Is Nothing Then
                            Else
                                lspCargarErrores(lspRespuestaFE.errores, 0)
                            End If
                            If Not lspRespuestaFE Is Nothing Then
                                ' The PDF is written only when lspPDF names a file and the
                                ' response carries bytes. File.WriteAllBytes replaces any existing
                                ' file, and a write failure goes to strArchivoXMLError without
                                ' changing the result.
                                If lspPDF = "" Or lspRespuestaFE.pdf Is Nothing Then
                                Else
                                    Try
                                        File.WriteAllBytes(lspPDF, lspRespuestaFE.pdf)
                                    Catch ex As Exception
                                        strArchivoXMLError = ex.Message
                                    End Try
                                End If
                            End If
                        End If
                    Catch ex As SoapHeaderException
                        ' A SOAP header fault and any other exception are treated the same way:
                        ' error 66 with the exception message, and a False result.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        lspGenerarLiquidacion = False
                    Catch ex0 As Exception
                        strUltimoMensajeError = ex0.Message
                        iUltimoNumeroError = 66
                        lspGenerarLiquidacion = False
                    End Try
                    ' The response dump runs after the Try whatever happened inside it, so a
                    ' failed call still reaches this point with lspRespuestaFE possibly Nothing.
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            Dim writer As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIPTest.LiquidacionDetalleRespuesta))
                            writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, lspRespuestaFE)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If
                End If
            Else
                ' This branch runs only when Modo is not Test, and And binds tighter than Or. So
                ' the condition reduces to lspTicketValido, Modo Fiscal and lspLicenciaValida all
                ' being True. When it is False, nothing is sent, no error is set, and the function
                ' returns the True assigned at the start.
                If lspTicketValido = True And (Modo = modoFiscal.Test Or Modo = modoFiscal.Fiscal And lspLicenciaValida = True) Then
                    Dim Auth As New WSAFIPFE.lspAFIP.Auth
                    Try
                        Auth.cuit = CLng(cuit)
                        Auth.token = lsptoken
                        Auth.sign = lspSign
                    Catch exx As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = exx.Message
                        lspGenerarLiquidacion = False
                    End Try
                    If lspGenerarLiquidacion = True Then
                        Dim miserv As New WSAFIPFE.lspAFIP.LspService
                        Dim lspRespuestaFE As WSAFIPFE.lspAFIP.LiquidacionDetalleRespuesta = Nothing

                        Try
                            ' Same flow as the Test branch, but with the production proxy types,
                            ' lspDireccionServicioURL and the request taken from
                            ' xlspGenerarRealLiquidacion.
                            miserv.Url = lspDireccionServicioURL
                            If ProxyUserName = "" Then
                            Else
                                miserv.Proxy = proxydatos()
                            End If
                            If ArchivoXMLEnviado <> "" Then
                                Try
                                    Dim writer As System.IO.StreamWriter
                                    Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIP.GenerarLiquidacionSolicitud))
                                    writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                                    x.Serialize(writer, xlspGenerarRealLiquidacion)
                                    writer.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                                Try
                                    Dim writer As System.IO.StreamWriter
                                    Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIP.Auth))
                                    writer = New System.IO.StreamWriter(ArchivoXMLEnviado & "2")
                                    x.Serialize(writer, Auth)
                                    writer.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                                If Not lspRespuestaFE Is Nothing Then
                                    If lspPDF = "" Or lspRespuestaFE.pdf Is Nothing Then
                                    Else
                                        Try
                                            File.WriteAllBytes(lspPDF, lspRespuestaFE.pdf)
                                        Catch ex As Exception
                                            strArchivoXMLError = ex.Message
                                        End Try
                                    End If
                                End If
                            End If
                            If TimeOut = 0 Then
                            Else
                                miserv.Timeout = TimeOut
                            End If
                            If TimeOut = 0 Then
                            Else
                                miserv.Timeout = TimeOut
                            End If
                            ' The production response is kept in xlspRespuestaRealLiquidacion.
                            ' That field is cleared at the start of this function.
                            lspRespuestaFE = miserv.generarLiquidacion(Auth, xlspGenerarRealLiquidacion)

                            xlspRespuestaRealLiquidacion = lspRespuestaFE
                            If lspRespuestaFE Is Nothing Then
                                lspGenerarLiquidacion = False
                            Else
                                lspGenerarLiquidacion = True

                                ' Errors go to lspCargarErroresReal here, not lspCargarErrores,
                                ' matching the production response types.
                                If lspRespuestaFE.errores Is Nothing Then
                                Else
                                    lspCargarErroresReal(lspRespuestaFE.errores, 0)
                                End If

                                If Not lspRespuestaFE Is Nothing Then
                                    If lspPDF = "" Or lspRespuestaFE.pdf Is Nothing Then
                                    Else
                                        Try
                                            File.WriteAllBytes(lspPDF, lspRespuestaFE.pdf)
                                        Catch ex As Exception
                                            strArchivoXMLError = ex.Message
                                        End Try
                                    End If
                                End If
                            End If
                        Catch ex As SoapHeaderException
                            ' Production call failures use the same error number 66 as Test mode,
                            ' so the number alone does not tell which endpoint failed.
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            lspGenerarLiquidacion = False
                        Catch ex0 As Exception
                            strUltimoMensajeError = ex0.Message
                            iUltimoNumeroError = 66
                            lspGenerarLiquidacion = False
                        End Try
                        ' The production response, or Nothing if the call failed, is dumped with
                        ' the lspAFIP response type.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim writer As System.IO.StreamWriter
                                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIP.LiquidacionDetalleRespuesta))
                                writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                x.Serialize(writer, lspRespuestaFE)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            End If
    End Function

    ''' <summary>
    ''' Same sequence as lspGenerarLiquidacion for an Avicola request, except that responses go
    ''' straight into the Avicola response fields and call failures use error number 67. The request
    ''' must be in xlspGenerarLiquidacionAvicola for Test mode or in
    ''' xlspGenerarLiquidacionRealAvicola for production.
    ''' </summary>
    Public Function lspGenerarLiquidacionAvicola() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        lspGenerarLiquidacionAvicola = True
        lspErrorItemCantidad = 0
        ' Both response fields are cleared, so if the call throws, the field for the current mode
        ' is Nothing rather than an earlier answer.
        xlspRespuestaLiquidacionRealAvicola = Nothing
        xlspRespuestaLiquidacionAvicola = Nothing
        Dim n As Integer = 0
        If Modo = modoFiscal.Test Then
            Dim Auth As New WSAFIPFE.lspAFIPTest.Auth
            Try
                Auth.cuit = CLng(cuit)
                Auth.token = lsptoken
                Auth.sign = lspSign
            Catch exx As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exx.Message
                lspGenerarLiquidacionAvicola = False
            End Try
            If lspGenerarLiquidacionAvicola = True Then
                Dim miserv As New WSAFIPFE.lspAFIPTest.LspService


                Try

                    miserv.Url = lspDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        miserv.Proxy = proxydatos()
                    End If
                    ' Only the request and Auth header are dumped before the call; the PDF is
                    ' handled after the response arrives.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIPTest.GenerarLiquidacionAvicolaSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xlspGenerarLiquidacionAvicola)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                        Try
                            Dim writer As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIPTest.Auth))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado & "2")
                            x.Serialize(writer, Auth)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut = 0 Then
                    Else
                        miserv.Timeout = TimeOut
                    End If
                    If TimeOut = 0 Then
                    Else
                        miserv.Timeout = TimeOut
                    End If
                    ' The answer is written directly into the field, so a caller sees it even when
                    ' later steps fail. The same field is what gets dumped to ArchivoXMLRecibido
                    ' below.
                    xlspRespuestaLiquidacionAvicola = miserv.generarLiquidacionAvicola(Auth, xlspGenerarLiquidacionAvicola)

                    ' A Nothing answer gives False with iUltimoNumeroError left at 0. An answer
                    ' carrying errores still gives True after lspCargarErrores loads them.
                    If xlspRespuestaLiquidacionAvicola Is Nothing Then
                        lspGenerarLiquidacionAvicola = False
                    Else
                        lspGenerarLiquidacionAvicola = True
                        If xlspRespuestaLiquidacionAvicola.errores Is Nothing Then
                        Else
                            lspCargarErrores(xlspRespuestaLiquidacionAvicola.errores, 0)
                        End If
                        If Not xlspRespuestaLiquidacionAvicola Is Nothing Then
                            ' The PDF is saved only when both a target path and PDF bytes exist,
                            ' and a write failure is kept apart in strArchivoXMLError.
                            If lspPDF = "" Or xlspRespuestaLiquidacionAvicola.pdf Is Nothing Then
                            Else
                                Try
                                    File.WriteAllBytes(lspPDF, xlspRespuestaLiquidacionAvicola.pdf)
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If
                        End If
                    End If
                Catch ex As SoapHeaderException
                    strUltimoMensajeError = ex.Message
                    ' Error 67 marks an Avicola call failure, 66 marks one from
                    ' lspGenerarLiquidacion, and 55 still marks a header that could not be filled.
                    iUltimoNumeroError = 67
                    lspGenerarLiquidacionAvicola = False
                Catch ex0 As Exception
                    strUltimoMensajeError = ex0.Message
                    iUltimoNumeroError = 67
                    lspGenerarLiquidacionAvicola = False
                End Try
                ' Runs after the call whether it succeeded or not, serializing whatever is in
                ' xlspRespuestaLiquidacionAvicola.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim writer As System.IO.StreamWriter
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIPTest.LiquidacionAvicolaDetalleRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xlspRespuestaLiquidacionAvicola)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If
            End If
        Else
            ' The production condition is spelled out: ticket valid, Fiscal mode and license
            ' valid. If any of these is False, nothing is sent and the function returns True with
            ' no error set.
            If lspTicketValido = True And (Modo = modoFiscal.Fiscal) And (lspLicenciaValida = True) Then
                Dim Auth As New WSAFIPFE.lspAFIP.Auth
                Try
                    Auth.cuit = CLng(cuit)
                    Auth.token = lsptoken
                    Auth.sign = lspSign
                Catch exx As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exx.Message
                    lspGenerarLiquidacionAvicola = False
                End Try
                If lspGenerarLiquidacionAvicola = True Then
                    Dim miserv As New WSAFIPFE.lspAFIP.LspService

                    Try
                        ' Production uses lspDireccionServicioURL and the request in
                        ' xlspGenerarLiquidacionRealAvicola. The proxy, dump and timeout handling
                        ' match the Test branch.
                        miserv.Url = lspDireccionServicioURL
                        If ProxyUserName = "" Then
                        Else
                            miserv.Proxy = proxydatos()
                        End If
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim writer As System.IO.StreamWriter
                                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIP.GenerarLiquidacionAvicolaSolicitud))
                                writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                                x.Serialize(writer, xlspGenerarLiquidacionRealAvicola)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                            Try
                                Dim writer As System.IO.StreamWriter
                                Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIP.Auth))
                                writer = New System.IO.StreamWriter(ArchivoXMLEnviado & "2")
                                x.Serialize(writer, Auth)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        If TimeOut = 0 Then
                        Else
                            miserv.Timeout = TimeOut
                        End If
                        If TimeOut = 0 Then
                        Else
                            miserv.Timeout = TimeOut
                        End If
                        ' The production answer lands in xlspRespuestaLiquidacionRealAvicola, and
                        ' its errores go through lspCargarErroresReal.
                        xlspRespuestaLiquidacionRealAvicola = miserv.generarLiquidacionAvicola(Auth, xlspGenerarLiquidacionRealAvicola)

                        If xlspRespuestaLiquidacionRealAvicola Is Nothing Then
                            lspGenerarLiquidacionAvicola = False
                        Else
                            lspGenerarLiquidacionAvicola = True

                            If xlspRespuestaLiquidacionRealAvicola.errores Is Nothing Then
                            Else
                                lspCargarErroresReal(xlspRespuestaLiquidacionRealAvicola.errores, 0)
                            End If

                            If Not xlspRespuestaLiquidacionRealAvicola Is Nothing Then
                                ' Same PDF rule as the other branches: write only when lspPDF is
                                ' set and the response has bytes.
                                If lspPDF = "" Or xlspRespuestaLiquidacionRealAvicola.pdf Is Nothing Then
                                Else
                                    Try
                                        File.WriteAllBytes(lspPDF, xlspRespuestaLiquidacionRealAvicola.pdf)
                                    Catch ex As Exception
                                        strArchivoXMLError = ex.Message
                                    End Try
                                End If
                            End If
                        End If
                    Catch ex As SoapHeaderException
                        strUltimoMensajeError = ex.Message
                        ' A failed production Avicola call is reported with the same 67 as in Test
                        ' mode, with the exception message in strUltimoMensajeError.
                        iUltimoNumeroError = 67
                        lspGenerarLiquidacionAvicola = False
                    Catch ex0 As Exception
                        strUltimoMensajeError = ex0.Message
                        iUltimoNumeroError = 67
                        lspGenerarLiquidacionAvicola = False
                    End Try
                    ' The production response dump uses the lspAFIP Avicola response type and runs
                    ' whether or not the call succeeded.
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            Dim writer As System.IO.StreamWriter
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.lspAFIP.LiquidacionAvicolaDetalleRespuesta))
                            writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, xlspRespuestaLiquidacionRealAvicola)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If
            End If
        End If
    End Function

End Class
