' Queries current accounts through the FECredService consultarCtasCtes operation, using the test
' proxy classes when Modo is Test and the production ones otherwise. Both branches follow the same
' path: fill the authorization from cuit, fectoken and fecSign, turn the text arguments into the
' service's enums and date filter, call the service, keep the response in a field, and load any
' format errors. The response can then be written as XML to ArchivoXMLRecibido. Failures never
' reach the caller as exceptions from inside the Try blocks; they set strUltimoMensajeError,
' iUltimoNumeroError and a False return.
Imports WSAFIPFEC.FECTest
Imports WSAFIPFE.afipFEC
Imports System.IO
Imports System.Xml.Serialization
Imports WSAFIPFE.FacturaEmpresa
Imports WSAFIPFE.FacturaTienda
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Web.HttpContext


Partial Public Class Factura

#Region "FECredService consultarCtasCtes20"

    ' --------------------------------------------------------------------------------------'
    ' Definicion: consultarCtasCtes20
    ' --------------------------------------------------------------------------------------'
    Public Function fecconsultarCtasCtes20(ByVal crolcuitrepresentada As String, ByVal ccuitrepresentada As String,
                                           ByVal ccuitcontraparte As String, ByVal ctipofecha As String,
                                           ByVal cdesde As String, ByVal chasta As String, ByVal cestado As String,
                                           ByVal ctransferencia As String) As Boolean
        '-----------------------------------------------------'
        '          consultarCtasCtes20
        '------------------------------------------------------'
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bok As Boolean = True
        ' Resets the error-item count and both response fields, so a caller never sees data left
        ' over from an earlier query. Only the field for the branch that runs is filled again; the
        ' other stays Nothing.
        ifecErrorItemCantidad = 0
        xfecrespuestaconsultarCtasCtes = Nothing
        xfecRealrespuestaconsultarCtasCtes = Nothing

        Dim iNumeroPagina As Integer = 0 'pagina siguiente ? 0-n
        ' An empty strCuit becomes "0" so that the implicit String-to-Long conversion on the next
        ' line gets a number.
        If strCuit = "" Then strCuit = "0"
        Dim nlongCuit As Long = strCuit
        ' Stays False unless fecNroPagina is nonzero; it is then sent with the call as the flag
        ' paired with the page number.
        Dim bPaginaReserva As Boolean = False ' especificamos que se espera el siguiente lote de datos (si retorno = true)

        If Modo = modoFiscal.Test Then

            ' Code 55 marks a failure while filling the authorization, and code 66 marks one
            ' anywhere in building the request or calling the service, so callers can tell the two
            ' stages apart.
            Dim xfecAuth As New WSAFIPFEC.FECTest.AuthRequestType
            Try
                xfecAuth.cuitRepresentada = cuit
                xfecAuth.token = fectoken
                xfecAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bok = False
            End Try

            If bok = True Then
                Dim xrolcuitrepresentada As New WSAFIPFEC.FECTest.RolSimpleType
                Dim xfiltroFecha As New WSAFIPFEC.FECTest.FiltroFechaType
                Dim xestado As New WSAFIPFEC.FECTest.EstadoCtaCteSimpleType
                Dim xBuscarContraparte As Boolean = True
                Dim xBuscarEstado As Boolean = True
                Dim xccuitcontraparte As Long
                Dim xrespuesta As WSAFIPFEC.FECTest.ConsultarCtasCtesReturnType = Nothing
                Try
                    Dim Service As New WSAFIPFEC.FECTest.FECredService
                    Service.Url = fecDireccionServicioTestURL
                    ' The proxy is set only when a proxy user name exists; otherwise the service
                    ' object keeps its default proxy.
                    If ProxyUserName = "" Then
                    Else
                        Service.Proxy = Me.proxydatos
                    End If
                    ' Matching is case-insensitive because both sides are upper-cased, so "Emisor"
                    ' and "EMISOR" both pick emisor. Any other text is converted implicitly to the
                    ' enum, which works only for text that converts to its underlying number;
                    ' otherwise the conversion throws and the Catch below records code 66.
                    Select Case crolcuitrepresentada.ToUpper
                        Case "emisor".ToUpper
                            xrolcuitrepresentada = WSAFIPFEC.FECTest.RolSimpleType.emisor
                        Case "receptor".ToUpper
                            xrolcuitrepresentada = WSAFIPFEC.FECTest.RolSimpleType.receptor
                        Case Else
                            xrolcuitrepresentada = crolcuitrepresentada
                    End Select

                    ' An empty counterpart CUIT sends 0 with xBuscarContraparte False, so the
                    ' counterpart is flagged as not given. A non-numeric CUIT fails the Long
                    ' conversion and ends in code 66.
                    If ccuitcontraparte = "" Then
                        xBuscarContraparte = False
                        xccuitcontraparte = 0
                    Else
                        xccuitcontraparte = ccuitcontraparte
                    End If

                    If ccuitrepresentada = "" Then
                        ccuitrepresentada = "0"
                    End If
                    ' Unmatched state text, including an empty string, falls to Case Else. For
                    ' example, "xyz" sends Modificable with xBuscarEstado False, while "Rechazada"
                    ' upper-cases to RECHAZADA and sends rechazada with the flag left True.
                    Select Case cestado.ToUpper
                        Case "aceptada".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.aceptada
                        Case "canceladatotal".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.canceladaTotal
                        Case "InformadaAgDpto".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.informadaAgDpto
                        Case "Modificable".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.modificable
                        Case "rechazada".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.rechazada
                        Case Else
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.modificable
                            xBuscarEstado = False
                    End Select
                    ' Both "aceptada" and "acep" select the Acep date type. Any other text goes
                    ' through the same implicit enum conversion as the role and can throw in the
                    ' same way.
                    Select Case ctipofecha.ToUpper
                        Case "aceptada".ToUpper
                            xfiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Acep
                        Case "acep".ToUpper
                            xfiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Acep
                        Case "emision".ToUpper
                            xfiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Emision
                        Case "InfoAgDptoCltv".ToUpper
                            xfiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.InfoAgDptoCltv
                        Case "PuestaDispo".ToUpper
                            xfiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.PuestaDispo
                        Case "VenAcep".ToUpper
                            xfiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.VenAcep
                        Case "VenPago".ToUpper
                            xfiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.VenPago
                        Case Else
                            xfiltroFecha.tipo = ctipofecha
                    End Select

                    ' Both bounds must be exactly eight digits, year then month then day. Text
                    ' with separators or another length makes ParseExact throw a FormatException,
                    ' which the Catch turns into code 66 before any call is made.
                    xfiltroFecha.desde = System.DateTime.ParseExact(cdesde, "yyyyMMdd", Nothing)
                    xfiltroFecha.hasta = System.DateTime.ParseExact(chasta, "yyyyMMdd", Nothing)
                    If fecNroPagina <> 0 Then
                        bPaginaReserva = True
                    End If
                    ' Only "SCA" and "ADC" in any letter case select a transfer option. Anything
                    ' else assigns Nothing, which for an enum gives its default value, and clears
                    ' xbvalidaTransf so the option is flagged as not given.
                    Dim xbvalidaTransf As Boolean = True
                    Dim xtransferencia As New WSAFIPFEC.FECTest.OpcionTransferenciaSimpleType
                    Select Case ctransferencia.ToUpper
                        Case "SCA"
                            xtransferencia = WSAFIPFEC.FECTest.OpcionTransferenciaSimpleType.SCA
                        Case "ADC"
                            xtransferencia = WSAFIPFEC.FECTest.OpcionTransferenciaSimpleType.ADC
                        Case Else
                            xtransferencia = Nothing
                            xbvalidaTransf = False
                    End Select
                    ' Each Boolean argument follows the value it qualifies: contraparte, estado,
                    ' page number and transfer option. When the Boolean is False, the value beside
                    ' it is not meant to filter the query.
                    xrespuesta = Service.consultarCtasCtes(xfecAuth, xrolcuitrepresentada, xccuitcontraparte,
                                                           xBuscarContraparte, xfiltroFecha, xestado, xBuscarEstado,
                                                           fecNroPagina, bPaginaReserva, xtransferencia, xbvalidaTransf)
                    ' The response is stored before the Nothing check, so the field holds whatever
                    ' the service returned, even when the method then reports failure.
                    xfecrespuestaconsultarCtasCtes = xrespuesta

                    If xrespuesta Is Nothing Then
                        bok = False
                    Else
                        bok = True

                        ' Format errors are loaded through fecCargarErrores2, but bok stays True.
                        ' A True return therefore means a response arrived, not that it is free of
                        ' format errors, and callers must check the loaded errors.
                        If xrespuesta.arrayErroresFormato Is Nothing Then
                        Else
                            fecCargarErrores2(xrespuesta.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    ' The exception message is kept for the caller. No exception leaves this
                    ' block, so the return value and these two fields are the only signal of
                    ' failure.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bok = False
                End Try

                'CONTROL DE ADICIONAL AL XML ENVIADO y XML RECIBIDO
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    ' This export runs whether or not the service call succeeded. Its own failure
                    ' is recorded only in strArchivoXMLError and does not change bok.
                    Try
                        Dim xser As XmlSerializer
                        xser = New XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarCtasCtesReturnType))
                        ' StreamWriter opened on a path overwrites any existing file, so the file
                        ' holds only the latest response.
                        Using sw As New StreamWriter(ArchivoXMLRecibido)
                            xser.Serialize(sw, xrespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            ' The production branch mirrors the test branch step by step with the WSAFIPFE.afipFEC
            ' types, whose enum members are capitalized differently, and it writes into the
            ' production response field.
            Dim xfecAuth As New WSAFIPFE.afipFEC.AuthRequestType
            Try
                xfecAuth.cuitRepresentada = cuit
                xfecAuth.token = fectoken
                xfecAuth.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bok = False
            End Try

            If bok = True Then
                Dim xrolcuitrepresentada As New WSAFIPFE.afipFEC.RolSimpleType
                Dim xfiltroFecha As New WSAFIPFE.afipFEC.FiltroFechaType
                Dim xestado As New WSAFIPFE.afipFEC.EstadoCtaCteSimpleType
                Dim xBuscarContraparte As Boolean = True
                Dim xBuscarEstado As Boolean = True
                Dim xccuitcontraparte As Long
                Dim xrespuesta As WSAFIPFE.afipFEC.ConsultarCtasCtesReturnType = Nothing
                Try
                    Dim Service As New WSAFIPFE.afipFEC.FECredService
                    ' The production branch uses fecDireccionServicioURL, while the test branch
                    ' uses fecDireccionServicioTestURL.
                    Service.Url = fecDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        Service.Proxy = Me.proxydatos
                    End If
                    Select Case crolcuitrepresentada.ToUpper
                        Case "emisor".ToUpper
                            xrolcuitrepresentada = WSAFIPFE.afipFEC.RolSimpleType.Emisor
                        Case "receptor".ToUpper
                            xrolcuitrepresentada = WSAFIPFE.afipFEC.RolSimpleType.Receptor
                        Case Else
                            xrolcuitrepresentada = crolcuitrepresentada
                    End Select

                    ' Same counterpart rule as in the test branch: empty text sends 0 with the
                    ' search flag off.
                    If ccuitcontraparte = "" Then
                        xBuscarContraparte = False
                        xccuitcontraparte = 0
                    Else
                        xccuitcontraparte = ccuitcontraparte
                    End If

                    If ccuitrepresentada = "" Then
                        ccuitrepresentada = "0"
                    End If
                    Select Case cestado.ToUpper
                        Case "aceptada".ToUpper
                            xestado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.Aceptada
                        Case "canceladatotal".ToUpper
                            xestado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.CanceladaTotal
                        Case "InformadaAgDpto".ToUpper
                            xestado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.InformadaAgDpto
                        Case "Modificable".ToUpper
                            xestado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.Modificable
                        Case "rechazada".ToUpper
                            xestado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.Rechazada
                        Case Else
                            xestado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.Modificable
                            xBuscarEstado = False
                    End Select
                    Select Case ctipofecha.ToUpper
                        Case "aceptada".ToUpper
                            xfiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.Acep
                        Case "acep".ToUpper
                            xfiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.Acep
                        Case "emision".ToUpper
                            xfiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.Emision
                        Case "InfoAgDptoCltv".ToUpper
                            xfiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.InfoAgDptoCltv
                        Case "PuestaDispo".ToUpper
                            xfiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.PuestaDispo
                        Case "VenAcep".ToUpper
                            xfiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.VenAcep
                        Case "VenPago".ToUpper
                            xfiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.VenPago
                        Case Else
                            xfiltroFecha.tipo = ctipofecha
                    End Select

                    ' The same eight-digit date format applies here; any mismatch ends in code 66.
                    xfiltroFecha.desde = System.DateTime.ParseExact(cdesde, "yyyyMMdd", Nothing)
                    xfiltroFecha.hasta = System.DateTime.ParseExact(chasta, "yyyyMMdd", Nothing)
                    ' fecNroPagina is read from the object, not from the arguments, so it must be
                    ' set before the call to fetch a later page.
                    If fecNroPagina <> 0 Then
                        bPaginaReserva = True
                    End If

                    Dim xbvalidaTransf As Boolean = True
                    Dim xtransferencia As New WSAFIPFE.afipFEC.OpcionTransferenciaSimpleType
                    Select Case ctransferencia.ToUpper
                        Case "SCA"
                            xtransferencia = WSAFIPFE.afipFEC.OpcionTransferenciaSimpleType.SCA
                        Case "ADC"
                            xtransferencia = WSAFIPFE.afipFEC.OpcionTransferenciaSimpleType.ADC
                        Case Else
                            xtransferencia = Nothing
                            xbvalidaTransf = False
                    End Select
                    xrespuesta = Service.consultarCtasCtes(xfecAuth, xrolcuitrepresentada, xccuitcontraparte,
                                                           xBuscarContraparte, xfiltroFecha, xestado, xBuscarEstado,
                                                           fecNroPagina, bPaginaReserva, xtransferencia, xbvalidaTransf)
                    ' Only xfecRealrespuestaconsultarCtasCtes is filled on this path, so callers
                    ' must read the field that matches Modo.
                    xfecRealrespuestaconsultarCtasCtes = xrespuesta

                    If xrespuesta Is Nothing Then
                        bok = False
                    Else
                        bok = True

                        If xrespuesta.arrayErroresFormato Is Nothing Then
                        Else
                            ' Production format errors go through fecRealCargarErrores2, the
                            ' counterpart of fecCargarErrores2 for the production response type.
                            fecRealCargarErrores2(xrespuesta.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bok = False
                End Try

                'CONTROL DE ADICIONAL AL XML ENVIADO y XML RECIBIDO
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xser As XmlSerializer
                        xser = New XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarCtasCtesReturnType))
                        ' The serializer is built for the production return type, so the saved XML
                        ' follows that type's layout.
                        Using sw As New StreamWriter(ArchivoXMLRecibido)
                            xser.Serialize(sw, xrespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        ' True only when the authorization was filled, the request was built, and the service
        ' returned a non-Nothing response. Errors from writing the XML file never affect this
        ' result.
        Return bok

    End Function

#End Region

End Class
