' Queries a web service through generated client proxies for the establishments enabled for a
' represented taxpayer number, for the localities of one province, or for the localities of every
' province. The results are copied into the class's shared result arrays and counters. Each query
' method picks the test or production proxy types and URL from Modo, fills an auth object from
' cuit plus a token and sign held by the class, and optionally routes through a proxy from
' proxydatos. It then makes the call and reports success as its Boolean result. Failures are never
' thrown to the caller: they set iUltimoNumeroError and strUltimoMensajeError, which are cleared
' before each query, so callers read them after a False return. The g2 and g4 variants differ only
' in the proxy namespaces, service class and URL fields they use, while g1ObtenerLocalidadesTodas
' hands off by g1Version before falling back to one v11 call for provinces plus one per province
' for localities.
Imports WSAFIPFE.COMAFIPWS
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports WSAFIPFEC

Partial Public Class Factura
#Region "Private"

    'Grupo1

    'Grupo2+

    'g2-ConsultarEstablecimiento

    'g2-ConsultarLocalidadesPorCodigoProvincia

    'g2-ConsultarLocalidadesTodas

    'g2-ConsultarEstablecimiento

    'g2-ConsultarLocalidadesPorCodigoProvincia

    'g2-ConsultarLocalidadesTodas

#End Region

