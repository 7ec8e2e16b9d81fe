' Queries the state of a remito through a web service, picking the carne, harina or azucar service
' from rcVersion and the test or production endpoint from Modo. Each of the three functions clears
' the shared error fields, replaces blank filters with "0" plus a flag, fills the auth request
' from cuit, rctoken and rcSign, makes the call and keeps the response in a class-level field that
' the error-loading methods read. Errors carried in the response are passed to the matching
' CargarErrores methods. When ArchivoXMLRecibido is set, the response is also written to that file
' as XML. The Boolean result only says whether a response object came back, and codes 55 and 66
' mark local failures.
Imports System.IO

Partial Public Class Factura

#Region "Variables Privadas"


#End Region

#Region "RemCarne"
    ' --------------------------------------------------------------------------------------
    ' METODO:           rcConsultarRemitoEstado
    ' FECHA:            02/04/2018
    ' DESCRIPCION:      Consulta un solo remito por su codigo
    ' --------------------------------------------------------------------------------------

    Public Function rcConsultarRemitoEstado(ByVal cCodRemito As String, ByVal cIdCliente As String, ByVal cTipoComprobante As String, ByVal cPuntoEmision As String, ByVal cNumero As String, ByVal cCuit As String) As Boolean
        '-------------------------------------------------------------------------------------------------------
        'Llamamos a la funcion que corresponda de acuerdo a la version enviada en la clase
        'rcVersion = 1 va por Remito Harina
        'rcVersion = 2 va por Remito Azucar
        'Cualquier otro valor va por Remito Carne
        '-------------------------------------------------------------------------------------------------------
        Select Case rcVersion
            ' rcVersion is a class field; 1 hands the whole request to the harina function, and
            ' assigning to the function name makes that result this function's return value, so
            ' none of the carne code below runs.
            Case 1
                rcConsultarRemitoEstado = rhConsultarRemitoEstado(cCodRemito, cIdCliente, cTipoComprobante, cPuntoEmision, cNumero, cCuit)
            ' 2 goes to the azucar function in the same way; it sends only the remito code to its
            ' service.
            Case 2
                rcConsultarRemitoEstado = raConsultarRemitoEstado(cCodRemito, cIdCliente, cTipoComprobante, cPuntoEmision, cNumero, cCuit)
            ' Any other rcVersion value, including 0, runs the carne query inline here.
            Case Else

                ' The last error is cleared first so that afterwards the caller sees only this
                ' call's outcome; a Nothing response, for example, returns False while the code
                ' stays 0 and the message stays empty.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0

                ' ============================================
                ' Crear las variables para la invocacion al WebService
                ' ============================================
                Dim lResultados As Boolean = True
                ' This shared counter is reset on every call so that items counted by an earlier
                ' query do not carry over into this one.
                ircErrorItemCantidad = 0

                ' Both fields are cleared, so after the call only the field for the active Modo
                ' can hold a response and the other stays Nothing.
                xrcrespuestaconsultarEstadoremito = Nothing 'Se declara fuera de la funcion porque se usa en los metodos para cargar los errores
                xrcRealrespuestaconsultarEstadoremito = Nothing 'Se declara fuera de la funcion porque se usa en los metodos para cargar los errores

                Dim iregistro As Integer = 0
                ' Each flag starts True and becomes False below when its value is blank; in the
                ' service call each flag is passed right after its value.
                Dim bCodRemitoVacio As Boolean = True
                Dim bIdClienteVacio As Boolean = True
                Dim bTipoComprobanteVacio As Boolean = True
                Dim bPuntoEmisionVacio As Boolean = True
                Dim bNumeroVacio As Boolean = True
                Dim bCuitVacio As Boolean = True
                ' Arguments must not be Nothing, because Trim on Nothing throws here, outside any
                ' Try. A blank or whitespace-only value is sent as "0" with its flag False, so "
                ' " goes out as "0"/False while "123" goes out as "123"/True.
                If cCuit.Trim = "" Then
                    cCuit = "0"
                    bCuitVacio = False
                End If
                If cCodRemito.Trim = "" Then
                    cCodRemito = "0"
                    bCodRemitoVacio = False
                End If
                If cIdCliente.Trim = "" Then
                    cIdCliente = "0"
                    bIdClienteVacio = False
                End If
                If cTipoComprobante.Trim = "" Then
                    ' CStr(0) yields "0", the same placeholder the other blank filters get.
                    cTipoComprobante = CStr(0)
                    bTipoComprobanteVacio = False
                End If
                If cPuntoEmision.Trim = "" Then
                    cPuntoEmision = "0"
                    bPuntoEmisionVacio = False
                End If
                If cNumero.Trim = "" Then
                    cNumero = "0"
                    bNumeroVacio = False
                End If

                ' Only modoFiscal.Test uses the test proxy classes and test URL; every other Modo
                ' value takes the production branch.
                Select Case Modo
                    Case modoFiscal.Test

                        ' ============================================
                        ' Crear las clases para la invocacion al WebService
                        ' ============================================
                        Dim rcAuthRequest As New rcAFIPTest.AuthRequestType

                        ' The response starts as Nothing and stays Nothing if the call throws, and
                        ' the XML step below still serializes this variable.
                        Dim rcrespuestaconsultarEstadoremito As rcAFIPTest.ConsultarEstadosRemitoReturnType = Nothing

                        Dim Vehiculo As New rcAFIPTest.VehiculoType

                        '--------------------------------------------------------------------------------------
                        ' Generar los datos para la invocacion al WebService: DE AUTORIZACION
                        '--------------------------------------------------------------------------------------
                        Try

                            ' Every service family here authenticates with the same three values:
                            ' the class cuit as the represented CUIT, rctoken and rcSign. Any
                            ' exception sets code 55 and skips the call.
                            rcAuthRequest.cuitRepresentada = cuit
                            rcAuthRequest.token = rctoken
                            rcAuthRequest.sign = rcSign

                        Catch ex As Exception

                            iUltimoNumeroError = 55
                            strUltimoMensajeError = ex.Message
                            lResultados = False

                        End Try

                        '--------------------------------------------------------------------------------------
                        ' Invocar al WebService
                        '--------------------------------------------------------------------------------------
                        If lResultados Then
                            Try
                                ' A new proxy instance is created on each query, so the URL and
                                ' proxy settings below apply to this call only.
                                Dim wsAFIP As New rcAFIPTest.RemCarneService()

                                ' The endpoint comes from a class field rather than the proxy's
                                ' built-in address, so callers can redirect it.
                                wsAFIP.Url = rcDireccionServicioTestURL

                                ' An HTTP proxy is attached only when ProxyUserName is non-empty;
                                ' otherwise the service proxy keeps its default connection
                                ' settings.
                                If ProxyUserName = "" Then
                                Else
                                    wsAFIP.Proxy = proxydatos()
                                End If

                                ' The argument order is remito code, client id, CUIT, voucher
                                ' type, point of issue and number, each followed by its flag. The
                                ' harina call puts CUIT last, so the order cannot be copied
                                ' between the two.
                                rcrespuestaconsultarEstadoremito = wsAFIP.consultarEstadosRemito(rcAuthRequest, cCodRemito, bCodRemitoVacio, cIdCliente, bIdClienteVacio, cCuit, bCuitVacio, cTipoComprobante, bTipoComprobanteVacio, cPuntoEmision, bPuntoEmisionVacio, cNumero, bNumeroVacio)

                                ' Any non-null response counts as success, even when it carries
                                ' error arrays; the caller has to inspect the loaded errors to
                                ' tell acceptance from rejection.
                                If rcrespuestaconsultarEstadoremito Is Nothing Then
                                    lResultados = False
                                Else
                                    lResultados = True
                                    ' The response is copied to the class field because the
                                    ' error-loading methods read it from there rather than through
                                    ' a parameter.
                                    xrcrespuestaconsultarEstadoremito = rcrespuestaconsultarEstadoremito

                                    If rcrespuestaconsultarEstadoremito.arrayErrores IsNot Nothing Then
                                        ' Errors from arrayErrores go to rcCargarErrores with 0,
                                        ' and format errors go to rcCargarErrores2 with 2. Both
                                        ' may run for one response, and neither changes
                                        ' lResultados.
                                        rcCargarErrores(rcrespuestaconsultarEstadoremito.arrayErrores, 0)
                                    End If
                                    If rcrespuestaconsultarEstadoremito.arrayErroresFormato IsNot Nothing Then
                                        rcCargarErrores2(rcrespuestaconsultarEstadoremito.arrayErroresFormato, 2)
                                    End If
                                End If
                            Catch ex As Exception

                                ' Code 66 marks a failure during the call itself, such as a
                                ' network or SOAP fault, and is distinct from 55, which marks a
                                ' failure while building credentials.
                                strUltimoMensajeError = ex.Message
                                iUltimoNumeroError = 66
                                lResultados = False

                            End Try

                            '--------------------------------------------------------------------------------------
                            ' Generar el XML y obviar el OK
                            '--------------------------------------------------------------------------------------
                            If Not ArchivoXMLRecibido = "" Then
                                ' This runs whenever the credentials were built, even after a
                                ' failed call, in which case it writes the still-Nothing response.
                                ' A write error is kept only in strArchivoXMLError and never
                                ' changes the returned result.
                                Try

                                    Dim writer As StreamWriter
                                    ' The serializer type must match the test-namespace response
                                    ' type; the production branch builds its own serializer for
                                    ' the rcAFIP type.
                                    Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.ConsultarEstadosRemitoReturnType))

                                    ' StreamWriter opened on a path overwrites any existing file,
                                    ' so each query replaces the previous dump, and Close flushes
                                    ' the XML to disk.
                                    writer = New StreamWriter(ArchivoXMLRecibido)
                                    serializer.Serialize(writer, rcrespuestaconsultarEstadoremito)
                                    writer.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If
                        End If


                    ' The production branch repeats the test steps with rcAFIP types,
                    ' rcDireccionServicioURL, the Real response field and the Real error loaders.
                    Case Else

                        ' ============================================
                        ' Crear las clases para la invocacion al WebService
                        ' ============================================
                        Dim rcAuthRequest As New rcAFIP.AuthRequestType

                        ' This is kept separate from the test variable because the two proxy
                        ' namespaces define distinct response types.
                        Dim rcRealrespuestaconsultarEstadoremito As rcAFIP.ConsultarEstadosRemitoReturnType = Nothing

                        Dim Vehiculo As New rcAFIP.VehiculoType

                        '--------------------------------------------------------------------------------------
                        ' Generar los datos para la invocacion al WebService: DE AUTORIZACION
                        '--------------------------------------------------------------------------------------
                        Try

                            ' These are the same credentials as in the test branch; only the
                            ' request type differs.
                            rcAuthRequest.cuitRepresentada = cuit
                            rcAuthRequest.token = rctoken
                            rcAuthRequest.sign = rcSign

                        Catch ex As Exception

                            iUltimoNumeroError = 55
                            strUltimoMensajeError = ex.Message
                            lResultados = False

                        End Try

                        '--------------------------------------------------------------------------------------
                        ' Invocar al WebService
                        '--------------------------------------------------------------------------------------
                        If lResultados Then
                            Try
                                ' This is the production service proxy, built fresh on each call
                                ' like the test one.
                                Dim wsAFIP As New rcAFIP.RemCarneService()

                                ' Production uses rcDireccionServicioURL, while the test branch
                                ' uses rcDireccionServicioTestURL.
                                wsAFIP.Url = rcDireccionServicioURL

                                If ProxyUserName = "" Then
                                Else
                                    wsAFIP.Proxy = proxydatos()
                                End If

                                ' This uses the same carne argument order as the test call, with
                                ' CUIT third, followed by its flag.
                                rcRealrespuestaconsultarEstadoremito = wsAFIP.consultarEstadosRemito(rcAuthRequest, cCodRemito, bCodRemitoVacio, cIdCliente, bIdClienteVacio, cCuit, bCuitVacio, cTipoComprobante, bTipoComprobanteVacio, cPuntoEmision, bPuntoEmisionVacio, cNumero, bNumeroVacio)

                                If rcRealrespuestaconsultarEstadoremito Is Nothing Then
                                    lResultados = False
                                Else
                                    lResultados = True
                                    ' The response is stored in the Real field, which the rcReal
                                    ' error loaders read; the test field stays Nothing on this
                                    ' path.
                                    xrcRealrespuestaconsultarEstadoremito = rcRealrespuestaconsultarEstadoremito

                                    If rcRealrespuestaconsultarEstadoremito.arrayErrores IsNot Nothing Then
                                        ' The Real variants receive the production error arrays,
                                        ' using the same 0 and 2 second arguments as the test
                                        ' branch.
                                        rcRealCargarErrores(rcRealrespuestaconsultarEstadoremito.arrayErrores, 0)
                                    End If
                                    If rcRealrespuestaconsultarEstadoremito.arrayErroresFormato IsNot Nothing Then
                                        rcRealCargarErrores2(rcRealrespuestaconsultarEstadoremito.arrayErroresFormato, 2)
                                    End If
                                End If
                            Catch ex As Exception

                                strUltimoMensajeError = ex.Message
                                iUltimoNumeroError = 66
                                lResultados = False

                            End Try

                            '--------------------------------------------------------------------------------------
                            ' Generar el XML y obviar el OK
                            '--------------------------------------------------------------------------------------
                            If Not ArchivoXMLRecibido = "" Then
                                Try

                                    Dim writer As StreamWriter
                                    ' The serializer is built for the production response type so
                                    ' that it matches the variable being written.
                                    Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(rcAFIP.ConsultarEstadosRemitoReturnType))

                                    writer = New StreamWriter(ArchivoXMLRecibido)
                                    serializer.Serialize(writer, rcRealrespuestaconsultarEstadoremito)
                                    writer.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If
                        End If

                End Select

                ' Only the carne path reaches this Return; cases 1 and 2 exit with the value
                ' already assigned to the function name.
                Return lResultados
        End Select
    End Function

    ''' <summary>
    ''' Runs the harina query when rcVersion is 1, following the same steps as the carne path: reset
    ''' errors, normalize blanks, authenticate, call the service, load errors and optionally dump
    ''' XML. It uses its own rh-prefixed response fields and loaders, and returns True only when a
    ''' response object came back.
    ''' </summary>
    Friend Function rhConsultarRemitoEstado(ByVal cCodRemito As String, ByVal cIdCliente As String, ByVal cTipoComprobante As String, ByVal cPuntoEmision As String, ByVal cNumero As String, ByVal cCuit As String) As Boolean
        '-------------------------------------------------------------------------------------------------------
        'REMITO HARINA
        '-------------------------------------------------------------------------------------------------------

        strUltimoMensajeError = ""
        ' The harina path clears the same shared error fields as carne, so callers read results
        ' the same way whatever the version.
        iUltimoNumeroError = 0

        ' ============================================
        ' Crear las variables para la invocacion al WebService
        ' ============================================
        Dim lResultados As Boolean = True
        ' The harina path resets the same ircErrorItemCantidad counter as carne, not a separate
        ' one.
        ircErrorItemCantidad = 0

        ' Both harina response fields are cleared, so a stale response from an earlier query is
        ' never read by the rh error loaders.
        xrhrespuestaconsultarEstadoremito = Nothing 'Se declara fuera de la funcion porque se usa en los metodos para cargar los errores
        xrhRealrespuestaconsultarEstadoremito = Nothing 'Se declara fuera de la funcion porque se usa en los metodos para cargar los errores

        Dim iregistro As Integer = 0

        ' As in the carne path, a flag stays True when its value was supplied and turns False when
        ' the value was blank.
        Dim bCodRemitoVacio As Boolean = True
        Dim bIdClienteVacio As Boolean = True
        Dim bTipoComprobanteVacio As Boolean = True
        Dim bPuntoEmisionVacio As Boolean = True
        Dim bNumeroVacio As Boolean = True

        Dim bCuitVacio As Boolean = True

        ' Blank filters become "0" with the flag False; a caller that passes only a remito code
        ' still sends five "0" values, each marked False.
        If cCuit.Trim = "" Then
            cCuit = "0"
            bCuitVacio = False
        End If

        If cCodRemito.Trim = "" Then
            cCodRemito = "0"
            bCodRemitoVacio = False
        End If
        If cIdCliente.Trim = "" Then
            cIdCliente = "0"
            bIdClienteVacio = False
        End If
        If cTipoComprobante.Trim = "" Then
            cTipoComprobante = CStr(0)
            bTipoComprobanteVacio = False
        End If
        If cPuntoEmision.Trim = "" Then
            cPuntoEmision = "0"
            bPuntoEmisionVacio = False
        End If
        If cNumero.Trim = "" Then
            cNumero = "0"
            bNumeroVacio = False
        End If

        ' Test mode selects the rhAFIPTest proxy types, and any other Modo selects rhAFIP.
        Select Case Modo
            Case modoFiscal.Test

                ' ============================================
                ' Crear las clases para la invocacion al WebService
                ' ============================================
                Dim rhAuthRequest As New rhAFIPTest.AuthRequestType

                ' The response stays Nothing if the call throws, and is then serialized in that
                ' state below.
                Dim rhrespuestaconsultarEstadoremito As rhAFIPTest.ConsultarEstadosRemitoReturnType = Nothing

                Dim Vehiculo As New rhAFIPTest.VehiculoType

                '--------------------------------------------------------------------------------------
                ' Generar los datos para la invocacion al WebService: DE AUTORIZACION
                '--------------------------------------------------------------------------------------
                Try

                    ' The harina request is built from the same rc-prefixed token and sign fields
                    ' as carne, so one set of credentials serves all three services.
                    rhAuthRequest.cuitRepresentada = cuit
                    rhAuthRequest.token = rctoken
                    rhAuthRequest.sign = rcSign

                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    lResultados = False

                End Try

                '--------------------------------------------------------------------------------------
                ' Invocar al WebService
                '--------------------------------------------------------------------------------------
                If lResultados Then
                    Try
                        ' The test harina proxy is created per call, like the other services.
                        Dim wsAFIP As New rhAFIPTest.RemHarinaService()

                        ' The test URL comes from the same rcDireccionServicioTestURL field the
                        ' carne path uses, so both test services share one configured address.
                        wsAFIP.Url = rcDireccionServicioTestURL

                        ' The proxy settings are applied only when ProxyUserName is non-empty,
                        ' matching the other paths.
                        If ProxyUserName = "" Then
                        Else
                            wsAFIP.Proxy = proxydatos()
                        End If

                        ' Harina order is remito code, client id, voucher type, point of issue,
                        ' number and then CUIT, each followed by its flag; CUIT comes last here,
                        ' unlike in carne.
                        rhrespuestaconsultarEstadoremito = wsAFIP.consultarEstadosRemito(rhAuthRequest, cCodRemito, bCodRemitoVacio, cIdCliente, bIdClienteVacio, cTipoComprobante, bTipoComprobanteVacio, cPuntoEmision, bPuntoEmisionVacio, cNumero, bNumeroVacio, cCuit, bCuitVacio)

                        ' Only a Nothing response fails; a response with errors still returns
                        ' True.
                        If rhrespuestaconsultarEstadoremito Is Nothing Then
                            lResultados = False
                        Else
                            lResultados = True
                            ' The response is stored in the test harina field that the rh error
                            ' loaders read.
                            xrhrespuestaconsultarEstadoremito = rhrespuestaconsultarEstadoremito

                            If rhrespuestaconsultarEstadoremito.arrayErrores IsNot Nothing Then
                                ' Service errors go to rhCargarErrores with 0, and format errors
                                ' go to rhCargarErrores2 with 2.
                                rhCargarErrores(rhrespuestaconsultarEstadoremito.arrayErrores, 0)
                            End If
                            If rhrespuestaconsultarEstadoremito.arrayErroresFormato IsNot Nothing Then
                                rhCargarErrores2(rhrespuestaconsultarEstadoremito.arrayErroresFormato, 2)
                            End If
                        End If
                    Catch ex As Exception

                        ' The exception message is kept and code 66 is set, so the caller can tell
                        ' a call failure from a credential failure (55).
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        lResultados = False

                    End Try

                    '--------------------------------------------------------------------------------------
                    ' Generar el XML y obviar el OK
                    '--------------------------------------------------------------------------------------
                    If Not ArchivoXMLRecibido = "" Then
                        ' The XML dump runs even when the call failed, and a write error is
                        ' recorded only in strArchivoXMLError.
                        Try

                            Dim writer As StreamWriter
                            ' The serializer type must match rhAFIPTest's response type, or
                            ' Serialize throws and the error lands in strArchivoXMLError.
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(rhAFIPTest.ConsultarEstadosRemitoReturnType))

                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, rhrespuestaconsultarEstadoremito)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If


            ' The production harina branch mirrors the test one with rhAFIP types,
            ' rcDireccionServicioURL and the Real field and loaders.
            Case Else

                ' ============================================
                ' Crear las clases para la invocacion al WebService
                ' ============================================
                Dim rhAuthRequest As New rhAFIP.AuthRequestType

                Dim rhRealrespuestaconsultarEstadoremito As rhAFIP.ConsultarEstadosRemitoReturnType = Nothing

                Dim Vehiculo As New rhAFIP.VehiculoType

                '--------------------------------------------------------------------------------------
                ' Generar los datos para la invocacion al WebService: DE AUTORIZACION
                '--------------------------------------------------------------------------------------
                Try

                    rhAuthRequest.cuitRepresentada = cuit
                    rhAuthRequest.token = rctoken
                    rhAuthRequest.sign = rcSign

                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    lResultados = False

                End Try

                '--------------------------------------------------------------------------------------
                ' Invocar al WebService
                '--------------------------------------------------------------------------------------
                If lResultados Then
                    Try
                        ' The production harina proxy is built per call.
                        Dim wsAFIP As New rhAFIP.RemHarinaService()

                        ' The production URL is the same rcDireccionServicioURL field used by
                        ' carne.
                        wsAFIP.Url = rcDireccionServicioURL

                        If ProxyUserName = "" Then
                        Else
                            wsAFIP.Proxy = proxydatos()
                        End If

                        ' This uses the same harina argument order as the test call, with CUIT and
                        ' its flag last.
                        rhRealrespuestaconsultarEstadoremito = wsAFIP.consultarEstadosRemito(rhAuthRequest, cCodRemito, bCodRemitoVacio, cIdCliente, bIdClienteVacio, cTipoComprobante, bTipoComprobanteVacio, cPuntoEmision, bPuntoEmisionVacio, cNumero, bNumeroVacio, cCuit, bCuitVacio)

                        If rhRealrespuestaconsultarEstadoremito Is Nothing Then
                            lResultados = False
                        Else
                            lResultados = True
                            ' Only the Real harina field is set on this path; the test field
                            ' remains Nothing.
                            xrhRealrespuestaconsultarEstadoremito = rhRealrespuestaconsultarEstadoremito

                            If rhRealrespuestaconsultarEstadoremito.arrayErrores IsNot Nothing Then
                                ' Production error arrays go to the rhReal loaders, with the same
                                ' 0 and 2 second arguments.
                                rhRealCargarErrores(rhRealrespuestaconsultarEstadoremito.arrayErrores, 0)
                            End If
                            If rhRealrespuestaconsultarEstadoremito.arrayErroresFormato IsNot Nothing Then
                                rhRealCargarErrores2(rhRealrespuestaconsultarEstadoremito.arrayErroresFormato, 2)
                            End If
                        End If
                    Catch ex As Exception

                        ' A call failure here sets code 66 and returns False, the same as in every
                        ' other branch.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        lResultados = False

                    End Try

                    '--------------------------------------------------------------------------------------
                    ' Generar el XML y obviar el OK
                    '--------------------------------------------------------------------------------------
                    If Not ArchivoXMLRecibido = "" Then
                        Try

                            Dim writer As StreamWriter
                            ' The serializer is built for the production harina response type to
                            ' match the variable written below.
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(rhAFIP.ConsultarEstadosRemitoReturnType))

                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, rhRealrespuestaconsultarEstadoremito)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If

        End Select

        ' Returns True only when the service returned a response object, regardless of any errors
        ' it contains.
        Return lResultados

    End Function
    ''' <summary>
    ''' Runs the azucar query when rcVersion is 2, following the same steps as the other paths,
    ''' except that the service call takes only the auth request and the remito code. It uses
    ''' ra-prefixed response fields and loaders, and returns True only when a response object came
    ''' back.
    ''' </summary>
    Friend Function raConsultarRemitoEstado(ByVal cCodRemito As String, ByVal cIdCliente As String, ByVal cTipoComprobante As String, ByVal cPuntoEmision As String, ByVal cNumero As String, ByVal cCuit As String) As Boolean
        '-------------------------------------------------------------------------------------------------------
        'REMITO AZUCAR
        '-------------------------------------------------------------------------------------------------------
        strUltimoMensajeError = ""
        ' The azucar path clears the same shared error fields, so callers read results the same
        ' way for every version.
        iUltimoNumeroError = 0

        ' ============================================
        ' Crear las variables para la invocacion al WebService
        ' ============================================
        Dim lResultados As Boolean = True
        ' The azucar path resets the shared ircErrorItemCantidad counter here as well.
        ircErrorItemCantidad = 0

        ' Both azucar response fields are cleared, so only the one for the active Modo holds a
        ' response after the call.
        xrarespuestaconsultarEstadoremito = Nothing 'Se declara fuera de la funcion porque se usa en los metodos para cargar los errores
        xraRealrespuestaconsultarEstadoremito = Nothing 'Se declara fuera de la funcion porque se usa en los metodos para cargar los errores

        Dim iregistro As Integer = 0

        ' The azucar path computes these flags the same way, but none of them reaches the azucar
        ' service call below.
        Dim bCodRemitoVacio As Boolean = True
        Dim bIdClienteVacio As Boolean = True
        Dim bTipoComprobanteVacio As Boolean = True
        Dim bPuntoEmisionVacio As Boolean = True
        Dim bNumeroVacio As Boolean = True

        Dim bCuitVacio As Boolean = True

        ' All six inputs are normalized as in the other paths, but only cCodRemito is sent, so a
        ' blank code is queried as "0"; Nothing arguments still throw at Trim.
        If cCuit.Trim = "" Then
            cCuit = "0"
            bCuitVacio = False
        End If

        If cCodRemito.Trim = "" Then
            cCodRemito = "0"
            bCodRemitoVacio = False
        End If

        If cIdCliente.Trim = "" Then
            cIdCliente = "0"
            bIdClienteVacio = False
        End If

        If cTipoComprobante.Trim = "" Then
            cTipoComprobante = CStr(0)
            bTipoComprobanteVacio = False
        End If

        If cPuntoEmision.Trim = "" Then
            cPuntoEmision = "0"
            bPuntoEmisionVacio = False
        End If

        If cNumero.Trim = "" Then
            cNumero = "0"
            bNumeroVacio = False
        End If

        ' Test mode uses raAFIPTest types and the test URL; any other Modo uses raAFIP.
        Select Case Modo
            Case modoFiscal.Test

                ' ============================================
                ' Crear las clases para la invocacion al WebService
                ' ============================================
                Dim raAuthRequest As New raAFIPTest.AuthRequestType

                ' The response stays Nothing when the call throws, and is then serialized in that
                ' state.
                Dim rarespuestaconsultarEstadoremito As raAFIPTest.ConsultarEstadosRemitoReturnType = Nothing

                '--------------------------------------------------------------------------------------
                ' Generar los datos para la invocacion al WebService: DE AUTORIZACION
                '--------------------------------------------------------------------------------------
                Try

                    ' The azucar request uses the same cuit, rctoken and rcSign values as the
                    ' other services.
                    raAuthRequest.cuitRepresentada = cuit
                    raAuthRequest.token = rctoken
                    raAuthRequest.sign = rcSign

                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    lResultados = False

                End Try

                '--------------------------------------------------------------------------------------
                ' Invocar al WebService
                '--------------------------------------------------------------------------------------
                If lResultados Then
                    Try
                        ' The test azucar proxy is created per call.
                        Dim wsAFIP As New raAFIPTest.RemAzucarService()

                        ' The azucar test service is reached through the same
                        ' rcDireccionServicioTestURL field as the other test services.
                        wsAFIP.Url = rcDireccionServicioTestURL

                        If ProxyUserName = "" Then
                        Else
                            ' The proxy is attached only when ProxyUserName is non-empty, matching
                            ' the other paths.
                            wsAFIP.Proxy = proxydatos()
                        End If

                        ' Only the remito code is sent; the client, voucher type, point of issue,
                        ' number and CUIT filters have no effect on an azucar query.
                        rarespuestaconsultarEstadoremito = wsAFIP.consultarEstadosRemito(raAuthRequest, cCodRemito)

                        ' A Nothing response returns False with no error code or message set.
                        If rarespuestaconsultarEstadoremito Is Nothing Then
                            lResultados = False
                        Else
                            lResultados = True
                            ' The response is stored in the test azucar field read by the ra error
                            ' loaders.
                            xrarespuestaconsultarEstadoremito = rarespuestaconsultarEstadoremito

                            If rarespuestaconsultarEstadoremito.arrayErrores IsNot Nothing Then
                                ' Service errors go to raCargarErrores with 0, and format errors
                                ' go to raCargarErrores2 with 2.
                                raCargarErrores(rarespuestaconsultarEstadoremito.arrayErrores, 0)
                            End If
                            If rarespuestaconsultarEstadoremito.arrayErroresFormato IsNot Nothing Then
                                raCargarErrores2(rarespuestaconsultarEstadoremito.arrayErroresFormato, 2)
                            End If
                        End If
                    Catch ex As Exception

                        ' Code 66 marks a failure of the call itself, whatever the service type.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        lResultados = False

                    End Try

                    '--------------------------------------------------------------------------------------
                    ' Generar el XML y obviar el OK
                    '--------------------------------------------------------------------------------------
                    If Not ArchivoXMLRecibido = "" Then
                        ' The XML is written even after a failed call, and write errors go only to
                        ' strArchivoXMLError.
                        Try

                            Dim writer As StreamWriter
                            ' The serializer type must match raAFIPTest's response type.
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(raAFIPTest.ConsultarEstadosRemitoReturnType))

                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, rarespuestaconsultarEstadoremito)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If


            ' The production azucar branch mirrors the test one with raAFIP types, the production
            ' URL and the Real field and loaders.
            Case Else

                ' ============================================
                ' Crear las clases para la invocacion al WebService
                ' ============================================
                Dim raAuthRequest As New raAFIP.AuthRequestType

                Dim raRealrespuestaconsultarEstadoremito As raAFIP.ConsultarEstadosRemitoReturnType = Nothing

                '--------------------------------------------------------------------------------------
                ' Generar los datos para la invocacion al WebService: DE AUTORIZACION
                '--------------------------------------------------------------------------------------
                Try

                    raAuthRequest.cuitRepresentada = cuit
                    raAuthRequest.token = rctoken
                    raAuthRequest.sign = rcSign

                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    lResultados = False

                End Try

                '--------------------------------------------------------------------------------------
                ' Invocar al WebService
                '--------------------------------------------------------------------------------------
                If lResultados Then
                    Try
                        ' The production azucar proxy is built per call.
                        Dim wsAFIP As New raAFIP.RemAzucarService()

                        ' Production azucar is reached through the same rcDireccionServicioURL
                        ' field as the other production services.
                        wsAFIP.Url = rcDireccionServicioURL

                        If ProxyUserName = "" Then
                        Else
                            wsAFIP.Proxy = proxydatos()
                        End If

                        ' As in test mode, only the auth request and the remito code are sent.
                        raRealrespuestaconsultarEstadoremito = wsAFIP.consultarEstadosRemito(raAuthRequest, cCodRemito)

                        If raRealrespuestaconsultarEstadoremito Is Nothing Then
                            lResultados = False
                        Else
                            lResultados = True
                            ' Only the Real azucar field is set on this path; the test field
                            ' remains Nothing.
                            xraRealrespuestaconsultarEstadoremito = raRealrespuestaconsultarEstadoremito

                            If raRealrespuestaconsultarEstadoremito.arrayErrores IsNot Nothing Then
                                ' Production error arrays go to the raReal loaders, with the same
                                ' 0 and 2 second arguments.
                                raRealCargarErrores(raRealrespuestaconsultarEstadoremito.arrayErrores, 0)
                            End If
                            If raRealrespuestaconsultarEstadoremito.arrayErroresFormato IsNot Nothing Then
                                raRealCargarErrores2(raRealrespuestaconsultarEstadoremito.arrayErroresFormato, 2)
                            End If
                        End If
                    Catch ex As Exception

                        ' A call failure here sets code 66 and returns False, as in the other
                        ' branches.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        lResultados = False

                    End Try

                    '--------------------------------------------------------------------------------------
                    ' Generar el XML y obviar el OK
                    '--------------------------------------------------------------------------------------
                    If Not ArchivoXMLRecibido = "" Then
                        Try

                            Dim writer As StreamWriter
                            ' The serializer is built for the production azucar response type to
                            ' match the variable written below.
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(raAFIP.ConsultarEstadosRemitoReturnType))

                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, raRealrespuestaconsultarEstadoremito)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If

        End Select

        ' Returns True only when the service returned a response object, regardless of any errors
        ' it contains.
        Return lResultados

    End Function

#End Region


End Class
