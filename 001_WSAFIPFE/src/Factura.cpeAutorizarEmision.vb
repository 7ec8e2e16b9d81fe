' Sends two kinds of authorization requests to a remote CPE SOAP service, one through CPE2 and one
' through CPE, and records the outcome in fields shared with the rest of the class. Each method
' builds an Auth block from cuit and the stored token and sign, then picks the test or production
' proxy class by Modo. It can dump the request to ArchivoXMLEnviado, make the call between two
' capturarTrafico calls, and store the response in a class field. Service errors go to the error
' loaders, and the response or raw reply can be written to ArchivoXMLRecibido. Failures go to
' strUltimoMensajeError and iUltimoNumeroError rather than being thrown.
Imports System.Drawing.Printing
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports QRCoder
Imports System.ServiceModel
Partial Public Class Factura


    ''' <summary>
    ''' Returns True whenever the service sends back a non-Nothing response, even if that response
    ''' carries errores, so callers must also check the loaded errors. It reads the request from
    ''' xcpe2AutorizarEmisionDestinoDGSolicitud in test mode or
    ''' xcpe2RealAutorizarEmisionDestinoDGSolicitud in production, so the matching field must be
    ''' filled before calling.
    ''' </summary>
    Public Function cpeAutorizarEmision() As Boolean
        ' The error state is cleared first, so after the call it describes only this attempt; a
        ' True result leaves it at "" and 0 unless an earlier step set it.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bResultado As Boolean
        bResultado = True
        ' The error counter is zeroed here before cpe2CargarErrores or cpe2RealCargarErrores may
        ' be called below with the response's errores and a starting index of 0.
        cpe2ErrorItemCantidad = 0
        ' Both response fields are cleared, not only the one for the current mode, so a caller
        ' never reads a response left over from an earlier call in either mode.
        xcpe2DetalleEmisionDestinoDGRespuesta = Nothing
        xcpe2RealDetalleEmisionDestinoDGRespuesta = Nothing
        Dim aux2 As Integer = 0

        ' Test and production use separate generated namespaces (CPE2TEST and CPE2) with their own
        ' Auth, service, request and response types, and separate request and response fields on
        ' the class.
        If Modo = modoFiscal.Test Then

            ' Filling Auth sits in its own Try; if it throws, error 55 is recorded and the service
            ' is never contacted.
            Dim cpeAuth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                cpeAuth.cuitRepresentada = cuit
                cpeAuth.token = cpe2token
                cpeAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            ' Set only when Auth was filled; otherwise the method falls through and returns False
            ' with error 55.
            If bResultado Then
                Dim cpeServicio As New WSAFIPFEC.CPE2TEST.CpeService
                cpeServicio.Url = cpe2DireccionServicioTestURL
                Try
                    ' A proxy is attached only when ProxyUserName is non-empty; with an empty name
                    ' the service object keeps its default connection settings.
                    If ProxyUserName = "" Then Else cpeServicio.Proxy = proxydatos()
                    ' The request is serialized to ArchivoXMLEnviado before the call, so the file
                    ' exists even if the call fails. A failure to write it goes to
                    ' strArchivoXMLError only and does not change the result.
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim sr_ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AutorizarEmisionDestinoDGSolicitud))
                            Dim sr2_file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            sr_ser.Serialize(sr2_file, xcpe2AutorizarEmisionDestinoDGSolicitud)
                            sr2_file.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' ultimoxmlrecibido is cleared so that after the call it holds only the raw
                    ' reply of this request.
                    cpeServicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "autorizarCPEEmisionDestinoDG".ToUpper, False)
                    ' The intervenido flag on GetRawResponseSoapExtension is raised only while the
                    ' call is in progress and only when ArchivoSOAPEnviado is set. It is lowered
                    ' again right after the call, and again after the Try so it is also reset when
                    ' the call throws.
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    ' A TimeOut of 0 keeps the proxy's default timeout; any other value replaces
                    ' it.
                    If TimeOut = 0 Then Else cpeServicio.Timeout = TimeOut
                    ' capturarTrafico is called with False just before this call and with True
                    ' just after it.
                    xcpe2DetalleEmisionDestinoDGRespuesta = cpeServicio.autorizarCPEEmisionDestinoDG(cpeAuth, xcpe2AutorizarEmisionDestinoDGSolicitud)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "autorizarCPEEmisionDestinoDG".ToUpper, True)
                    ' A Nothing response with no exception becomes error 3, and the message asks
                    ' the caller to reprocess.
                    If xcpe2DetalleEmisionDestinoDGRespuesta Is Nothing Then
                        bResultado = False
                        iUltimoNumeroError = 3
                        strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicar reproceso"
                    Else
                        bResultado = True
                        ' Service-side errors do not change bResultado; they are only passed to
                        ' the loader, starting at index 0.
                        If Not xcpe2DetalleEmisionDestinoDGRespuesta.errores Is Nothing _
                           Then cpe2CargarErrores(xcpe2DetalleEmisionDestinoDGRespuesta.errores, 0)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' Lowered here as well so an exception thrown by the call does not leave the flag
                ' raised.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
                ' The response is written only if a file name is set and a response exists. For
                ' example, after error 3 or 66 the response is Nothing and no file is written.
                If Not (ArchivoXMLRecibido = "" Or xcpe2DetalleEmisionDestinoDGRespuesta Is Nothing) Then
                    Try
                        Dim sr_ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleEmisionDestinoDGRespuesta))
                        Dim sr2_file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        sr_ser.Serialize(sr2_file, xcpe2DetalleEmisionDestinoDGRespuesta)
                        sr2_file.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' In production the method returns False at once, with the message from
            ' getLicenciaMal, unless getLicenciaInfo returns "SI" for at least one of the two
            ' queries shown. This return happens before the Auth block, so iUltimoNumeroError
            ' stays 0.
            If Not getLicenciaInfo(30, 0) = "SI" And Not getLicenciaInfo(37, 0) = "SI" Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            ' Same Auth handling as the test branch, but with the production CPE2 types. A failure
            ' here also gives error 55.
            Dim cpeAuth As New WSAFIPFEC.CPE2.Auth
            Try
                cpeAuth.cuitRepresentada = cuit
                cpeAuth.token = cpe2token
                cpeAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim cpeServicio As New WSAFIPFEC.CPE2.CpeService
                cpeServicio.Url = cpe2DireccionServicioURL
                Try
                    If ProxyUserName = "" Then Else cpeServicio.Proxy = proxydatos()
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim sr_ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.AutorizarEmisionDestinoDGSolicitud))
                            Dim sr2_file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ' The production request field is serialized here, not the test one.
                            sr_ser.Serialize(sr2_file, xcpe2RealAutorizarEmisionDestinoDGSolicitud)
                            sr2_file.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    cpeServicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "autorizarCPEEmisionDestinoDG".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    If TimeOut = 0 Then Else cpeServicio.Timeout = TimeOut
                    ' The production result goes to the Real response field, which callers read
                    ' after a production call.
                    xcpe2RealDetalleEmisionDestinoDGRespuesta = cpeServicio.autorizarCPEEmisionDestinoDG(cpeAuth, xcpe2RealAutorizarEmisionDestinoDGSolicitud)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "autorizarCPEEmisionDestinoDG".ToUpper, True)
                    If xcpe2RealDetalleEmisionDestinoDGRespuesta Is Nothing Then
                        bResultado = False
                        iUltimoNumeroError = 3
                        strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicarreproceso"
                    Else
                        bResultado = True
                        If Not xcpe2RealDetalleEmisionDestinoDGRespuesta.errores Is Nothing _
                           Then cpe2RealCargarErrores(xcpe2RealDetalleEmisionDestinoDGRespuesta.errores, 0)
                    End If
                Catch ex As InvalidOperationException
                    ' Error 95. If the raw reply was captured, its SOAP error text from
                    ' leerxmlsoaperror is used as the message; if ultimoxmlrecibido is still "",
                    ' the exception text is used.
                    iUltimoNumeroError = 95
                    bResultado = False
                    If cpeServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    End If
                    ' The raw reply is saved as text here. The response field stays Nothing, so
                    ' the serialization after the Try is skipped and does not overwrite this file.
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch exfile As Exception
                            strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As _
   System.Web.Services.Protocols.SoapHeaderException
                    ' Error 97 for a SOAP header fault; the raw reply is saved the same way as for
                    ' error 95.
                    iUltimoNumeroError = 97
                    bResultado = False
                    ' The message is the parsed SOAP error text followed directly by the
                    ' exception's own message.
                    strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido) + ex.Message
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch exfile As Exception
                            strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' Reset after every outcome of the Try, including the error 95 and 97 paths.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
                ' On success the raw text is not kept; the file holds the re-serialized response
                ' object instead.
                If Not (ArchivoXMLRecibido = "" Or xcpe2RealDetalleEmisionDestinoDGRespuesta Is Nothing) Then
                    Try
                        Dim sr_ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleEmisionDestinoDGRespuesta))
                        Dim sr2_file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        sr_ser.Serialize(sr2_file, xcpe2RealDetalleEmisionDestinoDGRespuesta)
                        sr2_file.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' True only if Auth was filled, no exception was caught and a non-Nothing response
        ' arrived.
        Return bResultado
    End Function


    ''' <summary>
    ''' Follows the same pattern for the CPE service's autorizarCPEFerroviaria operation. It uses
    ''' cpetoken and cpesign and the xcpe fields instead of the cpe2 ones, and it is reachable only
    ''' from inside the assembly.
    ''' </summary>
    Friend Function cpeAutorizarCPEFerroviario() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bResultado As Boolean
        bResultado = True
        ' This counter is separate from cpe2ErrorItemCantidad and is zeroed before
        ' cpeCargarErrores or cpeRealCargarErrores may run.
        cpeErrorItemCantidad = 0
        xcpeDetalleFerroviarioRespuesta = Nothing
        xcpeRealDetalleFerroviarioRespuesta = Nothing
        Dim aux2 As Integer = 0

        ' In test mode the CPETest types, cpeDireccionServicioTestURL and the non-Real request and
        ' response fields are used; in production the CPE types, cpeDireccionServicioURL and the
        ' Real fields.
        If Modo = modoFiscal.Test Then

            Dim cpeAuth As New WSAFIPFEC.CPETest.Auth
            Try
                cpeAuth.cuitRepresentada = cuit
                cpeAuth.token = cpetoken
                cpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim cpeServicio As New WSAFIPFEC.CPETest.CpeService
                Try
                    cpeServicio.Url = cpeDireccionServicioTestURL
                    If ProxyUserName = "" Then Else cpeServicio.Proxy = proxydatos()
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim sr_ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.AutorizarFerroviariaSolicitud))
                            Dim sr2_file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            sr_ser.Serialize(sr2_file, xcpeAutorizarFerroviarioSolicitud)
                            sr2_file.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    cpeServicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "autorizarCPEFerroviaria".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    If TimeOut = 0 Then Else cpeServicio.Timeout = TimeOut
                    ' In this method the second capturarTrafico call comes before intervenido is
                    ' lowered. If the call throws, the flag is lowered after the Try instead.
                    xcpeDetalleFerroviarioRespuesta = cpeServicio.autorizarCPEFerroviaria(cpeAuth, xcpeAutorizarFerroviarioSolicitud)
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "autorizarCPEFerroviaria".ToUpper, True)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    ' A Nothing response sets only bResultado to False; no error number or message
                    ' is assigned on this path.
                    If xcpeDetalleFerroviarioRespuesta Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        If Not xcpeDetalleFerroviarioRespuesta.errores Is Nothing _
                           Then cpeCargarErrores(xcpeDetalleFerroviarioRespuesta.errores, 0)
                    End If
                Catch ex As InvalidOperationException
                    ' Error 95 is handled as in cpeAutorizarEmision. The raw reply text is
                    ' preferred over the exception message when one was captured.
                    iUltimoNumeroError = 95
                    bResultado = False
                    If cpeServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    End If
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch exfile As Exception
                            strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As _
   System.Web.Services.Protocols.SoapHeaderException
                    iUltimoNumeroError = 97
                    bResultado = False
                    ' Here the message is only the parsed SOAP error text, without the exception
                    ' message appended.
                    strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch exfile As Exception
                            strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
                If Not (ArchivoXMLRecibido = "" Or xcpeDetalleFerroviarioRespuesta Is Nothing) Then
                    Try
                        Dim sr_ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.DetalleFerroviariaRespuesta))
                        Dim sr2_file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        sr_ser.Serialize(sr2_file, xcpeDetalleFerroviarioRespuesta)
                        sr2_file.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' No license check comes before this; the production branch starts directly with the
            ' Auth block.
            Dim cpeAuth As New WSAFIPFEC.CPE.Auth
            Try
                cpeAuth.cuitRepresentada = cuit
                cpeAuth.token = cpetoken
                cpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim cpeServicio As New WSAFIPFEC.CPE.CpeService
                Try
                    cpeServicio.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then Else cpeServicio.Proxy = proxydatos()
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim sr_ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.AutorizarFerroviariaSolicitud))
                            Dim sr2_file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            sr_ser.Serialize(sr2_file, xcpeRealAutorizarFerroviarioSolicitud)
                            sr2_file.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    cpeServicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "autorizarCPEFerroviaria".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    If TimeOut = 0 Then Else cpeServicio.Timeout = TimeOut
                    ' The production result goes to xcpeRealDetalleFerroviarioRespuesta, which was
                    ' cleared at the start of the method.
                    xcpeRealDetalleFerroviarioRespuesta = cpeServicio.autorizarCPEFerroviaria(cpeAuth, xcpeRealAutorizarFerroviarioSolicitud)
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "autorizarCPEFerroviaria".ToUpper, True)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    If xcpeRealDetalleFerroviarioRespuesta Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        If Not xcpeRealDetalleFerroviarioRespuesta.errores Is Nothing _
                           Then cpeRealCargarErrores(xcpeRealDetalleFerroviarioRespuesta.errores, 0)
                    End If
                Catch ex As InvalidOperationException
                    iUltimoNumeroError = 95
                    bResultado = False
                    If cpeServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    End If
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch exfile As Exception
                            strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As _
   System.Web.Services.Protocols.SoapHeaderException
                    iUltimoNumeroError = 97
                    bResultado = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch exfile As Exception
                            strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
                If Not (ArchivoXMLRecibido = "" Or xcpeRealDetalleFerroviarioRespuesta Is Nothing) Then
                    Try
                        Dim sr_ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.DetalleFerroviariaRespuesta))
                        Dim sr2_file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        sr_ser.Serialize(sr2_file, xcpeRealDetalleFerroviarioRespuesta)
                        sr2_file.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' The result has the same meaning as in cpeAutorizarEmision: True means a response
        ' arrived, whether or not it carried service errores.
        Return bResultado
    End Function

End Class
