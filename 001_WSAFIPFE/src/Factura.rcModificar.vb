' Sends three kinds of change request for transport notes to the AFIP web services: confirming or
' rejecting goods, changing a trip's carrier, driver and vehicles, and changing a driver. Each
' public function first checks rcVersion and refuses unsupported note kinds with error 99. It then
' builds an AuthRequestType from cuit, rctoken and rcSign and calls the test or the production
' service, depending on Modo. Outcomes travel back through shared class state: the last error
' number and message, the stored response objects, and the error lists filled by the CargarErrores
' helpers. When ArchivoXMLEnviado or ArchivoXMLRecibido hold paths, the request (confirmation
' only) or the response is also written to disk as XML.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports QRCoder
Imports MySql.Data
Imports MySql.Data.Types
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography

Partial Public Class Factura

    ' Variables privadas de las confirmación de exportacion de mercaderia

    Public Function rcconfirmarExportacionMercaderia(cEStado As String, cCodRemito As String, cCategoriaReceptor As String) As Boolean
        ' Confirms or rejects goods on the sugar service (RemAzucarService). It returns True only
        ' when the service answered with a non-Nothing result and no exception occurred. Errors
        ' that the service reports inside its answer still leave the result True, so callers must
        ' inspect the loaded error lists. rcVersion 0 and 1 are refused up front with error 99;
        ' every other value falls to Case Else.
        Select Case rcVersion
            Case 0
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito cárnico"
                Return False
            Case 1
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito harinero"
                Return False
            Case Else
                ' Clears the last error number and message so that a failure in this call is never
                ' mixed with one left from an earlier call.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim bEstado As Boolean = True
                ' The item error count and both stored responses, test and production, are reset
                ' regardless of Modo, so no answer from a previous call survives this one.
                ircErrorItemCantidad = 0
                xraRespuestaRegistrar = Nothing
                xraRealRespuestaRegistrar = Nothing

                Dim ix As Integer = 0
                ' Both Nothing and empty are sent as "0".
                If cCodRemito = "" Then
                    cCodRemito = "0"
                End If

                ' Test and production use separate generated proxy types (raAFIPTest and raAFIP),
                ' so the whole sequence is written twice; a change to one branch normally needs
                ' the same change in the other.
                If Modo = modoFiscal.Test Then

                    'Test
                    Dim authRequest As New raAFIPTest.AuthRequestType

                    ' CLng throws when cuit is empty or not numeric, for example "abc". That is
                    ' reported as error 55, and no request is sent.
                    Try
                        authRequest.cuitRepresentada = CLng(cuit)
                        authRequest.token = rctoken
                        authRequest.sign = rcSign
                    Catch ex As System.Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bEstado = False
                    End Try

                    If bEstado Then
                        ' Variable de salida
                        Dim resultado As raAFIPTest.ConfirmarRecepcionMercaderiaReturnType = Nothing


                        'Recibe el resultado en la funcion anterior
                        xraregistrarEstado = Nothing
                        ' The state is matched after upper-casing, so "si", "Ace" or "0" map to S,
                        ' and "no", "rec" or "1" map to N.
                        Select Case cEStado.ToUpper
                            Case "0", "ACE", "SI"
                                xraregistrarEstado = rhAFIPTest.SiNoSimpleType.S
                                ' acepta la mercadería que está recibiendo
                            Case "1", "REC", "NO"
                                xraregistrarEstado = rhAFIPTest.SiNoSimpleType.N
                                ' NO acepta la mercadería que está recibiendo
                            Case Else
                                ' Anything that matches no case goes through CInt. Non-numeric
                                ' text is reported as code 66 and nothing is sent.
                                Try
                                    xraregistrarEstado = CInt(cEStado)
                                Catch ex As Exception
                                    strUltimoMensajeError = ex.Message
                                    iUltimoNumeroError = 66
                                    bEstado = False
                                    GoTo finx
                                End Try
                        End Select

                        Try
                            ' Solicita el servicio
                            Dim servicio As New raAFIPTest.RemAzucarService
                            servicio.Url = rcDireccionServicioTestURL
                            ' A proxy is attached only when ProxyUserName is set; otherwise the
                            ' service keeps its default connection settings.
                            If ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If
                            ' When ArchivoXMLEnviado names a file, the goods list in
                            ' xraRegistrarRecepcionMercaderia is written there before the call,
                            ' replacing any earlier content. A write failure is only recorded in
                            ' strArchivoXMLError and does not stop the request.
                            If Not ArchivoXMLEnviado = "" Then
                                Try
                                    Dim writer As StreamWriter
                                    Dim serializer As XmlSerializer = New XmlSerializer(GetType(raAFIPTest.MercaderiaOrdenCantidadType()))
                                    writer = New StreamWriter(ArchivoXMLEnviado)
                                    serializer.Serialize(writer, xraRegistrarRecepcionMercaderia)
                                    writer.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If

                            ' Invoca el servicio
                            resultado = servicio.confirmarExportacionMercaderia(authRequest, cCodRemito, xraRegistrarRecepcionMercaderia, xraregistrarEstado, cCategoriaReceptor, xraRemito.comentarios)

                            ' The answer is stored before the Nothing check, so
                            ' xraRespuestaRegistrar is Nothing on that path. The test call sends
                            ' xraRemito.comentarios as the comment, while the production call
                            ' sends an empty string.
                            xraRespuestaRegistrar = resultado

                            ' A Nothing answer counts as failure but leaves the error number at 0
                            ' and the message empty, so those fields alone cannot tell it apart
                            ' from success.
                            If resultado Is Nothing Then
                                bEstado = False
                                GoTo finx
                            End If

                            bEstado = True
                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErrores Is Nothing) Then
                                ' Business errors are loaded with category 0 and format errors
                                ' with category 2. Neither changes bEstado, so True with loaded
                                ' errors means the service answered but rejected something.
                                raCargarErrores(resultado.arrayErrores, 0)
                            End If

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErroresFormato Is Nothing) Then
                                raCargarErrores2(resultado.arrayErroresFormato, 2)
                            End If

                        Catch exc As System.Exception
                            ' Any exception while building the proxy or during the call, such as a
                            ' network or SOAP fault, becomes error 66 with its message.
                            strUltimoMensajeError = exc.Message
                            iUltimoNumeroError = 66
                            bEstado = False
                        End Try
