' Queries the remote service's lsgConsultarXContrato operation for the codes related to a contract
' and copies them into the shared ilpgCOE array. Modo picks the test service; otherwise the
' production service is used only when lsgLicenciaValida holds. Both branches run the same steps:
' build the auth object from cuit, lpgtoken and lpgSign, call the service, load any errors and
' format errors, copy the codes, then optionally write the raw response to ArchivoXMLRecibido.
' Failures come back through the Boolean result, iUltimoNumeroError and strUltimoMensajeError;
' exceptions are not rethrown.
Imports WSAFIPFE.clsWSAFIPFE_Interface
Imports System
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.IO
Imports System.Data.Odbc
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports System.Web.UI.WebControls

Partial Public Class Factura

    ''' <summary>
    ''' All identifiers arrive as strings and are converted with CLng inside the call's Try, so a
    ''' non-numeric value ends the call with error 66 instead of raising to the caller.
    ''' </summary>
    Friend Function lsgConsultarXContrato(ByVal nroContrato As String, ByVal cuitComprador As String, ByVal cuitVendedor As String, ByVal cuitCorredor As String, ByVal codGrano As String) As Boolean
        ' Shared error state and counters are cleared first so that values left by an earlier call
        ' are not read as this call's outcome.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim bResultado As Boolean = True
        Dim i As Integer
        Dim iCantidad As Integer = 0
        ' Starts as an empty array, so a failed or empty query leaves zero codes rather than the
        ' previous call's codes.
        ilpgCOE = New Long(-1) {}

        If Modo = modoFiscal.Test Then
            Dim authTest As New lpgAFIPTest.LpgAuthType
            Try
                ' A cuit that CLng cannot convert sets error 55 and skips the service call
                ' entirely.
                authTest.cuit = CLng(cuit)
                authTest.token = lpgtoken
                authTest.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado Then
                Dim respuestaTest As lpgAFIPTest.LpgLiqPorContratoConsReturnType = Nothing
                Try
                    Dim servicioTest As New lpgAFIPTest.LpgService
                    servicioTest.Url = lpgDireccionServicioTestURL
                    ' An empty ProxyUserName leaves the service's default proxy in place;
                    ' otherwise proxydatos() supplies it.
                    If ProxyUserName = "" Then
                    Else
                        servicioTest.Proxy = proxydatos()
                    End If
                    Dim bTieneCorredor As Boolean
                    ' Only the exact string "0" clears the broker flag; the value is still
                    ' converted and sent as lCuitCorredor 0.
                    If cuitCorredor = "0" Then
                        bTieneCorredor = False
                    Else
                        bTieneCorredor = True
                    End If
                    Dim lCuitComprador As Long = CLng(cuitComprador)
                    Dim lCuitVendedor As Long = CLng(cuitVendedor)
                    Dim lCuitCorredor As Long = CLng(cuitCorredor)
                    respuestaTest = servicioTest.lsgConsultarXContrato(authTest, nroContrato, lCuitComprador, lCuitVendedor, lCuitCorredor, bTieneCorredor, CLng(codGrano))
                    ' A Nothing response returns False without setting an error number or message.
                    If respuestaTest Is Nothing Then
                        bResultado = False
                    Else
                        ' Success means only that a response arrived; returned errores or
                        ' erroresFormato are loaded for the caller to inspect but do not make the
                        ' result False.
                        bResultado = True
                        If respuestaTest.errores IsNot Nothing Then
                            lpgCargarErrores(respuestaTest.errores, TipoError.Errores)
                        End If
                        If respuestaTest.erroresFormato IsNot Nothing Then
                            lpgCargarErrores(respuestaTest.erroresFormato, TipoError.ErroresFormato)
                        End If
                        If respuestaTest.coeRelacionados IsNot Nothing Then
                            iCantidad = respuestaTest.coeRelacionados.Length
                            ' The array is sized to the exact count, e.g. 3 codes gives New
                            ' Long(2), indices 0 through 2.
                            ilpgCOE = New Long(iCantidad - 1) {}
                            For i = 0 To iCantidad - 1
                                ilpgCOE(i) = respuestaTest.coeRelacionados(i)
                            Next
                        End If
                    End If
                Catch ex As Exception
                    ' Error 66 covers conversion failures as well as transport or service
                    ' exceptions raised by the call.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' Serialization runs even after a failed call, when the response may still be
                ' Nothing; StreamWriter overwrites any existing file.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgLiqPorContratoConsReturnType))
                        Using writer As New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, respuestaTest)
                        End Using
                    Catch ex As Exception
                        ' Write failures go only to strArchivoXMLError and never change the
                        ' returned result.
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        ElseIf lsgLicenciaValida Then
            ' Production branch mirrors the test branch but uses the lpgAFIP types,
            ' lpgDireccionServicioURL and lpgCargarErroresReal.
            Dim authReal As New lpgAFIP.LpgAuthType
            Try
                authReal.cuit = CLng(cuit)
                authReal.token = lpgtoken
                authReal.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado Then
                Dim respuestaReal As lpgAFIP.LpgLiqPorContratoConsReturnType = Nothing
                Try
                    Dim servicioReal As New lpgAFIP.LpgService
                    servicioReal.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicioReal.Proxy = proxydatos()
                    End If
                    Dim bTieneCorredor As Boolean
                    If cuitCorredor = "0" Then
                        bTieneCorredor = False
                    Else
                        bTieneCorredor = True
                    End If
                    Dim lCuitComprador As Long = CLng(cuitComprador)
                    Dim lCuitVendedor As Long = CLng(cuitVendedor)
                    Dim lCuitCorredor As Long = CLng(cuitCorredor)
                    respuestaReal = servicioReal.lsgConsultarXContrato(authReal, nroContrato, lCuitComprador, lCuitVendedor, lCuitCorredor, bTieneCorredor, CLng(codGrano))
                    If respuestaReal Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        If respuestaReal.errores IsNot Nothing Then
                            ' Production responses are loaded with lpgCargarErroresReal, since
                            ' their error type differs from the test service's.
                            lpgCargarErroresReal(respuestaReal.errores, TipoError.Errores)
                        End If
                        If respuestaReal.erroresFormato IsNot Nothing Then
                            lpgCargarErroresReal(respuestaReal.erroresFormato, TipoError.ErroresFormato)
                        End If
                        If respuestaReal.coeRelacionados IsNot Nothing Then
                            iCantidad = respuestaReal.coeRelacionados.Length
                            ilpgCOE = New Long(iCantidad - 1) {}
                            For i = 0 To iCantidad - 1
                                ilpgCOE(i) = respuestaReal.coeRelacionados(i)
                            Next
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgLiqPorContratoConsReturnType))
                        Using writer As New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, respuestaReal)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' When Modo is not Test and lsgLicenciaValida is False, neither branch runs and the
        ' initial True is returned with the cleared state.
        Return bResultado
    End Function
End Class
