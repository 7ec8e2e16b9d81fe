' Queries a remote tax-authority service through generated SOAP clients for provinces, the
' localities of one or all provinces, and the operation types of an activity. Each query copies
' its results into the shared list alpgLista and its item count, and copies service-reported
' errors into alpgErrores through the running count lpgErrorItemCantidad. Every public query
' method picks the test or production client from Modo and builds an auth object from cuit,
' lpgtoken and lpgSign, so those must be set before any call. It applies proxydatos only when
' ProxyUserName is set and returns a Boolean, leaving failure detail in strUltimoMensajeError and
' iUltimoNumeroError. The CargarErrores helpers at the end all append a batch of code/description
' pairs to a fixed array, using the current error count as the start offset.
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Xml.XPath
Imports System.Net
Imports <xmlns:wsaa="http://wsaa.view.sua.dvadac.desein.afip.gov">
Imports System.Web
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Imports WSAFIPFEC

Partial Public Class Factura


    ''lopgato

#Region "Facturación GE"

    ''' <summary>
    ''' Obtener todos las localidades con sus respectivas provincias; hace llamado al servicio
    ''' de consulta de provincias y para cada una recupera las localidades
    ''' correspondientes. Este modo de trabajo produce varios llamados a los servicios
    ''' de AFIP
    ''' </summary>
    ''' <returns>
    ''' Devuelve True o False, en caso de producirse un error en la comunicación con 
    ''' afip
    ''' </returns>
    Public Function lpgObtenerLocalidadesTodas() As Boolean
        ' iLocalidad counts the entries written across all provinces and becomes the final list
        ' count. iCantidadTotal is the size the array is grown to. Both advance by the same amount
        ' per province, so the next free slot is always iLocalidad.
        Dim iLocalidad As Integer = 0
        Dim bResultado As Boolean
        Dim ix As Integer
        Dim ix2 As Integer
        Dim strCodigoProvincia As String
        Dim iCantidadTotal As Integer = 0

        ' Clearing the last error at entry means a True result never carries a message left over
        ' from an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bResultado = True

        ' Both counters are reset before any request, so an early exit leaves the caller with
        ' empty counts rather than those of a previous query.
        lpgErrorItemCantidad = 0
        lpgListaItemCantidad = 0

        ' The test and production clients are separate generated types, so each branch declares
        ' its own variables. Apart from namespace and URL, the two branches run the same steps.
        If Modo = modoFiscal.Test Then
            Dim objFeAuth As lpgAFIPTest.LpgAuthType
            Dim oRes As lpgAFIPTest.LpgProvinciasReturnType
            Dim oRes2 As lpgAFIPTest.LpgLocalidadesReturnType

            ''Formar la matriz de autorizaciones
            objFeAuth = New lpgAFIPTest.LpgAuthType
            ' Filling the auth object is guarded on its own, so a failure here is reported as
            ' error 55 and no request is sent.
            Try
                objFeAuth.cuit = cuit
                objFeAuth.token = lpgtoken
                objFeAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado = True Then
                Try
                    ''lpgAFIPTest
                    Dim servicio As New lpgAFIPTest.LpgService
                    servicio.Url = lpgDireccionServicioTestURL
                    ' The proxy is applied only when a user name is set. With an empty
                    ' ProxyUserName the client keeps its default proxy, even if ProxyHost is
                    ' filled in.
                    If ProxyUserName = "" Then
                        '' nada
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' One request returns the province list, and each code in it drives a further
                    ' request below. N provinces therefore cost N+1 service calls.
                    oRes = servicio.provinciasConsultar(objFeAuth)
                    ' A Nothing reply jumps straight to ErrSub, which skips the count assignment
                    ' after the branches. The list count then stays as it was reset at the top.
                    If oRes Is Nothing Then
                        bResultado = False
                        GoTo ErrSub
                    End If

                    ' If provincias itself is Nothing, reading Length throws, and the Catch
                    ' records error 6.
                    For ix = 0 To oRes.provincias.Length - 1
                        strCodigoProvincia = oRes.provincias(ix).codigo

                        ' A Nothing reply for one province only marks the result False. The loop
                        ' carries on, so the list still collects the localities of the other
                        ' provinces.
                        oRes2 = servicio.localidadXProvinciaConsultar(objFeAuth, strCodigoProvincia)
                        If oRes2 Is Nothing Then
                            bResultado = False
                        Else
                            ''======  Agregado 12/12/2017   
                            iCantidadTotal = iCantidadTotal + oRes2.localidades.Length
                            ' The array is grown by each province's count before its entries are
                            ' copied, and Preserve keeps earlier provinces. For example, 3
                            ' localities then 2 gives bounds 0..2 then 0..4, with the second batch
                            ' written to slots 3 and 4. A province with zero localities leaves the
                            ' size unchanged.
                            ReDim Preserve alpgLista(iCantidadTotal - 1)

                            For ix2 = 0 To oRes2.localidades.Length - 1
                                iLocalidad = iLocalidad + 1
                                ' Only codigo and descripcion are copied from each locality. The
                                ' errores and erroresFormato of these replies are not loaded into
                                ' alpgErrores in this method.
                                alpgLista(iLocalidad - 1).codigo = oRes2.localidades(ix2).codigo
                                alpgLista(iLocalidad - 1).descripcion = oRes2.localidades(ix2).descripcion
                                ' Each entry is tagged with its province code in otros, so the
                                ' flat list can still be grouped by province.
                                alpgLista(iLocalidad - 1).otros = strCodigoProvincia
                            Next
                        End If
                    Next
                Catch ex As Exception
                    ' After an exception partway through the loop, entries already copied stay in
                    ' alpgLista. The count assignment after the branches still runs, so the count
                    ' matches the entries loaded before the failure while the result is False.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            ' Production branch: the same steps as the test branch, using the lpgAFIP client types
            ' and lpgDireccionServicioURL.
            Dim objFeAuth As lpgAFIP.LpgAuthType
            Dim oRes As lpgAFIP.LpgProvinciasReturnType
            Dim oRes2 As lpgAFIP.LpgLocalidadesReturnType

            ''Formar la matriz de autorizaciones
            objFeAuth = New lpgAFIP.LpgAuthType
            Try
                objFeAuth.cuit = cuit
                objFeAuth.token = lpgtoken
                objFeAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado = True Then
                Try
                    ''lpgAFIP
                    Dim servicio As New lpgAFIP.LpgService
                    servicio.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                        '' nada
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' As in the test branch, a Nothing province reply exits through ErrSub without
                    ' setting the list count.
                    oRes = servicio.provinciasConsultar(objFeAuth)
                    If oRes Is Nothing Then
                        bResultado = False
                        GoTo ErrSub
                    End If

                    For ix = 0 To oRes.provincias.Length - 1
                        strCodigoProvincia = oRes.provincias(ix).codigo

                        oRes2 = servicio.localidadXProvinciaConsultar(objFeAuth, strCodigoProvincia)
                        If oRes2 Is Nothing Then
                            ' As above, one failed province does not stop the others from being
                            ' loaded.
                            bResultado = False
                        Else
                            ''======  Agregado 12/12/2017   
                            iCantidadTotal = iCantidadTotal + oRes2.localidades.Length
                            ' The same grow-then-fill step as in the test branch keeps iLocalidad
                            ' - 1 within the new upper bound.
                            ReDim Preserve alpgLista(iCantidadTotal - 1)

                            For ix2 = 0 To oRes2.localidades.Length - 1
                                iLocalidad = iLocalidad + 1
                                alpgLista(iLocalidad - 1).codigo = oRes2.localidades(ix2).codigo
                                alpgLista(iLocalidad - 1).descripcion = oRes2.localidades(ix2).descripcion
                                alpgLista(iLocalidad - 1).otros = strCodigoProvincia
                            Next
                        End If
                    Next
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If
        ' Set through the field: the property's setter would empty alpgLista.
        ilpgListaItemCantidad = iLocalidad

