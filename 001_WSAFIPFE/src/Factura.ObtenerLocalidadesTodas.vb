' Downloads every locality of every province from the AFIP CTG web service and flattens them into
' the shared agLocalidadTodas array, one row per locality carrying its province code and
' description. The g2 and g4 methods run the same steps against the version 3.0 and 4.0 service
' proxy classes, and each picks the test or production proxy and URL from Modo. Both read the
' credentials from the cuit, gtoken and gsign fields, which must already hold valid values. Both
' report failures through strUltimoMensajeError and iUltimoNumeroError rather than by throwing.
' The Liberar methods only reset item counters and leave stored rows in place.
Imports WSAFIPFE.combustible.formularioDigital
Imports WSAFIPFE.combustible
Imports System.Web.Services.Protocols
Imports System.Web
Imports QRCoder
Imports System.Security.Cryptography


Partial Public Class Factura

    ''' <summary>
    ''' Makes one consultarProvincias call, then one consultarLocalidadesPorProvincia call per
    ''' returned province, and copies each locality into agLocalidadTodas at a running index.
    ''' Returns True only if the authentication values were set, both kinds of reply were
    ''' non-Nothing and no exception occurred. A False result can still leave some rows written.
    ''' </summary>
    Friend Function g2ObtenerLocalidadesTodas() As Boolean
        ' Clearing the error fields first means a caller that gets True never sees a message left
        ' over from an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' Write index into agLocalidadTodas, starting at 0 on each call so rows overwrite the
        ' array from its first slot. For example, provinces returning 3 and 5 localities fill
        ' slots 0 to 2, then 3 to 7, and the index ends at 8.
        Dim lLocalidadTodasItemCantidad As Integer = 0
        Dim bReturn As Boolean = True
        igLocalidadTodasItemCantidad = 0
        ' Only modoFiscal.Test selects the test proxy types and test URL; any other Modo value
        ' falls to the production branch.
        If Modo = modoFiscal.Test Then
            Dim argAuth1 As New g2AFIPTest.authType
            ' Setting the auth fields is guarded on its own so that a failure here is reported as
            ' code 55, distinct from the service-call code 6, and bReturn stays False so no
            ' request is sent.
            Try
                argAuth1.cuitRepresentado = cuit
                argAuth1.token = gtoken
                argAuth1.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bReturn = False
            End Try
            If bReturn Then
                Try
                    Dim argProv1 As New g2AFIPTest.consultarProvinciasRequestType
                    Dim wsProv1 As New g2AFIPTest.CTGService_v30
                    wsProv1.Url = g2DireccionServicioTestURL
                    ' An empty ProxyUserName leaves the client's default proxy in place; otherwise
                    ' the proxy built by proxydatos() is used for every call on this client.
                    If ProxyUserName = "" Then
                    Else
                        wsProv1.Proxy = proxydatos()
                    End If
                    argProv1.auth = argAuth1
                    Dim retProv1 As g2AFIPTest.consultarProvinciasReturnType
                    ' A Nothing reply ends the method with False without touching
                    ' agLocalidadTodas. If the reply exists but arrayProvincias is Nothing, the
                    ' loop below throws and the Catch reports code 6.
                    retProv1 = wsProv1.consultarProvincias(argProv1)
                    If retProv1 Is Nothing Then
                        bReturn = False
                    Else
                        For i2 As Integer = 0 To retProv1.arrayProvincias.Length - 1
                            ' If codigo is a wider type than SByte, a value outside -128 to 127
                            ' raises an overflow, which the outer Catch reports as code 6.
                            Dim varCodigoProvincia As SByte = retProv1.arrayProvincias(i2).codigo
                            Dim argLocalidad1 As New g2AFIPTest.consultarLocalidadesPorProvinciaRequestType
                            Dim retLocalidad1 As g2AFIPTest.consultarLocalidadesPorProvinciaReturnType
                            ' The same auth object and client are reused for every province
                            ' request.
                            argLocalidad1.auth = argAuth1
                            argLocalidad1.codigoProvincia = varCodigoProvincia
                            retLocalidad1 = wsProv1.consultarLocalidadesPorProvincia(argLocalidad1)
                            ' A missing reply for one province marks the result False but the loop
                            ' goes on, so localities of later provinces are still stored.
                            If retLocalidad1 Is Nothing Then
                                bReturn = False
                            Else
                                ' The count is added before any row of this province is copied, so
                                ' if a copy below throws, the field already includes rows that
                                ' were not written.
                                g1LocalidadTodasItemCantidad = g1LocalidadTodasItemCantidad + retLocalidad1.arrayLocalidades.Length
                                For i3 As Integer = 0 To retLocalidad1.arrayLocalidades.Length - 1
                                    ' agLocalidadTodas must already have room for every locality;
                                    ' an index past its upper bound throws, the Catch reports code
                                    ' 6, and rows copied before that remain.
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).codigoLocalidad = retLocalidad1.arrayLocalidades(i3).codigo
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).descripcionLocalidad = retLocalidad1.arrayLocalidades(i3).descripcion
                                    ' Province code and description are repeated on each locality
                                    ' row, so a caller needs no separate province list to group or
                                    ' label them.
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).codigoProvincia = retProv1.arrayProvincias(i2).codigo
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).descripcionProvincia = retProv1.arrayProvincias(i2).descripcion
                                    lLocalidadTodasItemCantidad = lLocalidadTodasItemCantidad + 1
                                Next
                            End If
                        Next
                    End If
                Catch ex As Exception
                    ' Code 6 covers any exception from building the client, calling the service or
                    ' copying rows; the exception message is kept as the error text.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bReturn = False
                End Try
            End If
        Else
            ' Production branch: same steps as the test branch, using the g2AFIP proxy types and
            ' g2DireccionServicioURL.
            Dim argAuth1 As New g2AFIP.authType
            Try
                argAuth1.cuitRepresentado = cuit
                argAuth1.token = gtoken
                argAuth1.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bReturn = False
            End Try
            If bReturn Then
                Try
                    Dim argProv1 As New g2AFIP.consultarProvinciasRequestType
                    Dim wsProv1 As New g2AFIP.CTGService_v30
                    wsProv1.Url = g2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        wsProv1.Proxy = proxydatos()
                    End If
                    argProv1.auth = argAuth1
                    Dim retProv1 As g2AFIP.consultarProvinciasReturnType
                    retProv1 = wsProv1.consultarProvincias(argProv1)
                    If retProv1 Is Nothing Then
                        bReturn = False
                    Else
                        For i2 As Integer = 0 To retProv1.arrayProvincias.Length - 1
                            Dim varCodigoProvincia As SByte = retProv1.arrayProvincias(i2).codigo
                            Dim argLocalidad1 As New g2AFIP.consultarLocalidadesPorProvinciaRequestType
                            Dim retLocalidad1 As g2AFIP.consultarLocalidadesPorProvinciaReturnType
                            argLocalidad1.auth = argAuth1
                            argLocalidad1.codigoProvincia = varCodigoProvincia
                            retLocalidad1 = wsProv1.consultarLocalidadesPorProvincia(argLocalidad1)
                            If retLocalidad1 Is Nothing Then
                                bReturn = False
                            Else
                                g1LocalidadTodasItemCantidad = g1LocalidadTodasItemCantidad + retLocalidad1.arrayLocalidades.Length
                                For i3 As Integer = 0 To retLocalidad1.arrayLocalidades.Length - 1
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).codigoLocalidad = retLocalidad1.arrayLocalidades(i3).codigo
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).descripcionLocalidad = retLocalidad1.arrayLocalidades(i3).descripcion
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).codigoProvincia = retProv1.arrayProvincias(i2).codigo
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).descripcionProvincia = retProv1.arrayProvincias(i2).descripcion
                                    lLocalidadTodasItemCantidad = lLocalidadTodasItemCantidad + 1
                                Next
                            End If
                        Next
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bReturn = False
                End Try
            End If
        End If
        Return bReturn
    End Function

    ''' <summary>
    ''' Same two-level fetch as g2ObtenerLocalidadesTodas, but through the version 4.0 proxy
    ''' classes. Both methods write to the same agLocalidadTodas array and error fields, so
    ''' whichever runs last determines the stored rows.
    ''' </summary>
    Friend Function g4ObtenerLocalidadesTodas() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lLocalidadTodasItemCantidad As Integer = 0
        Dim bReturn As Boolean = True
        igLocalidadTodasItemCantidad = 0
        If Modo = modoFiscal.Test Then
            Dim argAuth1 As New WSAFIPFEC.G4Test.authType
            Try
                argAuth1.cuitRepresentado = cuit
                argAuth1.token = gtoken
                argAuth1.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bReturn = False
            End Try
            If bReturn Then
                Try
                    Dim argProv1 As New WSAFIPFEC.G4Test.consultarProvinciasRequestType
                    Dim wsProv1 As New WSAFIPFEC.G4Test.CTGService_v40
                    ' The version 4.0 client uses its own pair of URLs, g4DireccionServicioTestURL
                    ' here and g4DireccionServicioURL in production.
                    wsProv1.Url = g4DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        wsProv1.Proxy = proxydatos()
                    End If
                    argProv1.auth = argAuth1
                    Dim retProv1 As WSAFIPFEC.G4Test.consultarProvinciasReturnType
                    retProv1 = wsProv1.consultarProvincias(argProv1)
                    If retProv1 Is Nothing Then
                        bReturn = False
                    Else
                        For i2 As Integer = 0 To retProv1.arrayProvincias.Length - 1
                            Dim varCodigoProvincia As SByte = retProv1.arrayProvincias(i2).codigo
                            Dim argLocalidad1 As New WSAFIPFEC.G4Test.consultarLocalidadesPorProvinciaRequestType
                            Dim retLocalidad1 As WSAFIPFEC.G4Test.consultarLocalidadesPorProvinciaReturnType
                            argLocalidad1.auth = argAuth1
                            argLocalidad1.codigoProvincia = varCodigoProvincia
                            retLocalidad1 = wsProv1.consultarLocalidadesPorProvincia(argLocalidad1)
                            If retLocalidad1 Is Nothing Then
                                bReturn = False
                            Else
                                ' As in the g2 method, the count is added before this province's
                                ' rows are copied.
                                g1LocalidadTodasItemCantidad = g1LocalidadTodasItemCantidad + retLocalidad1.arrayLocalidades.Length
                                For i3 As Integer = 0 To retLocalidad1.arrayLocalidades.Length - 1
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).codigoLocalidad = retLocalidad1.arrayLocalidades(i3).codigo
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).descripcionLocalidad = retLocalidad1.arrayLocalidades(i3).descripcion
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).codigoProvincia = retProv1.arrayProvincias(i2).codigo
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).descripcionProvincia = retProv1.arrayProvincias(i2).descripcion
                                    lLocalidadTodasItemCantidad = lLocalidadTodasItemCantidad + 1
                                Next
                            End If
                        Next
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bReturn = False
                End Try
            End If
        Else
            ' Production branch for version 4.0, using the G4AFIP proxy types instead of
            ' WSAFIPFEC.G4Test; the flow matches the test branch above.
            Dim argAuth1 As New G4AFIP.authType
            Try
                argAuth1.cuitRepresentado = cuit
                argAuth1.token = gtoken
                argAuth1.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bReturn = False
            End Try
            If bReturn Then
                Try
                    Dim argProv1 As New G4AFIP.consultarProvinciasRequestType
                    Dim wsProv1 As New G4AFIP.CTGService_v40
                    wsProv1.Url = g4DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        wsProv1.Proxy = proxydatos()
                    End If
                    argProv1.auth = argAuth1
                    Dim retProv1 As G4AFIP.consultarProvinciasReturnType
                    retProv1 = wsProv1.consultarProvincias(argProv1)
                    If retProv1 Is Nothing Then
                        bReturn = False
                    Else
                        For i2 As Integer = 0 To retProv1.arrayProvincias.Length - 1
                            Dim varCodigoProvincia As SByte = retProv1.arrayProvincias(i2).codigo
                            Dim argLocalidad1 As New G4AFIP.consultarLocalidadesPorProvinciaRequestType
                            Dim retLocalidad1 As G4AFIP.consultarLocalidadesPorProvinciaReturnType
                            argLocalidad1.auth = argAuth1
                            argLocalidad1.codigoProvincia = varCodigoProvincia
                            retLocalidad1 = wsProv1.consultarLocalidadesPorProvincia(argLocalidad1)
                            If retLocalidad1 Is Nothing Then
                                bReturn = False
                            Else
                                g1LocalidadTodasItemCantidad = g1LocalidadTodasItemCantidad + retLocalidad1.arrayLocalidades.Length
                                For i3 As Integer = 0 To retLocalidad1.arrayLocalidades.Length - 1
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).codigoLocalidad = retLocalidad1.arrayLocalidades(i3).codigo
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).descripcionLocalidad = retLocalidad1.arrayLocalidades(i3).descripcion
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).codigoProvincia = retProv1.arrayProvincias(i2).codigo
                                    agLocalidadTodas(lLocalidadTodasItemCantidad).descripcionProvincia = retProv1.arrayProvincias(i2).descripcion
                                    lLocalidadTodasItemCantidad = lLocalidadTodasItemCantidad + 1
                                Next
                            End If
                        Next
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bReturn = False
                End Try
            End If
        End If

        Return bReturn
    End Function

    ''' <summary>
    ''' Resets only the counter; rows in agLocalidadTodas are left as they are and are overwritten
    ''' by the next fetch. Always returns True.
    ''' </summary>
    Public Function gObtenerLocalidadesTodasLiberar() As Boolean
        igLocalidadTodasItemCantidad = 0
        Return True
    End Function

    ''' <summary>
    ''' Sets lpgListaItemCantidad to -1 rather than 0, and always returns True.
    ''' </summary>
    Public Function lpgObtenerLocalidadesTodasLiberar() As Boolean
        lpgListaItemCantidad = -1
        Return True
    End Function

    ''' <summary>
    ''' Same effect as gObtenerLocalidadesTodasLiberar: igLocalidadTodasItemCantidad becomes 0 and
    ''' the method returns True.
    ''' </summary>
    Public Function g1ObtenerLocalidadesTodasLiberar() As Boolean
        igLocalidadTodasItemCantidad = 0
        Return True
    End Function

    Public Function gSolicitarCTG() As Boolean

    End Function

End Class
