' Runs the consultarCtasCtes query of the electronic credit invoice web service, using the test
' proxy or the production proxy depending on Modo. Text arguments are turned into the proxy's
' enum, numeric and date types. The call then goes out with the token and sign already held by the
' class. The raw response is kept in a field for the caller, and any format errors in it go to an
' error loader. Failures never escape as exceptions: they end up in strUltimoMensajeError and
' iUltimoNumeroError. The response can also be written to an XML file.
#Region "Option/Imports"
Imports System.Runtime.InteropServices
Imports System.EventArgs
Imports System.Xml.Serialization
Imports System.IO


Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Imports WSAFIPFEC
#End Region

Partial Public Class Factura

#Region "Facturas Electronicas de Credito de Argentina"


    ''' <summary>
    ''' Returns True only when the service returned a non-null response, and False for an auth,
    ''' conversion or call failure or a null reply. Role and state match case-insensitively on names
    ''' and otherwise go through CInt. Date type does the same. Dates must be exact yyyyMMdd text.
    ''' </summary>
    Public Function fecconsultarCtasCtes2(ByVal crolcuitrepresentada As String, ByVal ccuitrepresentada As String, ByVal ccuitcontraparte As String, ByVal ctipofecha As String, ByVal cdesde As String, ByVal chasta As String, ByVal cestado As String) As Boolean
        ' Clears the last error and both stored responses first. After the call, at most one of
        ' the two response fields is set, and only the one for the branch that ran.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim fecexito As Boolean = True
        ifecErrorItemCantidad = 0
        xfecrespuestaconsultarCtasCtes = Nothing
        xfecRealrespuestaconsultarCtasCtes = Nothing

        Dim vcuit As Long

        Dim vcuitrepresentada As Long

        Dim papellido_c As Int32 = 0
        ' An empty CUIT is replaced by "0" because CLng("") throws, and this line sits outside any
        ' Try.
        If strCuit = "" Then strCuit = "0"
        vcuit = CLng(strCuit)

        Dim vlinkcuit As Boolean = False

        ' The two branches run the same steps against different generated proxy types. Test uses
        ' fecDireccionServicioTestURL and xfecrespuestaconsultarCtasCtes. Production uses
        ' fecDireccionServicioURL and xfecRealrespuestaconsultarCtasCtes. A change to one branch
        ' normally needs the same change in the other.
        If Modo = modoFiscal.Test Then

            Dim vauth As WSAFIPFEC.FECTest.AuthRequestType
            vauth = New WSAFIPFEC.FECTest.AuthRequestType()
            ' A non-numeric cuit makes CLng throw, which sets error 55 and skips the service call
            ' completely.
            Try
                vauth.cuitRepresentada = CLng(cuit)
                vauth.token = fectoken
                vauth.sign = fecSign

            Catch ex As Exception
                ' Tratamiento de la excepcion.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecexito = False
            End Try

            If fecexito Then
                Dim xrolcuitrepresentada As WSAFIPFEC.FECTest.RolSimpleType
                Dim xfiltrofecha As New WSAFIPFEC.FECTest.FiltroFechaType
                Dim xestado As WSAFIPFEC.FECTest.EstadoCtaCteSimpleType

                ' These two flags start True and are passed to the call right after the values
                ' they accompany. Each drops to False when its input is missing or not recognized.
                Dim nuevoformatoconsultarctasctes As Boolean = True : Dim sinparametrosextra As Boolean = True

                Dim vrespuestafe As WSAFIPFEC.FECTest.ConsultarCtasCtesReturnType = Nothing

                Dim xcuitcontraparte As Long
                Try

                    Dim fec_Wrapper As WSAFIPFEC.FECTest.FECredService
                    fec_Wrapper = New WSAFIPFEC.FECTest.FECredService()

                    fec_Wrapper.Url = fecDireccionServicioTestURL

                    ' A proxy is set only when a proxy user name is configured. Otherwise the
                    ' wrapper keeps its default.
                    If ProxyUserName = "" Then

                    Else

                        fec_Wrapper.Proxy = proxydatos()

                    End If

                    ' Matching uppercases both sides, so "Emisor", "EMISOR" and "emisor" all map
                    ' to Emisor. Any other text is read as the numeric enum value, so "1" gives
                    ' value 1, while text like "x" throws and is caught as error 66.
                    Select Case crolcuitrepresentada.ToUpper
                        Case "emisor".ToUpper
                            xrolcuitrepresentada = WSAFIPFEC.FECTest.RolSimpleType.Emisor
                        Case "receptor".ToUpper
                            xrolcuitrepresentada = WSAFIPFEC.FECTest.RolSimpleType.Receptor
                        Case Else
                            xrolcuitrepresentada = CInt(crolcuitrepresentada)
                    End Select

                    ' An empty counterpart sends 0 and clears sinparametrosextra. Non-numeric text
                    ' throws and ends as error 66.
                    If ccuitcontraparte = "" Then
                        sinparametrosextra = False : xcuitcontraparte = 0
                    Else
                        xcuitcontraparte = CLng(ccuitcontraparte)
                    End If

                    If ccuitrepresentada = "" Then ccuitrepresentada = "0"


                    ' An unrecognized or empty state still needs some enum value, so Modificable
                    ' is sent as a placeholder. In that case nuevoformatoconsultarctasctes is set
                    ' False beside it.
                    Select Case cestado.ToUpper
                        Case "aceptada".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Aceptada
                        Case "canceladatotal".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.CanceladaTotal
                        Case "InformadaAgDpto".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.InformadaAgDpto
                        Case "Modificable".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Modificable
                        Case "rechazada".ToUpper
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Rechazada
                        Case Else
                            xestado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Modificable
                            nuevoformatoconsultarctasctes = False
                    End Select

                    ' "aceptada" and "acep" both select Acep. Any other text is cast from its
                    ' integer value, so "2" becomes value 2 and non-numeric text fails as error
                    ' 66.
                    Select Case ctipofecha.ToUpper
                        Case "aceptada".ToUpper, "acep".ToUpper
                            xfiltrofecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Acep
                        Case "emision".ToUpper
                            xfiltrofecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Emision
                        Case "InfoAgDptoCltv".ToUpper
                            xfiltrofecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.InfoAgDptoCltv
                        Case "PuestaDispo".ToUpper
                            xfiltrofecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.PuestaDispo
                        Case "VenAcep".ToUpper
                            xfiltrofecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.VenAcep
                        Case "VenPago".ToUpper
                            xfiltrofecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.VenPago
                        Case Else
                            xfiltrofecha.tipo = CType(CInt(ctipofecha), WSAFIPFEC.FECTest.TipoFechaSimpleType)
                    End Select

                    ' ParseExact needs exactly four year digits, then two month and two day
                    ' digits. Any other shape throws FormatException, which ends as error 66.
                    ' Passing Nothing as provider means the current culture is used.
                    xfiltrofecha.desde = Date.ParseExact(cdesde, "yyyyMMdd", Nothing)
                    xfiltrofecha.hasta = Date.ParseExact(chasta, "yyyyMMdd", Nothing)

                    ' vlinkcuit is sent as True only when a page other than 0 is requested. CShort
                    ' throws for a page above 32767, ending as error 66.
                    If fecNroPagina <> 0 Then vlinkcuit = True

                    ' The transfer option SCA and the final False are fixed for every call. Only
                    ' the filters above vary.
                    vrespuestafe = fec_Wrapper.consultarCtasCtes(vauth, xrolcuitrepresentada, xcuitcontraparte, sinparametrosextra, _
                                xfiltrofecha, xestado, nuevoformatoconsultarctasctes, _
                                CShort(fecNroPagina), vlinkcuit, _
                                WSAFIPFEC.FECTest.OpcionTransferenciaSimpleType.SCA, False)

                    ' The response is stored before the null check, so callers can read whatever
                    ' came back.
                    xfecrespuestaconsultarCtasCtes = vrespuestafe

                    If vrespuestafe Is Nothing Then
                        fecexito = False

                    Else
                        fecexito = True

                        ' Success stays True even when format errors are present. A True result
                        ' alone therefore does not mean the query had no errors. The loader
                        ' receives the array and 0.
                        If vrespuestafe.arrayErroresFormato IsNot Nothing Then
                            fecCargarErrores2(vrespuestafe.arrayErroresFormato, 0)
                        End If

                    End If


                Catch ex As Exception
                    ' Error 66 covers every failure from building the wrapper through the call
                    ' itself, including conversion errors in the Select blocks.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    fecexito = False
                End Try


                ' The XML dump runs whenever a file name is set, even after a failed call.
                ' StreamWriter replaces any existing file. Write errors only set
                ' strArchivoXMLError and never change the returned result.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim xml_serializer_writer As XmlSerializer
                        Dim xml_serial_writer As StreamWriter
                        xml_serializer_writer = New XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarCtasCtesReturnType))
                        xml_serial_writer = New StreamWriter(ArchivoXMLRecibido)
                        ' Using closes the writer after serializing, so the file is flushed and
                        ' released before the method returns.
                        Using xml_serial_writer
                            xml_serializer_writer.Serialize(xml_serial_writer, vrespuestafe)
                        End Using

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        Else
            '=================================================================================================================================================================================

            Dim vauth As WSAFIPFE.afipFEC.AuthRequestType
            ' Production branch: the token and sign come from the same fields as in test, and a
            ' bad cuit again gives error 55.
            vauth = New WSAFIPFE.afipFEC.AuthRequestType()
            Try
                vauth.cuitRepresentada = CLng(cuit)
                vauth.token = fectoken
                vauth.sign = fecSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecexito = False
            End Try

            If fecexito Then
                Dim xrolcuitrepresentada As WSAFIPFE.afipFEC.RolSimpleType
                Dim xfiltrofecha As New WSAFIPFE.afipFEC.FiltroFechaType
                Dim xestado As WSAFIPFE.afipFEC.EstadoCtaCteSimpleType

                Dim nuevoformatoconsultarctasctes As Boolean = True : Dim sinparametrosextra As Boolean = True

                Dim vrespuestafe As WSAFIPFE.afipFEC.ConsultarCtasCtesReturnType = Nothing

                Dim xcuitcontraparte As Long
                Try

                    Dim fec_Wrapper As WSAFIPFE.afipFEC.FECredService
                    fec_Wrapper = New WSAFIPFE.afipFEC.FECredService()

                    ' The production URL comes from fecDireccionServicioURL, and the proxy rule is
                    ' the same as in the test branch.
                    fec_Wrapper.Url = fecDireccionServicioURL

                    If ProxyUserName = "" Then

                    Else

                        fec_Wrapper.Proxy = proxydatos()

                    End If

                    ' Role, counterpart, state and date-type conversions follow the test branch
                    ' exactly, but target the production proxy's types.
                    Select Case crolcuitrepresentada.ToUpper
                        Case "emisor".ToUpper
                            xrolcuitrepresentada = WSAFIPFE.afipFEC.RolSimpleType.Emisor
                        Case "receptor".ToUpper
                            xrolcuitrepresentada = WSAFIPFE.afipFEC.RolSimpleType.Receptor
                        Case Else
                            xrolcuitrepresentada = CInt(crolcuitrepresentada)
                    End Select

                    If ccuitcontraparte = "" Then
                        sinparametrosextra = False : xcuitcontraparte = 0
                    Else
                        xcuitcontraparte = CLng(ccuitcontraparte)
                    End If

                    If ccuitrepresentada = "" Then ccuitrepresentada = "0"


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
                            nuevoformatoconsultarctasctes = False
                    End Select

                    Select Case ctipofecha.ToUpper
                        Case "aceptada".ToUpper, "acep".ToUpper
                            xfiltrofecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.Acep
                        Case "emision".ToUpper
                            xfiltrofecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.Emision
                        Case "InfoAgDptoCltv".ToUpper
                            xfiltrofecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.InfoAgDptoCltv
                        Case "PuestaDispo".ToUpper
                            xfiltrofecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.PuestaDispo
                        Case "VenAcep".ToUpper
                            xfiltrofecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.VenAcep
                        Case "VenPago".ToUpper
                            xfiltrofecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.VenPago
                        Case Else
                            xfiltrofecha.tipo = CType(CInt(ctipofecha), WSAFIPFE.afipFEC.TipoFechaSimpleType)
                    End Select

                    ' Same exact yyyyMMdd requirement as in test. A malformed date ends as error
                    ' 66.
                    xfiltrofecha.desde = Date.ParseExact(cdesde, "yyyyMMdd", Nothing)
                    xfiltrofecha.hasta = Date.ParseExact(chasta, "yyyyMMdd", Nothing)

                    If fecNroPagina <> 0 Then vlinkcuit = True

                    ' The page and vlinkcuit rule, the SCA option and the fixed False all match
                    ' the test call.
                    vrespuestafe = fec_Wrapper.consultarCtasCtes(vauth, xrolcuitrepresentada, xcuitcontraparte, sinparametrosextra, _
                                xfiltrofecha, xestado, nuevoformatoconsultarctasctes, _
                                CShort(fecNroPagina), vlinkcuit, _
                                WSAFIPFE.afipFEC.OpcionTransferenciaSimpleType.SCA, False)


                    ' The production response goes to its own field, separate from the test one,
                    ' so callers must read the field for the current Modo.
                    xfecRealrespuestaconsultarCtasCtes = vrespuestafe

                    If vrespuestafe Is Nothing Then
                        fecexito = False

                    Else
                        fecexito = True

                        If vrespuestafe.arrayErroresFormato IsNot Nothing Then
                            ' Production format errors go through fecRealCargarErrores2, and the
                            ' result still stays True.
                            fecRealCargarErrores2(vrespuestafe.arrayErroresFormato, 0)
                        End If

                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    fecexito = False
                End Try


                ' The dump uses the production response type for serialization. A failure here
                ' again only sets strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim xml_serializer_writer As XmlSerializer
                        Dim xml_serial_writer As StreamWriter
                        xml_serializer_writer = New XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarCtasCtesReturnType))
                        xml_serial_writer = New StreamWriter(ArchivoXMLRecibido)
                        Using xml_serial_writer
                            xml_serializer_writer.Serialize(xml_serial_writer, vrespuestafe)
                        End Using

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If


            End If

        End If


        ' fecexito is False after an auth failure, any exception before or during the call, or a
        ' null response, and True otherwise.
        Return fecexito

    End Function


#End Region

End Class