#Region "g2"

    '---------------------------------------------------
    ' g2ConsultarEstablecimiento
    '---------------------------------------------------

    ' Albaran
    ' consultarEstablecimientos
    ' Este método permite consultar los datos de los establecimientos habilitados de un responsable.

    Friend Function g2ConsultarEstablecimiento() As Boolean

        ' The function name doubles as the result variable: it starts True, any failing step below
        ' turns it False, and that value also gates whether the next step runs.
        g2ConsultarEstablecimiento = True

        ' Limpia propiedades
        strUltimoMensajeError = ""
        ' Error state is reset so a True return never carries a stale message from an earlier
        ' call. Below, 55 marks a failure while filling the auth data and 6 a failure in building
        ' the proxy, calling the service or reading its reply.
        iUltimoNumeroError = 0

        igEstablecimientoItemCantidad = 0

        Dim i As Integer

        ' Hace la consulta
        If Modo = modoFiscal.Test Then


            ' Test mode builds g2AFIPTest types and targets g2DireccionServicioTestURL; the Else
            ' branch repeats the same steps with g2AFIP types and g2DireccionServicioURL.
            Dim authPrueba As New g2AFIPTest.authType
            Try

                ' The auth block carries cuit with the g1token and g1sign pair, which are only
                ' read here, so they must already hold values before this method is called.
                authPrueba.cuitRepresentado = cuit
                authPrueba.token = g1token
                authPrueba.sign = g1sign


            Catch ex As Exception

                ' A failure while filling auth records error 55 and leaves the result False, which
                ' skips the service call below.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g2ConsultarEstablecimiento = False

            End Try

            ' Only reached with True when auth was filled, so no request is sent after an auth
            ' failure.
            If g2ConsultarEstablecimiento = True Then

                Try


                    Dim requestPrueba As New g2AFIPTest.consultarEstablecimientosRequestType()
                    ' A new proxy instance is created per call, so URL and proxy settings are
                    ' taken fresh each time and nothing is kept between calls.
                    Dim proxyPrueba As New g2AFIPTest.CTGService_v30()


                    ' Because the URL is read on every call, a change to
                    ' g2DireccionServicioTestURL takes effect on the next query.
                    proxyPrueba.Url = g2DireccionServicioTestURL

                    ' An empty ProxyUserName leaves the proxy client's default network settings;
                    ' any other value routes the call through the proxy object built by
                    ' proxydatos.
                    If ProxyUserName = "" Then


                    Else

                        proxyPrueba.Proxy = Me.proxydatos()
                    End If

                    ' The request only needs the auth block; this query takes no other parameters.
                    requestPrueba.auth = authPrueba


                    ' Any fault raised by the call itself lands in the Catch below as error 6.
                    Dim resPrueba As g2AFIPTest.consultarEstablecimientosReturnType = proxyPrueba.consultarEstablecimientos(requestPrueba)

                    ' A Nothing reply returns False at once without setting an error number or
                    ' message, so a caller can see False while iUltimoNumeroError is still 0.
                    If resPrueba Is Nothing Then
                        g2ConsultarEstablecimiento = False
                        Exit Function
                    Else

                        ' Entries are written by index into agEstablecimiento without resizing, so
                        ' it must already have at least this many slots. For example, a reply with
                        ' 3 items sets the count to 3 and fills indexes 0, 1 and 2. An empty reply
                        ' array gives count 0 and no loop pass.
                        g1EstablecimientoItemCantidad = resPrueba.arrayEstablecimientos.Length

                        For i = 0 To g1EstablecimientoItemCantidad - 1
                            ' Each returned element is kept as its ToString text in the codigo
                            ' field.
                            agEstablecimiento(i).codigo = resPrueba.arrayEstablecimientos(i).ToString()
                        Next


                    End If

                Catch ex2 As Exception
                    ' Entries copied before an exception stay in agEstablecimiento, while the
                    ' method returns False with the exception message and error 6.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g2ConsultarEstablecimiento = False


                End Try

            End If

        Else

            ' Production branch: identical flow to the test branch, using g2AFIP types,
            ' CTGService_v30 and g2DireccionServicioURL.
            Dim auth As New g2AFIP.authType
            Try

                auth.cuitRepresentado = cuit
                auth.token = g1token
                auth.sign = g1sign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g2ConsultarEstablecimiento = False

            End Try

            ' Skipped when filling auth failed above.
            If g2ConsultarEstablecimiento = True Then

                Try

                    ' DESA
                    ' propertyRef -> consultarEstablecimientos
                    Dim request As New g2AFIP.consultarEstablecimientosRequestType()
                    Dim proxy As New g2AFIP.CTGService_v30()

                    ' The production endpoint comes from g2DireccionServicioURL, read fresh on
                    ' each call.
                    proxy.Url = g2DireccionServicioURL

                    If ProxyUserName = "" Then

                    Else

                        ' The same proxydatos routing rule as in test mode applies here.
                        proxy.Proxy = Me.proxydatos()
                    End If

                    request.auth = auth

                    ' DESA
                    'CtgService v30
                    Dim res As g2AFIP.consultarEstablecimientosReturnType = proxy.consultarEstablecimientos(request)

                    ' As in test mode, a Nothing reply gives False with the error fields still
                    ' cleared.
                    If res Is Nothing Then
                        g2ConsultarEstablecimiento = False
                        Exit Function
                    Else

                        ' The reply size sets the count, and the loop fills agEstablecimiento from
                        ' index 0 upward.
                        g1EstablecimientoItemCantidad = res.arrayEstablecimientos.Length

                        For i = 0 To g1EstablecimientoItemCantidad - 1
                            agEstablecimiento(i).codigo = res.arrayEstablecimientos(i).ToString()
                        Next

                    End If


                Catch ex2 As Exception
                    ' Any failure in the call or in reading the reply becomes error 6 with the
                    ' exception's message.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g2ConsultarEstablecimiento = False

                End Try

            End If

        End If

    End Function

    '---------------------------------------------------
    ' g4ConsultarEstablecimiento
    '---------------------------------------------------

    ' Albaran
    ' consultarEstablecimientos
    ' Este método permite consultar los datos de los establecimientos habilitados de un responsable.

    Friend Function g4ConsultarEstablecimiento() As Boolean

        ' Follows g2ConsultarEstablecimiento step by step, but builds G4Test or g4AFIP types and
        ' calls CTGService_v40 at the g4 URLs. Results land in the same agEstablecimiento array
        ' and count, so a call to either method replaces what the other wrote in the overlapping
        ' indexes.
        g4ConsultarEstablecimiento = True

        ' Limpia propiedades
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        igEstablecimientoItemCantidad = 0

        Dim i As Integer

        ' Hace la consulta
        If Me.Modo = modoFiscal.Test Then


            ' Test mode uses the G4Test namespace; the auth fields are the same cuit, g1token and
            ' g1sign as in the g2 version.
            Dim authPrueba As New G4Test.authType
            Try

                authPrueba.cuitRepresentado = cuit
                authPrueba.token = g1token
                authPrueba.sign = g1sign


            Catch ex As Exception

                ' Error 55 again marks a failure while filling the auth block.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g4ConsultarEstablecimiento = False

            End Try

            ' Without valid auth data the request is never built or sent.
            If g4ConsultarEstablecimiento = True Then

                Try


                    Dim requestPrueba As New G4Test.consultarEstablecimientosRequestType()
                    Dim proxyPrueba As New G4Test.CTGService_v40()


                    ' The g4 test endpoint is kept separately from the g2 one, so each version can
                    ' point at its own service address.
                    proxyPrueba.Url = g4DireccionServicioTestURL


                    ' Proxy routing follows the same rule: proxydatos is used only when
                    ' ProxyUserName is not empty.
                    If ProxyUserName = "" Then


                    Else

                        proxyPrueba.Proxy = Me.proxydatos()
                    End If

                    requestPrueba.auth = authPrueba



                    ' The v40 service is asked with the same request shape as v30: only the auth
                    ' block.
                    Dim resPrueba As G4Test.consultarEstablecimientosReturnType = proxyPrueba.consultarEstablecimientos(requestPrueba)


                    ' A Nothing reply ends the method with False and no error text.
                    If resPrueba Is Nothing Then
                        g4ConsultarEstablecimiento = False
                        Exit Function


                    Else
                        ' Copies every returned code as text into agEstablecimiento from index 0,
                        ' setting the count to the reply length.
                        g1EstablecimientoItemCantidad = resPrueba.arrayEstablecimientos.Length

                        For i = 0 To g1EstablecimientoItemCantidad - 1

                            agEstablecimiento(i).codigo = resPrueba.arrayEstablecimientos(i).ToString()

                        Next


                    End If

                Catch ex2 As Exception
                    ' Exceptions from the call or the copy loop end here as error 6.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g4ConsultarEstablecimiento = False


                End Try

            End If

        Else

            ' Production branch with g4AFIP types, CTGService_v40 and g4DireccionServicioURL.
            Dim auth As New g4AFIP.authType
            Try

                auth.cuitRepresentado = cuit
                auth.token = g1token
                auth.sign = g1sign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g4ConsultarEstablecimiento = False

            End Try

            If g4ConsultarEstablecimiento = True Then

                Try

                    ' DESA
                    ' propertyRef -> consultarEstablecimientos
                    Dim request As New g4AFIP.consultarEstablecimientosRequestType()
                    Dim proxy As New g4AFIP.CTGService_v40()

                    ' The production g4 address is read on each call.
                    proxy.Url = g4DireccionServicioURL

                    If ProxyUserName = "" Then

                    Else

                        proxy.Proxy = Me.proxydatos()
                    End If

                    request.auth = auth

                    ' The reply handling below matches the test branch exactly.
                    Dim res As g4AFIP.consultarEstablecimientosReturnType = proxy.consultarEstablecimientos(request)

                    If res Is Nothing Then
                        g4ConsultarEstablecimiento = False
                        Exit Function


                    Else
                        ' Example: 5 returned establishments set the count to 5 and fill indexes 0
                        ' to 4.
                        g1EstablecimientoItemCantidad = res.arrayEstablecimientos.Length

                        For i = 0 To g1EstablecimientoItemCantidad - 1

                            agEstablecimiento(i).codigo = res.arrayEstablecimientos(i).ToString()

                        Next

                    End If


                Catch ex2 As Exception
                    ' A failure after some entries were copied leaves those entries in place while
                    ' returning False.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g4ConsultarEstablecimiento = False

                End Try

            End If

        End If

    End Function

    Public Function gObtenerLocalidadesPorCodigoProvincia(ByVal iCodigoProvincia As Integer) As Boolean


    End Function


    '---------------------------------------------------
    ' g2ConsultarLocalidadesPorCodigoProvincia
    '---------------------------------------------------

    ' Albaran
    ' consultarLocalidadesPorProvincia
    ' Este método permite consultar los códigos postales habilitados de un código de provincia.
    Friend Function g2ConsultarLocalidadesPorCodigoProvincia(ByVal iCodigoProvincia As Integer) As Boolean

        ' Returns True with agLocalidad holding code and description pairs for the given province,
        ' or False with the error fields set.
        g2ConsultarLocalidadesPorCodigoProvincia = True

        ' Limpia propiedades
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        igLocalidadItemCantidad = 0

        Dim i As Integer

        ' Hace la consulta
        If Modo = modoFiscal.Test Then

            Dim authPrueba As New g2AFIPTest.authType
            Try

                authPrueba.cuitRepresentado = cuit
                ' This query signs with gtoken and gsign, not the g1token and g1sign pair used by
                ' the establishment queries, so those fields must hold values first.
                authPrueba.token = gtoken
                authPrueba.sign = gsign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                ' Error 55 here means the auth block could not be filled, and no request is made.
                g2ConsultarLocalidadesPorCodigoProvincia = False

            End Try

            If g2ConsultarLocalidadesPorCodigoProvincia Then

                Try


                    Dim requestPrueba As New g2AFIPTest.consultarLocalidadesPorProvinciaRequestType()
                    ' The localities query goes to the same CTGService_v30 client class as the
                    ' establishment query, with its own request type.
                    Dim proxyPrueba As New g2AFIPTest.CTGService_v30()


                    proxyPrueba.Url = g2DireccionServicioTestURL

                    If ProxyUserName = "" Then

                    Else

                        proxyPrueba.Proxy = Me.proxydatos()
                    End If

                    requestPrueba.auth = authPrueba
                    ' The province code is passed through unchanged; the method does no range
                    ' check of its own, so any check on it is up to the service.
                    requestPrueba.codigoProvincia = iCodigoProvincia


                    ' A fault from the service call becomes error 6 in the Catch below.
                    Dim resPrueba As g2AFIPTest.consultarLocalidadesPorProvinciaReturnType = proxyPrueba.consultarLocalidadesPorProvincia(requestPrueba)


                    ' A Nothing reply returns False and leaves the error fields cleared.
                    If resPrueba Is Nothing Then
                        g2ConsultarLocalidadesPorCodigoProvincia = False
                        Exit Function


                    Else

                        ' Example: a reply with 2 localities sets the count to 2 and writes
                        ' agLocalidad(0) and agLocalidad(1), copying codigo into codigoLocalidad
                        ' and descripcion into descripcionLocalidad. agLocalidad must already have
                        ' at least that many slots.
                        g1LocalidadItemCantidad = resPrueba.arrayLocalidades.Length

                        For i = 0 To g1LocalidadItemCantidad - 1

                            agLocalidad(i).codigoLocalidad = resPrueba.arrayLocalidades(i).codigo
                            agLocalidad(i).descripcionLocalidad = resPrueba.arrayLocalidades(i).descripcion

                        Next

                    End If

                Catch ex2 As Exception
                    ' Entries copied before an exception remain in agLocalidad while the method
                    ' returns False.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g2ConsultarLocalidadesPorCodigoProvincia = False

                End Try

            End If

        Else

            ' Production branch: g2AFIP types and g2DireccionServicioURL, with the same gtoken and
            ' gsign auth.
            Dim auth As New g2AFIP.authType
            Try

                auth.cuitRepresentado = cuit
                auth.token = gtoken
                auth.sign = gsign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g2ConsultarLocalidadesPorCodigoProvincia = False

            End Try

            If g2ConsultarLocalidadesPorCodigoProvincia Then

                Try

                    ' DESA
                    ' consultarLocalidadesPorProvincia
                    Dim request As New g2AFIP.consultarLocalidadesPorProvinciaRequestType()
                    Dim proxy As New g2AFIP.CTGService_v30()

                    proxy.Url = g2DireccionServicioURL

                    If ProxyUserName = "" Then

                    Else

                        proxy.Proxy = Me.proxydatos()
                    End If

                    request.auth = auth
                    ' The same province code goes into the production request.
                    request.codigoProvincia = iCodigoProvincia


                    Dim res As g2AFIP.consultarLocalidadesPorProvinciaReturnType = proxy.consultarLocalidadesPorProvincia(request)


                    If res Is Nothing Then
                        g2ConsultarLocalidadesPorCodigoProvincia = False
                        Exit Function


                    Else

                        ' Slots past the new count keep whatever an earlier, longer reply left in
                        ' them; only indexes below the count are rewritten.
                        g1LocalidadItemCantidad = res.arrayLocalidades.Length

                        For i = 0 To g1LocalidadItemCantidad - 1

                            agLocalidad(i).codigoLocalidad = res.arrayLocalidades(i).codigo
                            agLocalidad(i).descripcionLocalidad = res.arrayLocalidades(i).descripcion


                        Next

                    End If


                Catch ex2 As Exception
                    ' The error number and text follow the same convention as in test mode.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g2ConsultarLocalidadesPorCodigoProvincia = False

                End Try

            End If

        End If

    End Function
    '---------------------------------------------------
    ' g4ConsultarLocalidadesPorCodigoProvincia
    '---------------------------------------------------

    ' Albaran
    ' consultarLocalidadesPorProvincia
    ' Este método permite consultar los códigos postales habilitados de un código de provincia.
    Friend Function g4ConsultarLocalidadesPorCodigoProvincia(ByVal iCodigoProvincia As Integer) As Boolean


        ' Same flow as g2ConsultarLocalidadesPorCodigoProvincia, using CTGService_v40 and the g4
        ' URLs, and writing into the same agLocalidad array and count.
        g4ConsultarLocalidadesPorCodigoProvincia = True

        ' Limpia propiedades
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        igLocalidadItemCantidad = 0

        Dim i As Integer

        ' Hace la consulta
        If Me.Modo = modoFiscal.Test Then


            Dim authPrueba As New G4Test.authType
            Try

                ' Auth is built from cuit, gtoken and gsign, as in the g2 locality query.
                authPrueba.cuitRepresentado = cuit
                authPrueba.token = gtoken
                authPrueba.sign = gsign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g4ConsultarLocalidadesPorCodigoProvincia = False

            End Try

            If g4ConsultarLocalidadesPorCodigoProvincia Then

                Try


                    Dim requestPrueba As New G4Test.consultarLocalidadesPorProvinciaRequestType()
                    Dim proxyPrueba As New G4Test.CTGService_v40()


                    ' Test calls go to g4DireccionServicioTestURL.
                    proxyPrueba.Url = g4DireccionServicioTestURL

                    If ProxyUserName = "" Then

                    Else

                        proxyPrueba.Proxy = Me.proxydatos()
                    End If

                    requestPrueba.auth = authPrueba
                    ' The province code is sent as given.
                    requestPrueba.codigoProvincia = iCodigoProvincia


                    Dim resPrueba As G4Test.consultarLocalidadesPorProvinciaReturnType = proxyPrueba.consultarLocalidadesPorProvincia(requestPrueba)


                    If resPrueba Is Nothing Then
                        g4ConsultarLocalidadesPorCodigoProvincia = False
                        Exit Function


                    Else

                        ' The locality code and description are copied pairwise for each returned
                        ' item, from index 0 upward.
                        g1LocalidadItemCantidad = resPrueba.arrayLocalidades.Length

                        For i = 0 To g1LocalidadItemCantidad - 1

                            agLocalidad(i).codigoLocalidad = resPrueba.arrayLocalidades(i).codigo
                            agLocalidad(i).descripcionLocalidad = resPrueba.arrayLocalidades(i).descripcion


                        Next


                    End If

                Catch ex2 As Exception
                    ' A failure in the call or in the copy loop returns False with error 6.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g4ConsultarLocalidadesPorCodigoProvincia = False


                End Try

            End If

        Else

            ' Production branch with g4AFIP types and g4DireccionServicioURL.
            Dim auth As New g4AFIP.authType
            Try

                auth.cuitRepresentado = cuit
                auth.token = gtoken
                auth.sign = gsign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g4ConsultarLocalidadesPorCodigoProvincia = False

            End Try

            If g4ConsultarLocalidadesPorCodigoProvincia Then

                Try

                    ' DESA
                    ' consultarLocalidadesPorProvincia
                    Dim request As New g4AFIP.consultarLocalidadesPorProvinciaRequestType()
                    Dim proxy As New g4AFIP.CTGService_v40()

                    proxy.Url = g4DireccionServicioURL

                    If ProxyUserName = "" Then

                    Else

                        proxy.Proxy = Me.proxydatos()
                    End If

                    request.auth = auth
                    ' The province code goes into the production request unchanged.
                    request.codigoProvincia = iCodigoProvincia


                    Dim res As g4AFIP.consultarLocalidadesPorProvinciaReturnType = proxy.consultarLocalidadesPorProvincia(request)


                    If res Is Nothing Then
                        g4ConsultarLocalidadesPorCodigoProvincia = False
                        Exit Function


                    Else

                        ' As in test mode, the count becomes the reply length and each locality's
                        ' code and description are copied by index.
                        g1LocalidadItemCantidad = res.arrayLocalidades.Length

                        For i = 0 To g1LocalidadItemCantidad - 1

                            agLocalidad(i).codigoLocalidad = res.arrayLocalidades(i).codigo
                            agLocalidad(i).descripcionLocalidad = res.arrayLocalidades(i).descripcion


                        Next

                    End If


                Catch ex2 As Exception
                    ' A production-side failure is reported the same way as in test mode.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g4ConsultarLocalidadesPorCodigoProvincia = False

                End Try

            End If

        End If

    End Function

    Public Function gObtenerLocalidadesTodas() As Boolean

    End Function

    '---------------------------------------------------
    ' g1ObtenerLocalidadesTodas
    '---------------------------------------------------

    ' Albaran

    ' Este método se utiliza para obtener todos los datos de las localidades
    ' y provincias simultáneamente y de esta forma utilizarlos como parámetros
    ' WSAFIP. La llamada está compuesta por un conjunto de llamadas internas a métodos
    ' de webservice.  Las estructuras de datos que contienen los resultados de los
    ' métodos se procesan internamente y un gran objeto combinado es el resultado
    ' final. Es posible que el objeto combinado no contenga toda la información
    ' provista por el servicio. Si es que se requiere considerar otros campos
    ' velo en la llamada a bajo nivel
    Public Function g1ObtenerLocalidadesTodas() As Boolean


        ' Versions 1 and 4 are delegated whole and their result is returned directly; any other
        ' g1Version value runs the v11 code below.
        g1ObtenerLocalidadesTodas = True

        If g1Version = 1 Then

            g1ObtenerLocalidadesTodas = g2ObtenerLocalidadesTodas()
            Exit Function


        ElseIf g1Version = 4 Then
            g1ObtenerLocalidadesTodas = g4ObtenerLocalidadesTodas()
            Exit Function


        End If

        ' Variables límite para for...
        Dim i, j As Integer

        ' iLocal is the next free slot in agLocalidadTodas across all provinces, so each
        ' province's localities are appended after the previous province's rather than overwriting
        ' them.
        Dim iLocal As Integer = 0

        ' Limpia propiedades
        strUltimoMensajeError = ""
        ' Error fields are cleared only on the v11 path; the delegated versions return before
        ' reaching this point.
        iUltimoNumeroError = 0

        g1ObtenerLocalidadesTodas = True

        igLocalidadTodasItemCantidad = 0

        ' Hace la consulta
        If Modo = modoFiscal.Test Then

            ' Test mode builds g1AFIPTest types against g1DireccionServicioTestURL, signing with
            ' gtoken and gsign.
            Dim authPrueba As New g1AFIPTest.authType
            Try

                authPrueba.cuitRepresentado = cuit
                authPrueba.token = gtoken
                authPrueba.sign = gsign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g1ObtenerLocalidadesTodas = False

            End Try

            ' The whole gathering pass is skipped if filling auth failed.
            If g1ObtenerLocalidadesTodas Then

                Try

                    Dim requestPrueba As New g1AFIPTest.consultarProvinciasRequestType()
                    Dim proxyPrueba As New g1AFIPTest.CTGService_v11()

                    proxyPrueba.Url = g1DireccionServicioTestURL

                    If ProxyUserName = "" Then


                    Else

                        proxyPrueba.Proxy = Me.proxydatos()
                    End If

                    requestPrueba.auth = authPrueba
                    ' The first call fetches the province list. Each province then costs one more
                    ' call on the same proxy and auth, so n provinces mean n+1 service calls.
                    Dim resPrueba As g1AFIPTest.consultarProvinciasReturnType = proxyPrueba.consultarProvincias(requestPrueba)


                    ' With no province reply, the method returns False at once and without error
                    ' text.
                    If resPrueba Is Nothing Then
                        g1ObtenerLocalidadesTodas = False
                        Exit Function


                    Else

                        For i = 0 To resPrueba.arrayProvincias.Length - 1

                            Dim codigoprovincia As SByte = resPrueba.arrayProvincias(i).codigo

                            Dim requestLocalidades As New g1AFIPTest.consultarLocalidadesPorProvinciaRequestType()
                            requestLocalidades.auth = authPrueba
                            requestLocalidades.codigoProvincia = codigoprovincia
                            ' Locality requests reuse the auth block built for the provinces call.
                            Dim resLocalidades As g1AFIPTest.consultarLocalidadesPorProvinciaReturnType = proxyPrueba.consultarLocalidadesPorProvincia(requestLocalidades)


                            ' A missing locality reply marks the whole result False, but the loop
                            ' goes on with the next province. A False return can therefore come
                            ' with localities of other provinces already stored.
                            If resLocalidades Is Nothing Then
                                g1ObtenerLocalidadesTodas = False

                            Else

                                ' The total grows by each province's locality count. For example,
                                ' provinces returning 3 and 2 localities add 5 in all and leave
                                ' iLocal at 5, with slots 0 to 2 tagged with the first province
                                ' and 3 to 4 with the second.
                                g1LocalidadTodasItemCantidad += resLocalidades.arrayLocalidades.Length

                                For j = 0 To resLocalidades.arrayLocalidades.Length - 1

                                    agLocalidadTodas(iLocal).codigoLocalidad = resLocalidades.arrayLocalidades(j).codigo
                                    agLocalidadTodas(iLocal).descripcionLocalidad = resLocalidades.arrayLocalidades(j).descripcion
                                    ' Every locality row copies its province's code and
                                    ' description, so the flat array can be read without the
                                    ' province list.
                                    agLocalidadTodas(iLocal).codigoProvincia = resPrueba.arrayProvincias(i).codigo
                                    agLocalidadTodas(iLocal).descripcionProvincia = resPrueba.arrayProvincias(i).descripcion
                                    iLocal += 1
                                Next

                            End If

                        Next


                    End If


                Catch ex2 As Exception
                    ' An exception mid-loop stops the remaining provinces; rows already written
                    ' stay in agLocalidadTodas and the result is False with error 6.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g1ObtenerLocalidadesTodas = False

                End Try

            End If

        Else
            ' Production branch: g1AFIP types, CTGService_v11 and g1DireccionServicioURL, with the
            ' same gathering loop.
            Dim auth As New g1AFIP.authType

            Try

                auth.cuitRepresentado = cuit
                auth.token = gtoken
                auth.sign = gsign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g1ObtenerLocalidadesTodas = False

            End Try

            If g1ObtenerLocalidadesTodas Then

                Try

                    Dim request As New g1AFIP.consultarProvinciasRequestType()
                    Dim proxy As New g1AFIP.CTGService_v11()

                    proxy.Url = g1DireccionServicioURL

                    If ProxyUserName = "" Then

                    Else

                        proxy.Proxy = Me.proxydatos()
                    End If

                    request.auth = auth

                    ' One provinces call, then one locality call per province on this same proxy
                    ' instance.
                    Dim res As g1AFIP.consultarProvinciasReturnType = proxy.consultarProvincias(request)


                    ' Here a Nothing province reply sets False without Exit Function, but it
                    ' reaches the end of the Try without reading any localities, which gives the
                    ' same outcome as in test mode.
                    If res Is Nothing Then
                        g1ObtenerLocalidadesTodas = False


                    Else

                        For i = 0 To res.arrayProvincias.Length - 1

                            Dim codigoprovincia As SByte = res.arrayProvincias(i).codigo

                            Dim requestLocalidades As New g1AFIP.consultarLocalidadesPorProvinciaRequestType()
                            requestLocalidades.auth = auth
                            requestLocalidades.codigoProvincia = codigoprovincia
                            ' Each province is queried in the order the service returned them,
                            ' which fixes the order of rows in agLocalidadTodas.
                            Dim resLocalidades As g1AFIP.consultarLocalidadesPorProvinciaReturnType = proxy.consultarLocalidadesPorProvincia(requestLocalidades)

                            ' A missing reply for one province sets False but does not stop the
                            ' remaining provinces.
                            If resLocalidades Is Nothing Then
                                g1ObtenerLocalidadesTodas = False

                            Else

                                g1LocalidadTodasItemCantidad += resLocalidades.arrayLocalidades.Length

                                For j = 0 To resLocalidades.arrayLocalidades.Length - 1

                                    agLocalidadTodas(iLocal).codigoLocalidad = resLocalidades.arrayLocalidades(j).codigo
                                    agLocalidadTodas(iLocal).descripcionLocalidad = resLocalidades.arrayLocalidades(j).descripcion
                                    agLocalidadTodas(iLocal).codigoProvincia = res.arrayProvincias(i).codigo
                                    agLocalidadTodas(iLocal).descripcionProvincia = res.arrayProvincias(i).descripcion
                                    ' iLocal keeps growing across provinces, so agLocalidadTodas
                                    ' must have room for the sum of all locality counts.
                                    iLocal += 1
                                Next

                            End If

                        Next


                    End If

                Catch ex2 As Exception
                    ' Any exception ends the pass with error 6, keeping the rows written so far.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 6
                    g1ObtenerLocalidadesTodas = False
                End Try
            End If
        End If

    End Function

#End Region

End Class