finx:
                        ' This is reached after a normal call and also by GoTo when the state
                        ' cannot be parsed or the answer is Nothing. The received-XML file is
                        ' therefore written even on those paths, holding whatever resultado is at
                        ' that point, which may be Nothing.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(raAFIPTest.ConfirmarRecepcionMercaderiaReturnType))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, resultado)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                Else
                    'Produccion
                    Dim authRequest As New raAFIP.AuthRequestType

                    ' Same credential step as in test mode: a failed CUIT conversion gives error
                    ' 55 and skips everything below.
                    Try
                        authRequest.cuitRepresentada = CLng(cuit)
                        authRequest.token = rctoken
                        authRequest.sign = rcSign
                    Catch ex As System.Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bEstado = False
                    End Try

                    If bEstado Then
                        ' Variable de salida
                        Dim resultado As raAFIP.ConfirmarRecepcionMercaderiaReturnType = Nothing

                        'Recibe el resultado en la funcion anterior
                        xraRealregistrarEstado = Nothing
                        ' Same mapping as in test mode. For example, "2" passes CInt and is
                        ' assigned as the value 2, while "maybe" fails the conversion and stops
                        ' before the call with error 66.
                        Select Case cEStado.ToUpper
                            Case "0", "ACE", "SI"
                                xraRealregistrarEstado = rhAFIP.SiNoSimpleType.S
                                ' acepta la mercadería que está recibiendo
                            Case "1", "REC", "NO"
                                xraRealregistrarEstado = rhAFIP.SiNoSimpleType.N
                                ' NO acepta la mercadería que está recibiendo
                            Case Else
                                Try
                                    xraRealregistrarEstado = CInt(cEStado)
                                Catch ex As Exception
                                    strUltimoMensajeError = ex.Message
                                    iUltimoNumeroError = 66
                                    bEstado = False
                                    GoTo fin
                                End Try
                        End Select

                        Try
                            ' Solicita el servicio
                            Dim servicio As New raAFIP.RemAzucarService
                            ' Production uses rcDireccionServicioURL, while the test branch uses
                            ' rcDireccionServicioTestURL; all three functions in this class read
                            ' the same pair of addresses.
                            servicio.Url = rcDireccionServicioURL
                            If ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If
                            ' In production the file written is the
                            ' xraRealRegistrarRecepcionMercaderia list, the raAFIP counterpart of
                            ' the test field.
                            If Not ArchivoXMLEnviado = "" Then
                                Try
                                    Dim writer As StreamWriter
                                    Dim serializer As XmlSerializer = New XmlSerializer(GetType(raAFIP.MercaderiaOrdenCantidadType()))
                                    writer = New StreamWriter(ArchivoXMLEnviado)
                                    serializer.Serialize(writer, xraRealRegistrarRecepcionMercaderia)
                                    writer.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If
                            ' Invoca el servicio
                            resultado = servicio.confirmarExportacionMercaderia(authRequest, cCodRemito, xraRealRegistrarRecepcionMercaderia, xraRealregistrarEstado, cCategoriaReceptor, "")

                            ' Production stores its answer in xraRealRespuestaRegistrar, again
                            ' before the Nothing check, and sends an empty comment instead of
                            ' xraRemito.comentarios.
                            xraRealRespuestaRegistrar = resultado

                            If resultado Is Nothing Then
                                bEstado = False
                                GoTo fin
                            End If
                            bEstado = True

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErrores Is Nothing) Then
                                ' The raReal loaders fill the class lists from the production
                                ' types, using the same categories: 0 for errors and 2 for format
                                ' errors.
                                raRealCargarErrores(resultado.arrayErrores, 0)
                            End If

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErroresFormato Is Nothing) Then
                                raRealCargarErrores2(resultado.arrayErroresFormato, 2)
                            End If

                        Catch exc As System.Exception
                            strUltimoMensajeError = exc.Message
                            iUltimoNumeroError = 66
                            bEstado = False
                        End Try
