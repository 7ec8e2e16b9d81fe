' Queries a remittance web service for the remitos an authorizer can see, filtered by role,
' authorization state, date range, optional issuer CUIT and page number, and returns whether the
' query went through. The same steps run twice over different proxy types: rhAFIPTest when Modo is
' Test, rhAFIP otherwise. Each branch turns text codes into enums, builds the date range and the
' auth header from the class's cuit, rctoken and rcSign, then calls consultarRemitosAutorizador.
' It stores the response in a class field and hands any error arrays to loader methods. Callers
' read strUltimoMensajeError, iUltimoNumeroError and the response field after the call, because
' entry resets them.
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.IO
Imports System
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.ServiceModel
Imports System.Web
Imports System.Web.Services

Imports Microsoft.Win32
Imports System.Web.Script.Serialization
Imports MySql.Data.MySqlClient
Imports Google.GData.Spreadsheets
Imports Google.GData.Client

Partial Public Class Factura

#Region "Parte del WSFE"

#End Region

#Region "ConsultarRemitoPorAutorizador"

    ''' <summary>
    ''' Starts at True and turns False on a date parse failure, an auth setup failure, a Nothing
    ''' response or any exception during the call. Errors that the service returns in its arrays are
    ''' loaded, but they leave the result True.
    ''' </summary>
    Friend Function rhConsultarRemitoPorAutorizador(ByVal cRolAutorizador As String, ByVal cEstadoAutorizador As String,
     ByVal cDesde As String, ByVal cHasta As String, ByVal cCuitEmisor As String, ByVal cnropagina As String) As Boolean
        ' Clears the shared error state and both response fields, so a caller never sees values
        ' left from an earlier query or from the other mode.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bresultado As Boolean
        bresultado = True
        ' Resets the error item count before any loader below can add to it.
        ircErrorItemCantidad = 0
        xrhrespuestaconsultarremitoemisor = Nothing
        xrhRealrespuestaconsultarremitoemisor = Nothing
        Dim iError As Integer
        iError = 0

        ' Each flag is sent next to its value and goes False when the caller left that optional
        ' argument blank.
        Dim bnrocuit As Boolean = True
        Dim bnropagina As Boolean = True

        ' A blank or all-space page becomes "0" with bnropagina False, because the call still
        ' needs a string in that position.
        If cnropagina.Trim = "" Then
            cnropagina = "0"
            bnropagina = False
        End If


        ' A blank issuer CUIT is handled the same way: "0" is sent and bnrocuit is False.
        If cCuitEmisor.Trim = "" Then
            cCuitEmisor = "0"


            bnrocuit = False
        End If
        If Modo = modoFiscal.Test Then
            Dim xRolAutorizador As rhAFIPTest.RolAutorizadorSimpleType
            xRolAutorizador = New rhAFIPTest.RolAutorizadorSimpleType

            ' Accepts a numeric or letter code for the role, in any case and with spaces trimmed.
            ' Any other input keeps the enum's default zero value.
            Select Case cRolAutorizador.Trim.ToUpper
                Case "0", "TIT"
                    xRolAutorizador = rhAFIPTest.RolAutorizadorSimpleType.TIT
                Case "1", "DEP"
                    xRolAutorizador = rhAFIPTest.RolAutorizadorSimpleType.DEP

            End Select

            Dim xEstadoAutorizador As rhAFIPTest.EstadoAutorizacionSimpleType
            xEstadoAutorizador = New rhAFIPTest.EstadoAutorizacionSimpleType

            ' "2", "RC", "RECHAZADO" and "NOACEPTADO" all map to RE. Text that matches no case
            ' keeps the default zero value.
            Select Case cEstadoAutorizador.Trim.ToUpper
                Case "0", "PE", "PENDIENTE"
                    xEstadoAutorizador = rhAFIPTest.EstadoAutorizacionSimpleType.PE
                Case "1", "AU", "AUTORIZADO"
                    xEstadoAutorizador = rhAFIPTest.EstadoAutorizacionSimpleType.AU
                Case "2", "RC", "RECHAZADO", "NOACEPTADO"
                    xEstadoAutorizador = rhAFIPTest.EstadoAutorizacionSimpleType.RE
                Case "0", "PE", "PENDIENTE"
                    xEstadoAutorizador = rhAFIPTest.EstadoAutorizacionSimpleType.PE
            End Select

            Dim xautenticacion2 As New rhAFIPTest.AuthRequestType
            Dim rhrespuestaconsultarremitoemisor As rhAFIPTest.ConsultarRemitosReturnType

            rhrespuestaconsultarremitoemisor = Nothing

            Dim xFechaHastaFechaDesde As New rhAFIPTest.RangoFechasType

            Dim xvehiculo As New rhAFIPTest.VehiculoType

            Try
                ' A blank bound defaults to the current date and time. Otherwise it must be
                ' exactly eight digits, year then month then day, or ParseExact throws.
                If cDesde.Trim = "" Then
                    xFechaHastaFechaDesde.fechaDesde = Date.Now
                Else
                    xFechaHastaFechaDesde.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    xFechaHastaFechaDesde.fechaHasta = Date.Now
                Else
                    xFechaHastaFechaDesde.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If
            Catch exFechas As Exception
                bresultado = False
                strUltimoMensajeError = "la fecha debe ser en formato yyyyMMdd"
            End Try

            ' A failure while copying the credentials is reported as error 55 and stops the
            ' service call.
            Try
                xautenticacion2.cuitRepresentada = cuit   'cuit
                xautenticacion2.token = rctoken 'rctoken
                xautenticacion2.sign = rcSign
            Catch exevaluar As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exevaluar.Message
                bresultado = False
            End Try

            ' Runs the service call only if the dates and credentials were both set up without
            ' error.
            If bresultado Then
                Try
                    Dim servicioF As New rhAFIPTest.RemHarinaService
                    ' Uses the test endpoint field. The other branch uses rcDireccionServicioURL
                    ' instead.
                    servicioF.Url = rcDireccionServicioTestURL


                    'proxy
                    If ProxyUserName = "" Then
                    Else
                        servicioF.Proxy = proxydatos()
                    End If


                    ' The two flags tell the service whether the CUIT and page strings carry real
                    ' values or the "0" placeholders.
                    rhrespuestaconsultarremitoemisor = servicioF.consultarRemitosAutorizador(xautenticacion2, xRolAutorizador,
                                          xEstadoAutorizador,
                                           xFechaHastaFechaDesde,
                                          cCuitEmisor, bnrocuit, cnropagina, bnropagina)


                    ' A Nothing response gives False with no message or error number.
                    If rhrespuestaconsultarremitoemisor Is Nothing Then
                        bresultado = False
                    Else

                        bresultado = True

                        ' The test response goes in xrhrespuestaconsultarremitoemisor, so callers
                        ' must read the field that matches Modo.
                        xrhrespuestaconsultarremitoemisor = rhrespuestaconsultarremitoemisor


                        'errores 

                        If rhrespuestaconsultarremitoemisor.arrayErrores IsNot Nothing Then

                            ' The general errors and the format errors go to separate loaders,
                            ' each with its own second argument.
                            rhCargarErrores(rhrespuestaconsultarremitoemisor.arrayErrores, 0)

                        End If


                        If rhrespuestaconsultarremitoemisor.arrayErroresFormato IsNot Nothing Then

                            rhCargarErrores2(rhrespuestaconsultarremitoemisor.arrayErroresFormato, 2)

                        End If

                    End If
                Catch exFEC As Exception

                    ' Any exception raised by the call, the proxy setup or the loaders becomes
                    ' error 66 with the exception's message.
                    strUltimoMensajeError = exFEC.Message
                    iUltimoNumeroError = 66
                    bresultado = False
                End Try
            End If

            ' When a file path is set, the response variable is written there as XML after the
            ' call step, whether or not the call ran or succeeded. StreamWriter replaces any
            ' existing file at that path.
            If ArchivoXMLRecibido <> "" Then
                Dim xmlserializer As XmlSerializer
                Try
                    xmlserializer = New XmlSerializer(GetType(rhAFIPTest.ConsultarRemitosReturnType))
                    Dim writer As StreamWriter
                    writer = New StreamWriter(ArchivoXMLRecibido)
                    xmlserializer.Serialize(writer, rhrespuestaconsultarremitoemisor)
                    writer.Close()
                Catch exS As Exception
                    ' Serialization problems go to their own field and do not change the returned
                    ' result.
                    strArchivoXMLError = exS.Message
                End Try
            End If

        Else

            ' Mirrors the test branch step for step. Only the proxy namespace, the endpoint URL,
            ' the response field and the error loaders differ.
            Dim xRolAutorizador As rhAFIP.RolAutorizadorSimpleType
            xRolAutorizador = New rhAFIP.RolAutorizadorSimpleType

            Select Case cRolAutorizador.Trim.ToUpper
                Case "0", "TIT"
                    xRolAutorizador = rhAFIP.RolAutorizadorSimpleType.TIT
                Case "1", "DEP"
                    xRolAutorizador = rhAFIP.RolAutorizadorSimpleType.DEP

            End Select

            Dim xEstadoAutorizador As rhAFIP.EstadoAutorizacionSimpleType
            xEstadoAutorizador = New rhAFIP.EstadoAutorizacionSimpleType

            Select Case cEstadoAutorizador.Trim.ToUpper
                Case "0", "PE", "PENDIENTE"
                    xEstadoAutorizador = rhAFIP.EstadoAutorizacionSimpleType.PE
                Case "1", "AU", "AUTORIZADO"
                    xEstadoAutorizador = rhAFIP.EstadoAutorizacionSimpleType.AU
                Case "2", "RC", "RECHAZADO", "NOACEPTADO"
                    xEstadoAutorizador = rhAFIP.EstadoAutorizacionSimpleType.RE
                Case "0", "PE", "PENDIENTE"
                    xEstadoAutorizador = rhAFIP.EstadoAutorizacionSimpleType.PE
            End Select

            Dim xautenticacion2 As New rhAFIP.AuthRequestType
            Dim rhrespuestaconsultarremitoemisor As rhAFIP.ConsultarRemitosReturnType

            rhrespuestaconsultarremitoemisor = Nothing

            Dim xFechaHastaFechaDesde As New rhAFIP.RangoFechasType

            Dim xvehiculo As New rhAFIP.VehiculoType

            Try
                If cDesde.Trim = "" Then
                    xFechaHastaFechaDesde.fechaDesde = Date.Now
                Else
                    xFechaHastaFechaDesde.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    xFechaHastaFechaDesde.fechaHasta = Date.Now
                Else
                    xFechaHastaFechaDesde.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If
            Catch exFechas As Exception
                bresultado = False
                strUltimoMensajeError = "la fecha debe ser en formato yyyyMMdd"
            End Try

            Try
                xautenticacion2.cuitRepresentada = cuit   'cuit
                xautenticacion2.token = rctoken 'rctoken
                xautenticacion2.sign = rcSign
            Catch exevaluar As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exevaluar.Message
                bresultado = False
            End Try

            If bresultado Then
                Try
                    Dim servicioF As New rhAFIP.RemHarinaService
                    ' Uses the production endpoint field.
                    servicioF.Url = rcDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        servicioF.Proxy = proxydatos()
                    End If

                    rhrespuestaconsultarremitoemisor = servicioF.consultarRemitosAutorizador(xautenticacion2, xRolAutorizador,
                                         xEstadoAutorizador,
                                         xFechaHastaFechaDesde,
                                         cCuitEmisor, bnrocuit, cnropagina, bnropagina)



                    If rhrespuestaconsultarremitoemisor Is Nothing Then
                        bresultado = False
                    Else


                        bresultado = True

                        ' The production response goes in the separate
                        ' xrhRealrespuestaconsultarremitoemisor field.
                        xrhRealrespuestaconsultarremitoemisor = rhrespuestaconsultarremitoemisor

                        'errores 

                        If rhrespuestaconsultarremitoemisor.arrayErrores IsNot Nothing Then

                            ' Uses the rhReal loaders, which take rhAFIP error types rather than
                            ' the test ones.
                            rhRealCargarErrores(rhrespuestaconsultarremitoemisor.arrayErrores, 0)

                        End If


                        If rhrespuestaconsultarremitoemisor.arrayErroresFormato IsNot Nothing Then

                            rhRealCargarErrores2(rhrespuestaconsultarremitoemisor.arrayErroresFormato, 2)

                        End If

                    End If
                Catch exFEC As Exception

                    strUltimoMensajeError = exFEC.Message
                    iUltimoNumeroError = 66
                    bresultado = False
                End Try
            End If
            ' Writes the same XML dump as the test branch, but uses the rhAFIP response type for
            ' the serializer.
            If ArchivoXMLRecibido <> "" Then
                Dim xmlserializer2 As XmlSerializer
                Try
                    xmlserializer2 = New XmlSerializer(GetType(rhAFIP.ConsultarRemitosReturnType))
                    Dim writer2 As StreamWriter
                    writer2 = New StreamWriter(ArchivoXMLRecibido)
                    xmlserializer2.Serialize(writer2, rhrespuestaconsultarremitoemisor)
                    writer2.Close()
                Catch exS As Exception
                    strArchivoXMLError = exS.Message
                End Try
            End If
        End If
        ' Returns the result of whichever branch ran. The detailed outcome stays in the class
        ' fields set above.
        Return bresultado
    End Function
#End Region
End Class