' Shared exit for the GoTo jumps inside the Try blocks. Reaching it that way bypasses the count
' assignment just above.
ErrSub:
        Return bResultado
    End Function

    ''' <summary>
    ''' Para un Código de Provinvia recupera todas las localidades que se encuentren 
    ''' activas.
    ''' Retorna la informacion de la propiedad alpgLista
    ''' Retonar True o false en caso de producirse un error en la interacción con afip
    ''' </summary>
    ''' <param name="strCodigoProvincia">Código de provincia según tabla de AFIP</param>
    ''' <returns>true o false en caso de error en la interacción con AFIP</returns>
    Public Function lpglocalidadXProvinciaConsultar(ByVal strCodigoProvincia As String) As Boolean
        ' Loads the localities of a single province. Unlike the all-provinces method, it also
        ' copies the reply's errores and erroresFormato into alpgErrores.
        Dim ix As Integer
        Dim bResultado As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bResultado = True

        ' The count is reset through the property before the call, and the reply's length is
        ' written back through it below.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        If Modo = modoFiscal.Test Then
            Dim objFeAuth As lpgAFIPTest.LpgAuthType
            Dim oRes As lpgAFIPTest.LpgLocalidadesReturnType

            objFeAuth = New lpgAFIPTest.LpgAuthType
            Try
                objFeAuth.cuit = cuit
                objFeAuth.token = lpgtoken
                objFeAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado = True Then
                Try
                    ''lpgAFIPTest
                    Dim servicio As New lpgAFIPTest.LpgService
                    servicio.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                        '' nada
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' A single request for the given province code. The code is passed through as
                    ' received, with no check here.
                    oRes = servicio.localidadXProvinciaConsultar(objFeAuth, strCodigoProvincia)
                    If oRes Is Nothing Then
                        bResultado = False
                        ' A Nothing reply returns False with no message or error number set,
                        ' because only exceptions fill strUltimoMensajeError.
                        GoTo ErrSub
                    End If

                    ' recordset de los resultados
                    If Not oRes.localidades Is Nothing Then
                        ' alpgLista is not resized here, so it must already have room for every
                        ' returned locality. An index past its end throws and is caught as error
                        ' 6. The otros field is not written, so each slot keeps whatever it held
                        ' before.
                        lpgListaItemCantidad = oRes.localidades.Length
                        For ix = 0 To lpgListaItemCantidad - 1
                            alpgLista(ix).codigo = oRes.localidades(ix).codigo
                            alpgLista(ix).descripcion = oRes.localidades(ix).descripcion
                        Next
                    End If
                    ' recordset de los errores
                    If Not oRes.errores Is Nothing Then
                        ' Both error lists are appended through the same running count with tipo
                        ' 0. They end up as one sequence, errores first and erroresFormato after,
                        ' and tipo does not tell them apart.
                        lpgCargarErrores(oRes.errores, 0)
                    End If
                    ' recordset de los errores de formato
                    If Not oRes.erroresFormato Is Nothing Then
                        lpgCargarErrores(oRes.erroresFormato, 0)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            Dim objFeAuth As lpgAFIP.LpgAuthType
            Dim oRes As lpgAFIP.LpgLocalidadesReturnType

            objFeAuth = New lpgAFIP.LpgAuthType
            Try
                objFeAuth.cuit = cuit
                objFeAuth.token = lpgtoken
                objFeAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado = True Then
                Try
                    ''lpgAFIP
                    Dim servicio As New lpgAFIP.LpgService
                    servicio.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                        '' nada
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' Production request, same flow as the test branch above.
                    oRes = servicio.localidadXProvinciaConsultar(objFeAuth, strCodigoProvincia)
                    If oRes Is Nothing Then
                        bResultado = False
                        GoTo ErrSub
                    End If

                    ' recordset de los resultados
                    If Not oRes.localidades Is Nothing Then
                        lpgListaItemCantidad = oRes.localidades.Length
                        For ix = 0 To lpgListaItemCantidad - 1
                            alpgLista(ix).codigo = oRes.localidades(ix).codigo
                            alpgLista(ix).descripcion = oRes.localidades(ix).descripcion
                        Next
                    End If
                    ' recordset de los errores
                    If Not oRes.errores Is Nothing Then
                        ' The Real loader is needed because the production reply's error entries
                        ' have a different generated type from the test client's.
                        lpgCargarErroresReal(oRes.errores, 0)
                    End If
                    ' recordset de los errores de formato
                    If Not oRes.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(oRes.erroresFormato, 0)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

