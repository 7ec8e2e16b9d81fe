' Sends CPE diversion ("desvio") requests, by rail and by truck, to a SOAP web service and keeps
' the answers on the shared Factura state. Each function first clears the last error, then picks
' the test or production proxy classes from Me.Modo and builds an Auth from cuit plus a token and
' sign that must already be set. It then configures the service URL, proxy and timeout, optionally
' writes the request as XML, calls the service, passes any returned errores to the matching
' CargarErrores helper, and optionally writes the response as XML. Request objects are read from
' fields the caller fills beforehand, and responses land in the xcpe/xcpe2 response fields.
' cpeDesvioF uses the CPE/CPETest proxies, while cpe2desvioCPEAutomotorDG and cpeDesvioF2 both use
' CPE2/CPE2TEST and write to the same cpe2 response fields, so each call overwrites the last.
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System
Imports System.Net.Mail
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.Xml.Serialization
Imports WSAFIPFEC.WSAFIP


Imports QRCoder


Imports Google.GData.Client
Imports Google.GData.Extensions
Imports Google.GData.Spreadsheets

Imports System.Drawing
Imports System.Drawing.Imaging


Partial Public Class Factura

#Region "CartaPorte"


    ''' <summary>
    ''' Sends the truck diversion request with the CPE2 proxies and returns True when the service
    ''' answered. The test branch calls desvioCPEAutomotorDG with xcpe2DesvioAutomotorDGSolicitud.
    ''' The production branch calls desvioCPEAutomotor with xcpe2RealDesvioAutomotorSolicitud, so
    ''' each mode reads a different request field. Unlike the rail functions, it does not call
    ''' capturarTrafico and does not set the SOAP-capture flag.
    ''' </summary>
    Friend Function cpe2desvioCPEAutomotorDG() As Boolean
        ' Devuelve true si na tenido éxito la operación y False en caso de error
        'Limpio los mensajes de error
        strUltimoMensajeError = ""
        ' The error code and message are reset here so that after the call they reflect only this
        ' call: 0 and empty on success, 55 if building Auth failed, 66 if the service call failed.
        iUltimoNumeroError = 0

        Dim ok As Boolean
        ok = True
        cpe2ErrorItemCantidad = 0

        ' Both response fields are set to Nothing before the mode is chosen. After a failed or
        ' early-exited call, neither field still holds the answer to an earlier request.
        xcpe2CartaPorteRespuesta = Nothing

        xcpe2RealCartaPorteRespuesta = Nothing
        ' ep is passed to the error loader as 0. This file never changes it.
        Dim ep As Integer
        ep = 0


        'TEST
        If Me.Modo = modoFiscal.Test Then

            Dim CPEauth As WSAFIPFEC.CPE2TEST.Auth = New WSAFIPFEC.CPE2TEST.Auth
            'Datos de cabecera del comprobante        
            Try

                ' CType raises an exception if cuit cannot be turned into a Long. The Catch below
                ' turns that into error 55, and the service is then never created or called.
                CPEauth.cuitRepresentada = CType(cuit, Long)
                CPEauth.token = cpe2token
                CPEauth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ok = False
            End Try

            ' When Auth could not be built, the whole block is skipped, including the response
            ' dump, and the function returns False.
            If ok Then

                'Declaración del servicio
                Try

                    Dim serviceCPE As WSAFIPFEC.CPE2TEST.CpeService = New WSAFIPFEC.CPE2TEST.CpeService
                    ' The test endpoint comes from cpe2DireccionServicioTestURL, so the URL is set
                    ' per call and does not rely on the proxy's default.
                    serviceCPE.Url = cpe2DireccionServicioTestURL

                    'verifico si se usar proxy
                    If Me.ProxyUserName = "" Then
                    Else
                        ' A proxy is attached only when ProxyUserName is not empty. An empty user
                        ' name means a direct connection.
                        serviceCPE.Proxy = proxydatos()
                    End If

                    'verifico si debo guardar las salidas XML
                    If (Me.ArchivoXMLEnviado <> "") Then
                        ' The request is written to ArchivoXMLEnviado before the call is sent. A
                        ' failure to write is stored only in strArchivoXMLError and does not set
                        ' ok to False, so the call still goes ahead.
                        Try
                            Dim serializadorCPE As XmlSerializer
                            Dim archivoCPE As StreamWriter
                            serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DesvioAutomotorDGSolicitud))
                            archivoCPE = New StreamWriter(Me.ArchivoXMLEnviado)
                            serializadorCPE.Serialize(archivoCPE, Me.xcpe2DesvioAutomotorDGSolicitud)
                            archivoCPE.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A TimeOut of 0 leaves the proxy's own default timeout in place.
                    If Me.TimeOut <> 0 Then serviceCPE.Timeout = TimeOut

                    Me.xcpe2CartaPorteRespuesta = serviceCPE.desvioCPEAutomotorDG(CPEauth, xcpe2DesvioAutomotorDGSolicitud)

                    ' A Nothing response is treated as failure, but no error code or message is
                    ' set for it. The caller sees False with iUltimoNumeroError still 0.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        ok = False
                        ' This jump skips the rest of the Try so that the received-XML dump below
                        ' still runs for a Nothing response.
                        GoTo fin

                    Else
                        ' Any non-null response counts as success, even one that carries errores.
                        ' Callers must look at the loaded errors as well as the returned Boolean.
                        ok = True

                        If xcpe2CartaPorteRespuesta.errores IsNot Nothing Then
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, ep)
                        End If
                    End If

                Catch ex As Exception
                    ' Exceptions from the service call, such as a network failure or timeout, give
                    ' error 66 with the exception text. The code then falls through to the
                    ' response dump.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ok = False
                End Try


' This label is reached in three ways: by the GoTo, after a normal call, and after a caught
' exception. The response file is therefore written, if one is configured, whatever the outcome.
fin:            'verifico si debo guardar las salidas XML
                If (Me.ArchivoXMLRecibido <> "") Then
                    Try
                        Dim serializadorCPE As XmlSerializer
                        Dim archivoCPE As StreamWriter
                        serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        archivoCPE = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializadorCPE.Serialize(archivoCPE, Me.xcpe2CartaPorteRespuesta)
                        archivoCPE.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


            'FIN TEST
        Else

            ' Production is allowed only when getLicenciaInfo returns "SI" for either of the two
            ' entries checked. VB's Or evaluates both calls. Otherwise the function returns False
            ' at once with getLicenciaMal's text and no error number.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            'PRODUCCION
            Dim CPEauth As WSAFIPFEC.CPE2.Auth = New WSAFIPFEC.CPE2.Auth
            'Datos de cabecera del comprobante        
            Try

                ' Same Auth construction as the test branch, but using the production CPE2 Auth
                ' type. A conversion failure again gives code 55.
                CPEauth.cuitRepresentada = CType(cuit, Long)
                CPEauth.token = cpe2token
                CPEauth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ok = False
            End Try

            If ok Then

                'Declaración del servicio
                Try

                    ' The production endpoint comes from cpe2DireccionServicioURL instead of the
                    ' test URL.
                    Dim serviceCPE As WSAFIPFEC.CPE2.CpeService = New WSAFIPFEC.CPE2.CpeService
                    serviceCPE.Url = cpe2DireccionServicioURL

                    'verifico si se usar proxy
                    If Me.ProxyUserName = "" Then
                    Else
                        serviceCPE.Proxy = proxydatos()
                    End If

                    'verifico si debo guardar las salidas XML
                    If (Me.ArchivoXMLEnviado <> "") Then
                        Try
                            Dim serializadorCPE As XmlSerializer
                            Dim archivoCPE As StreamWriter
                            serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE2.DesvioAutomotorSolicitud))
                            archivoCPE = New StreamWriter(Me.ArchivoXMLEnviado)
                            serializadorCPE.Serialize(archivoCPE, Me.xcpe2RealDesvioAutomotorSolicitud)
                            archivoCPE.Close()

                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    If Me.TimeOut <> 0 Then serviceCPE.Timeout = TimeOut

                    ' Production sends xcpe2RealDesvioAutomotorSolicitud through
                    ' desvioCPEAutomotor and stores the answer in xcpe2RealCartaPorteRespuesta.
                    ' Its errors go to cpe2RealCargarErrores instead of cpe2CargarErrores.
                    Me.xcpe2RealCartaPorteRespuesta = serviceCPE.desvioCPEAutomotor(CPEauth, xcpe2RealDesvioAutomotorSolicitud)

                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        ok = False
                        GoTo fin2
                    Else
                        ok = True
                        If xcpe2RealCartaPorteRespuesta.errores IsNot Nothing Then
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, ep)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ok = False
                End Try

' As in the test branch, the response dump runs on every path that passed the Auth step, including
' a Nothing response and a caught exception.
fin2:           'verifico si debo guardar las salidas XML
                If (Me.ArchivoXMLRecibido <> "") Then
                    Try
                        Dim serializadorCPE As XmlSerializer
                        Dim archivoCPE As StreamWriter
                        serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        archivoCPE = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializadorCPE.Serialize(archivoCPE, Me.xcpe2RealCartaPorteRespuesta)
                        archivoCPE.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If


            End If

            'Fin produccion
        End If


        ' ok ends as True only if Auth was built and the service returned a non-null response
        ' without raising an exception.
        Return ok
    End Function

    ''' <summary>
    ''' Sends the rail diversion request with the CPE/CPETest proxies and returns True when the
    ''' service answered. It differs from the truck version by bracketing the call with
    ''' capturarTrafico and by setting the SOAP-capture flag. It also has no license check on the
    ''' production path.
    ''' </summary>
    Friend Function cpeDesvioF() As Boolean
        ' Devuelve true si na tenido éxito la operación y False en caso de error
        'Limpio los mensajes de error
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim ok As Boolean
        ok = True
        ' This function resets cpeErrorItemCantidad, not the cpe2 counter, because its errors are
        ' loaded by cpeCargarErrores or cpeRealCargarErrores.
        cpeErrorItemCantidad = 0

        ' Clears the CPE-side response fields so a failed call cannot leave a previous rail answer
        ' in place.
        xcpeCartaPorteRespuesta = Nothing

        xcpeRealCartaPorteRespuesta = Nothing
        Dim ep As Integer
        ep = 0


        'TEST
        If Me.Modo = modoFiscal.Test Then

            Dim CPEauth As WSAFIPFEC.CPETest.Auth = New WSAFIPFEC.CPETest.Auth
            'Datos de cabecera del comprobante        
            Try

                CPEauth.cuitRepresentada = CType(cuit, Long)
                CPEauth.token = cpetoken
                CPEauth.sign = cpesign

            Catch ex As Exception
                ' Code 55 marks a failure while filling the Auth header. The service is not
                ' contacted in that case.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ok = False
            End Try

            If ok Then

                'Declaración del servicio
                Try

                    Dim serviceCPE As WSAFIPFEC.CPETest.CpeService = New WSAFIPFEC.CPETest.CpeService
                    serviceCPE.Url = cpeDireccionServicioTestURL

                    'verifico si se usar proxy
                    If Me.ProxyUserName = "" Then
                    Else
                        serviceCPE.Proxy = proxydatos()
                    End If

                    'verifico si debo guardar las salidas XML
                    If (Me.ArchivoXMLEnviado <> "") Then
                        Try
                            Dim serializadorCPE As XmlSerializer
                            Dim archivoCPE As StreamWriter
                            serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPETest.DesvioFerroviariaSolicitud))
                            archivoCPE = New StreamWriter(Me.ArchivoXMLEnviado)
                            ' The request field name here is xcpeDesvioFereviarioSolicitud,
                            ' spelled as declared. The serialized type is
                            ' CPETest.DesvioFerroviariaSolicitud, so the field must hold that
                            ' type.
                            serializadorCPE.Serialize(archivoCPE, Me.xcpeDesvioFereviarioSolicitud)
                            archivoCPE.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Clears the proxy's ultimoxmlrecibido before the call, so whatever it holds
                    ' afterwards comes from this request only.
                    serviceCPE.ultimoxmlrecibido = ""
                    ' capturarTrafico is called with False before the request and with True after
                    ' it, using the upper-cased proxy and method names as labels. The pair
                    ' brackets exactly one service call.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "desvioCPEFerroviaria".ToUpper, False)
                    'verifico si debo guardar el SOAP enivado
                    If (Me.ArchivoSOAPEnviado = "") Then
                    Else
                        ' The static GetRawResponseSoapExtension.intervenido flag is raised only
                        ' for this call when a SOAP output file is configured. It is lowered right
                        ' after the call.
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut <> 0 Then serviceCPE.Timeout = TimeOut

                    ' The test rail request goes to desvioCPEFerroviaria, and its answer is stored
                    ' in xcpeCartaPorteRespuesta.
                    Me.xcpeCartaPorteRespuesta = serviceCPE.desvioCPEFerroviaria(CPEauth, xcpeDesvioFereviarioSolicitud)
                    If (Me.ArchivoSOAPEnviado = "") Then
                    Else
                        ' Lowering the shared flag right after the call keeps later, unrelated
                        ' service calls from being intercepted.
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "desvioCPEFerroviaria".ToUpper, True)

                    ' As in the truck version, Nothing means failure without an error code, and
                    ' any non-null answer means success.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        ok = False
                        GoTo fin

                    Else
                        ok = True

                        If xcpeCartaPorteRespuesta.errores IsNot Nothing Then
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, ep)
                        End If
                    End If

                Catch ex As Exception
                    ' The flag is also lowered on the exception path. Without this, a failed call
                    ' would leave interception switched on for every later request. The closing
                    ' capturarTrafico call is skipped on this path.
                    If (Me.ArchivoSOAPEnviado <> "") Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ok = False
                End Try


' The test rail response is dumped as CPETest.CartaPorteRespuesta on every path that got past the
' Auth step.
fin:            'verifico si debo guardar las salidas XML
                If (Me.ArchivoXMLRecibido <> "") Then
                    Try
                        Dim serializadorCPE As XmlSerializer
                        Dim archivoCPE As StreamWriter
                        serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        archivoCPE = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializadorCPE.Serialize(archivoCPE, Me.xcpeCartaPorteRespuesta)
                        archivoCPE.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


            'FIN TEST
        Else
            'PRODUCCION
            Dim CPEauth As WSAFIPFEC.CPE.Auth = New WSAFIPFEC.CPE.Auth
            'Datos de cabecera del comprobante        
            Try

                ' Production uses the same token and sign fields as test. Only the Auth type and
                ' the endpoint change.
                CPEauth.cuitRepresentada = CType(cuit, Long)
                CPEauth.token = cpetoken
                CPEauth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ok = False
            End Try

            If ok Then

                'Declaración del servicio
                Try

                    ' The production rail endpoint comes from cpeDireccionServicioURL.
                    Dim serviceCPE As WSAFIPFEC.CPE.CpeService = New WSAFIPFEC.CPE.CpeService
                    serviceCPE.Url = cpeDireccionServicioURL

                    'verifico si se usar proxy
                    If Me.ProxyUserName = "" Then
                    Else
                        serviceCPE.Proxy = proxydatos()
                    End If

                    'verifico si debo guardar las salidas XML
                    If (Me.ArchivoXMLEnviado <> "") Then
                        Try
                            Dim serializadorCPE As XmlSerializer
                            Dim archivoCPE As StreamWriter
                            serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE.DesvioFerroviariaSolicitud))
                            archivoCPE = New StreamWriter(Me.ArchivoXMLEnviado)
                            serializadorCPE.Serialize(archivoCPE, Me.xcpeRealDesvioFereviarioSolicitud)
                            archivoCPE.Close()

                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Same capture sequence as the test branch: clear ultimoxmlrecibido, call
                    ' capturarTrafico with False, raise the flag if SOAP output is wanted, call
                    ' the service, lower the flag, then call capturarTrafico with True.
                    serviceCPE.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "desvioCPEFerroviaria".ToUpper, False)
                    'verifico si debo guardar el SOAP enivado
                    If (Me.ArchivoSOAPEnviado = "") Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut <> 0 Then serviceCPE.Timeout = TimeOut

                    ' Production reads xcpeRealDesvioFereviarioSolicitud and writes
                    ' xcpeRealCartaPorteRespuesta, keeping test and production data in separate
                    ' fields.
                    Me.xcpeRealCartaPorteRespuesta = serviceCPE.desvioCPEFerroviaria(CPEauth, xcpeRealDesvioFereviarioSolicitud)
                    If (Me.ArchivoSOAPEnviado = "") Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "desvioCPEFerroviaria".ToUpper, True)

                    ' A non-null answer passes its errores to cpeRealCargarErrores, the production
                    ' loader.
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        ok = False
                        GoTo fin2
                    Else
                        ok = True
                        If xcpeRealCartaPorteRespuesta.errores IsNot Nothing Then
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, ep)
                        End If
                    End If
                Catch ex As Exception
                    ' Lowering the flag in the Catch prevents it from staying raised after a
                    ' timeout or network error.
                    If (Me.ArchivoSOAPEnviado <> "") Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ok = False
                End Try

' The production rail response is dumped as CPE.CartaPorteRespuesta on every path that got past
' the Auth step.
fin2:           'verifico si debo guardar las salidas XML
                If (Me.ArchivoXMLRecibido <> "") Then
                    Try
                        Dim serializadorCPE As XmlSerializer
                        Dim archivoCPE As StreamWriter
                        serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        archivoCPE = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializadorCPE.Serialize(archivoCPE, Me.xcpeRealCartaPorteRespuesta)
                        archivoCPE.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If


            End If

            'Fin produccion
        End If


        ' The result follows the same rule as the other functions: True only when a non-null
        ' response came back without an exception.
        Return ok
    End Function

    ''' <summary>
    ''' Sends the rail diversion request with the CPE2/CPE2TEST proxies, following the same call and
    ''' capture sequence as cpeDesvioF. It shares the cpe2 response fields and error counter with
    ''' cpe2desvioCPEAutomotorDG, so running either one replaces the other's result.
    ''' </summary>
    Friend Function cpeDesvioF2() As Boolean
        ' Devuelve true si na tenido éxito la operación y False en caso de error
        'Limpio los mensajes de error
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim ok As Boolean
        ok = True
        ' Resets the cpe2 error counter, the same one cpe2desvioCPEAutomotorDG resets, because
        ' both load errors through the cpe2 helpers.
        cpe2ErrorItemCantidad = 0

        ' Clears both cpe2 response fields. Any truck diversion answer left there by
        ' cpe2desvioCPEAutomotorDG is dropped here.
        xcpe2CartaPorteRespuesta = Nothing

        xcpe2RealCartaPorteRespuesta = Nothing
        Dim ep As Integer
        ep = 0


        'TEST
        If Me.Modo = modoFiscal.Test Then

            Dim CPEauth As WSAFIPFEC.CPE2TEST.Auth = New WSAFIPFEC.CPE2TEST.Auth
            'Datos de cabecera del comprobante        
            Try

                CPEauth.cuitRepresentada = CType(cuit, Long)
                CPEauth.token = cpe2token
                CPEauth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ok = False
            End Try

            If ok Then

                'Declaración del servicio
                Try

                    Dim serviceCPE As WSAFIPFEC.CPE2TEST.CpeService = New WSAFIPFEC.CPE2TEST.CpeService
                    serviceCPE.Url = cpe2DireccionServicioTestURL

                    'verifico si se usar proxy
                    If Me.ProxyUserName = "" Then
                    Else
                        serviceCPE.Proxy = proxydatos()
                    End If

                    'verifico si debo guardar las salidas XML
                    If (Me.ArchivoXMLEnviado <> "") Then
                        Try
                            Dim serializadorCPE As XmlSerializer
                            Dim archivoCPE As StreamWriter
                            serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DesvioFerroviariaSolicitud))
                            archivoCPE = New StreamWriter(Me.ArchivoXMLEnviado)
                            serializadorCPE.Serialize(archivoCPE, Me.xcpe2DesvioFereviarioSolicitud)
                            archivoCPE.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    serviceCPE.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "desviocpeFerroviaria".ToUpper, False)
                    'verifico si debo guardar el SOAP enivado
                    If (Me.ArchivoSOAPEnviado = "") Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut <> 0 Then serviceCPE.Timeout = TimeOut

                    ' The test call reads xcpe2DesvioFereviarioSolicitud and stores the answer in
                    ' xcpe2CartaPorteRespuesta, the same field the truck test call fills.
                    Me.xcpe2CartaPorteRespuesta = serviceCPE.desvioCPEFerroviaria(CPEauth, xcpe2DesvioFereviarioSolicitud)
                    If (Me.ArchivoSOAPEnviado = "") Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "desvioCPEFerroviaria".ToUpper, True)

                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        ok = False
                        GoTo fin

                    Else
                        ok = True

                        If xcpe2CartaPorteRespuesta.errores IsNot Nothing Then
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, ep)
                        End If
                    End If

                Catch ex As Exception
                    ' The flag is lowered on failure so the SOAP extension does not keep
                    ' intercepting traffic after an exception.
                    If (Me.ArchivoSOAPEnviado <> "") Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ok = False
                End Try