fin:
                        ' As in test mode, the response file is written on every path that passed
                        ' the credential step, including the early jumps to fin.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(raAFIP.ConfirmarRecepcionMercaderiaReturnType))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, resultado)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If


                End If

                ' Only the Case Else path reaches this line, because the unsupported versions
                ' already returned False.
                Return bEstado

        End Select

    End Function

    Public Function rcModificarViaje(cCodRemito As String, cCuitTransportista As String, cCuitConductor As String, cDominioAcoplado As String, cDominioVehiculo As String) As Boolean
        ' Changes the carrier, driver and vehicles of a trip. rcVersion 1 hands the whole call to
        ' rhModificarViaje with the same arguments, and 2 is refused with error 99. Any other
        ' value, including 0, uses the meat service (RemCarneService).
        Select Case rcVersion
            Case 1
                Return rhModificarViaje(cCodRemito, cCuitTransportista, cCuitConductor, cDominioAcoplado, cDominioVehiculo)
            Case 2
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito azucarero"
                Return False
            Case Else
                ' Same reset as in the other calls; both the test and the production response
                ' fields are cleared, whatever Modo is.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim bEstado As Boolean = True
                ircErrorItemCantidad = 0
                xrcRespuestaModificarViaje = Nothing
                xrcRealRespuestaModificarViaje = Nothing

                Dim ix As Integer = 0
                Dim hayTransportista, hayConductor As Boolean

                ' A missing or empty note code is sent as "0".
                If cCodRemito = "" Then
                    cCodRemito = "0"
                End If

                hayTransportista = True
                hayConductor = True
                ' Empty CUITs are sent as "0" and marked in the flags. For example, with no
                ' driver, cCuitConductor becomes "0" and hayConductor becomes False, and that flag
                ' is sent together with the CUIT.
                If cCuitTransportista = "" Then
                    cCuitTransportista = "0"
                    hayTransportista = False
                End If

                If cCuitConductor = "" Then
                    cCuitConductor = "0"
                    hayConductor = False
                End If

                ' In the test branch the vehicle plates are used exactly as given, with no check
                ' for empty values.
                If Modo = modoFiscal.Test Then
                    'Test
                    Dim authRequest As New rcAFIPTest.AuthRequestType
                    Dim resultado As rcAFIPTest.ModificarViajeReturnType = Nothing
                    Dim rcVehiculo As New rcAFIPTest.VehiculoType

                    rcVehiculo.dominioAcoplado = cDominioAcoplado
                    rcVehiculo.dominioVehiculo = cDominioVehiculo

                    ' Credential step: a non-numeric cuit gives error 55, and the service is never
                    ' contacted.
                    Try
                        authRequest.cuitRepresentada = CLng(cuit)
                        authRequest.token = rctoken
                        authRequest.sign = rcSign
                    Catch ex As System.Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bEstado = False
                    End Try

                    If bEstado Then
                        Try
                            ' Solicita el servicio
                            Dim servicio As New rcAFIPTest.RemCarneService
                            servicio.Url = rcDireccionServicioTestURL
                            ' The proxy is set only when a proxy user name exists, the same rule
                            ' as in the other calls.
                            If ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If
                            ' The vehicle object passed to the service is built here, inside the
                            ' Try, from the two plate arguments.
                            Dim Vehiculo As New rcAFIPTest.VehiculoType
                            Vehiculo.dominioAcoplado = cDominioAcoplado
                            Vehiculo.dominioVehiculo = cDominioVehiculo

                            ' The arguments go in this order: note code, carrier CUIT, driver
                            ' CUIT, driver flag, vehicle.
                            resultado = servicio.modificarViaje(authRequest, cCodRemito, cCuitTransportista, cCuitConductor, hayConductor, Vehiculo)

                            ' Unlike the confirmation, the answer is stored only after the Nothing
                            ' check, so xrcRespuestaModificarViaje stays Nothing when the service
                            ' returns nothing.
                            If resultado Is Nothing Then
                                bEstado = False
                                GoTo finx
                            End If

                            bEstado = True
                            xrcRespuestaModificarViaje = resultado

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErrores Is Nothing) Then
                                rcCargarErrores(resultado.arrayErrores, 0)
                            End If

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErroresFormato Is Nothing) Then
                                rcCargarErrores2(resultado.arrayErroresFormato, 2)
                            End If

                            ' Observations go through the same loader as the errors, with category
                            ' 3, so they land in the same lists and do not change the returned
                            ' result.
                            If Not (resultado.arrayObservaciones Is Nothing) Then
                                rcCargarErrores(resultado.arrayObservaciones, 3)
                            End If

                        Catch exc As System.Exception
                            ' Any exception from the proxy or the call becomes error 66.
                            strUltimoMensajeError = exc.Message
                            iUltimoNumeroError = 66
                            bEstado = False
                        End Try
