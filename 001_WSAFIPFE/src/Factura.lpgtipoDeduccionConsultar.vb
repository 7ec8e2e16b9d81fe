' Fetches lookup catalogs from a remote web service and copies each returned code and description
' pair into the shared alpgLista list on the Factura instance. Every public function follows the
' same path. It clears the last error and builds an authorization object from cuit, lpgtoken and
' lpgSign. It then creates a service proxy for the test or the production endpoint, chosen by
' Modo, and calls one catalog operation. Finally it copies the items and passes any returned error
' arrays to lpgCargarErrores in test mode or lpgCargarErroresReal in production. Results live in
' class fields, so callers read lpgListaItemCantidad and alpgLista after a True return, and the
' next query overwrites them. Only the production branch of lpgprovinciaConsultar also writes the
' raw response to an XML file, and only when ArchivoXMLRecibido is not empty.
Imports System.Xml.Serialization
Imports System.IO

Partial Public Class Factura

    '----------------------------------------------------------------------------------------------------------------------------------

    Public Function lpgtipoDeduccionConsultar() As Boolean
        ''LIMPIAR LAS VARIABLES DE LOS ERRORES
        strUltimoMensajeError = ""
        ' Both error fields are cleared on entry. A later False return with iUltimoNumeroError
        ' still at 0 therefore means the service answered Nothing, not that an exception was
        ' caught.
        iUltimoNumeroError = 0

        ''ESTABLECER EL RESULTADO DE LA FUNCION PRIVADA
        Dim blnResult As Boolean = True
        ' The item and error counts restart at zero for each query. When the response carries no
        ' item array, the count stays 0 and the function can still return True.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        ''CREAR TODOS LOS OBJETOS NECESARIOS
        Dim objAuth As lpgAFIPTest.LpgAuthType
        ' Test and production proxies are distinct types from two namespaces, so each branch needs
        ' its own set of variables. The set for the branch not taken stays unassigned.
        Dim objTipoDeduccionReturnType As lpgAFIPTest.LpgTipoDeduccionReturnType
        Dim objLpg As lpgAFIPTest.LpgService

        Dim objLpgAuth As lpgAFIP.LpgAuthType
        Dim objLpgTipoDeduccionReturnType As lpgAFIP.LpgTipoDeduccionReturnType
        Dim objLpgReal As lpgAFIP.LpgService

        Dim i As Integer
        ''DETERMINAR SI SE ACCEDE COMO EN MODO DE TEST O REAL
        If Modo = modoFiscal.Test Then
            ''MODO DE PRUEBA
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objAuth = New lpgAFIPTest.LpgAuthType
            ' The auth object is created outside the Try. Only the three assignments are guarded,
            ' and any exception from them is stored as error 55 and blocks the service call below.
            Try
                objAuth.cuit = cuit
                objAuth.token = lpgtoken
                objAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            ' Reached with blnResult still True only when no credential assignment threw.
            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    ' A new proxy is built on every call, so a changed lpgDireccionServicioTestURL
                    ' takes effect on the next query without any reset.
                    objLpg = New lpgAFIPTest.LpgService
                    objLpg.Url = lpgDireccionServicioTestURL
                    ' The empty Then branch means the Proxy property is assigned only when a proxy
                    ' user name is configured. With an empty ProxyUserName the proxy object is
                    ' left as constructed.
                    If ProxyUserName = "" Then
                    Else
                        objLpg.Proxy = proxydatos()
                    End If
                    ' The remote call sits inside the Try, so any failure from it or from the
                    ' processing below is caught and reported as error 6.
                    objTipoDeduccionReturnType = objLpg.tipoDeduccionConsultar(objAuth)
                    ' A Nothing response fails the query without setting any message or number. It
                    ' jumps to salir2 and skips both the copy and the error loading.
                    If objTipoDeduccionReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir2
                    End If

                    If Not objTipoDeduccionReturnType.tiposDeduccion Is Nothing Then
                        ' The count comes from the response length, and alpgLista must already
                        ' hold at least that many entries. For example, 12 returned items fill
                        ' alpgLista(0) through alpgLista(11). A list with fewer entries throws
                        ' inside the loop, which ends in the Catch as error 6.
                        lpgListaItemCantidad = objTipoDeduccionReturnType.tiposDeduccion.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            ' Only the first lpgListaItemCantidad entries are overwritten. If an
                            ' earlier query returned 20 items and this one returns 5, entries 5 to
                            ' 19 still hold the old values, so readers must stop at the count.
                            alpgLista(i).codigo = objTipoDeduccionReturnType.tiposDeduccion(i).codigo
                            alpgLista(i).descripcion = objTipoDeduccionReturnType.tiposDeduccion(i).descripcion
                        Next
                    End If
                    ' Both the errores and the erroresFormato arrays go to the test-mode loader,
                    ' one after the other, each with 0 as the second argument. Loading them does
                    ' not touch blnResult, so a True return can still come with service-reported
                    ' errors.
                    If Not objTipoDeduccionReturnType.errores Is Nothing Then
                        lpgCargarErrores(objTipoDeduccionReturnType.errores, 0)
                    End If
                    If Not objTipoDeduccionReturnType.erroresFormato Is Nothing Then
                        lpgCargarErrores(objTipoDeduccionReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    ' This Catch covers the proxy creation, the remote call, the copy loop and the
                    ' error loading. Any of them is reported as error 6 with that exception's
                    ' message.
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
' salir2 is the target for a Nothing test response. It sits inside the If, so control falls
' through to the shared Return at salir.
salir2:
            End If

        Else
            ''MODO REAL
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objLpgAuth = New lpgAFIP.LpgAuthType
            ' The production branch repeats the test branch with lpgAFIP types. A change made to
            ' only one branch makes test and production behave differently.
            Try
                objLpgAuth.cuit = cuit
                objLpgAuth.token = lpgtoken
                objLpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpgReal = New lpgAFIP.LpgService
                    ' Production requests use lpgDireccionServicioURL instead of the test URL
                    ' field.
                    objLpgReal.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objLpgReal.Proxy = proxydatos()
                    End If
                    ' In this branch, a Nothing response jumps directly to salir, the common exit
                    ' label.
                    objLpgTipoDeduccionReturnType = objLpgReal.tipoDeduccionConsultar(objLpgAuth)
                    If objLpgTipoDeduccionReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir
                    End If

                    If Not objLpgTipoDeduccionReturnType.tiposDeduccion Is Nothing Then
                        ' Same copy rule as in test mode: the count is set first, and alpgLista
                        ' must already have room for that many items.
                        lpgListaItemCantidad = objLpgTipoDeduccionReturnType.tiposDeduccion.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objLpgTipoDeduccionReturnType.tiposDeduccion(i).codigo
                            alpgLista(i).descripcion = objLpgTipoDeduccionReturnType.tiposDeduccion(i).descripcion
                        Next
                    End If
                    If Not objLpgTipoDeduccionReturnType.errores Is Nothing Then
                        ' Production error arrays come from the lpgAFIP namespace, so they go
                        ' through lpgCargarErroresReal instead of the test loader.
                        lpgCargarErroresReal(objLpgTipoDeduccionReturnType.errores, 0)
                    End If
                    If Not objLpgTipoDeduccionReturnType.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(objLpgTipoDeduccionReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    ' Error 6 here means the same as in the test branch: something failed after
                    ' the credentials were set.
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
            End If
        End If
' Every path, including both GoTo exits, returns blnResult from this point.
salir:
        Return blnResult
    End Function

    ''' <summary>
    ''' Loads the retention-type catalog with the same steps, error codes and shared fields as
    ''' lpgtipoDeduccionConsultar. The response array read here is tiposRetencion.
    ''' </summary>
    Public Function lpgtipoRetencionConsultar() As Boolean
        ''LIMPIAR LAS VARIABLES DE LOS ERRORES
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ''ESTABLECER EL RESULTADO DE LA FUNCION PRIVADA
        Dim blnResult As Boolean = True
        ' Resetting the counts here keeps a failed retention query from leaving the previous
        ' catalog's count visible to the caller.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        Dim i As Integer

        ''CREAR TODOS LOS OBJETOS NECESARIOS
        Dim objAuth As lpgAFIPTest.LpgAuthType
        Dim objTipoRetencionReturnType As lpgAFIPTest.LpgTipoRetencionReturnType
        Dim objLpg As lpgAFIPTest.LpgService

        Dim objLpgAuth As lpgAFIP.LpgAuthType
        Dim objLpgTipoRetencionReturnType As lpgAFIP.LpgTipoRetencionReturnType
        Dim objLpgReal As lpgAFIP.LpgService

        ''DETERMINAR SI SE ACCEDE COMO EN MODO DE TEST O REAL
        If Modo = modoFiscal.Test Then
            ''MODO DE PRUEBA
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objAuth = New lpgAFIPTest.LpgAuthType
            ' A failure while filling the credentials is reported as 55, separate from the 6 used
            ' for service failures.
            Try
                objAuth.cuit = cuit
                objAuth.token = lpgtoken
                objAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpg = New lpgAFIPTest.LpgService
                    objLpg.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objLpg.Proxy = proxydatos()
                    End If
                    ' tipoRetencionConsultar receives only the auth object, so the cuit, token and
                    ' sign fields are the whole request.
                    objTipoRetencionReturnType = objLpg.tipoRetencionConsultar(objAuth)
                    If objTipoRetencionReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir2
                    End If

                    If Not objTipoRetencionReturnType.tiposRetencion Is Nothing Then
                        ' An empty but non-Nothing tiposRetencion array sets the count to 0, and
                        ' the loop runs from 0 to -1, so nothing is copied.
                        lpgListaItemCantidad = objTipoRetencionReturnType.tiposRetencion.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objTipoRetencionReturnType.tiposRetencion(i).codigo
                            alpgLista(i).descripcion = objTipoRetencionReturnType.tiposRetencion(i).descripcion
                        Next
                    End If
                    If Not objTipoRetencionReturnType.errores Is Nothing Then
                        ' Error arrays are loaded only after the items are copied, so a response
                        ' can fill the list and report errors at the same time.
                        lpgCargarErrores(objTipoRetencionReturnType.errores, 0)
                    End If
                    If Not objTipoRetencionReturnType.erroresFormato Is Nothing Then
                        lpgCargarErrores(objTipoRetencionReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
' Label reached only from the Nothing-response jump in the test branch.
salir2:
            End If

        Else
            ''MODO REAL
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objLpgAuth = New lpgAFIP.LpgAuthType
            Try
                objLpgAuth.cuit = cuit
                objLpgAuth.token = lpgtoken
                objLpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpgReal = New lpgAFIP.LpgService
                    objLpgReal.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objLpgReal.Proxy = proxydatos()
                    End If
                    ' Production call for the same retention catalog. A Nothing result leaves both
                    ' error fields cleared.
                    objLpgTipoRetencionReturnType = objLpgReal.tipoRetencionConsultar(objLpgAuth)
                    If objLpgTipoRetencionReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir
                    End If

                    If Not objLpgTipoRetencionReturnType.tiposRetencion Is Nothing Then
                        ' Each production item's codigo and descripcion go into the same alpgLista
                        ' slots that the test branch uses.
                        lpgListaItemCantidad = objLpgTipoRetencionReturnType.tiposRetencion.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objLpgTipoRetencionReturnType.tiposRetencion(i).codigo
                            alpgLista(i).descripcion = objLpgTipoRetencionReturnType.tiposRetencion(i).descripcion
                        Next
                    End If
                    If Not objLpgTipoRetencionReturnType.errores Is Nothing Then
                        ' lpgCargarErroresReal is used for both production error arrays, in the
                        ' same order as in test mode.
                        lpgCargarErroresReal(objLpgTipoRetencionReturnType.errores, 0)
                    End If
                    If Not objLpgTipoRetencionReturnType.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(objLpgTipoRetencionReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
            End If
        End If
' Shared exit for both modes. The value returned reflects only credential, call and Nothing
' checks, not service-reported errors.
salir:
        Return blnResult
    End Function

    ''' <summary>
    ''' Loads the port catalog and copies puertos into alpgLista. Modes, error codes and shared
    ''' fields work as in the other catalog queries.
    ''' </summary>
    Public Function lpgpuertoConsultar() As Boolean
        ''LIMPIAR LAS VARIABLES DE LOS ERRORES
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ''ESTABLECER EL RESULTADO DE LA FUNCION PRIVADA
        Dim blnResult As Boolean = True
        ' The port list replaces whatever catalog was loaded before, so callers must not expect
        ' alpgLista to keep an earlier result after this call.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        Dim i As Integer

        ''CREAR TODOS LOS OBJETOS NECESARIOS
        Dim objAuth As lpgAFIPTest.LpgAuthType
        Dim objPuertoReturnType As lpgAFIPTest.LpgPuertoReturnType
        Dim objLpg As lpgAFIPTest.LpgService

        Dim objLpgAuth As lpgAFIP.LpgAuthType
        Dim objLpgPuertoReturnType As lpgAFIP.LpgPuertoReturnType
        Dim objLpgReal As lpgAFIP.LpgService

        ''DETERMINAR SI SE ACCEDE COMO EN MODO DE TEST O REAL
        If Modo = modoFiscal.Test Then
            ''MODO DE PRUEBA
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objAuth = New lpgAFIPTest.LpgAuthType
            Try
                objAuth.cuit = cuit
                objAuth.token = lpgtoken
                objAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpg = New lpgAFIPTest.LpgService
                    objLpg.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objLpg.Proxy = proxydatos()
                    End If
                    ' puertoConsultar returns LpgPuertoReturnType, whose item array is named
                    ' puertos.
                    objPuertoReturnType = objLpg.puertoConsultar(objAuth)
                    If objPuertoReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir2
                    End If

                    ' A Nothing puertos array leaves lpgListaItemCantidad at the 0 set on entry.
                    ' For example, 7 ports give a count of 7 and fill slots 0 through 6.
                    If Not objPuertoReturnType.puertos Is Nothing Then
                        lpgListaItemCantidad = objPuertoReturnType.puertos.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objPuertoReturnType.puertos(i).codigo
                            alpgLista(i).descripcion = objPuertoReturnType.puertos(i).descripcion
                        Next
                    End If
                    If Not objPuertoReturnType.errores Is Nothing Then
                        lpgCargarErrores(objPuertoReturnType.errores, 0)
                    End If
                    ' Format errors are loaded after the general errores array and go through the
                    ' same loader with the same argument.
                    If Not objPuertoReturnType.erroresFormato Is Nothing Then
                        lpgCargarErrores(objPuertoReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    ' Any exception after the credentials were set, including an index error while
                    ' copying ports, is reported as 6.
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
salir2:
            End If

        Else
            ''MODO REAL
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objLpgAuth = New lpgAFIP.LpgAuthType
            Try
                objLpgAuth.cuit = cuit
                objLpgAuth.token = lpgtoken
                objLpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpgReal = New lpgAFIP.LpgService
                    objLpgReal.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objLpgReal.Proxy = proxydatos()
                    End If
                    ' The production port query follows the same Nothing check and early exit to
                    ' salir as the test branch.
                    objLpgPuertoReturnType = objLpgReal.puertoConsultar(objLpgAuth)
                    If objLpgPuertoReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir
                    End If

                    ' Copying here uses the production response's puertos array with the same
                    ' index range as in test mode.
                    If Not objLpgPuertoReturnType.puertos Is Nothing Then
                        lpgListaItemCantidad = objLpgPuertoReturnType.puertos.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objLpgPuertoReturnType.puertos(i).codigo
                            alpgLista(i).descripcion = objLpgPuertoReturnType.puertos(i).descripcion
                        Next
                    End If
                    If Not objLpgPuertoReturnType.errores Is Nothing Then
                        lpgCargarErroresReal(objLpgPuertoReturnType.errores, 0)
                    End If
                    ' Production format errors reach lpgCargarErroresReal. They do not change the
                    ' Boolean result.
                    If Not objLpgPuertoReturnType.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(objLpgPuertoReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
            End If
        End If
salir:
        Return blnResult
    End Function

    ''' <summary>
    ''' Loads the activity-type catalog into alpgLista with the same flow as the other queries,
    ''' reading the tiposActividad array.
    ''' </summary>
    Public Function lpgtipoActividadConsultar() As Boolean
        ''LIMPIAR LAS VARIABLES DE LOS ERRORES
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ''ESTABLECER EL RESULTADO DE LA FUNCION PRIVADA
        Dim blnResult As Boolean = True
        ' The counts reset so that an activity query that returns nothing does not report the size
        ' of an earlier list.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        Dim i As Integer

        ''CREAR TODOS LOS OBJETOS NECESARIOS
        Dim objAuth As lpgAFIPTest.LpgAuthType
        Dim objTipoActividadReturnType As lpgAFIPTest.LpgTipoActividadReturnType
        Dim objLpg As lpgAFIPTest.LpgService

        Dim objLpgAuth As lpgAFIP.LpgAuthType
        Dim objLpgTipoActividadReturnType As lpgAFIP.LpgTipoActividadReturnType
        Dim objLpgReal As lpgAFIP.LpgService

        ''DETERMINAR SI SE ACCEDE COMO EN MODO DE TEST O REAL
        If Modo = modoFiscal.Test Then
            ''MODO DE PRUEBA
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objAuth = New lpgAFIPTest.LpgAuthType
            Try
                objAuth.cuit = cuit
                objAuth.token = lpgtoken
                objAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpg = New lpgAFIPTest.LpgService
                    objLpg.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objLpg.Proxy = proxydatos()
                    End If
                    ' Test call for the activity catalog. Its response type is the same one that
                    ' lpgtipoActividadRepresentadoConsultar reads.
                    objTipoActividadReturnType = objLpg.tipoActividadConsultar(objAuth)
                    If objTipoActividadReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir2
                    End If

                    If Not objTipoActividadReturnType.tiposActividad Is Nothing Then
                        ' For example, 3 returned activities set the count to 3, and the loop
                        ' copies indices 0, 1 and 2.
                        lpgListaItemCantidad = objTipoActividadReturnType.tiposActividad.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objTipoActividadReturnType.tiposActividad(i).codigo
                            alpgLista(i).descripcion = objTipoActividadReturnType.tiposActividad(i).descripcion
                        Next
                    End If
                    If Not objTipoActividadReturnType.errores Is Nothing Then
                        lpgCargarErrores(objTipoActividadReturnType.errores, 0)
                    End If
                    ' Both error arrays are checked separately, because either can be Nothing
                    ' while the other holds entries.
                    If Not objTipoActividadReturnType.erroresFormato Is Nothing Then
                        lpgCargarErrores(objTipoActividadReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    ' Error 6 replaces any message set earlier in this call, and blnResult turns
                    ' False.
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
salir2:
            End If

        Else
            ''MODO REAL
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objLpgAuth = New lpgAFIP.LpgAuthType
            Try
                objLpgAuth.cuit = cuit
                objLpgAuth.token = lpgtoken
                objLpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpgReal = New lpgAFIP.LpgService
                    objLpgReal.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objLpgReal.Proxy = proxydatos()
                    End If
                    ' Production activity call. A Nothing result jumps to salir and skips copying.
                    objLpgTipoActividadReturnType = objLpgReal.tipoActividadConsultar(objLpgAuth)
                    If objLpgTipoActividadReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir
                    End If

                    If Not objLpgTipoActividadReturnType.tiposActividad Is Nothing Then
                        lpgListaItemCantidad = objLpgTipoActividadReturnType.tiposActividad.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objLpgTipoActividadReturnType.tiposActividad(i).codigo
                            alpgLista(i).descripcion = objLpgTipoActividadReturnType.tiposActividad(i).descripcion
                        Next
                    End If
                    ' Production activity errors are loaded through lpgCargarErroresReal before
                    ' the format errors.
                    If Not objLpgTipoActividadReturnType.errores Is Nothing Then
                        lpgCargarErroresReal(objLpgTipoActividadReturnType.errores, 0)
                    End If
                    If Not objLpgTipoActividadReturnType.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(objLpgTipoActividadReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
            End If
        End If
salir:
        Return blnResult
    End Function

    ''' <summary>
    ''' Loads a second activity catalog, taken from tipoActividadRepresentadoConsultar, into the
    ''' same alpgLista. Every step matches lpgtipoActividadConsultar except the operation called.
    ''' </summary>
    Public Function lpgtipoActividadRepresentadoConsultar() As Boolean
        ''LIMPIAR LAS VARIABLES DE LOS ERRORES
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ''ESTABLECER EL RESULTADO DE LA FUNCION PRIVADA
        Dim blnResult As Boolean = True
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        Dim i As Integer

        ''CREAR TODOS LOS OBJETOS NECESARIOS
        Dim objAuth As lpgAFIPTest.LpgAuthType
        ' The same LpgTipoActividadReturnType is reused because the represented-activity operation
        ' returns that type. Its items are read from tiposActividad as well.
        Dim objTipoActividadReturnType As lpgAFIPTest.LpgTipoActividadReturnType
        Dim objLpg As lpgAFIPTest.LpgService

        Dim objLpgAuth As lpgAFIP.LpgAuthType
        Dim objLpgTipoActividadReturnType As lpgAFIP.LpgTipoActividadReturnType
        Dim objLpgReal As lpgAFIP.LpgService

        ''DETERMINAR SI SE ACCEDE COMO EN MODO DE TEST O REAL
        If Modo = modoFiscal.Test Then
            ''MODO DE PRUEBA
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objAuth = New lpgAFIPTest.LpgAuthType
            Try
                objAuth.cuit = cuit
                objAuth.token = lpgtoken
                objAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpg = New lpgAFIPTest.LpgService
                    objLpg.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objLpg.Proxy = proxydatos()
                    End If
                    ' This is the only line in the test branch that differs from
                    ' lpgtipoActividadConsultar. Anything that reads alpgLista cannot tell from
                    ' the list which of the two activity catalogs it holds.
                    objTipoActividadReturnType = objLpg.tipoActividadRepresentadoConsultar(objAuth)
                    If objTipoActividadReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir2
                    End If

                    ' The count and the copy follow the same rule: the list must have at least as
                    ' many entries as the response returns.
                    If Not objTipoActividadReturnType.tiposActividad Is Nothing Then
                        lpgListaItemCantidad = objTipoActividadReturnType.tiposActividad.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objTipoActividadReturnType.tiposActividad(i).codigo
                            alpgLista(i).descripcion = objTipoActividadReturnType.tiposActividad(i).descripcion
                        Next
                    End If
                    If Not objTipoActividadReturnType.errores Is Nothing Then
                        lpgCargarErrores(objTipoActividadReturnType.errores, 0)
                    End If
                    If Not objTipoActividadReturnType.erroresFormato Is Nothing Then
                        lpgCargarErrores(objTipoActividadReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
' Jump target for a Nothing response from the represented-activity test call.
salir2:
            End If

        Else
            ''MODO REAL
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objLpgAuth = New lpgAFIP.LpgAuthType
            Try
                objLpgAuth.cuit = cuit
                objLpgAuth.token = lpgtoken
                objLpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpgReal = New lpgAFIP.LpgService
                    objLpgReal.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objLpgReal.Proxy = proxydatos()
                    End If
                    ' The production branch differs from lpgtipoActividadConsultar only in this
                    ' operation name.
                    objLpgTipoActividadReturnType = objLpgReal.tipoActividadRepresentadoConsultar(objLpgAuth)
                    If objLpgTipoActividadReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir
                    End If

                    ' Entries beyond the new count keep values from earlier queries, whichever
                    ' catalog those came from.
                    If Not objLpgTipoActividadReturnType.tiposActividad Is Nothing Then
                        lpgListaItemCantidad = objLpgTipoActividadReturnType.tiposActividad.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objLpgTipoActividadReturnType.tiposActividad(i).codigo
                            alpgLista(i).descripcion = objLpgTipoActividadReturnType.tiposActividad(i).descripcion
                        Next
                    End If
                    If Not objLpgTipoActividadReturnType.errores Is Nothing Then
                        lpgCargarErroresReal(objLpgTipoActividadReturnType.errores, 0)
                    End If
                    If Not objLpgTipoActividadReturnType.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(objLpgTipoActividadReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
            End If
        End If
' Common exit. The result is False when the credentials failed, the response was Nothing or an
' exception was caught.
salir:
        Return blnResult
    End Function

    ''' <summary>
    ''' Loads the province catalog through provinciasConsultar into alpgLista. In production mode it
    ''' can also save the raw response as XML before copying.
    ''' </summary>
    Public Function lpgprovinciaConsultar() As Boolean
        ''LIMPIAR LAS VARIABLES DE LOS ERRORES
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ''ESTABLECER EL RESULTADO DE LA FUNCION PRIVADA
        Dim blnResult As Boolean = True
        ' The counts reset so that both the item list and the error list describe only this
        ' province query.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        Dim i As Integer

        ''CREAR TODOS LOS OBJETOS NECESARIOS
        Dim objAuth As lpgAFIPTest.LpgAuthType
        Dim objProvinciasReturnType As lpgAFIPTest.LpgProvinciasReturnType
        Dim objLpg As lpgAFIPTest.LpgService

        Dim objLpgAuth As lpgAFIP.LpgAuthType
        Dim objLpgProvinciasReturnType As lpgAFIP.LpgProvinciasReturnType
        Dim objLpgReal As lpgAFIP.LpgService

        ''DETERMINAR SI SE DEBEN GRABAR EL ARCHIVO XML CON LA RESPUESTA
        Dim fs As StreamWriter
        Dim x As XmlSerializer
        ' Declaring e here makes the Catch e below reuse this local instead of introducing a new
        ' one.
        Dim e As Exception

        ''DETERMINAR SI SE ACCEDE COMO EN MODO DE TEST O REAL
        If Modo = modoFiscal.Test Then
            ''MODO DE PRUEBA
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objAuth = New lpgAFIPTest.LpgAuthType
            Try
                objAuth.cuit = cuit
                objAuth.token = lpgtoken
                objAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpg = New lpgAFIPTest.LpgService
                    objLpg.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objLpg.Proxy = proxydatos()
                    End If
                    ' The proxy operation is named provinciasConsultar even though this function
                    ' is named lpgprovinciaConsultar. The test branch never writes the XML file.
                    objProvinciasReturnType = objLpg.provinciasConsultar(objAuth)
                    If objProvinciasReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir2
                    End If

                    ' Province items are copied like the other catalogs. For example, 24 provinces
                    ' fill alpgLista(0) through alpgLista(23).
                    If Not objProvinciasReturnType.provincias Is Nothing Then
                        lpgListaItemCantidad = objProvinciasReturnType.provincias.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objProvinciasReturnType.provincias(i).codigo
                            alpgLista(i).descripcion = objProvinciasReturnType.provincias(i).descripcion
                        Next
                    End If
                    If Not objProvinciasReturnType.errores Is Nothing Then
                        ' Test-mode province errors go to lpgCargarErrores, the same as for the
                        ' other catalogs.
                        lpgCargarErrores(objProvinciasReturnType.errores, 0)
                    End If
                    If Not objProvinciasReturnType.erroresFormato Is Nothing Then
                        lpgCargarErrores(objProvinciasReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
' Label reached only when the test province call returns Nothing.
salir2:
            End If

        Else
            ''MODO REAL
            ''ESTABLECER EL OBJETO DE AUTORIZACION
            objLpgAuth = New lpgAFIP.LpgAuthType
            Try
                objLpgAuth.cuit = cuit
                objLpgAuth.token = lpgtoken
                objLpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResult = False
            End Try

            If blnResult = True Then
                ''ESTABLECER EL SERVICIO
                Try
                    objLpgReal = New lpgAFIP.LpgService
                    objLpgReal.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objLpgReal.Proxy = proxydatos()
                    End If
                    ' In production, a Nothing response exits before the XML file is written, so
                    ' no file is created for an empty answer.
                    objLpgProvinciasReturnType = objLpgReal.provinciasConsultar(objLpgAuth)
                    If objLpgProvinciasReturnType Is Nothing Then
                        blnResult = False
                        GoTo salir
                    End If

                    ' The file is written only when ArchivoXMLRecibido names a path, and it is
                    ' written before the items are copied. The saved response therefore exists
                    ' even if the copy loop later throws.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' The serializer is built for the production response type, matching
                            ' the object passed to Serialize below.
                            x = New XmlSerializer(GetType(lpgAFIP.LpgProvinciasReturnType))
                            ' StreamWriter creates or overwrites the file at ArchivoXMLRecibido.
                            ' If opening it throws, the outer Catch records the message and fs is
                            ' never closed because it was never opened.
                            fs = New StreamWriter(ArchivoXMLRecibido)
                            Try
                                ' Serialize writes the whole response, including any errores and
                                ' erroresFormato arrays, as XML text.
                                x.Serialize(fs, objLpgProvinciasReturnType)
                            Finally
                                ' Finally closes the file even when Serialize throws, so the
                                ' handle is released before the outer Catch runs.
                                fs.Close()
                            End Try
                        Catch e
                            ' A file failure is stored only in strArchivoXMLError. blnResult and
                            ' iUltimoNumeroError stay as they were, so the catalog query can still
                            ' succeed.
                            strArchivoXMLError = e.Message
                        End Try
                    End If

                    ' Copying proceeds after the XML step whether or not the file was written.
                    If Not objLpgProvinciasReturnType.provincias Is Nothing Then
                        lpgListaItemCantidad = objLpgProvinciasReturnType.provincias.Length
                        For i = 0 To lpgListaItemCantidad - 1
                            alpgLista(i).codigo = objLpgProvinciasReturnType.provincias(i).codigo
                            alpgLista(i).descripcion = objLpgProvinciasReturnType.provincias(i).descripcion
                        Next
                    End If
                    ' Production province errors and format errors are loaded through
                    ' lpgCargarErroresReal after the list is filled.
                    If Not objLpgProvinciasReturnType.errores Is Nothing Then
                        lpgCargarErroresReal(objLpgProvinciasReturnType.errores, 0)
                    End If
                    If Not objLpgProvinciasReturnType.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(objLpgProvinciasReturnType.erroresFormato, 0)
                    End If

                Catch ex As Exception
                    ''NO SE PUDO EMPEZAR EL SERVICIO
                    strUltimoMensajeError = ex.Message
                    ' An exception from the service call or the copy is reported as 6. An XML
                    ' failure never reaches this point because its own Catch handles it.
                    iUltimoNumeroError = 6
                    blnResult = False
                End Try
            End If
        End If
' Final exit for both modes, and the target of the production Nothing check.
salir:
        Return blnResult
    End Function

End Class