fin:            'verifico si debo guardar las salidas XML
                If (Me.ArchivoXMLRecibido <> "") Then
                    Try
                        Dim serializadorCPE As XmlSerializer
                        Dim archivoCPE As StreamWriter
                        serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        archivoCPE = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializadorCPE.Serialize(archivoCPE, Me.xcpe2CartaPorteRespuesta)
                        archivoCPE.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


            'FIN TEST
        Else

            ' Production is blocked only when neither checked license entry is "SI" and Modo is
            ' Fiscal. In any other non-test mode the code continues past this check without a
            ' license.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(36, 0) = "SI" Then
            ElseIf Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False

            End If

            'PRODUCCION
            Dim CPEauth As WSAFIPFEC.CPE2.Auth = New WSAFIPFEC.CPE2.Auth
            'Datos de cabecera del comprobante        
            Try

                ' A failure to convert cuit here gives error 55, and the production service is
                ' never created.
                CPEauth.cuitRepresentada = CType(cuit, Long)
                CPEauth.token = cpe2token
                CPEauth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ok = False
            End Try

            If ok Then

                'Declaración del servicio
                Try

                    ' The production CPE2 endpoint comes from cpe2DireccionServicioURL, the same
                    ' URL the truck production call uses.
                    Dim serviceCPE As WSAFIPFEC.CPE2.CpeService = New WSAFIPFEC.CPE2.CpeService
                    serviceCPE.Url = cpe2DireccionServicioURL

                    'verifico si se usar proxy
                    If Me.ProxyUserName = "" Then
                    Else
                        serviceCPE.Proxy = proxydatos()
                    End If

                    'verifico si debo guardar las salidas XML
                    If (Me.ArchivoXMLEnviado <> "") Then
                        Try
                            Dim serializadorCPE As XmlSerializer
                            Dim archivoCPE As StreamWriter
                            serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE2.DesvioFerroviariaSolicitud))
                            archivoCPE = New StreamWriter(Me.ArchivoXMLEnviado)
                            serializadorCPE.Serialize(archivoCPE, Me.xcpe2RealDesvioFereviarioSolicitud)
                            archivoCPE.Close()

                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    serviceCPE.ultimoxmlrecibido = ""
                    ' The production capture labels use the name "WSAFIPFEC.cpe2.CpeService"
                    ' upper-cased, which is how this call is told apart from the CPE and test
                    ' calls.
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "desvioCPEFerroviaria".ToUpper, False)
                    'verifico si debo guardar el SOAP enivado
                    If (Me.ArchivoSOAPEnviado = "") Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut <> 0 Then serviceCPE.Timeout = TimeOut

                    ' Sends xcpe2RealDesvioFereviarioSolicitud and stores the answer in
                    ' xcpe2RealCartaPorteRespuesta.
                    Me.xcpe2RealCartaPorteRespuesta = serviceCPE.desvioCPEFerroviaria(CPEauth, xcpe2RealDesvioFereviarioSolicitud)
                    If (Me.ArchivoSOAPEnviado = "") Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "desvioCPEFerroviaria".ToUpper, True)
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        ok = False
                        GoTo fin2
                    Else
                        ok = True
                        ' Errors from a non-null production response go to cpe2RealCargarErrores,
                        ' starting from ep = 0.
                        If xcpe2RealCartaPorteRespuesta.errores IsNot Nothing Then
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, ep)
                        End If
                    End If
                Catch ex As Exception
                    If (Me.ArchivoSOAPEnviado <> "") Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ok = False
                End Try


' The response is dumped as CPE2.CartaPorteRespuesta, matching the proxy type that produced it.
fin2:           'verifico si debo guardar las salidas XML
                If (Me.ArchivoXMLRecibido <> "") Then
                    Try
                        Dim serializadorCPE As XmlSerializer
                        Dim archivoCPE As StreamWriter
                        serializadorCPE = New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        archivoCPE = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializadorCPE.Serialize(archivoCPE, Me.xcpe2RealCartaPorteRespuesta)
                        archivoCPE.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If


            End If

            'Fin produccion
        End If


        ' A True result means the service answered. Any business errors it reported are available
        ' only through the cpe2 error loader and the response field.
        Return ok
    End Function

#End Region

End Class