finx:
                        ' The response file is written on every path after the credential step,
                        ' including the jump to finx, so it may hold a Nothing result.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(rcAFIPTest.ModificarViajeReturnType))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, resultado)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                Else
                    'Produccion

                    Dim authRequest As New rcAFIP.AuthRequestType
                    Dim resultado As rcAFIP.ModificarViajeReturnType = Nothing
                    Dim rcVehiculo As New rcAFIP.VehiculoType

                    rcVehiculo.dominioAcoplado = cDominioAcoplado
                    rcVehiculo.dominioVehiculo = cDominioVehiculo

                    Try
                        authRequest.cuitRepresentada = CLng(cuit)
                        authRequest.token = rctoken
                        authRequest.sign = rcSign
                    Catch ex As System.Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bEstado = False
                    End Try

                    If bEstado Then
                        Try
                            ' Solicita el servicio
                            Dim servicio As New rcAFIP.RemCarneService
                            servicio.Url = rcDireccionServicioURL
                            ' Production proxy rule, the same as in test mode.
                            If ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If
                            Dim Vehiculo As New rcAFIP.VehiculoType
                            Vehiculo.dominioAcoplado = cDominioAcoplado
                            Vehiculo.dominioVehiculo = cDominioVehiculo

                            ' Same call as in test mode, made against rcDireccionServicioURL with
                            ' the rcAFIP types; the normalised CUITs and hayConductor are sent
                            ' unchanged.
                            resultado = servicio.modificarViaje(authRequest, cCodRemito, cCuitTransportista, cCuitConductor, hayConductor, Vehiculo)

                            If resultado Is Nothing Then
                                bEstado = False
                                GoTo fin
                            End If

                            bEstado = True
                            ' The production answer goes to xrcRealRespuestaModificarViaje, and
                            ' only when it is not Nothing.
                            xrcRealRespuestaModificarViaje = resultado

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErrores Is Nothing) Then
                                ' Production results use the rcReal loaders with the same
                                ' categories: 0 for errors, 2 for format errors and 3 for
                                ' observations.
                                rcRealCargarErrores(resultado.arrayErrores, 0)
                            End If

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErroresFormato Is Nothing) Then
                                rcRealCargarErrores2(resultado.arrayErroresFormato, 2)
                            End If

                            If Not (resultado.arrayObservaciones Is Nothing) Then
                                rcRealCargarErrores(resultado.arrayObservaciones, 3)
                            End If

                        Catch exc As System.Exception
                            strUltimoMensajeError = exc.Message
                            iUltimoNumeroError = 66
                            bEstado = False
                        End Try