ErrSub:
        Return bResultado
    End Function
    ''' <summary>
    ''' Dada una Actividad en el Rubro Granos, recupera los tipos de operación 
    ''' admitidos para la actividad. Los tipos de operación son utilizados 
    ''' al solicitar autorización de emisión de COE.
    ''' Retorna los datos solicitados en alpgLista
    ''' </summary>
    ''' <param name="srtNroActividad">número de la actividad a consultar </param>
    ''' <returns>true o false en caso de error en la interacción con AFIP</returns>
    Public Function lpgtipoOperacionXActividadConsultar(ByVal srtNroActividad As String) As Boolean
        ' Fetches the operation types for one activity number into alpgLista, with the same steps
        ' and error handling as the single-province locality query.
        Dim ix As Integer
        Dim bResultado As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bResultado = True

        ' Resetting both counts first means a reply without tiposOperacion or errors leaves both
        ' lists reported as empty.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        If Modo = modoFiscal.Test Then
            Dim objFeAuth As lpgAFIPTest.LpgAuthType
            Dim oRes As lpgAFIPTest.LpgTipoOperacionReturnType

            objFeAuth = New lpgAFIPTest.LpgAuthType
            Try
                objFeAuth.cuit = cuit
                objFeAuth.token = lpgtoken
                objFeAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado = True Then
                Try
                    ''lpgAFIPTest
                    Dim servicio As New lpgAFIPTest.LpgService
                    servicio.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                        '' nada
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' The activity number is sent as the string received, with no conversion or
                    ' check here.
                    oRes = servicio.tipoOperacionXActividadConsultar(objFeAuth, srtNroActividad)
                    If oRes Is Nothing Then
                        bResultado = False
                        GoTo ErrSub
                    End If

                    ' recordset de los resultados
                    If Not oRes.tiposOperacion Is Nothing Then
                        ' As with localities, alpgLista is written from index 0 without resizing,
                        ' so it needs room for every returned type. Only codigo and descripcion
                        ' are set.
                        lpgListaItemCantidad = oRes.tiposOperacion.Length
                        For ix = 0 To lpgListaItemCantidad - 1
                            alpgLista(ix).codigo = oRes.tiposOperacion(ix).codigo
                            alpgLista(ix).descripcion = oRes.tiposOperacion(ix).descripcion
                        Next
                    End If
                    ' recordset de los errores
                    If Not oRes.errores Is Nothing Then
                        ' Errors and format errors go into one appended sequence, both with tipo
                        ' 0.
                        lpgCargarErrores(oRes.errores, 0)
                    End If
                    ' recordset de los errores de formato
                    If Not oRes.erroresFormato Is Nothing Then
                        lpgCargarErrores(oRes.erroresFormato, 0)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            Dim objFeAuth As lpgAFIP.LpgAuthType
            Dim oRes As lpgAFIP.LpgTipoOperacionReturnType

            objFeAuth = New lpgAFIP.LpgAuthType
            Try
                objFeAuth.cuit = cuit
                objFeAuth.token = lpgtoken
                objFeAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado = True Then
                Try
                    ''lpgAFIP
                    Dim servicio As New lpgAFIP.LpgService
                    servicio.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                        '' nada
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' Production request for the same activity query.
                    oRes = servicio.tipoOperacionXActividadConsultar(objFeAuth, srtNroActividad)
                    If oRes Is Nothing Then
                        bResultado = False
                        GoTo ErrSub
                    End If

                    ' recordset de los resultados
                    If Not oRes.tiposOperacion Is Nothing Then
                        ' The count is taken from the reply's length before copying, so the loop
                        ' bound and the reported count always agree.
                        lpgListaItemCantidad = oRes.tiposOperacion.Length
                        For ix = 0 To lpgListaItemCantidad - 1
                            alpgLista(ix).codigo = oRes.tiposOperacion(ix).codigo
                            alpgLista(ix).descripcion = oRes.tiposOperacion(ix).descripcion
                        Next
                    End If
                    ' recordset de los errores
                    If Not oRes.errores Is Nothing Then
                        ' The production error types need the Real loader, as in the locality
                        ' query.
                        lpgCargarErroresReal(oRes.errores, 0)
                    End If
                    ' recordset de los errores de formato
                    If Not oRes.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(oRes.erroresFormato, 0)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

