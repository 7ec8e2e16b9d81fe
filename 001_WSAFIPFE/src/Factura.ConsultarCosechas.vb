' Fetches reference lists (provinces, harvests and establishments) from a CTG SOAP service and
' copies them into arrays and counters that the rest of the Factura partial class holds. Each
' query method follows the same path. It clears the shared error fields, then picks the test or
' production proxy from Modo. It builds an auth object from cuit and a token/sign pair, points the
' proxy at a configured URL with an optional proxy, calls the operation and copies each returned
' entry into agProvincia, agCosecha or agEstablecimiento. The public g1 entry points check
' g1Version and hand off to the v30 (g2) or v40 (g4) variants, or else use the v11 proxies
' themselves. Callers must fill the token fields and size the target arrays before calling, and
' must read strUltimoMensajeError and iUltimoNumeroError when a call returns False.
Imports WSAFIPFEC

Partial Public Class Factura

    'WSAFIPFE.dll
    'WSAFIPFEc.dll
    'System.Web.Services.dll

#Region "Métodos Generales"
    Public Function gObtenerCosechas() As Boolean

    End Function

#End Region

#Region "Comunicación con el webservice"

    ''' <summary>
    ''' Loads the province list through the CTGService_v30 proxies, authenticating with cuit, gtoken
    ''' and gsign. Unlike the harvest and establishment queries, it has no public g1 counterpart in
    ''' this file. The reset below clears igProvinciaItemCantidad, while the number of received
    ''' entries is written to g1ProvinciaItemCantidad, so readers of the result must use the latter.
    ''' </summary>
    Friend Function g2ConsultarProvincias() As Boolean

        Dim bRet As Boolean = True
        Dim i As Integer

        ' Clearing the error state first means a True result never carries a message left over
        ' from an earlier call. Every failure path below overwrites these fields, except for the
        ' Nothing-result case.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        igProvinciaItemCantidad = 0

        ' Any Modo other than Test takes the production branch, which uses the g2AFIP proxy types
        ' and g2DireccionServicioURL instead of the test ones.
        If Modo = modoFiscal.Test Then
            'Modo Test
            'Completamos el objeto de Autenticación
            Dim auth As WSAFIPFE.g2AFIPTest.authType = New WSAFIPFE.g2AFIPTest.authType
            ' If filling the auth object throws, error code 55 is recorded and the service is
            ' never contacted, because the call below is guarded by bRet.
            Try
                auth.cuitRepresentado = cuit
                auth.token = gtoken
                auth.sign = gsign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            ' This block is skipped after an auth failure, so 55 stays as the reported error
            ' rather than being replaced by 6.
            If bRet Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As WSAFIPFE.g2AFIPTest.consultarProvinciasRequestType = New WSAFIPFE.g2AFIPTest.consultarProvinciasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As WSAFIPFE.g2AFIPTest.CTGService_v30 = New WSAFIPFE.g2AFIPTest.CTGService_v30
                    ' The endpoint is set on every call from the configured field, so changing
                    ' g2DireccionServicioTestURL takes effect on the next query without rebuilding
                    ' anything.
                    objCPPService.Url = g2DireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty. An empty user name
                    ' means a direct connection, whatever proxydatos would return.
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As WSAFIPFE.g2AFIPTest.consultarProvinciasReturnType = objCPPService.consultarProvincias(objCPPRequest)
                    ' A Nothing response makes the method return False while iUltimoNumeroError
                    ' stays 0 and the message stays empty. That is how callers can tell this case
                    ' apart from exceptions (6) and auth failures (55). Exit Try leaves before any
                    ' array is touched.
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    ' If the response has no arrayProvincias, reading Length throws a
                    ' NullReferenceException, which the Catch below reports as error 6. An empty
                    ' array gives a count of 0, and the loop then does nothing.
                    g1ProvinciaItemCantidad = objCPPResult.arrayProvincias.Length

                    ' Example: with three provinces returned, the count is 3 and i runs from 0 to
                    ' 2, filling slots 0, 1 and 2. Slots past that keep values from any earlier
                    ' call. If agProvincia has fewer slots than the count, an
                    ' IndexOutOfRangeException ends the copy part-way and is reported as error 6.
                    For i = 0 To g1ProvinciaItemCantidad - 1
                        agProvincia(i).codigoProvincia = objCPPResult.arrayProvincias(i).codigo
                        agProvincia(i).descripcionProvincia = objCPPResult.arrayProvincias(i).descripcion
                    Next
                Catch ex As Exception
                    ' Network errors, timeouts, SOAP faults and copy errors all end up here with
                    ' the same code 6. Only the message tells them apart.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try
            End If

        Else 'Modo Real

            'Completamos el objeto de Autenticación
            Dim auth As WSAFIPFE.g2AFIP.authType = New WSAFIPFE.g2AFIP.authType
            ' The production branch repeats the test steps, with WSAFIPFE.g2AFIP types and
            ' g2DireccionServicioURL. Any change to one branch has to be mirrored in the other.
            Try
                auth.cuitRepresentado = cuit
                auth.token = gtoken
                auth.sign = gsign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As WSAFIPFE.g2AFIP.consultarProvinciasRequestType = New WSAFIPFE.g2AFIP.consultarProvinciasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As WSAFIPFE.g2AFIP.CTGService_v30 = New WSAFIPFE.g2AFIP.CTGService_v30
                    ' This is the production endpoint. Leaving it empty or wrong surfaces as error
                    ' 6 from the service call below.
                    objCPPService.Url = g2DireccionServicioURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As WSAFIPFE.g2AFIP.consultarProvinciasReturnType = objCPPService.consultarProvincias(objCPPRequest)
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    ' This writes the same g1ProvinciaItemCantidad counter as the test branch, so
                    ' callers read one counter whatever Modo is.
                    g1ProvinciaItemCantidad = objCPPResult.arrayProvincias.Length

                    For i = 0 To g1ProvinciaItemCantidad - 1
                        agProvincia(i).codigoProvincia = objCPPResult.arrayProvincias(i).codigo
                        agProvincia(i).descripcionProvincia = objCPPResult.arrayProvincias(i).descripcion
                    Next
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try
            End If
        End If

        ' This is True only if the auth object was filled, the service returned a non-null
        ' response and every entry was copied.
        Return bRet

    End Function
    ''' <summary>
    ''' Loads the province list through the CTGService_v40 proxies (G4Test for test, g4AFIP for
    ''' production) with the g4 URLs. It fills the same agProvincia array and
    ''' g1ProvinciaItemCantidad counter as the v30 variant, so whichever ran last decides their
    ''' contents.
    ''' </summary>
    Friend Function g4ConsultarProvincias() As Boolean
        Dim bRet As Boolean = True
        Dim i As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        igProvinciaItemCantidad = 0

        ' The test branch uses the G4Test namespace and g4DireccionServicioTestURL. The production
        ' branch uses g4AFIP and g4DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            'Modo Test
            'Completamos el objeto de Autenticación
            Dim auth As G4Test.authType = New G4Test.authType
            ' As with v30, this uses gtoken and gsign, the same credentials as the v30 province
            ' query and not the g1 pair that the harvest queries use.
            Try
                auth.cuitRepresentado = cuit
                auth.token = gtoken
                auth.sign = gsign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As G4Test.consultarProvinciasRequestType = New G4Test.consultarProvinciasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As G4Test.CTGService_v40 = New G4Test.CTGService_v40
                    objCPPService.Url = g4DireccionServicioTestURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As G4Test.consultarProvinciasReturnType = objCPPService.consultarProvincias(objCPPRequest)
                    ' A Nothing response returns False with no error code or message set.
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    g1ProvinciaItemCantidad = objCPPResult.arrayProvincias.Length

                    ' The copy rules match the v30 method: the array must hold at least the
                    ' returned count, and surplus slots are left untouched.
                    For i = 0 To g1ProvinciaItemCantidad - 1
                        agProvincia(i).codigoProvincia = objCPPResult.arrayProvincias(i).codigo
                        agProvincia(i).descripcionProvincia = objCPPResult.arrayProvincias(i).descripcion
                    Next
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try
            End If

        Else 'Modo Real

            'Completamos el objeto de Autenticación
            Dim auth As g4AFIP.authType = New g4AFIP.authType
            ' Production auth. A failure here records 55 and skips the v40 call.
            Try
                auth.cuitRepresentado = cuit
                auth.token = gtoken
                auth.sign = gsign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As g4AFIP.consultarProvinciasRequestType = New g4AFIP.consultarProvinciasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As g4AFIP.CTGService_v40 = New g4AFIP.CTGService_v40
                    ' The production v40 endpoint comes from g4DireccionServicioURL.
                    objCPPService.Url = g4DireccionServicioURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As g4AFIP.consultarProvinciasReturnType = objCPPService.consultarProvincias(objCPPRequest)
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    g1ProvinciaItemCantidad = objCPPResult.arrayProvincias.Length

                    ' A shortfall in agProvincia here is also reported as error 6, after a partial
                    ' copy.
                    For i = 0 To g1ProvinciaItemCantidad - 1
                        agProvincia(i).codigoProvincia = objCPPResult.arrayProvincias(i).codigo
                        agProvincia(i).descripcionProvincia = objCPPResult.arrayProvincias(i).descripcion
                    Next
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try
            End If
        End If

        ' False means inspect iUltimoNumeroError: 55 is auth, 6 is call or copy, and 0 is an empty
        ' response.
        Return bRet
    End Function

    ''' <summary>
    ''' Public entry for the harvest list. It checks g1Version, then queries the v11 service and
    ''' fills agCosecha and gCosechaItemCantidad, returning True on success.
    ''' </summary>
    Public Function g1ConsultarCosechas() As Boolean

        ' A g1Version of 1 goes to the v30 variant and 4 goes to the v40 variant. Any other value,
        ' including 0, falls through to the CTGService_v11 code below. Because those calls return
        ' straight away, the error reset below runs only on the v11 path, and each variant does
        ' its own reset.
        If g1Version = 1 Then Return g2ConsultarCosechas()
        If g1Version = 4 Then Return g4ConsultarCosechas()

        Dim bRet As Boolean = True
        Dim i As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The reset zeroes igCosechaItemCantidad, but the received count is later stored in
        ' gCosechaItemCantidad.
        igCosechaItemCantidad = 0

        If Modo = modoFiscal.Test Then
            'Modo Test
            'Completamos el objeto de Autenticación
            Dim auth As WSAFIPFE.g1AFIPTest.authType = New WSAFIPFE.g1AFIPTest.authType
            Try
                auth.cuitRepresentado = cuit
                ' The harvest and establishment queries authenticate with g1token and g1sign,
                ' while the province queries use gtoken and gsign. Both pairs have to be valid for
                ' the matching calls to succeed.
                auth.token = g1token
                auth.sign = g1sign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As WSAFIPFE.g1AFIPTest.consultarCosechasRequestType = New WSAFIPFE.g1AFIPTest.consultarCosechasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As WSAFIPFE.g1AFIPTest.CTGService_v11 = New WSAFIPFE.g1AFIPTest.CTGService_v11
                    ' The v11 test endpoint comes from g1DireccionServicioTestURL.
                    objCPPService.Url = g1DireccionServicioTestURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As WSAFIPFE.g1AFIPTest.consultarCosechasReturnType = objCPPService.consultarCosechas(objCPPRequest)
                    ' An empty (Nothing) response gives False with no error code, as in the
                    ' province queries.
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    ' If arrayCosechas is missing, Length throws and is reported as error 6. An
                    ' empty array sets the count to 0 and copies nothing.
                    gCosechaItemCantidad = objCPPResult.arrayCosechas.Length

                    ' Example: two harvests returned gives i = 0 and 1, and agCosecha slots 0 and
                    ' 1 receive codigo and descripcion. agCosecha must already have at least that
                    ' many slots.
                    For i = 0 To gCosechaItemCantidad - 1
                        agCosecha(i).codigoCosecha = objCPPResult.arrayCosechas(i).codigo
                        agCosecha(i).descripcionCosecha = objCPPResult.arrayCosechas(i).descripcion
                    Next

                Catch ex As Exception
                    ' Any exception from the v11 call or the copy lands here as code 6.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try

            End If

        Else 'Modo Real

            'Completamos el objeto de Autenticación
            Dim auth As WSAFIPFE.g1AFIP.authType = New WSAFIPFE.g1AFIP.authType
            ' The production v11 branch uses WSAFIPFE.g1AFIP types. Its steps are the same as the
            ' test branch above.
            Try
                auth.cuitRepresentado = cuit
                auth.token = g1token
                auth.sign = g1sign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As WSAFIPFE.g1AFIP.consultarCosechasRequestType = New WSAFIPFE.g1AFIP.consultarCosechasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As WSAFIPFE.g1AFIP.CTGService_v11 = New WSAFIPFE.g1AFIP.CTGService_v11
                    ' The production v11 endpoint comes from g1DireccionServicioURL.
                    objCPPService.Url = g1DireccionServicioURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As WSAFIPFE.g1AFIP.consultarCosechasReturnType = objCPPService.consultarCosechas(objCPPRequest)
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    ' Both branches write the same gCosechaItemCantidad, so the caller reads one
                    ' counter whatever Modo is.
                    gCosechaItemCantidad = objCPPResult.arrayCosechas.Length

                    For i = 0 To gCosechaItemCantidad - 1
                        agCosecha(i).codigoCosecha = objCPPResult.arrayCosechas(i).codigo
                        agCosecha(i).descripcionCosecha = objCPPResult.arrayCosechas(i).descripcion
                    Next

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try
            End If
        End If

        ' This is True only when the response was non-null and every harvest entry was copied.
        Return bRet

    End Function

    ''' <summary>
    ''' Harvest query over the CTGService_v30 proxies, reached from g1ConsultarCosechas when
    ''' g1Version is 1. It uses the g2 URLs with the g1token/g1sign credentials, and fills the same
    ''' agCosecha array and gCosechaItemCantidad counter.
    ''' </summary>
    Friend Function g2ConsultarCosechas() As Boolean

        Dim bRet As Boolean = True
        Dim i As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        igCosechaItemCantidad = 0

        ' Test mode uses WSAFIPFE.g2AFIPTest and g2DireccionServicioTestURL. Production uses
        ' WSAFIPFE.g2AFIP and g2DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            'Modo Test
            'Completamos el objeto de Autenticación
            Dim auth As WSAFIPFE.g2AFIPTest.authType = New WSAFIPFE.g2AFIPTest.authType
            Try
                auth.cuitRepresentado = cuit
                auth.token = g1token
                auth.sign = g1sign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As WSAFIPFE.g2AFIPTest.consultarCosechasRequestType = New WSAFIPFE.g2AFIPTest.consultarCosechasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As WSAFIPFE.g2AFIPTest.CTGService_v30 = New WSAFIPFE.g2AFIPTest.CTGService_v30
                    ' This is the same v30 test URL the province query uses, so one setting serves
                    ' both operations.
                    objCPPService.Url = g2DireccionServicioTestURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As WSAFIPFE.g2AFIPTest.consultarCosechasReturnType = objCPPService.consultarCosechas(objCPPRequest)
                    ' A null response leaves the error fields cleared and returns False.
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    gCosechaItemCantidad = objCPPResult.arrayCosechas.Length

                    ' Entries are copied by position. Slot i of agCosecha mirrors element i of the
                    ' response, and the array must be large enough or the copy stops with error 6.
                    For i = 0 To gCosechaItemCantidad - 1
                        agCosecha(i).codigoCosecha = objCPPResult.arrayCosechas(i).codigo
                        agCosecha(i).descripcionCosecha = objCPPResult.arrayCosechas(i).descripcion
                    Next

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try

            End If

        Else 'Modo Real

            'Completamos el objeto de Autenticación
            Dim auth As WSAFIPFE.g2AFIP.authType = New WSAFIPFE.g2AFIP.authType
            Try
                auth.cuitRepresentado = cuit
                ' Production auth uses g1token and g1sign. A failure here records 55 and no
                ' request is sent.
                auth.token = g1token
                auth.sign = g1sign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As WSAFIPFE.g2AFIP.consultarCosechasRequestType = New WSAFIPFE.g2AFIP.consultarCosechasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As WSAFIPFE.g2AFIP.CTGService_v30 = New WSAFIPFE.g2AFIP.CTGService_v30
                    ' The production v30 endpoint comes from g2DireccionServicioURL.
                    objCPPService.Url = g2DireccionServicioURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As WSAFIPFE.g2AFIP.consultarCosechasReturnType = objCPPService.consultarCosechas(objCPPRequest)
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    ' A missing arrayCosechas raises here and becomes error 6.
                    gCosechaItemCantidad = objCPPResult.arrayCosechas.Length

                    For i = 0 To gCosechaItemCantidad - 1
                        agCosecha(i).codigoCosecha = objCPPResult.arrayCosechas(i).codigo
                        agCosecha(i).descripcionCosecha = objCPPResult.arrayCosechas(i).descripcion
                    Next

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try
            End If
        End If

        ' False with iUltimoNumeroError 0 means the service answered with nothing.
        Return bRet

    End Function
    ''' <summary>
    ''' Harvest query over the CTGService_v40 proxies, reached when g1Version is 4. It authenticates
    ''' with g1token/g1sign and writes to agCosecha and gCosechaItemCantidad like the other
    ''' variants.
    ''' </summary>
    Friend Function g4ConsultarCosechas() As Boolean
        Dim bRet As Boolean = True
        Dim i As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        igCosechaItemCantidad = 0

        ' Test mode uses G4Test and g4DireccionServicioTestURL. Production uses g4AFIP and
        ' g4DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            'Modo Test
            'Completamos el objeto de Autenticación
            Dim auth As G4Test.authType = New G4Test.authType
            Try
                auth.cuitRepresentado = cuit
                auth.token = g1token
                auth.sign = g1sign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As G4Test.consultarCosechasRequestType = New G4Test.consultarCosechasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As G4Test.CTGService_v40 = New G4Test.CTGService_v40
                    objCPPService.Url = g4DireccionServicioTestURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As G4Test.consultarCosechasReturnType = objCPPService.consultarCosechas(objCPPRequest)
                    ' An empty response returns False without setting an error code.
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    gCosechaItemCantidad = objCPPResult.arrayCosechas.Length

                    ' Example: five entries fill agCosecha slots 0 to 4. A sixth slot left from an
                    ' earlier, longer result keeps its old values, so callers should read only up
                    ' to gCosechaItemCantidad.
                    For i = 0 To gCosechaItemCantidad - 1
                        agCosecha(i).codigoCosecha = objCPPResult.arrayCosechas(i).codigo
                        agCosecha(i).descripcionCosecha = objCPPResult.arrayCosechas(i).descripcion
                    Next

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try

            End If

        Else 'Modo Real

            'Completamos el objeto de Autenticación
            Dim auth As g4AFIP.authType = New g4AFIP.authType
            ' Production v40 auth failure records code 55 and skips the request.
            Try
                auth.cuitRepresentado = cuit
                auth.token = g1token
                auth.sign = g1sign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As g4AFIP.consultarCosechasRequestType = New g4AFIP.consultarCosechasRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As g4AFIP.CTGService_v40 = New g4AFIP.CTGService_v40
                    ' The production v40 endpoint comes from g4DireccionServicioURL.
                    objCPPService.Url = g4DireccionServicioURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As g4AFIP.consultarCosechasReturnType = objCPPService.consultarCosechas(objCPPRequest)
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    ' Length on a missing array throws and is caught below as error 6.
                    gCosechaItemCantidad = objCPPResult.arrayCosechas.Length

                    For i = 0 To gCosechaItemCantidad - 1
                        agCosecha(i).codigoCosecha = objCPPResult.arrayCosechas(i).codigo
                        agCosecha(i).descripcionCosecha = objCPPResult.arrayCosechas(i).descripcion
                    Next

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try
            End If
        End If

        ' This returns the combined outcome of auth, call and copy.
        Return bRet

    End Function

    ''' <summary>
    ''' Public entry for the establishment list. It checks g1Version in the same way as
    ''' g1ConsultarCosechas, then queries the v11 service and fills agEstablecimiento and
    ''' g1EstablecimientoItemCantidad.
    ''' </summary>
    Public Function g1ConsultarEstablecimiento() As Boolean

        ' Version 1 goes to g2ConsultarEstablecimiento and 4 to g4ConsultarEstablecimiento. Any
        ' other value uses the v11 code below.
        If g1Version = 1 Then Return g2ConsultarEstablecimiento()
        If g1Version = 4 Then Return g4ConsultarEstablecimiento()

        Dim bRet As Boolean = True
        Dim i As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The reset zeroes igEstablecimientoItemCantidad, while the received count is stored in
        ' g1EstablecimientoItemCantidad.
        igEstablecimientoItemCantidad = 0

        If Modo = modoFiscal.Test Then
            'Modo Test
            'Completamos el objeto de Autenticación
            Dim auth As WSAFIPFE.g1AFIPTest.authType = New WSAFIPFE.g1AFIPTest.authType
            Try
                auth.cuitRepresentado = cuit
                auth.token = g1token
                auth.sign = g1sign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As WSAFIPFE.g1AFIPTest.consultarEstablecimientosRequestType = New WSAFIPFE.g1AFIPTest.consultarEstablecimientosRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As WSAFIPFE.g1AFIPTest.CTGService_v11 = New WSAFIPFE.g1AFIPTest.CTGService_v11
                    ' The v11 test endpoint comes from g1DireccionServicioTestURL, shared with the
                    ' v11 harvest query.
                    objCPPService.Url = g1DireccionServicioTestURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As WSAFIPFE.g1AFIPTest.consultarEstablecimientosReturnType = objCPPService.consultarEstablecimientos(objCPPRequest)
                    ' A Nothing response returns False with no error code set.
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    ' A missing arrayEstablecimientos throws here and is reported as error 6. An
                    ' empty array gives 0 and no copying.
                    g1EstablecimientoItemCantidad = objCPPResult.arrayEstablecimientos.Length

                    For i = 0 To g1EstablecimientoItemCantidad - 1
                        ' Only the string form of each returned element is stored, in codigo. No
                        ' description is copied, unlike the province and harvest lists.
                        agEstablecimiento(i).codigo = objCPPResult.arrayEstablecimientos(i).ToString
                    Next

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try

            End If

        Else 'Modo Real

            'Completamos el objeto de Autenticación
            Dim auth As WSAFIPFE.g1AFIP.authType = New WSAFIPFE.g1AFIP.authType
            ' The production v11 branch authenticates with g1token/g1sign. A failure records 55.
            Try
                auth.cuitRepresentado = cuit
                auth.token = g1token
                auth.sign = g1sign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    'Creamos el objeto de Consulta
                    Dim objCPPRequest As WSAFIPFE.g1AFIP.consultarEstablecimientosRequestType = New WSAFIPFE.g1AFIP.consultarEstablecimientosRequestType
                    'Instanciamos un WebService
                    Dim objCPPService As WSAFIPFE.g1AFIP.CTGService_v11 = New WSAFIPFE.g1AFIP.CTGService_v11
                    ' The production v11 endpoint comes from g1DireccionServicioURL.
                    objCPPService.Url = g1DireccionServicioURL
                    If ProxyUserName <> "" Then 'Cuando el server posee proxy se debe definir estos datos.
                        objCPPService.Proxy = proxydatos() ' ==> Definir estos parámetros. 
                    End If

                    'Cargamos los valores para realizar la consulta
                    objCPPRequest.auth = auth
                    'Realizamos la consultas
                    Dim objCPPResult As WSAFIPFE.g1AFIP.consultarEstablecimientosReturnType = objCPPService.consultarEstablecimientos(objCPPRequest)
                    If objCPPResult Is Nothing Then
                        bRet = False
                        Exit Try
                    End If

                    g1EstablecimientoItemCantidad = objCPPResult.arrayEstablecimientos.Length

                    For i = 0 To g1EstablecimientoItemCantidad - 1
                        ' agEstablecimiento must have at least g1EstablecimientoItemCantidad
                        ' slots, or the copy stops part-way with error 6.
                        agEstablecimiento(i).codigo = objCPPResult.arrayEstablecimientos(i).ToString
                    Next

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bRet = False
                End Try
            End If
        End If

        ' This is True only when every establishment entry was copied.
        Return bRet
    End Function

#End Region

End Class
