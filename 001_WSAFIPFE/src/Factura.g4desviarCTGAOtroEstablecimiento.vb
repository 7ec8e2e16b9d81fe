' Sends two CTG operations to a SOAP web service for the Factura class: diverting a carta de porte
' to another establishment, and confirming a CTG definitively. Each routine first clears the
' shared response and error fields, then picks the test or production client classes by Modo. It
' builds the auth header from gtoken and gsign, can dump the request and response XML to files,
' calls the service, and copies the returned data and error list into the class-wide g1 response
' fields. Callers read the outcome through the Boolean result plus strUltimoMensajeError,
' iUltimoNumeroError and ag1RespuestaCTGErrores, which the next call overwrites. The confirmation
' entry point hands off to other routines when g1Version is 1 or 4.
Imports System.Xml
Imports System.Web.Services.Protocols
Imports WSAFIPFEC
Partial Public Class Factura

#Region "Variables privadas"

#End Region

#Region "Variables Globales"

#End Region
#Region "Variables globales para el manejo de la funcionalidad de validar y preparar CTGs"

#Region "Respuesta de validacion y preparacion de la Carta de Porte para el CTG"

#End Region

#End Region

#Region "Funciones para el manejo de CTGs Recibidos"

#End Region

#Region "Errores"

#End Region

#Region "propiedades Publicas"




