' Sends three kinds of prepared CPE requests to a SOAP service and keeps each response in shared
' fields of the partial Factura class: a new rail destination or recipient, a rejection, and a
' rejected DG emission. Each method follows the same path. It clears the previous error state and
' responses, uses Modo to pick test or production proxy types and URL, and builds an Auth from
' cuit and a token/sign pair. It then applies the optional proxy and timeout, writes the request
' XML if a file is named, calls the service, and passes any errores in the reply to the matching
' error loader. It finally writes the response XML if a file is named. The methods only read the
' request fields, so callers must fill the one that matches Modo before calling, and then read the
' response field for that same Modo. Error number 55 marks an Auth setup failure and 66 marks a
' failed call; XML file failures only set strArchivoXMLError.
Imports WSAFIPFEC
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports System.Web.Script.Serialization


Partial Public Class Factura


#Region "Variables Privadas"

#End Region



#Region "Campos compartidos"
    '--------------------------------------------------------------------------------
    ' CPE
    '--------------------------------------------------------------------------------


#End Region


#Region "CPE"
    '-------------------------------------------------------------------

    Friend Function cpeNuevoDestinoFerroviario() As Boolean
        ' Both the test and the production responses are cleared because each call fills only one
        ' of them, so neither keeps a value from an earlier call. Without this, a failed call
        ' could leave a stale response for the caller to read.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSalida As Boolean = True
        Dim iContError As Integer
        cpeErrorItemCantidad = 0
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing

        iContError = 0

        ' In test mode, the CPETest proxy types and cpeDireccionServicioTestURL are used with
        ' xcpeNuevoDestinoDestinatarioFerroviariaSolicitud. In any other mode, the CPE types and
        ' cpeDireccionServicioURL are used with the xcpeReal request.
        If Modo = modoFiscal.Test Then

            'autorizar
            '------------------------------
            Dim objAuth As New WSAFIPFEC.CPETest.Auth
            ' If filling Auth throws, error 55 is recorded and bSalida becomes False, so the
            ' service call and both XML writes below are skipped.
            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = cpetoken
                objAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSalida = False
            End Try

            '------------------------------
            ' Llamar al Webservice
            '------------------------------
            If bSalida Then
                ' Any exception in this block, such as from proxydatos, the XML setup or the
                ' remote call, is caught below as error 66 with the exception message.
                Try
                    Dim objWSCPE As New WSAFIPFEC.CPETest.CpeService
                    objWSCPE.Url = cpeDireccionServicioTestURL
                    ' The empty branch is intended: a proxy is set only when ProxyUserName is not
                    ' empty, and otherwise the service object keeps its default proxy.
                    If ProxyUserName = "" Then
                    Else
                        objWSCPE.Proxy = proxydatos()
                    End If
                    '--------------------------------------------------------
                    ' Grabar XML
                    '--------------------------------------------------------
                    If ArchivoXMLEnviado <> "" Then
                        ' The request is written before the call, so the file exists even if the
                        ' call then throws. StreamWriter replaces any existing file. A write
                        ' failure only sets strArchivoXMLError and does not stop the call or
                        ' change the return value.
                        Try
                            Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPETest.NuevoDestinoDestinatarioFerroviariaSolicitud))
                            Using writer2 = New StreamWriter(ArchivoXMLEnviado)
                                xmlSerial.Serialize(writer2, xcpeNuevoDestinoDestinatarioFerroviariaSolicitud)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------
                    ' Enviar pedido
                    '--------------------------------------------------------
                    If TimeOut <> Nothing Then
                        ' If TimeOut is numeric, comparing it with Nothing is the same as
                        ' comparing it with zero, so zero leaves the service default in place. The
                        ' value is in milliseconds, as for SOAP client proxies.
                        objWSCPE.Timeout = TimeOut
                    End If
                    ' A returned response makes the method return True even when the reply
                    ' contains errores. True only means an answer arrived, so callers must look at
                    ' what cpeCargarErrores loaded. A Nothing response returns False, while the
                    ' error number stays 0 and the message stays empty.
                    xcpeCartaPorteRespuesta = objWSCPE.nuevoDestinoDestinatarioCPEFerroviaria(objAuth, xcpeNuevoDestinoDestinatarioFerroviariaSolicitud)
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        bSalida = False
                    Else
                        bSalida = True
                        If Not (xcpeCartaPorteRespuesta.errores Is Nothing) Then
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSalida = False
                End Try
                '--------------------------------------------------------
                ' Grabar XML Recibido
                '--------------------------------------------------------
                If ArchivoXMLRecibido <> "" Then
                    ' This runs after the call's Try whether or not the call succeeded, so after
                    ' error 66 it serializes the response field that was cleared at the start.
                    Try
                        Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        Using writer2 = New StreamWriter(ArchivoXMLRecibido)
                            xmlSerial.Serialize(writer2, xcpeCartaPorteRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else
            'WS Real
            'autorizar
            '------------------------------
            Dim objAuthReal As New WSAFIPFEC.CPE.Auth
            ' The production branch mirrors the test branch step by step but uses the xcpeReal
            ' request and response fields and cpeRealCargarErrores. A change to one branch
            ' normally has to be made in the other as well.
            Try
                objAuthReal.cuitRepresentada = cuit
                objAuthReal.token = cpetoken
                objAuthReal.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSalida = False
            End Try

            '------------------------------
            ' Llamar al Webservice
            '------------------------------
            If bSalida Then
                Try
                    Dim objWSCPE As New WSAFIPFEC.CPE.CpeService
                    ' The production URL field is separate from the test URL, so setting one has
                    ' no effect on calls made in the other mode.
                    objWSCPE.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objWSCPE.Proxy = proxydatos()
                    End If
                    '--------------------------------------------------------
                    ' Grabar XML
                    '--------------------------------------------------------
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE.NuevoDestinoDestinatarioFerroviariaSolicitud))
                            Using writer2 = New StreamWriter(ArchivoXMLEnviado)
                                xmlSerial.Serialize(writer2, xcpeRealNuevoDestinoDestinatarioFerroviariaSolicitud)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------
                    ' Enviar pedido
                    '--------------------------------------------------------
                    If TimeOut <> Nothing Then
                        objWSCPE.Timeout = TimeOut
                    End If
                    ' The same rule holds here: a non-Nothing reply means True, and its errores go
                    ' to cpeRealCargarErrores with a starting argument of 0, as in every call of
                    ' this kind.
                    xcpeRealCartaPorteRespuesta = objWSCPE.nuevoDestinoDestinatarioCPEFerroviaria(objAuthReal, xcpeRealNuevoDestinoDestinatarioFerroviariaSolicitud)
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        bSalida = False
                    Else
                        bSalida = True
                        If Not (xcpeRealCartaPorteRespuesta.errores Is Nothing) Then
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSalida = False
                End Try
                '--------------------------------------------------------
                ' Grabar XML Recibido
                '--------------------------------------------------------
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The response is serialized with the production CartaPorteRespuesta type,
                        ' which is the type of xcpeRealCartaPorteRespuesta.
                        Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        Using writer2 = New StreamWriter(ArchivoXMLRecibido)
                            xmlSerial.Serialize(writer2, xcpeRealCartaPorteRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' On an Auth failure (55) or a call failure (66) this returns False. In those cases the
        ' error number and message describe the cause, and the response fields stay as they were
        ' cleared.
        Return bSalida

    End Function


    ''' <summary>
    ''' Sends a rejection through rechazoCPE, using xcpeRechazoCPESolicitud in test mode or
    ''' xcpeRealRechazoCPESolicitud in production. The older-service path has the same structure and
    ''' error numbers as cpeNuevoDestinoFerroviario.
    ''' </summary>
    Public Function cpeRechazar() As Boolean
        ' Versions 20 and 21 go to cpe2Rechazar and 220 goes to cpe2RechazarEmisionDG. Versions
        ' 221 and 240 return False with error number 0 and the message set. Every other version,
        ' such as 0 or 1, continues to the older service below.
        Select Case cpeVersion
            ' The delegated versions return before the reset below, so this method leaves the cpe
            ' response fields and the error state as they are, and the called method sets its own.
            Case 20, 21
                Return cpe2Rechazar()
            Case 220
                Return cpe2RechazarEmisionDG()
            Case 221
                ' The unsupported versions set only the error number and message and return,
                ' without calling any service.
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No soportado en este versión del insalador"
                Return False
            Case 240
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No soportado en este versión del insalador"
                Return False
        End Select

        ' The reset happens only when the older CPE service is used, after the version dispatch.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSalida As Boolean = True
        Dim iContError As Integer
        cpeErrorItemCantidad = 0
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing

        iContError = 0

        ' Test mode sends xcpeRechazoCPESolicitud to cpeDireccionServicioTestURL, and production
        ' sends xcpeRealRechazoCPESolicitud to cpeDireccionServicioURL.
        If Modo = modoFiscal.Test Then

            'autorizar
            '------------------------------
            Dim objAuth As New WSAFIPFEC.CPETest.Auth
            ' An Auth setup failure gives error 55 and skips the whole call block, including both
            ' XML files.
            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = cpetoken
                objAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSalida = False
            End Try

            '------------------------------
            ' Llamar al Webservice
            '------------------------------
            If bSalida Then
                Try
                    Dim objWSCPE As New WSAFIPFEC.CPETest.CpeService
                    objWSCPE.Url = cpeDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objWSCPE.Proxy = proxydatos()
                    End If
                    '--------------------------------------------------------
                    ' Grabar XML
                    '--------------------------------------------------------
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' The serializer type must match the CPETest request class. Writing
                            ' the production request type here would throw, and that would only be
                            ' recorded in strArchivoXMLError.
                            Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPETest.RechazoCPESolicitud))
                            Using writer2 = New StreamWriter(ArchivoXMLEnviado)
                                xmlSerial.Serialize(writer2, xcpeRechazoCPESolicitud)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------
                    ' Enviar pedido
                    '--------------------------------------------------------
                    If TimeOut <> Nothing Then
                        objWSCPE.Timeout = TimeOut
                    End If
                    ' The reply goes into the shared xcpeCartaPorteRespuesta field, which is the
                    ' same field the destination call fills, so each call replaces the previous
                    ' result.
                    xcpeCartaPorteRespuesta = objWSCPE.rechazoCPE(objAuth, xcpeRechazoCPESolicitud)
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        bSalida = False
                    Else
                        bSalida = True
                        If Not (xcpeCartaPorteRespuesta.errores Is Nothing) Then
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSalida = False
                End Try
                '--------------------------------------------------------
                ' Grabar XML Recibido
                '--------------------------------------------------------
                If ArchivoXMLRecibido <> "" Then
                    ' The response is written whether the call succeeded or failed; a write
                    ' failure only sets strArchivoXMLError.
                    Try
                        Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        Using writer2 = New StreamWriter(ArchivoXMLRecibido)
                            xmlSerial.Serialize(writer2, xcpeCartaPorteRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else
            'WS Real
            'autorizar
            '------------------------------
            Dim objAuthReal As New WSAFIPFEC.CPE.Auth
            ' The production Auth uses the same cuit, cpetoken and cpesign as the test branch;
            ' only the proxy namespace is different.
            Try
                objAuthReal.cuitRepresentada = cuit
                objAuthReal.token = cpetoken
                objAuthReal.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSalida = False
            End Try

            '------------------------------
            ' Llamar al Webservice
            '------------------------------
            If bSalida Then
                Try
                    Dim objWSCPE As New WSAFIPFEC.CPE.CpeService
                    objWSCPE.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objWSCPE.Proxy = proxydatos()
                    End If
                    '--------------------------------------------------------
                    ' Grabar XML
                    '--------------------------------------------------------
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE.RechazoCPESolicitud))
                            Using writer2 = New StreamWriter(ArchivoXMLEnviado)
                                xmlSerial.Serialize(writer2, xcpeRealRechazoCPESolicitud)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------
                    ' Enviar pedido
                    '--------------------------------------------------------
                    If TimeOut <> Nothing Then
                        objWSCPE.Timeout = TimeOut
                    End If
                    ' A non-Nothing reply means True, and any errores it carries are loaded
                    ' through cpeRealCargarErrores.
                    xcpeRealCartaPorteRespuesta = objWSCPE.rechazoCPE(objAuthReal, xcpeRealRechazoCPESolicitud)
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        bSalida = False
                    Else
                        bSalida = True
                        If Not (xcpeRealCartaPorteRespuesta.errores Is Nothing) Then
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSalida = False
                End Try
                '--------------------------------------------------------
                ' Grabar XML Recibido
                '--------------------------------------------------------
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        Using writer2 = New StreamWriter(ArchivoXMLRecibido)
                            xmlSerial.Serialize(writer2, xcpeRealCartaPorteRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' The result follows the same rules as cpeNuevoDestinoFerroviario: False after error 55 or
        ' 66 or when no reply comes back.
        Return bSalida
    End Function

    ''' <summary>
    ''' Rejects a DG emission on the newer CPE2 service, using cpe2token/cpe2sign, the cpe2 URLs,
    ''' and the xcpe2RechazarEmisionDG or xcpe2RealRechazarEmisionDG request.
    ''' </summary>
    Public Function cpeRechazarEmision() As Boolean
        Select Case cpeVersion
            ' For versions 0 and 1 only the message is set before returning False. No other
            ' version is refused here.
            Case 0, 1
                strUltimoMensajeError = "No soportado en servidor WSCPE"
                Return False
        End Select
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSalida As Boolean = True
        Dim iContError As Integer
        ' The cpe2 error count and responses are separate from the cpe fields used by the other
        ' two methods, so this call does not touch their results.
        cpe2ErrorItemCantidad = 0
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing

        iContError = 0

        ' Only the production branch below checks the license; test mode calls the test service
        ' directly.
        If Modo = modoFiscal.Test Then

            'autorizar
            '------------------------------
            Dim objAuth As New WSAFIPFEC.CPE2TEST.Auth
            ' Here Auth takes cpe2token and cpe2sign rather than the cpe pair, so callers must
            ' have set the CPE2 credentials.
            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = cpe2token
                objAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSalida = False
            End Try

            '------------------------------
            ' Llamar al Webservice
            '------------------------------
            If bSalida Then
                Try
                    Dim objWSCPE As New WSAFIPFEC.CPE2TEST.CpeService
                    objWSCPE.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objWSCPE.Proxy = proxydatos()
                    End If
                    '--------------------------------------------------------
                    ' Grabar XML
                    '--------------------------------------------------------
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' The request type comes from the CPE2TEST namespace and must match
                            ' xcpe2RechazarEmisionDG.
                            Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.RechazarEmisionDGSolicitud))
                            Using writer2 = New StreamWriter(ArchivoXMLEnviado)
                                xmlSerial.Serialize(writer2, xcpe2RechazarEmisionDG)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------
                    ' Enviar pedido
                    '--------------------------------------------------------
                    If TimeOut <> Nothing Then
                        objWSCPE.Timeout = TimeOut
                    End If
                    ' A non-Nothing reply means True, and any errores in it go to
                    ' cpe2CargarErrores, which fills the cpe2 error fields reset above.
                    xcpe2CartaPorteRespuesta = objWSCPE.rechazarEmisionDG(objAuth, xcpe2RechazarEmisionDG)
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        bSalida = False
                    Else
                        bSalida = True
                        If Not (xcpe2CartaPorteRespuesta.errores Is Nothing) Then
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSalida = False
                End Try
                '--------------------------------------------------------
                ' Grabar XML Recibido
                '--------------------------------------------------------
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The response is serialized after the call whether or not it succeeded,
                        ' just as in the other methods.
                        Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Using writer2 = New StreamWriter(ArchivoXMLRecibido)
                            xmlSerial.Serialize(writer2, xcpe2CartaPorteRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else
            ' Or evaluates both getLicenciaInfo calls, and the call goes ahead if either of them
            ' returns "SI". Otherwise the message comes from getLicenciaMal and the method returns
            ' False before building Auth. The error number stays 0 and both responses stay
            ' Nothing.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
            Else
                Me.strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            'WS Real
            'autorizar
            '------------------------------
            Dim objAuthReal As New WSAFIPFEC.CPE2.Auth
            ' An Auth setup failure gives error 55 and skips the production call and both XML
            ' writes.
            Try
                objAuthReal.cuitRepresentada = cuit
                objAuthReal.token = cpe2token
                objAuthReal.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSalida = False
            End Try

            '------------------------------
            ' Llamar al Webservice
            '------------------------------
            If bSalida Then
                Try
                    Dim objWSCPE As New WSAFIPFEC.CPE2.CpeService
                    ' The production CPE2 URL is used only in this branch; the test branch uses
                    ' cpe2DireccionServicioTestURL.
                    objWSCPE.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objWSCPE.Proxy = proxydatos()
                    End If
                    '--------------------------------------------------------
                    ' Grabar XML
                    '--------------------------------------------------------
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2.RechazarEmisionDGSolicitud))
                            Using writer2 = New StreamWriter(ArchivoXMLEnviado)
                                xmlSerial.Serialize(writer2, xcpe2RealRechazarEmisionDG)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------
                    ' Enviar pedido
                    '--------------------------------------------------------
                    If TimeOut <> Nothing Then
                        objWSCPE.Timeout = TimeOut
                    End If
                    ' The reply goes into xcpe2RealCartaPorteRespuesta. Callers in production mode
                    ' must read that field, not xcpe2CartaPorteRespuesta.
                    xcpe2RealCartaPorteRespuesta = objWSCPE.rechazarEmisionDG(objAuthReal, xcpe2RealRechazarEmisionDG)
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        bSalida = False
                    Else
                        bSalida = True
                        If Not (xcpe2RealCartaPorteRespuesta.errores Is Nothing) Then
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSalida = False
                End Try
                '--------------------------------------------------------
                ' Grabar XML Recibido
                '--------------------------------------------------------
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer uses the production CPE2 response type, which matches the
                        ' field being written.
                        Dim xmlSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Using writer2 = New StreamWriter(ArchivoXMLRecibido)
                            xmlSerial.Serialize(writer2, xcpe2RealCartaPorteRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' Returns False for the license refusal, error 55, error 66 or a missing reply, and True
        ' for any reply that arrived.
        Return bSalida
    End Function


#End Region

End Class