fin:
                        ' The received-XML file is written here for production, on both the normal
                        ' path and the jump to fin.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(rcAFIP.ModificarViajeReturnType))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, resultado)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                End If

                ' Only the Case Else path reaches this line; version 1 returned the delegate's
                ' result, and version 2 returned False.
                Return bEstado

        End Select

    End Function


    Public Function rcModificarConductor() As Boolean

        ' Changes a driver on the sugar service. rcVersion 0 and 1 are refused with error 99, and
        ' any other value proceeds. The request is not built here: the call sends whatever
        ' xramodificarconductor (test) or xraRealmodificarconductor (production) holds, so that
        ' class field has to be filled before calling.
        Select Case rcVersion
            Case 1
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el servidor de remito harinero"
                Return False
            Case 0
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el servidor de remito cárnico"
                Return False
            Case Else
                ' Clears the error state and both stored driver responses before any work, so a
                ' failed call leaves them empty.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim bEstado As Boolean = True
                ircErrorItemCantidad = 0
                xraRespuestaModificarConductor = Nothing
                xraRealRespuestaModificarConductor = Nothing

                Dim ix As Integer = 0

                If Modo = modoFiscal.Test Then

                    'Test
                    Dim authRequest As New raAFIPTest.AuthRequestType

                    ' Variable de salida
                    Dim resultado As raAFIPTest.ModificarConductorReturnType = Nothing

                    ' A failed CUIT conversion gives error 55 and skips the call and the response
                    ' file.
                    Try
                        authRequest.cuitRepresentada = CLng(cuit)
                        authRequest.token = rctoken
                        authRequest.sign = rcSign
                    Catch ex As System.Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bEstado = False
                    End Try

                    If bEstado Then
                        Try
                            ' Solicita el servicio
                            Dim servicio As New raAFIPTest.RemAzucarService
                            servicio.Url = rcDireccionServicioTestURL
                            If ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If
                            ' The prepared request field is sent as it is; this function does not
                            ' check or change it.
                            resultado = servicio.modificarConductor(authRequest, xramodificarconductor)

                            ' A Nothing answer returns False with the error number still 0 and an
                            ' empty message.
                            If resultado Is Nothing Then
                                bEstado = False
                                GoTo fin
                            End If

                            bEstado = True
                            xraRespuestaModificarConductor = resultado

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErrores Is Nothing) Then
                                ' Only errors (category 0) and format errors (category 2) are read
                                ' here; no observations are loaded for this call.
                                raCargarErrores(resultado.arrayErrores, 0)
                            End If

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErroresFormato Is Nothing) Then
                                raCargarErrores2(resultado.arrayErroresFormato, 2)
                            End If
                        Catch exc As System.Exception
                            ' Exceptions from the proxy or the call become error 66.
                            strUltimoMensajeError = exc.Message
                            iUltimoNumeroError = 66
                            bEstado = False
                        End Try

fin:
                        ' Here the labels are fin in test mode and finx in production, the reverse
                        ' of the other functions; each GoTo targets the label in its own branch.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(raAFIPTest.ModificarConductorReturnType))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, resultado)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                Else
                    'Produccion

                    Dim authRequest As New raAFIP.AuthRequestType


                    ' Variable de salida
                    Dim resultado As raAFIP.ModificarConductorReturnType = Nothing


                    Try
                        authRequest.cuitRepresentada = CLng(cuit)
                        authRequest.token = rctoken
                        authRequest.sign = rcSign
                    Catch ex As System.Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bEstado = False
                    End Try

                    If bEstado Then
                        Try
                            ' Solicita el servicio
                            Dim servicio As New raAFIP.RemAzucarService
                            servicio.Url = rcDireccionServicioURL
                            If ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If
                            ' Production sends xraRealmodificarconductor, the raAFIP counterpart
                            ' of the test request field.
                            resultado = servicio.modificarConductor(authRequest, xraRealmodificarconductor)

                            If resultado Is Nothing Then
                                bEstado = False
                                GoTo finx
                            End If

                            bEstado = True
                            ' The production answer is stored only when it is not Nothing.
                            xraRealRespuestaModificarConductor = resultado

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErrores Is Nothing) Then
                                raRealCargarErrores(resultado.arrayErrores, 0)
                            End If

                            'Carga los errores en las variables de class
                            If Not (resultado.arrayErroresFormato Is Nothing) Then
                                raRealCargarErrores2(resultado.arrayErroresFormato, 2)
                            End If
                        Catch exc As System.Exception
                            strUltimoMensajeError = exc.Message
                            iUltimoNumeroError = 66
                            bEstado = False
                        End Try
finx:
                        ' The production response is written to ArchivoXMLRecibido on every path
                        ' after the credential step, including the jump to finx.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(raAFIP.ModificarConductorReturnType))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, resultado)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                End If

                ' Reached only through Case Else; the result reflects the credential step, the
                ' Nothing check and any exception, not the errors loaded from the answer.
                Return bEstado

        End Select

    End Function

End Class