#End Region

    ''' <summary>
    ''' (Ver requisitos del método) 
    ''' (Ver herramientas para un fácil desarrollo: Proyecto Web "TestWSAFIPFE" ) 
    ''' Procedimiento para desviar una CPE al alguno de los establecimientos
    ''' Nota: Tener en cuenta que este método sólo podrá invocado en tanto la CPE
    ''' se encuentre en estado preparado o en el caso
    ''' de que no tuviera CTG (destino inmediato) se encuentre en estado autorizado.
    '''</summary>
    '''<param name="strCUITReprentado">CUIT del representado (emisor de CTG), usuario informado en la presentación
    ''' o representado de la persona en cuyo nombre se está actuando.(OBLIGATORIO)</param>
    '''<param name="strCartaPorte">Número de carta de porte</param>
    '''<param name="strCTG">Número de autorización del CTG</param>
    '''<param name="nCodigoLocalidad">Código de la localidad de destino</param>
    '''<param name="strCodigoEstablecimiento">Código único que identifica cada establecimiento al cual se desvía la CPE. Dato Obligatorio</param>
    '''<param name="nKmARecorrer">Cantidad de kilómetros a recorrer. (opcional)</param>
    Public Function g4desviarCTGAOtroEstablecimiento(ByVal strCUITReprentado As String, ByVal strCartaPorte As String, ByVal strCTG As String, ByVal nCodigoLocalidad As Integer, ByVal strCodigoEstablecimiento As String, ByVal nKmARecorrer As Integer, cturno As String) As Boolean


        ' The result starts True and each failing stage sets it to False; the service call only
        ' runs while it is still True after the auth header is built.
        Dim blnRet As Boolean = True

        ' Clear every shared response field first so nothing from an earlier call leaks into this
        ' one; ReDim to (0) leaves one-element arrays, not empty ones, so callers must go by the
        ' item counts rather than the array lengths.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Modo selects the test or production proxy classes; the two branches differ only in the
        ' generated types and the URL, so a change in one must be repeated in the other.
        If Modo = modoFiscal.Test Then

            Dim oAuth As New WSAFIPFEC.G4Test.authType

            ' Filling the auth header is wrapped so that a failure there is reported as error 55
            ' and the web service is never contacted.
            Try
                oAuth.cuitRepresentado = strCUITReprentado
                oAuth.token = gtoken
                oAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRet = False
            End Try

            ' Runs only if the auth header was built without an exception.
            If blnRet Then

                Try
                    Dim oDesviarRequest As New WSAFIPFEC.G4Test.desviarCTGAOtroEstablecimientoRequestType
                    Dim oDatosDesviarCTG As New WSAFIPFEC.G4Test.datosDesviarCTGType

                    Dim service As New WSAFIPFEC.G4Test.CTGService_v40
                    ' The endpoint comes from a class setting rather than the generated default,
                    ' so the same client type can be pointed at another address.
                    service.Url = g4DireccionServicioTestURL
                    ' With no proxy user name configured, the client keeps its default proxy;
                    ' otherwise proxydatos() supplies one.
                    If ProxyUserName = "" Then

                    Else
                        service.Proxy = proxydatos()
                    End If

                    oDesviarRequest.auth = oAuth

                    ' The establishment code goes on the request itself, while the remaining
                    ' diversion data goes in the nested datosDesviarCTG object.
                    oDesviarRequest.establecimiento = strCodigoEstablecimiento
                    oDatosDesviarCTG.codigoLocalidadDestino = nCodigoLocalidad
                    oDatosDesviarCTG.cartaPorte = strCartaPorte
                    oDatosDesviarCTG.ctg = strCTG
                    ' nKmARecorrer is an Integer, so a caller with no distance still has to pass a
                    ' number, which is sent as is.
                    oDatosDesviarCTG.kmARecorrer = nKmARecorrer
                    ' cturno is copied unchanged into the turno field.
                    oDatosDesviarCTG.turno = cturno

                    oDesviarRequest.datosDesviarCTG = oDatosDesviarCTG

                    ' The request is written to ArchivoXMLEnviado before the call, so the file
                    ' exists even when the call itself throws; a write or serialization error only
                    ' goes to strArchivoXMLError and does not fail the operation.
                    If Not ArchivoXMLEnviado = "" Then
                        Dim archXMLEnviado As System.IO.StreamWriter
                        Try
                            Dim xsEnviado As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.G4Test.desviarCTGAOtroEstablecimientoRequestType))
                            archXMLEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xsEnviado.Serialize(archXMLEnviado, oDesviarRequest)   'Serializamos silencio
                            archXMLEnviado.Close()                        'Cerramos el archivo en donde se guardó el XML de Envio.
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim oRet As WSAFIPFEC.G4Test.operacionCTGReturnType

                    ' Any SoapException or other exception raised here is caught by the handlers
                    ' at the end of this Try block.
                    oRet = service.desviarCTGAOtroEstablecimiento(oDesviarRequest)
                    ' A null reply counts as a failure with code 101 and the text "sin respuesta",
                    ' and nothing is copied into the response fields.
                    If oRet Is Nothing Then
                        blnRet = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        ' The reply is written to ArchivoXMLRecibido only when one came back; as
                        ' with the request, a failure here is recorded in strArchivoXMLError and
                        ' ignored otherwise.
                        If Not ArchivoXMLRecibido = "" Then
                            Dim archXMLRecibido As System.IO.StreamWriter
                            Try
                                Dim xsRecibido As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.G4Test.operacionCTGReturnType))
                                archXMLRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xsRecibido.Serialize(archXMLRecibido, oRet)
                                archXMLRecibido.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' A reply without datosResponse makes the result False, but the error list
                        ' below is still copied so the caller can see why.
                        If oRet.datosResponse Is Nothing Then
                            blnRet = False
                        Else
                            ' The carta de porte, CTG and operation code from the reply become the
                            ' shared g1 response values; only fechaHora is set here, while the
                            ' emission and validity dates stay empty from the reset.
                            g1lRespuestaCTGCartaPorte = oRet.datosResponse.cartaPorte.ToString
                            g1lRespuestaCTG = oRet.datosResponse.ctg.ToString
                            g1lRespuestaCTGCodigoOperacion = oRet.datosResponse.codigoOperacion.ToString
                            g1strRespuestaCTGFecha = oRet.datosResponse.fechaHora
                        End If
                        ' When arrayErrores is Nothing the count stays 0 from the reset. For
                        ' example, 3 returned errors give a count of 3, so the array is resized to
                        ' (2), giving indices 0 to 2, and the loop copies all three.
                        If oRet.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRet.arrayErrores.Length
                        ' Skipped when the count is 0, leaving the one-element array from the
                        ' reset.
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ' Only descripcion is filled; each entry receives the service's
                                ' error string as returned.
                                ag1RespuestaCTGErrores(i).descripcion = oRet.arrayErrores(i)
                            Next
                        End If

                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault puts its message in both gstrErrorMensaje and
                    ' strUltimoMensajeError and its fault code in gstrErrorCodigo;
                    ' iUltimoNumeroError stays 0 from the reset, which sets this case apart from
                    ' the others.
                    blnRet = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Any other exception, such as a network failure or a missing field in the
                    ' reply, is reported as error 7 with its message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnRet = False
                End Try
            End If
        Else
            ' The production branch matches the test branch step by step, using the g4AFIP classes
            ' and g4DireccionServicioURL.
            Dim oAuth As New g4AFIP.authType

            ' As in the test branch, a failure while filling the auth header gives error 55 and
            ' skips the call.
            Try
                oAuth.cuitRepresentado = strCUITReprentado
                oAuth.token = gtoken
                oAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRet = False
            End Try

            If blnRet Then
                Try
                    Dim oDesviarRequest As New g4AFIP.desviarCTGAOtroEstablecimientoRequestType
                    Dim oDatosDesviarCTG As New g4AFIP.datosDesviarCTGType

                    Dim service As New g4AFIP.CTGService_v40
                    ' Production endpoint; ProxyUserName decides the proxy exactly as in the test
                    ' branch.
                    service.Url = g4DireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        service.Proxy = proxydatos()
                    End If

                    oDesviarRequest.auth = oAuth
                    oDesviarRequest.establecimiento = strCodigoEstablecimiento
                    oDatosDesviarCTG.codigoLocalidadDestino = nCodigoLocalidad
                    oDatosDesviarCTG.cartaPorte = strCartaPorte
                    oDatosDesviarCTG.ctg = strCTG
                    oDatosDesviarCTG.kmARecorrer = nKmARecorrer
                    oDatosDesviarCTG.turno = cturno

                    oDesviarRequest.datosDesviarCTG = oDatosDesviarCTG

                    ' Same optional request dump as the test branch, with the production request
                    ' type given to the serializer.
                    If Not ArchivoXMLEnviado = "" Then
                        Dim archXMLEnviado As System.IO.StreamWriter
                        Try
                            Dim xsEnviado As New System.Xml.Serialization.XmlSerializer(GetType(g4AFIP.desviarCTGAOtroEstablecimientoRequestType))
                            archXMLEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xsEnviado.Serialize(archXMLEnviado, oDesviarRequest)   'Serializamos silencio
                            archXMLEnviado.Close()                        'Cerramos el archivo en donde se guardó el XML de Envio.
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim oRet As g4AFIP.operacionCTGReturnType

                    ' Production call; the reply is handled exactly as in the test branch.
                    oRet = service.desviarCTGAOtroEstablecimiento(oDesviarRequest)
                    If oRet Is Nothing Then
                        blnRet = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        If Not ArchivoXMLRecibido = "" Then
                            Dim archXMLRecibido As System.IO.StreamWriter
                            Try
                                Dim xsRecibido As New System.Xml.Serialization.XmlSerializer(GetType(g4AFIP.operacionCTGReturnType))
                                archXMLRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xsRecibido.Serialize(archXMLRecibido, oRet)
                                archXMLRecibido.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        If oRet.datosResponse Is Nothing Then
                            blnRet = False
                        Else
                            g1lRespuestaCTGCartaPorte = oRet.datosResponse.cartaPorte.ToString
                            g1lRespuestaCTG = oRet.datosResponse.ctg.ToString
                            g1lRespuestaCTGCodigoOperacion = oRet.datosResponse.codigoOperacion.ToString
                            g1strRespuestaCTGFecha = oRet.datosResponse.fechaHora
                        End If
                        ' Same error copy as above: a count of 0 leaves the array from the reset,
                        ' and otherwise one entry is made per returned string.
                        If oRet.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRet.arrayErrores.Length
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRet.arrayErrores(i)
                            Next
                        End If
                    End If
                Catch ex As System.Web.Services.Protocols.SoapException
                    ' SOAP fault handling matches the test branch and leaves iUltimoNumeroError at
                    ' 0.
                    blnRet = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnRet = False
                End Try
            End If
        End If


        ' g1ccNoEspecificar is cleared on every path out of this function, whether or not it
        ' succeeded.
        g1ccNoEspecificar = Nothing

        ' True only if the auth header was built, a reply arrived, and it carried datosResponse; a
        ' non-empty error list alone does not make it False.
        Return blnRet

    End Function
    ''' <summary>
    ''' Declared without an As clause, so it returns Object holding the Boolean from
    ''' g1ConfirmarCTGDefinitivamente; it adds nothing else.
    ''' </summary>
    Public Function g1ConfirmarDefinitivo(ByVal strCUITRepresentado As String, ByVal strCartaPorte As String, ByVal strCTG As String)
        Return g1ConfirmarCTGDefinitivamente(strCUITRepresentado, strCartaPorte, strCTG)
    End Function
    ''' <summary>
    ''' Confirms a CTG definitively. For versions 1 and 4 it hands off to other routines; for any
    ''' other g1Version it calls the v11 service itself, following the same reset, auth, dump, call
    ''' and copy steps as the diversion above.
    ''' </summary>
    Public Function g1ConfirmarCTGDefinitivamente(ByVal strCUITRepresentado As String, ByVal strCartaPorte As String, ByVal strCTG As String) As Boolean

        ' g1Version 1 goes to g2ConfirmarCTGDefinitivamente and 4 to
        ' g4ConfirmarCTGDefinitivamente, both given g1CTGCodigoCosecha and two empty strings; they
        ' return at once, so the reset below and the clearing of g1ccNoEspecificar at the end
        ' happen here only for other versions.
        If g1Version = 1 Then
            Return g2ConfirmarCTGDefinitivamente(strCUITRepresentado, strCartaPorte, strCTG, g1CTGCodigoCosecha, "", "")
        End If
        If g1Version = 4 Then
            Return g4ConfirmarCTGDefinitivamente(strCUITRepresentado, strCartaPorte, strCTG, g1CTGCodigoCosecha, "", "")
        End If

        ' Reached only when g1Version is neither 1 nor 4.
        Dim blnRet As Boolean = True

        ' Same reset as in the diversion, so a failed confirmation never shows data from an
        ' earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test or production chosen by Modo, with the g1AFIPTest or g1AFIP classes and the v11
        ' service.
        If Modo = modoFiscal.Test Then

            Dim oAuth As New g1AFIPTest.authType

            ' An exception while filling the auth header gives error 55 and skips the call.
            Try
                oAuth.cuitRepresentado = strCUITRepresentado
                oAuth.token = gtoken
                oAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRet = False
            End Try

            If blnRet Then

                Try
                    ' The confirmation request carries only the carta de porte and CTG numbers
                    ' inside datosConfirmarDefinitivo, next to the auth header.
                    Dim dcprequest As New g1AFIPTest.confirmarDefinitivoRequestType
                    Dim dcp As New g1AFIPTest.datosCTGType

                    Dim service As New g1AFIPTest.CTGService_v11
                    service.Url = g1DireccionServicioTestURL
                    ' Same proxy rule as above: no proxy user name keeps the default.
                    If ProxyUserName = "" Then

                    Else
                        service.Proxy = proxydatos()
                    End If
                    dcprequest.auth = oAuth

                    dcp.cartaPorte = strCartaPorte
                    dcp.ctg = strCTG

                    dcprequest.datosConfirmarDefinitivo = dcp

                    ' Optional request dump before the call; a write error is only recorded in
                    ' strArchivoXMLError.
                    If Not ArchivoXMLEnviado = "" Then
                        Dim archXMLEnviado As System.IO.StreamWriter
                        Try
                            Dim xsEnviado As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIPTest.confirmarDefinitivoRequestType))
                            archXMLEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xsEnviado.Serialize(archXMLEnviado, dcprequest)   'Serializamos silencio
                            archXMLEnviado.Close()                        'Cerramos el archivo en donde se guardó el XML de Envio.
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim oRet As g1AFIPTest.operacionCTGReturnType

                    ' Any exception raised by the confirmation call is handled at the end of this
                    ' Try block.
                    oRet = service.confirmarDefinitivo(dcprequest)
                    ' A null reply gives code 101 and "sin respuesta".
                    If oRet Is Nothing Then
                        blnRet = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        If Not ArchivoXMLRecibido = "" Then
                            Dim archXMLRecibido As System.IO.StreamWriter
                            Try
                                Dim xsRecibido As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIPTest.operacionCTGReturnType))
                                archXMLRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xsRecibido.Serialize(archXMLRecibido, oRet)
                                archXMLRecibido.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' A missing datosResponse makes the result False while the returned error
                        ' strings are still copied.
                        If oRet.datosResponse Is Nothing Then
                            blnRet = False
                        Else
                            g1lRespuestaCTGCartaPorte = oRet.datosResponse.cartaPorte.ToString
                            g1lRespuestaCTG = oRet.datosResponse.ctg.ToString
                            g1lRespuestaCTGCodigoOperacion = oRet.datosResponse.codigoOperacion.ToString
                            g1strRespuestaCTGFecha = oRet.datosResponse.fechaHora
                        End If
                        ' Error copy as in the diversion: the count comes from arrayErrores.Length
                        ' when present and stays 0 otherwise.
                        If oRet.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRet.arrayErrores.Length
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRet.arrayErrores(i)
                            Next
                        End If

                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault stores its message and code in the shared fields and leaves
                    ' iUltimoNumeroError at 0.
                    blnRet = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Any other exception gives error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnRet = False
                End Try
            End If
        Else
            ' The production path matches the test path, using the g1AFIP classes and
            ' g1DireccionServicioURL.
            Dim oAuth As New g1AFIP.authType

            Try
                oAuth.cuitRepresentado = strCUITRepresentado
                oAuth.token = gtoken
                oAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRet = False
            End Try

            If blnRet Then
                Try
                    Dim dcprequest As New g1AFIP.confirmarDefinitivoRequestType
                    Dim dcp As New g1AFIP.datosCTGType

                    Dim service As New g1AFIP.CTGService_v11
                    ' Production endpoint from the class setting.
                    service.Url = g1DireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        service.Proxy = proxydatos()
                    End If
                    dcprequest.auth = oAuth

                    dcp.cartaPorte = strCartaPorte
                    dcp.ctg = strCTG

                    dcprequest.datosConfirmarDefinitivo = dcp

                    If Not ArchivoXMLEnviado = "" Then
                        Dim archXMLEnviado As System.IO.StreamWriter
                        Try
                            Dim xsEnviado As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIP.confirmarDefinitivoRequestType))
                            archXMLEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xsEnviado.Serialize(archXMLEnviado, dcprequest)   'Serializamos silencio
                            archXMLEnviado.Close()                        'Cerramos el archivo en donde se guardó el XML de Envio.
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim oRet As g1AFIP.operacionCTGReturnType

                    ' Production confirmation call; the reply handling below matches the test
                    ' branch.
                    oRet = service.confirmarDefinitivo(dcprequest)
                    If oRet Is Nothing Then
                        blnRet = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        If Not ArchivoXMLRecibido = "" Then
                            Dim archXMLRecibido As System.IO.StreamWriter
                            Try
                                Dim xsRecibido As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIP.operacionCTGReturnType))
                                archXMLRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xsRecibido.Serialize(archXMLRecibido, oRet)
                                archXMLRecibido.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        If oRet.datosResponse Is Nothing Then
                            blnRet = False
                        Else
                            g1lRespuestaCTGCartaPorte = oRet.datosResponse.cartaPorte.ToString
                            g1lRespuestaCTG = oRet.datosResponse.ctg.ToString
                            g1lRespuestaCTGCodigoOperacion = oRet.datosResponse.codigoOperacion.ToString
                            g1strRespuestaCTGFecha = oRet.datosResponse.fechaHora
                        End If
                        ' A count of 0 leaves the array from the reset; otherwise it is resized to
                        ' count minus one and filled in order.
                        If oRet.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRet.arrayErrores.Length
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRet.arrayErrores(i)
                            Next
                        End If
                    End If
                Catch ex As System.Web.Services.Protocols.SoapException
                    ' SOAP fault: the message and code go into the shared fields and
                    ' iUltimoNumeroError stays 0.
                    blnRet = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Any other exception gives error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnRet = False
                End Try
            End If
        End If

        ' Cleared after the direct v11 path; the paths that hand off to other routines return
        ' before this line.
        g1ccNoEspecificar = Nothing

        ' Same success rule as the diversion: auth built, a reply received, and datosResponse
        ' present.
        Return blnRet

    End Function

End Class
