' Sends three operations on an existing FECred account document to the AFIP web service:
' informarFacturaAgtDptoCltv, rechazarFECred and informarCancelacionTotalFECred. Each method
' follows the same sequence. It clears the shared error state, builds an AuthRequestType from
' cuit, fectoken and fecSign, optionally writes the request to ArchivoXMLEnviado, and calls the
' service. It then stores the response, loads any reported errors and optionally writes the
' response to ArchivoXMLRecibido. Modo picks the test or production proxy types, URL and request
' object, so the caller must obtain the token and sign and fill the request object for that mode
' before calling.
Imports System
Imports System.IO
Imports WSAFIPFEC
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.ServiceModel
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports MySql.Data.Types

Imports System.Security.AccessControl

Imports Google.GData.Spreadsheets
Imports Google.GData.Client

Imports System.Xml.Serialization
Imports System.Web.Services.Protocols

Imports QRCoder
Imports System.Drawing.Imaging


Partial Public Class Factura


#Region "fecinformarFacturaAgtDptoCltv"



    ''' <summary>
    ''' Sends informarFacturaAgtDptoCltv and returns True when a response object comes back, even
    ''' one carrying service errors. Unlike the two operations below, neither branch checks
    ''' fecLicenciaValida2, and both branches fall through to the single return at the end.
    ''' </summary>
    Public Function fecinformarFacturaAgtDptoCltv() As Boolean

        ' Clears the last-error state so a failure left by an earlier call cannot show through. A
        ' Nothing response later returns False while the message stays empty and the number stays
        ' 0.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnSalida As Boolean = True
        ifecErrorItemCantidad = 0


        ' Both response slots are cleared, so afterwards only the slot for the active mode can
        ' hold a value. After a failure before the call, both slots stay Nothing.
        xfecRespuestaOperacionFeCred = Nothing
        xfecRealRespuestaOperacionFeCred = Nothing

        Dim ifecRealErrorItemCantidad As Integer = 0

        ' Test mode uses the FECTest proxy types, fecDireccionServicioTestURL and
        ' xfecAceptarCtaCte. Any other Modo value takes the production afipFEC types and
        ' xfecRealAceptarCtaCte, so a request filled into the wrong object is never sent.
        If Modo = modoFiscal.Test Then

            Dim authRequest As New WSAFIPFEC.FECTest.AuthRequestType

            ' A failure while filling the credentials sets error 55 and skips both the service
            ' call and the received-file write, because everything after depends on blnSalida
            ' still being True.
            Try
                authRequest.cuitRepresentada = cuit
                authRequest.token = fectoken
                authRequest.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnSalida = False
            End Try

            If blnSalida = True Then
                Dim respuesta As WSAFIPFEC.FECTest.OperacionFECredReturnType = Nothing
                Try

                    Dim wsfe As New WSAFIPFEC.FECTest.FECredService
                    wsfe.Url = fecDireccionServicioTestURL

                    ' An empty ProxyUserName keeps the client's default connection. Any other
                    ' value installs the proxy returned by proxydatos.
                    If ProxyUserName = "" Then
                    Else
                        wsfe.Proxy = proxydatos()
                    End If

                    ' The request file is written before the call, so it exists even when the call
                    ' fails. A write failure only records its message in strArchivoXMLError and
                    ' changes neither the call nor the result.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer(GetType(xAceptarCtaCte))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xfecAceptarCtaCte)
                            writer.Close()


                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Only idctacte and ctacomitente of the request object are passed to the
                    ' service. Any exception from the call, such as a transport or SOAP fault, is
                    ' caught below as error 66.
                    respuesta = wsfe.informarFacturaAgtDptoCltv(authRequest, xfecAceptarCtaCte.idctacte, xfecAceptarCtaCte.ctacomitente)

                    xfecRespuestaOperacionFeCred = respuesta

                    ' A Nothing response returns False without a message or number. It jumps past
                    ' error loading straight to the received-file write, which then serializes
                    ' Nothing.
                    If respuesta Is Nothing Then
                        blnSalida = False
                        GoTo SalidaError
                    Else
                        blnSalida = True
                    End If


                    ' Format errors and other errors are loaded separately, with 0 and 1 as the
                    ' second argument. blnSalida stays True when either list is present, so
                    ' callers must inspect the loaded errors to learn whether the service reported
                    ' problems.
                    If respuesta.arrayErroresFormato Is Nothing = False Then
                        fecCargarErrores2(respuesta.arrayErroresFormato, 0)
                    End If

                    If respuesta.arrayErrores Is Nothing = False Then
                        fecCargarErrores(respuesta.arrayErrores, 1)
                    End If

                Catch ex As Exception
                    ' Error 66 covers any exception from creating the client, calling the service
                    ' or loading errors. If the failure came after the call, respuesta and
                    ' xfecRespuestaOperacionFeCred already hold the response and the file below
                    ' records it.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnSalida = False
                    GoTo SalidaError

                End Try


' Reached on success, on a Nothing response and after an exception, so the received file is
' written for every call that was attempted. After an exception, respuesta is still Nothing
' when it is serialized.
SalidaError:

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFEC.FECTest.OperacionFECredReturnType))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If


            End If

        Else

            ' The production branch repeats the test sequence with afipFEC types,
            ' fecDireccionServicioURL, xfecRealAceptarCtaCte and the fecReal error loaders. Its
            ' response goes to xfecRealRespuestaOperacionFeCred.
            Dim authRequest As New WSAFIPFE.afipFEC.AuthRequestType

            Try
                authRequest.cuitRepresentada = cuit
                authRequest.token = fectoken
                authRequest.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnSalida = False
            End Try

            If blnSalida = True Then
                Dim respuesta As WSAFIPFE.afipFEC.OperacionFECredReturnType = Nothing
                Try

                    Dim wsfe As New WSAFIPFE.afipFEC.FECredService
                    wsfe.Url = fecDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        wsfe.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer(GetType(xRealAceptarCtaCte))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xfecRealAceptarCtaCte)
                            writer.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' As in test mode, only idctacte and ctacomitente reach the service. The
                    ' response is stored before the Nothing check, so the slot reflects a Nothing
                    ' reply too.
                    respuesta = wsfe.informarFacturaAgtDptoCltv(authRequest, xfecRealAceptarCtaCte.idctacte, xfecRealAceptarCtaCte.ctacomitente)
                    xfecRealRespuestaOperacionFeCred = respuesta

                    If respuesta Is Nothing Then
                        blnSalida = False
                        GoTo SalidaError2
                    Else
                        blnSalida = True
                    End If

                    If respuesta.arrayErroresFormato Is Nothing = False Then
                        fecRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                    End If

                    If respuesta.arrayErrores Is Nothing = False Then
                        fecRealCargarErrores(respuesta.arrayErrores, 1)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnSalida = False
                    GoTo SalidaError2

                End Try


' Same role as the test label: every attempted production call, whether it succeeded, returned
' Nothing or threw, writes the received file when ArchivoXMLRecibido is set.
SalidaError2:

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.afipFEC.OperacionFECredReturnType))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        ' Example: a response with two entries in arrayErrores returns True, an exception returns
        ' False with 66, and a Nothing response returns False with 0.
        Return blnSalida


    End Function


#End Region

#Region "fecRechazoaCte"

    ''' <summary>
    ''' fecRechazoCtaCte and fecrechazarfecred only delegate to fecRechazoaCte, so rejection
    ''' behaviour is changed in one place.
    ''' </summary>
    Public Function fecRechazoCtaCte() As Boolean
        Return fecRechazoaCte()

    End Function

    Public Function fecrechazarfecred() As Boolean
        Return fecRechazoaCte()

    End Function


    ''' <summary>
    ''' Sends rechazarFECred. The test branch returns early, and the production path first requires
    ''' fecLicenciaValida2, so a missing license blocks only production calls.
    ''' </summary>
    Public Function fecRechazoaCte() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnSalida As Boolean = True
        ifecErrorItemCantidad = 0

        xfecRespuestaOperacionFeCred = Nothing
        xfecRealRespuestaOperacionFeCred = Nothing

        Dim ifecRealErrorItemCantidad As Integer = 0

        ' The test block mirrors fecinformarFacturaAgtDptoCltv's test branch, using FECTest types
        ' and xfecAceptarCtaCte, and ends in its own return.
        If Modo = modoFiscal.Test Then

            Dim authRequest As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                authRequest.cuitRepresentada = cuit
                authRequest.token = fectoken
                authRequest.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnSalida = False
            End Try

            If blnSalida = True Then
                Dim respuesta As WSAFIPFEC.FECTest.OperacionFECredReturnType = Nothing
                Try

                    Dim wsfe As New WSAFIPFEC.FECTest.FECredService
                    wsfe.Url = fecDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        wsfe.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer(GetType(xAceptarCtaCte))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xfecAceptarCtaCte)
                            writer.Close()


                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If



                    ' The rejection passes idctacte and motivoRechazo. Any other fields of
                    ' xfecAceptarCtaCte appear only in the sent-request file.
                    respuesta = wsfe.rechazarFECred(authRequest, xfecAceptarCtaCte.idctacte, xfecAceptarCtaCte.motivoRechazo)

                    xfecRespuestaOperacionFeCred = respuesta

                    If respuesta Is Nothing Then
                        blnSalida = False
                        GoTo SalidaError
                    Else
                        blnSalida = True
                    End If


                    If respuesta.arrayErroresFormato Is Nothing = False Then
                        fecCargarErrores2(respuesta.arrayErroresFormato, 0)
                    End If

                    If respuesta.arrayErrores Is Nothing = False Then
                        fecCargarErrores(respuesta.arrayErrores, 1)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnSalida = False
                    GoTo SalidaError

                End Try


SalidaError:

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFEC.FECTest.OperacionFECredReturnType))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If


            End If

            ' Returning here keeps a test call from reaching the license check and the production
            ' code that follows.
            Return blnSalida
        End If

        ' A false fecLicenciaValida2 ends the production path before credentials or network work.
        ' The message includes LicenciaDatos while iUltimoNumeroError stays 0, and neither XML
        ' file is written.
        If fecLicenciaValida2 = False Then
            blnSalida = False
            strUltimoMensajeError = "falta licencia fec2 para operar el servidor. Licencia no válida. " + LicenciaDatos
            Return blnSalida
        End If

        ' Production credentials are built the same way as in test mode. A failure here sets error
        ' 55 and skips the call and both file writes.
        Dim authRequest2 As New WSAFIPFE.afipFEC.AuthRequestType
        Try
            authRequest2.cuitRepresentada = cuit
            authRequest2.token = fectoken
            authRequest2.sign = fecSign
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            blnSalida = False
        End Try

        If blnSalida = True Then
            Dim respuesta As WSAFIPFE.afipFEC.OperacionFECredReturnType = Nothing
            Try

                Dim wsfe As New WSAFIPFE.afipFEC.FECredService
                wsfe.Url = fecDireccionServicioURL

                If ProxyUserName = "" Then
                Else
                    wsfe.Proxy = proxydatos()
                End If

                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(xRealAceptarCtaCte))
                        Dim writer As New StreamWriter(ArchivoXMLEnviado)
                        serializer.Serialize(writer, xfecRealAceptarCtaCte)
                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' Production rejection with the xfecReal request fields. From here, a Nothing
                ' reply, loaded errors or an exception follow the same rules as the test branch.
                respuesta = wsfe.rechazarFECred(authRequest2, xfecRealAceptarCtaCte.idctacte, xfecRealAceptarCtaCte.motivoRechazo)

                xfecRealRespuestaOperacionFeCred = respuesta

                If respuesta Is Nothing Then
                    blnSalida = False
                    GoTo SalidaErrorReal
                Else
                    blnSalida = True
                End If

                If respuesta.arrayErroresFormato Is Nothing = False Then
                    fecRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                End If

                If respuesta.arrayErrores Is Nothing = False Then
                    fecRealCargarErrores(respuesta.arrayErrores, 1)
                End If

            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                blnSalida = False
                GoTo SalidaErrorReal

            End Try


' Writes the production response for every attempted call, including a Nothing reply or an
' exception, and records a write failure only in strArchivoXMLError.
SalidaErrorReal:

            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim serializer As New XmlSerializer(GetType(WSAFIPFE.afipFEC.OperacionFECredReturnType))
                    Dim writer As New StreamWriter(ArchivoXMLRecibido)
                    serializer.Serialize(writer, respuesta)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If


        End If

        ' Reached only by the production path. It is True when a response came back and loading
        ' its errors did not throw.
        Return blnSalida

    End Function


#End Region


#Region "fecInformarCancelacionTotalFECred"

    ''' <summary>
    ''' Sends informarCancelacionTotalFECred. It has the same shape as fecRechazoaCte: an early
    ''' return from test mode, and a license check guarding only production.
    ''' </summary>
    Public Function fecInformarCancelacionTotalFECred() As Boolean


        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnSalida As Boolean = True
        ifecErrorItemCantidad = 0

        xfecRespuestaOperacionFeCred = Nothing
        xfecRealRespuestaOperacionFeCred = Nothing

        Dim ifecRealErrorItemCantidad As Integer = 0

        If Modo = modoFiscal.Test Then

            Dim authRequest As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                authRequest.cuitRepresentada = cuit
                authRequest.token = fectoken
                authRequest.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnSalida = False
            End Try

            If blnSalida = True Then
                Dim respuesta As WSAFIPFEC.FECTest.OperacionFECredReturnType = Nothing
                Try

                    Dim wsfe As New WSAFIPFEC.FECTest.FECredService
                    wsfe.Url = fecDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        wsfe.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer(GetType(xAceptarCtaCte))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xfecAceptarCtaCte)
                            writer.Close()


                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Three fields go to the service: idctacte, the arrayFromasCancelacion list
                    ' and importecancelado. They are passed as they stand, so any validation of
                    ' the amount or the list happens on the service side and comes back in the
                    ' error arrays.
                    respuesta = wsfe.informarCancelacionTotalFECred(authRequest, xfecAceptarCtaCte.idctacte, xfecAceptarCtaCte.arrayFromasCancelacion, xfecAceptarCtaCte.importecancelado)

                    xfecRespuestaOperacionFeCred = respuesta

                    If respuesta Is Nothing Then
                        blnSalida = False
                        GoTo SalidaError
                    Else
                        blnSalida = True
                    End If

                    If respuesta.arrayErroresFormato Is Nothing = False Then
                        fecCargarErrores2(respuesta.arrayErroresFormato, 0)
                    End If

                    If respuesta.arrayErrores Is Nothing = False Then
                        fecCargarErrores(respuesta.arrayErrores, 1)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnSalida = False
                    GoTo SalidaError

                End Try

SalidaError:

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFEC.FECTest.OperacionFECredReturnType))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

            ' Ends test mode here so the license check and production call below never run for a
            ' test request.
            Return blnSalida

        End If

        ' Production requires fecLicenciaValida2. A false value returns False with the license
        ' message, iUltimoNumeroError left at 0, and no request made.
        If fecLicenciaValida2 = False Then
            blnSalida = False
            strUltimoMensajeError = "falta licencia fec2 para operar el servidor. Licencia no válida. " + LicenciaDatos
            Return blnSalida
        End If

        Dim authRequest2 As New WSAFIPFE.afipFEC.AuthRequestType
        Try
            authRequest2.cuitRepresentada = cuit
            authRequest2.token = fectoken
            authRequest2.sign = fecSign
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            blnSalida = False
        End Try

        If blnSalida = True Then
            Dim respuesta As WSAFIPFE.afipFEC.OperacionFECredReturnType = Nothing
            Try

                Dim wsfe As New WSAFIPFE.afipFEC.FECredService
                wsfe.Url = fecDireccionServicioURL

                If ProxyUserName = "" Then
                Else
                    wsfe.Proxy = proxydatos()
                End If

                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(xRealAceptarCtaCte))
                        Dim writer As New StreamWriter(ArchivoXMLEnviado)
                        serializer.Serialize(writer, xfecRealAceptarCtaCte)
                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' Production cancellation with the same three fields taken from
                ' xfecRealAceptarCtaCte. Its response, or Nothing, is stored in
                ' xfecRealRespuestaOperacionFeCred.
                respuesta = wsfe.informarCancelacionTotalFECred(authRequest2, xfecRealAceptarCtaCte.idctacte, xfecRealAceptarCtaCte.arrayFromasCancelacion, xfecRealAceptarCtaCte.importecancelado)

                xfecRealRespuestaOperacionFeCred = respuesta

                If respuesta Is Nothing Then
                    blnSalida = False
                    GoTo SalidaErrorReal
                Else
                    blnSalida = True
                End If

                If respuesta.arrayErroresFormato Is Nothing = False Then
                    fecRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                End If

                If respuesta.arrayErrores Is Nothing = False Then
                    fecRealCargarErrores(respuesta.arrayErrores, 1)
                End If


            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                blnSalida = False
                GoTo SalidaErrorReal

            End Try


' Runs after success, a Nothing reply or an exception, so the received file always matches the
' last attempted production call.
SalidaErrorReal:
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim serializer As New XmlSerializer(GetType(WSAFIPFE.afipFEC.OperacionFECredReturnType))
                    Dim writer As New StreamWriter(ArchivoXMLRecibido)
                    serializer.Serialize(writer, respuesta)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If

        End If

        ' True when a production response came back and its errors loaded without throwing. False
        ' after a credentials failure, a Nothing reply or an exception.
        Return blnSalida


    End Function

#End Region

End Class