ErrSub:
        Return bResultado
    End Function

#End Region

#Region "proxy"
    ''' <summary>
    ''' Builds a new WebProxy from ProxyHost and ProxyPort on every call, with domain, user and
    ''' password credentials. Each service instance that uses it gets its own proxy object. Callers
    ''' here invoke it only when ProxyUserName is not empty.
    ''' </summary>
    Friend Function proxydatos() As WebProxy
        Dim credenciales As New System.Net.NetworkCredential
        Dim proxy As System.Net.WebProxy = New System.Net.WebProxy(ProxyHost, ProxyPort)

        credenciales.Domain = ProxyDomain
        credenciales.Password = ProxyUserPassword
        credenciales.UserName = ProxyUserName
        proxy.Credentials = credenciales

        Return proxy
    End Function

#End Region
    ''' <summary>
    ''' Appends test-client errors to accErrores. These entries use the Code and Msg fields, unlike
    ''' the codigo/descripcion pairs of the other loaders.
    ''' </summary>
    Private Sub ccCargarErrores(ByVal aErrores() As ccTest.Err, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = ccErrorItemCantidad
        ' The count is advanced before copying, and the old count serves as the start offset. With
        ' 2 errors already stored and 3 new ones, the new errors land in slots 2, 3 and 4, and the
        ' count becomes 5.
        ccErrorItemCantidad = ccErrorItemCantidad + aErrores.Length

        ' accErrores is never resized here, so it must already hold at least the new count. An
        ' empty batch leaves both the array and the count unchanged.
        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            accErrores(iix + ix).code = aErrores(ix).Code
            accErrores(iix + ix).msg = aErrores(ix).Msg
            accErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Same append into accErrores for the production client's error type. Because both loaders
    ''' share ccErrorItemCantidad, calling them in turn keeps one combined list.
    ''' </summary>
    Private Sub ccCargarErroresReal(ByVal aErrores() As ccAFIP.Err, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = ccErrorItemCantidad
        ccErrorItemCantidad = ccErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            accErrores(iix + ix).code = aErrores(ix).Code
            accErrores(iix + ix).msg = aErrores(ix).Msg
            accErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Appends test-client errors after those already stored. Using lpgErrorItemCantidad as the
    ''' start lets errores and erroresFormato from the same reply follow each other without
    ''' overwriting.
    ''' </summary>
    Private Sub lpgCargarErrores(ByVal aErrores() As lpgAFIPTest.LpgCodigoDescripcionType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = lpgErrorItemCantidad
        ' Example: with lpgErrorItemCantidad at 1 and a batch of 2, the count becomes 3 and the
        ' entries go to slots 1 and 2.
        lpgErrorItemCantidad = lpgErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            alpgErrores(iix + ix).codigo = aErrores(ix).codigo
            alpgErrores(iix + ix).descripcion = aErrores(ix).descripcion
            alpgErrores(iix + ix).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Production counterpart of lpgCargarErrores. It shares alpgErrores and lpgErrorItemCantidad,
    ''' so results from either client land in the same list.
    ''' </summary>
    Private Sub lpgCargarErroresReal(ByVal aErrores() As lpgAFIP.LpgCodigoDescripcionType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = lpgErrorItemCantidad
        ' The offset is read before the count is increased, which keeps each batch contiguous and
        ' in arrival order.
        lpgErrorItemCantidad = lpgErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            alpgErrores(iix + ix).codigo = aErrores(ix).codigo
            alpgErrores(iix + ix).descripcion = aErrores(ix).descripcion
            alpgErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Appends test-client errors to alumErrores, using lumErrorItemCantidad as both start offset
    ''' and running count.
    ''' </summary>
    Private Sub lumCargarErrores(ByVal aErrores() As lumAFIPTest.CodigoDescripcion, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = lumErrorItemCantidad
        lumErrorItemCantidad = lumErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            alumErrores(iix + ix).codigo = aErrores(ix).codigo
            alumErrores(iix + ix).descripcion = aErrores(ix).descripcion
            alumErrores(iix + ix).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Appends test-client errors to acpeErrores. It reads its start offset from
    ''' cpeErrorItemCantidad and advances that same count by the batch length.
    ''' </summary>
    Private Sub cpeCargarErrores(ByVal aErrores() As CPETest.CodigoDescripcion, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = cpeErrorItemCantidad
        cpeErrorItemCantidad = cpeErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            acpeErrores(iix + ix).codigo = aErrores(ix).codigo
            acpeErrores(iix + ix).descripcion = aErrores(ix).descripcion
            acpeErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Writes this client's error entries into acpeErrores, the same array the cpe loaders fill.
    ''' </summary>
    Private Sub cpe2CargarErrores(ByVal aErrores() As CPE2TEST.CodigoDescripcion, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = cpeErrorItemCantidad
        cpe2ErrorItemCantidad = cpe2ErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            acpeErrores(iix + ix).codigo = aErrores(ix).codigo
            acpeErrores(iix + ix).descripcion = aErrores(ix).descripcion
            acpeErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Production counterpart of cpeCargarErrores. It uses the same array and count, so test and
    ''' production errors share one sequence.
    ''' </summary>
    Private Sub cpeRealCargarErrores(ByVal aErrores() As CPE.CodigoDescripcion, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = cpeErrorItemCantidad
        cpeErrorItemCantidad = cpeErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            acpeErrores(iix + ix).codigo = aErrores(ix).codigo
            acpeErrores(iix + ix).descripcion = aErrores(ix).descripcion
            acpeErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Writes production errors of this client into acpeErrores, with the same copy of codigo,
    ''' descripcion and tipo as the other loaders.
    ''' </summary>
    Private Sub cpe2RealCargarErrores(ByVal aErrores() As CPE2.CodigoDescripcion, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = cpeErrorItemCantidad
        cpe2ErrorItemCantidad = cpe2ErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            acpeErrores(iix + ix).codigo = aErrores(ix).codigo
            acpeErrores(iix + ix).descripcion = aErrores(ix).descripcion
            acpeErrores(iix + ix).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Appends test-client errors to alspErrores through lspErrorItemCantidad, with the same
    ''' start-offset pattern as the other loaders.
    ''' </summary>
    Private Sub lspCargarErrores(ByVal aErrores() As lspAFIPTest.CodigoDescripcion, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer

        ''Item
        iix = lspErrorItemCantidad
        lspErrorItemCantidad = lspErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            '' Error de Afip
            alspErrores(iix + ix).codigo = aErrores(ix).codigo
            alspErrores(iix + ix).descripcion = aErrores(ix).descripcion
            alspErrores(iix + ix).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Appends errors to arcErrores. The rc, ra and rh loaders all share arcErrores and
    ''' rcErrorItemCantidad, so errors from any of those clients form one list in call order.
    ''' </summary>
    Private Sub rcCargarErrores(ByVal aErrores() As rcAFIPTest.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = rcErrorItemCantidad
        rcErrorItemCantidad = rcErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            arcErrores(iix + ix).codigo = aErrores(ix).codigo
            arcErrores(iix + ix).descripcion = aErrores(ix).descripcion
            arcErrores(iix + ix).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Stores ra test-client errors in the shared rc list. If rc errors were loaded first, these
    ''' follow them rather than starting at slot 0.
    ''' </summary>
    Private Sub raCargarErrores(ByVal aErrores() As raAFIPTest.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = rcErrorItemCantidad
        rcErrorItemCantidad = rcErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            arcErrores(iix + ix).codigo = aErrores(ix).codigo
            arcErrores(iix + ix).descripcion = aErrores(ix).descripcion
            arcErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Stores rh test-client errors in the same shared rc list and count.
    ''' </summary>
    Private Sub rhCargarErrores(ByVal aErrores() As rhAFIPTest.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = rcErrorItemCantidad
        rcErrorItemCantidad = rcErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            arcErrores(iix + ix).codigo = aErrores(ix).codigo
            arcErrores(iix + ix).descripcion = aErrores(ix).descripcion
            arcErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Production rh errors, appended to the same shared list as the test loaders.
    ''' </summary>
    Private Sub rhRealCargarErrores(ByVal aErrores() As rhAFIP.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = rcErrorItemCantidad
        rcErrorItemCantidad = rcErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            arcErrores(iix + ix).codigo = aErrores(ix).codigo
            arcErrores(iix + ix).descripcion = aErrores(ix).descripcion
            arcErrores(iix + ix).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Appends test-client errors to afecErrores. The fec loaders share this array and
    ''' fecErrorItemCantidad, so their batches follow one another.
    ''' </summary>
    Private Sub fecCargarErrores(ByVal aErrores() As FECTest.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = fecErrorItemCantidad
        fecErrorItemCantidad = fecErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            afecErrores(iix + ix).codigo = aErrores(ix).codigo
            afecErrores(iix + ix).descripcion = aErrores(ix).descripcion
            afecErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Production counterpart of fecCargarErrores. It differs only in the generated type of its
    ''' parameter.
    ''' </summary>
    Private Sub fecRealCargarErrores(ByVal aErrores() As afipFEC.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = fecErrorItemCantidad
        fecErrorItemCantidad = fecErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            afecErrores(iix + ix).codigo = aErrores(ix).codigo
            afecErrores(iix + ix).descripcion = aErrores(ix).descripcion
            afecErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Variant for the StringType code/description entries, appended to the same arcErrores list as
    ''' the other rc loaders.
    ''' </summary>
    Private Sub rcCargarErrores2(ByVal aErrores() As rcAFIPTest.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = rcErrorItemCantidad
        rcErrorItemCantidad = rcErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            arcErrores(iix + ix).codigo = aErrores(ix).codigo
            arcErrores(iix + ix).descripcion = aErrores(ix).descripcion
            arcErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' StringType variant for the rh client, sharing arcErrores and rcErrorItemCantidad with the
    ''' other loaders of that group.
    ''' </summary>
    Private Sub rhCargarErrores2(ByVal aErrores() As rhAFIPTest.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = rcErrorItemCantidad
        rcErrorItemCantidad = rcErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            arcErrores(iix + ix).codigo = aErrores(ix).codigo
            arcErrores(iix + ix).descripcion = aErrores(ix).descripcion
            arcErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' StringType variant for the ra client, appended after any errors already counted in
    ''' rcErrorItemCantidad.
    ''' </summary>
    Private Sub raCargarErrores2(ByVal aErrores() As raAFIPTest.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = rcErrorItemCantidad
        rcErrorItemCantidad = rcErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            arcErrores(iix + ix).codigo = aErrores(ix).codigo
            arcErrores(iix + ix).descripcion = aErrores(ix).descripcion
            arcErrores(iix + ix).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' StringType variant for the fec test client. It shares afecErrores and fecErrorItemCantidad,
    ''' so its entries follow any fec errors already stored.
    ''' </summary>
    Private Sub fecCargarErrores2(ByVal aErrores() As FECTest.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim ix As Integer
        Dim iix As Integer
        ''Items
        iix = fecErrorItemCantidad
        fecErrorItemCantidad = fecErrorItemCantidad + aErrores.Length

        For ix = 0 To aErrores.Length - 1
            afecErrores(iix + ix).codigo = aErrores(ix).codigo
            afecErrores(iix + ix).descripcion = aErrores(ix).descripcion
            afecErrores(iix + ix).tipo = nTipo
        Next
    End Sub
End Class
