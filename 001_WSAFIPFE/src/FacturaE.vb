' Requests an initial CTG from a SOAP web service through generated proxy types and keeps the
' outcome in fields of the partial Factura class. The function first hands off to other methods
' for versions 1 and 4. For any other version it resets the response fields and builds an auth
' object from gtoken, gsign and g1CTGCuitRepresentado. It then fills the request from the g1CTG*
' input fields, can write the request and the reply to XML files, and copies the returned CTG
' data, controls and errors into the g1Respuesta* and ag1Respuesta* fields. Modo chooses between
' two parallel proxy namespaces, g1AFIPTest with g1DireccionServicioTestURL and g1AFIP with
' g1DireccionServicioURL, which run the same logic. Inputs, credentials and file paths must be set
' before the call, and callers read the response and error fields afterwards.
Option Strict Off
Option Explicit On

Imports System

Partial Public Class Factura



#Region "Solicitar CTG Inicial"

    ''' <summary>
    ''' Returns False when the auth setup fails, when the reply is Nothing or when any exception
    ''' occurs, and True otherwise; the reason for a failure is left in strUltimoMensajeError.
    ''' </summary>
    Public Function g1SolicitarCTGInicial() As Boolean

        ' Versions 1 and 4 return the other method's result directly, so for them none of the
        ' resets below run and g1ccNoEspecificar is not cleared at the end; every other version
        ' value runs the inline request.
        If g1Version = 1 Then
            g1SolicitarCTGInicial = g2SolicitarCTGInicial()
            Exit Function
        End If

        If g1Version = 4 Then
            g1SolicitarCTGInicial = g4SolicitarCTGInicial()
            Exit Function
        End If

        ' The result starts True and every failure path only sets it False, so the later steps
        ' read it as a flag to decide whether to continue.
        g1SolicitarCTGInicial = True

        ' Both error fields are cleared first, so after a SoapException, which sets no number,
        ' iUltimoNumeroError stays 0 while the message is filled in.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' The response fields are reset so a failed or partial reply never leaves values from an
        ' earlier request; g1strRespuestaCTGObservacion is not reset here and changes only once a
        ' reply arrives.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim to upper bound 0 leaves one empty element rather than an empty array, so readers
        ' must go by the two item counts; with no controls returned the count is 0 but the array
        ' length is still 1.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)




        ' rellena el objeto Auth que se pasa como parámetro
        Dim TEST1Obj_auth As g1AFIPTest.authType
        ' Only the auth object that matches Modo is created, and the same Modo test later picks
        ' the request branch that uses it, so the two checks must stay in agreement.
        Dim OBJ1_auth As g1AFIP.authType
        If Modo = modoFiscal.Test Then

            TEST1Obj_auth = New g1AFIPTest.authType

            ' If filling the auth fields throws, the result is error 55, and the guard before the
            ' request then skips the web call entirely.
            Try
                TEST1Obj_auth.cuitRepresentado = g1CTGCuitRepresentado
                TEST1Obj_auth.token = gtoken
                TEST1Obj_auth.sign = gsign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g1SolicitarCTGInicial = False
            End Try


        Else


            OBJ1_auth = New g1AFIP.authType

            Try
                OBJ1_auth.cuitRepresentado = g1CTGCuitRepresentado
                OBJ1_auth.token = gtoken
                OBJ1_auth.sign = gsign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g1SolicitarCTGInicial = False
            End Try

        End If


        ' Guards the whole request, and it is False at this point only when the auth setup above
        ' failed.
        If g1SolicitarCTGInicial Then
        If Modo = modoFiscal.Test Then
            Dim TEST1Obj_solicitarCTGInicialRequestType As New g1AFIPTest.solicitarCTGInicialRequestType

            ' crea el objeto que se manda al webservice
            Dim TEST1Obj_Proxy As New g1AFIPTest.CTGService_v11

            ' Any exception from the URL and proxy setup onward, including the web call itself,
            ' lands in the handlers at the end of this block; errors while writing the XML files
            ' are caught on their own and do not fail the request.
            Try
                ' inicializa la referencia a la URL
                TEST1Obj_Proxy.Url = g1DireccionServicioTestURL

                ' cambiar proxy
                If ProxyUserName = "" Then
                    ' no hacer nada - default settings
                Else
                    ' con proxy
                    TEST1Obj_Proxy.Proxy = proxydatos()
                End If



                TEST1Obj_solicitarCTGInicialRequestType.auth = TEST1Obj_auth


                Dim TEST1Obj_datosSolicitarCTGInicial As New g1AFIPTest.datosSolicitarCTGInicialType

                ' XmlSerializer leaves out an optional value element when its matching Specified
                ' flag is False, so setting a ...NO field to True drops that element even though
                ' its value is still assigned below; with g1CTGCuitCanjeadorNO = True,
                ' cuitCanjeador never reaches the XML.
                TEST1Obj_datosSolicitarCTGInicial.cantHorasSpecified = (g1CTGCantHorasNO <> True)
                TEST1Obj_datosSolicitarCTGInicial.cuitCanjeadorSpecified = (g1CTGCuitCanjeadorNO <> True)
                TEST1Obj_datosSolicitarCTGInicial.cuitTransportistaSpecified = (g1CTGCuitTrasnportistaNO <> True)


                TEST1Obj_datosSolicitarCTGInicial.cantHoras = g1CTGCantHoras
                TEST1Obj_datosSolicitarCTGInicial.codigoCosecha = g1CTGCodigoCosecha
                TEST1Obj_datosSolicitarCTGInicial.codigoEspecie = g1CTGCodigoEspecie
                TEST1Obj_datosSolicitarCTGInicial.codigoLocalidadDestino = g1CTGCodigoLocalidadDestino
                TEST1Obj_datosSolicitarCTGInicial.codigoLocalidadOrigen = g1CTGCodigoLocalidadOrigen

                TEST1Obj_datosSolicitarCTGInicial.cuitDestinatario = g1CTGCuitDestinatario
                TEST1Obj_datosSolicitarCTGInicial.cuitDestino = g1CTGCuitDestino
                TEST1Obj_datosSolicitarCTGInicial.cuitCanjeador = g1CTGCuitCanjeador     'opcional

                TEST1Obj_datosSolicitarCTGInicial.cuitTransportista = g1CTGCuitTrasnportista
                TEST1Obj_datosSolicitarCTGInicial.cartaPorte = g1CTGCartaPorte

                TEST1Obj_datosSolicitarCTGInicial.patente = g1CTGPatente
                TEST1Obj_datosSolicitarCTGInicial.kmRecorridos = giCTGkmRecorridos
                TEST1Obj_datosSolicitarCTGInicial.pesoNeto = g1CTGPesoNeto                          'opcional

                TEST1Obj_solicitarCTGInicialRequestType.datosSolicitarCTGInicial = TEST1Obj_datosSolicitarCTGInicial


                ' The request file is written before the call, so it exists even if the service
                ' then fails; an empty ArchivoXMLEnviado turns this off, and a write error only
                ' records its message in strArchivoXMLError, which this method never clears.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        ' create an XmlSerializer object for the request type
                        Dim mySerializer As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIPTest.solicitarCTGInicialRequestType))

                        ' Create a StreamWriter object to write a file with
                        Using myWriter As New System.IO.StreamWriter(ArchivoXMLEnviado)

                            ' write the request to the file
                            mySerializer.Serialize(myWriter, TEST1Obj_solicitarCTGInicialRequestType)
                        End Using
                    Catch Excp As Exception
                        strArchivoXMLError = Excp.Message
                    End Try
                End If


                ' llamada al webservice pasando el objeto con los datos
                Dim TEST1Obj_solicitarCTGInicialReturnType As g1AFIPTest.solicitarCTGReturnType
                ' The call is synchronous; a SOAP error response surfaces as a SoapException, and
                ' network and other problems surface as other exceptions.
                TEST1Obj_solicitarCTGInicialReturnType = TEST1Obj_Proxy.solicitarCTGInicial(TEST1Obj_solicitarCTGInicialRequestType)

                ' respuesta en formato XML
                If TEST1Obj_solicitarCTGInicialReturnType Is Nothing Then
                    ' A Nothing reply becomes error 101, and Exit Try jumps past the rest of the
                    ' block, so no response file is written and no response field is filled.
                    g1SolicitarCTGInicial = False
                    iUltimoNumeroError = 101
                    strUltimoMensajeError = "sin respuesta"
                    Exit Try
                End If

                ' The response file is written only after the reply is known to be non-Nothing,
                ' and a write error is handled the same way as for the request file.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' create an XmlSerializer object for the response type

                        Dim mySerializer As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIPTest.solicitarCTGReturnType))

                        ' Create a StreamWriter object to write a file with
                        Using myWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)

                            ' write the response to the file
                            mySerializer.Serialize(myWriter, TEST1Obj_solicitarCTGInicialReturnType)
                        End Using
                    Catch Excp As Exception
                        strArchivoXMLError = Excp.Message
                    End Try
                End If

                ' Every nested part of the reply is optional, so each level is tested before it is
                ' read, and a missing part leaves the reset values in place.
                If TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse Is Nothing Then
                Else
                    ' cartaPorte is turned into text and assigned back to the field, which relies
                    ' on Option Strict Off to convert it implicitly to the field's type.
                    g1lRespuestaCTGCartaPorte = TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.cartaPorte.ToString

                    If TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                    Else
                        g1lRespuestaCTG = TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString()
                        g1strRespuestaCTGFechaEmision = TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                        g1strRespuestaCTGVigenciaDesde = TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                        g1strRespuestaCTGVigenciaHasta = TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                    End If

                    ' Only the count is taken here; the control items themselves are copied
                    ' further down.
                    If TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                    Else
                        g1iRespuestaCTGControlItemCantidad = TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.arrayControles.Length
                    End If
                End If

                ' Errors returned by the service are stored as data and do not make the result
                ' False, so a True result can still carry error items to inspect.
                If Not TEST1Obj_solicitarCTGInicialReturnType.arrayErrores Is Nothing Then g1iRespuestaCTGErrorItemCantidad = TEST1Obj_solicitarCTGInicialReturnType.arrayErrores.Length
                ' observacion is read whether or not the other parts of the reply were present.
                g1strRespuestaCTGObservacion = TEST1Obj_solicitarCTGInicialReturnType.observacion

                Dim li_i As Integer
                ' With a count of 0 the test fails and the one-element array from the reset stays;
                ' with 3 controls the array gets upper bound 2 and indices 0 to 2 are filled.
                If g1iRespuestaCTGControlItemCantidad - 1 >= 0 Then
                    ReDim ag1RespuestaCTGControles(g1iRespuestaCTGControlItemCantidad - 1)
                    For li_i = 0 To g1iRespuestaCTGControlItemCantidad - 1
                        ag1RespuestaCTGControles(li_i).tipo = TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.arrayControles(li_i).tipo
                        ag1RespuestaCTGControles(li_i).descripcion = TEST1Obj_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.arrayControles(li_i).descripcion
                    Next
                End If

                If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                    ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                    For li_i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                        ' Each error item is a plain string placed in the descripcion of the
                        ' matching element, and no other member of that element is set.
                        ag1RespuestaCTGErrores(li_i).descripcion = TEST1Obj_solicitarCTGInicialReturnType.arrayErrores(li_i)
                    Next
                End If

            Catch excp As Web.Services.Protocols.SoapException
                ' A SoapException stores its message and code in gstrErrorMensaje and
                ' gstrErrorCodigo as well as in strUltimoMensajeError, but leaves
                ' iUltimoNumeroError at 0.
                g1SolicitarCTGInicial = False
                gstrErrorMensaje = excp.Message
                gstrErrorCodigo = excp.Code.ToString
                strUltimoMensajeError = excp.Message

            Catch ex As Exception
                ' Any other exception, including one from reading the reply, is reported as error
                ' 7.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 7

                g1SolicitarCTGInicial = False
            End Try

        Else

            ' The production branch follows the test branch step for step, differing only in the
            ' g1AFIP types and g1DireccionServicioURL, so a change to one branch normally needs
            ' the same change in the other.
            Dim OBJ1_solicitarCTGInicialRequestType As New g1AFIP.solicitarCTGInicialRequestType


            ' crea el objeto que se manda al webservice
            Dim OBJ1_Proxy As New g1AFIP.CTGService_v11

            Try
                ' inicializa la referencia a la URL
                OBJ1_Proxy.Url = g1DireccionServicioURL

                ' cambiar proxy
                If ProxyUserName = "" Then
                    ' no hacer nada - default settings
                Else
                    ' con proxy
                    OBJ1_Proxy.Proxy = proxydatos()
                End If

                ' OBJ1_auth was filled only when Modo is not Test, which is the case in this
                ' branch.
                OBJ1_solicitarCTGInicialRequestType.auth = OBJ1_auth


                Dim OBJ1_datosSolicitarCTGInicial As New g1AFIP.datosSolicitarCTGInicialType

                ' Same Specified handling as in the test branch: these flags decide whether
                ' cantHoras, cuitCanjeador and cuitTransportista are sent at all.
                OBJ1_datosSolicitarCTGInicial.cantHorasSpecified = (g1CTGCantHorasNO <> True)
                OBJ1_datosSolicitarCTGInicial.cuitCanjeadorSpecified = (g1CTGCuitCanjeadorNO <> True)
                OBJ1_datosSolicitarCTGInicial.cuitTransportistaSpecified = (g1CTGCuitTrasnportistaNO <> True)


                OBJ1_datosSolicitarCTGInicial.cantHoras = g1CTGCantHoras
                OBJ1_datosSolicitarCTGInicial.codigoCosecha = g1CTGCodigoCosecha
                OBJ1_datosSolicitarCTGInicial.codigoEspecie = g1CTGCodigoEspecie
                OBJ1_datosSolicitarCTGInicial.codigoLocalidadDestino = g1CTGCodigoLocalidadDestino
                OBJ1_datosSolicitarCTGInicial.codigoLocalidadOrigen = g1CTGCodigoLocalidadOrigen

                OBJ1_datosSolicitarCTGInicial.cuitDestinatario = g1CTGCuitDestinatario
                OBJ1_datosSolicitarCTGInicial.cuitDestino = g1CTGCuitDestino
                OBJ1_datosSolicitarCTGInicial.cuitCanjeador = g1CTGCuitCanjeador     'opcional

                OBJ1_datosSolicitarCTGInicial.cuitTransportista = g1CTGCuitTrasnportista
                OBJ1_datosSolicitarCTGInicial.cartaPorte = g1CTGCartaPorte

                OBJ1_datosSolicitarCTGInicial.patente = g1CTGPatente
                OBJ1_datosSolicitarCTGInicial.kmRecorridos = giCTGkmRecorridos
                OBJ1_datosSolicitarCTGInicial.pesoNeto = g1CTGPesoNeto                          'opcional

                OBJ1_solicitarCTGInicialRequestType.datosSolicitarCTGInicial = OBJ1_datosSolicitarCTGInicial


                ' The request is logged before the call under the same rules as the test branch,
                ' with a write error kept only in strArchivoXMLError.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        ' create an XmlSerializer object for the request type
                        Dim mySerializer As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIP.solicitarCTGInicialRequestType))

                        ' Create a StreamWriter object to write a file with
                        Using myWriter As New System.IO.StreamWriter(ArchivoXMLEnviado)

                            ' write the request to the file
                            mySerializer.Serialize(myWriter, OBJ1_solicitarCTGInicialRequestType)
                        End Using
                    Catch Excp As Exception
                        strArchivoXMLError = Excp.Message
                    End Try
                End If


                ' llamada al webservice pasando el objeto con los datos
                Dim OBJ1_solicitarCTGInicialReturnType As g1AFIP.solicitarCTGReturnType
                ' This uses the production proxy with the URL and proxy settings set above.
                OBJ1_solicitarCTGInicialReturnType = OBJ1_Proxy.solicitarCTGInicial(OBJ1_solicitarCTGInicialRequestType)

                ' respuesta en formato XML
                If OBJ1_solicitarCTGInicialReturnType Is Nothing Then
                    g1SolicitarCTGInicial = False
                    iUltimoNumeroError = 101
                    strUltimoMensajeError = "sin respuesta"
                    ' Exit Try continues after End Try, so the field updates below run only for a
                    ' real reply.
                    Exit Try
                End If

                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' create an XmlSerializer object for the response type

                        Dim mySerializer As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIP.solicitarCTGReturnType))

                        ' Create a StreamWriter object to write a file with
                        Using myWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)

                            ' write the response to the file
                            mySerializer.Serialize(myWriter, OBJ1_solicitarCTGInicialReturnType)
                        End Using
                    Catch Excp As Exception
                        strArchivoXMLError = Excp.Message
                    End Try
                End If

                ' Each level of the reply is checked before it is read, as in the test branch.
                If OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse Is Nothing Then
                Else
                    g1lRespuestaCTGCartaPorte = OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.cartaPorte.ToString

                    If OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                    Else
                        g1lRespuestaCTG = OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString()
                        g1strRespuestaCTGFechaEmision = OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                        g1strRespuestaCTGVigenciaDesde = OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                        g1strRespuestaCTGVigenciaHasta = OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                    End If

                    If OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                    Else
                        g1iRespuestaCTGControlItemCantidad = OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.arrayControles.Length
                    End If
                End If

                ' Error strings from the service are counted here and copied below; they do not
                ' affect the returned Boolean.
                If Not OBJ1_solicitarCTGInicialReturnType.arrayErrores Is Nothing Then g1iRespuestaCTGErrorItemCantidad = OBJ1_solicitarCTGInicialReturnType.arrayErrores.Length
                g1strRespuestaCTGObservacion = OBJ1_solicitarCTGInicialReturnType.observacion

                Dim li_i As Integer
                ' Copies tipo and descripcion for each control, one element for each item counted
                ' above.
                If g1iRespuestaCTGControlItemCantidad - 1 >= 0 Then
                    ReDim ag1RespuestaCTGControles(g1iRespuestaCTGControlItemCantidad - 1)
                    For li_i = 0 To g1iRespuestaCTGControlItemCantidad - 1
                        ag1RespuestaCTGControles(li_i).tipo = OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.arrayControles(li_i).tipo
                        ag1RespuestaCTGControles(li_i).descripcion = OBJ1_solicitarCTGInicialReturnType.datosSolicitarCTGResponse.arrayControles(li_i).descripcion
                    Next
                End If

                If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                    ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                    For li_i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                        ag1RespuestaCTGErrores(li_i).descripcion = OBJ1_solicitarCTGInicialReturnType.arrayErrores(li_i)
                    Next
                End If

            Catch excp As Web.Services.Protocols.SoapException
                ' A SOAP error response is reported through the gstrError fields and
                ' strUltimoMensajeError, with no error number.
                g1SolicitarCTGInicial = False
                gstrErrorMensaje = excp.Message
                gstrErrorCodigo = excp.Code.ToString
                strUltimoMensajeError = excp.Message

            Catch ex As Exception
                ' Any other exception in the production branch is reported as error 7.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 7

                g1SolicitarCTGInicial = False
            End Try

        End If
        End If

        ' This runs after either branch and after any failure on the inline path, so
        ' g1ccNoEspecificar is cleared on every inline run; the version 1 and 4 exits bypass it.
        g1ccNoEspecificar = Nothing

    End Function

#End Region

End Class
