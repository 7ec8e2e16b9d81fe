' Loads service error lists into the class's per-service error arrays, switches the process-wide
' Expect100Continue flag, and calls the voucher-verification web service for three operations:
' checking one voucher, a connectivity probe and listing voucher types. Each public call clears
' the last error and picks the test or production client according to Modo. It sets that client's
' URL and, when ProxyUserName is set, its proxy, then copies the reply into instance state
' (xccRespuesta, accLista, the dummy server strings) and passes returned errors to ccCargarErrores
' or ccCargarErroresReal. Failures never propagate: they set iUltimoNumeroError and
' strUltimoMensajeError and make the function return False. The credentials cuit, cctoken and
' ccsign and the cc voucher fields must be set on the instance before calling.
Imports System.Xml.Serialization
Imports System.IO

Partial Public Class Factura
#Region "Atributos de instancia de la clase que son necesarios mantener para toda la sesión"

    'ARRAYS DE ERRORES (atributos)

    'La lista que es devuelta por ComprobanteTipoConsultar y TributoTipoConsultar
    'La estructura ccRespuesta, que devuelven las funciones RcAFIP/Test y recomendacion de servicios
    'La estructura ccPedido, miembro del estado interno del objeto.
#End Region

#Region "Funciones privadas de carga de errores a los arrays respectivos"
    ''' <summary>
    ''' Appends the given errors after the ones already held in afecErrores and tags each with
    ''' nTipo. nIni is captured before the counter grows, so the new block starts at the old count.
    ''' Example: with fecErrorItemCantidad = 3 and two incoming errors, entries 3 and 4 are filled
    ''' and the count ends at 5. The array must already have room for the new total, since indexing
    ''' past its bound raises IndexOutOfRangeException, and a Nothing aErrores raises
    ''' NullReferenceException at .Length.
    ''' </summary>
    Private Sub fecRealCargarErrores2(ByVal aErrores() As WSAFIPFE.afipFEC.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim nIni As Integer = fecErrorItemCantidad
        Dim i As Integer
        fecErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            afecErrores(nIni + i).codigo = aErrores(i).codigo
            afecErrores(nIni + i).descripcion = aErrores(i).descripcion
            afecErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Same append pattern for the numeric-code rc error type, writing into arcErrores and
    ''' advancing rcErrorItemCantidad. Successive calls without resetting the counter add to the
    ''' errors already there rather than overwriting them.
    ''' </summary>
    Private Sub rcRealCargarErrores(ByVal aErrores() As WSAFIPFE.rcAFIP.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim nIni As Integer = rcErrorItemCantidad
        Dim i As Integer
        rcErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            arcErrores(nIni + i).codigo = aErrores(i).codigo
            arcErrores(nIni + i).descripcion = aErrores(i).descripcion
            arcErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Although the input comes from the ra client, the errors go into the same arcErrores array
    ''' and rcErrorItemCantidad counter as the rc loaders. So rc, ra and rh errors from one session
    ''' end up in one shared list, in call order.
    ''' </summary>
    Private Sub raRealCargarErrores(ByVal aErrores() As WSAFIPFE.raAFIP.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim nIni As Integer = rcErrorItemCantidad
        Dim i As Integer
        rcErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            arcErrores(nIni + i).codigo = aErrores(i).codigo
            arcErrores(nIni + i).descripcion = aErrores(i).descripcion
            arcErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' rh errors are appended to the shared arcErrores list under the same counter.
    ''' </summary>
    Private Sub rhRealCargarErrores(ByVal aErrores() As WSAFIPFE.rhAFIP.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim nIni As Integer = rcErrorItemCantidad
        Dim i As Integer
        rcErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            arcErrores(nIni + i).codigo = aErrores(i).codigo
            arcErrores(nIni + i).descripcion = aErrores(i).descripcion
            arcErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' String-code rc variant. Both code shapes land in the same arcErrores slots, so one list may
    ''' mix entries from the numeric and string loaders.
    ''' </summary>
    Private Sub rcRealCargarErrores2(ByVal aErrores() As WSAFIPFE.rcAFIP.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim nIni As Integer = rcErrorItemCantidad
        Dim i As Integer
        rcErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            arcErrores(nIni + i).codigo = aErrores(i).codigo
            arcErrores(nIni + i).descripcion = aErrores(i).descripcion
            arcErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' String-code ra variant, also appending to arcErrores under rcErrorItemCantidad.
    ''' </summary>
    Private Sub raRealCargarErrores2(ByVal aErrores() As WSAFIPFE.raAFIP.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim nIni As Integer = rcErrorItemCantidad
        Dim i As Integer
        rcErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            arcErrores(nIni + i).codigo = aErrores(i).codigo
            arcErrores(nIni + i).descripcion = aErrores(i).descripcion
            arcErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' String-code rh variant with the same append into arcErrores.
    ''' </summary>
    Private Sub rhRealCargarErrores2(ByVal aErrores() As WSAFIPFE.rhAFIP.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim nIni As Integer = rcErrorItemCantidad
        Dim i As Integer
        rcErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            arcErrores(nIni + i).codigo = aErrores(i).codigo
            arcErrores(nIni + i).descripcion = aErrores(i).descripcion
            arcErrores(nIni + i).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Appends errors from the test tourism client into atErrores and advances TErrorItemCantidad.
    ''' The four t loaders differ only in the source type, so test and production, numeric and
    ''' string codes all accumulate in one list.
    ''' </summary>
    Private Sub tCargarErrores(ByVal aErrores() As WSAFIPFE.turismoTest.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim nIni As Integer = TErrorItemCantidad
        Dim i As Integer
        TErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            atErrores(nIni + i).codigo = aErrores(i).codigo
            atErrores(nIni + i).descripcion = aErrores(i).descripcion
            atErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' Production-client counterpart of tCargarErrores, writing to the same atErrores array.
    ''' </summary>
    Private Sub tCargarErroresReal(ByVal aErrores() As WSAFIPFE.turismo.CodigoDescripcionType, ByVal nTipo As Integer)
        Dim nIni As Integer = TErrorItemCantidad
        Dim i As Integer
        TErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            atErrores(nIni + i).codigo = aErrores(i).codigo
            atErrores(nIni + i).descripcion = aErrores(i).descripcion
            atErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' String-code test variant with the same start-index logic. For example, with
    ''' TErrorItemCantidad = 0 and one error, slot 0 is written and the count becomes 1.
    ''' </summary>
    Private Sub tCargarErrores2(ByVal aErrores() As WSAFIPFE.turismoTest.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim nIni As Integer = TErrorItemCantidad
        Dim i As Integer
        TErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            atErrores(nIni + i).codigo = aErrores(i).codigo
            atErrores(nIni + i).descripcion = aErrores(i).descripcion
            atErrores(nIni + i).tipo = nTipo
        Next
    End Sub
    ''' <summary>
    ''' String-code production variant for atErrores.
    ''' </summary>
    Private Sub tCargarErrores2Real(ByVal aErrores() As WSAFIPFE.turismo.CodigoDescripcionStringType, ByVal nTipo As Integer)
        Dim nIni As Integer = TErrorItemCantidad
        Dim i As Integer
        TErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            atErrores(nIni + i).codigo = aErrores(i).codigo
            atErrores(nIni + i).descripcion = aErrores(i).descripcion
            atErrores(nIni + i).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Appends lsp service errors to alspErrores, starting at lspErrorItemCantidad and advancing it
    ''' by the number received.
    ''' </summary>
    Private Sub lspCargarErroresReal(ByVal aErrores() As WSAFIPFE.lspAFIP.CodigoDescripcion, ByVal nTipo As Integer)
        Dim nIni As Integer = lspErrorItemCantidad
        Dim i As Integer
        lspErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            alspErrores(nIni + i).codigo = aErrores(i).codigo
            alspErrores(nIni + i).descripcion = aErrores(i).descripcion
            alspErrores(nIni + i).tipo = nTipo
        Next
    End Sub

    ''' <summary>
    ''' Same append into alumErrores, with lumErrorItemCantidad as the running count.
    ''' </summary>
    Private Sub lumCargarErroresReal(ByVal aErrores() As WSAFIPFE.lumAFIP.CodigoDescripcion, ByVal nTipo As Integer)
        Dim nIni As Integer = lumErrorItemCantidad
        Dim i As Integer
        lumErrorItemCantidad += aErrores.Length
        For i = 0 To aErrores.Length - 1
            alumErrores(nIni + i).codigo = aErrores(i).codigo
            alumErrores(nIni + i).descripcion = aErrores(i).descripcion
            alumErrores(nIni + i).tipo = nTipo
        Next
    End Sub

#End Region

#Region "Configuración de Expect100Continue"
    ''' <summary>
    ''' Sets the process-wide ServicePointManager.Expect100Continue flag and returns the value it
    ''' had before, so a caller can later pass that result back to restore the previous behaviour.
    ''' The flag is global to the application's HTTP stack, so it affects every web service call
    ''' made after it, not only this class's calls.
    ''' </summary>
    Public Function ProxyConfigurar(ByVal lActivar As Boolean) As Boolean
        'Algunos servidores como el de AFIP hay que setearle false a la propiedad Expect100Continue, para un Web Site.
        'La propiedad Expect100Continue indica si se va a compartir esta
        'aplicación con otras, y por lo tanto si necesita enviar el mensaje
        'Expect100Continue.Se pasa False a esta propiedad, de manera tal que el servidor
        'destino podría igual mandar un error 417 en el supuesto caso de que
        'esta propiedad quede en True, y tenga un bug, cosa que sabemos que
        'sucede con varios servidores que no responden al método DUMMY.
        'La propiedad Expect100Continue se usa para Web Site pero no para WebService. En ambos casos parece ponerse verdadero.
        Dim lValorAnterior As Boolean

        ' The old value is read before writing. Reversing these two lines would return the new
        ' value instead of the old one.
        lValorAnterior = System.Net.ServicePointManager.Expect100Continue
        System.Net.ServicePointManager.Expect100Continue = lActivar
        ProxyConfigurar = lValorAnterior
    End Function
#End Region

#Region "Servicio de ComprobanteConstatar para consulta web oficial de validez del comprobante"
    ''' <summary>
    ''' Asks the verification service whether the voucher described by the cc fields (date, mode,
    ''' number, type, authorization code, issuer CUIT, receiver document, total, point of sale and
    ''' optional items) is valid, and stores the outcome in xccRespuesta. Returns False if building
    ''' the credentials fails (error 55), if the call or reply handling throws (error 6), or if the
    ''' service returns Nothing. Service-side errors in the reply are loaded into the error list but
    ''' still leave the result True.
    ''' </summary>
    Public Function ccComprobanteConstatar() As Boolean
        ' Last-error state is cleared at entry, so a True result never carries a stale message
        ' from a previous call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim i As Integer
        ccComprobanteConstatar = True
        ccListaItemCantidad = 0 'inicializamos la cantidad de items de la lista (la devuelve como none cuando hay errores) 
        ccErrorItemCantidad = 0 'inicializamos la cantidad de items de errores

        ' Discards the previous response so that data from an earlier voucher does not mix with
        ' this call. On failure paths xccRespuesta stays reset.
        xccRespuesta = Nothing
        ccComprobanteConstatar = True
        ' Test mode uses the ccTest client and ccDireccionServicioTestURL; any other Modo uses the
        ' ccAFIP client and ccDireccionServicioURL. The two branches are otherwise line-for-line
        ' the same, so a change to one normally needs the same change in the other.
        If Modo = modoFiscal.Test Then
            Dim XCmpAuthRequest As WSAFIPFE.ccTest.CmpAuthRequest
            XCmpAuthRequest = New WSAFIPFE.ccTest.CmpAuthRequest
            ' The credential copy is guarded separately, so a failure here is reported as error 55
            ' and the web call is skipped entirely.
            Try
                XCmpAuthRequest.Cuit = cuit
                XCmpAuthRequest.Token = cctoken
                XCmpAuthRequest.Sign = ccsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ccComprobanteConstatar = False
            End Try
            ' Proceeds only if the credentials were built. The function's own return value doubles
            ' as the success flag for the steps below.
            If ccComprobanteConstatar Then
                Try
                    'carga de datos____________________________________________________________
                    Dim XCmpDatos As WSAFIPFE.ccTest.CmpDatos
                    Dim XOpcional As WSAFIPFE.ccTest.Opcional
                    XCmpDatos = New WSAFIPFE.ccTest.CmpDatos

                    Dim ws As WSAFIPFE.ccTest.Service
                    ws = New WSAFIPFE.ccTest.Service()
                    ws.Url = ccDireccionServicioTestURL
                    ' The proxy is replaced only when a proxy user name is configured; otherwise
                    ' the client keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    ' Each voucher field is copied from instance state set before the call. None
                    ' is validated here, so bad values are reported only by the service.
                    XCmpDatos.CbteFch = ccFecha
                    XCmpDatos.CbteModo = ccModo
                    XCmpDatos.CbteNro = ccNro
                    XCmpDatos.CbteTipo = ccTipo
                    XCmpDatos.CodAutorizacion = cccodAutorizacion
                    XCmpDatos.CuitEmisor = cccuitEmisor
                    XCmpDatos.DocNroReceptor = ccdocNroReceptor
                    XCmpDatos.DocTipoReceptor = ccdocTipoReceptor
                    XCmpDatos.ImpTotal = ccImpTotal
                    XCmpDatos.PtoVta = ccPtoVta

                    'Opcion: esto resulta un problema con el WebService, porque
                    'no puede serializar un objeto con llaves "name" con punto
                    'en su nombre (que son los opcionales), pero la serialización
                    'la hacemos nosotros porque es para saber qué se envía.

                    If ccOpcionalItemCantidad = 0 Then
                        ' With no optional items the element is left Nothing, so none are sent.
                        XCmpDatos.Opcionales = Nothing
                    Else
                        ' VB array bounds are upper indexes, so a count of 2 gives elements 0 and
                        ' 1. The items are read from xccPedido.Opcionales, which must hold at
                        ' least ccOpcionalItemCantidad entries.
                        Dim aOpcionales(ccOpcionalItemCantidad - 1) As WSAFIPFE.ccTest.Opcional
                        XCmpDatos.Opcionales = aOpcionales
                        For i = 0 To ccOpcionalItemCantidad - 1
                            XOpcional = New WSAFIPFE.ccTest.Opcional
                            XOpcional.Id = xccPedido.Opcionales(i).id
                            XOpcional.Valor = xccPedido.Opcionales(i).valor
                            XCmpDatos.Opcionales(i) = XOpcional
                        Next
                    End If
                    'Grabamos el pedido, si está seteado el archivo
                    If ArchivoXMLEnviado <> "" Then
                        ' Writing the request is best effort: any error is stored in
                        ' strArchivoXMLError and the web call still goes ahead, so a bad path
                        ' never makes the function return False.
                        Try
                            Dim mXmlS As System.Xml.Serialization.XmlSerializer
                            Dim mXmlF As System.IO.StreamWriter

                            ' XmlSerializer is created for the concrete ccTest.CmpDatos type. It
                            ' must match the object passed to Serialize, otherwise Serialize
                            ' throws and the local Catch absorbs the error.
                            mXmlS = New System.Xml.Serialization.XmlSerializer(GetType(ccTest.CmpDatos)) 'ver ccPedido
                            ' A StreamWriter opened on a path creates or overwrites the file, so
                            ' each call replaces the previous capture.
                            mXmlF = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            mXmlS.Serialize(mXmlF, XCmpDatos)
                            mXmlF.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    'pedido__________________________________________________________________________________________
                    Dim cmpr As ccTest.CmpResponse

                    ' Network or SOAP faults thrown here fall to the outer Catch, which reports
                    ' error 6; no response file is written in that case.
                    cmpr = ws.ComprobanteConstatar(XCmpAuthRequest, XCmpDatos)
                    'Grabamos la respuesta, si está seteado el archivo
                    If ArchivoXMLRecibido <> "" Then
                        ' The raw response is saved before it is inspected, so the file reflects
                        ' exactly what was received even when it contains errors.
                        Try
                            Dim mXmlS As System.Xml.Serialization.XmlSerializer
                            Dim mXmlF As System.IO.StreamWriter

                            mXmlS = New System.Xml.Serialization.XmlSerializer(GetType(ccTest.CmpResponse)) 'ver ccPedido
                            mXmlF = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            mXmlS.Serialize(mXmlF, cmpr)
                            mXmlF.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A Nothing reply is treated as failure without setting an error number or
                    ' message, so the caller sees False with iUltimoNumeroError still 0 from the
                    ' reset at entry.
                    If cmpr Is Nothing Then
                        ccComprobanteConstatar = False

                    Else
                        '2) errores__________________________________________________

                        If cmpr.Errors IsNot Nothing Then
                            ' Service-reported errors do not change the return value. The function
                            ' stays True, so the caller has to check the error list as well as
                            ' xccRespuesta.resultado.
                            Call ccCargarErrores(cmpr.Errors, 0)
                        End If

                        '3) carga de datos efectiva________________________________________________________
                        xccRespuesta.fchProceso = cmpr.FchProceso
                        xccRespuesta.resultado = cmpr.Resultado
                        If cmpr.Observaciones Is Nothing Then
                            xccRespuesta.observaciones = Nothing


                        Else
                            ' ReDim with Length - 1 sizes the array to exactly the number of
                            ' observations; for example, three observations give indexes 0 to 2.
                            ' Each code and message pair is then copied across.
                            ReDim xccRespuesta.observaciones(cmpr.Observaciones.Length - 1)

                            For i = 0 To cmpr.Observaciones.Length - 1
                                xccRespuesta.observaciones(i).code = cmpr.Observaciones(i).Code
                                xccRespuesta.observaciones(i).msg = cmpr.Observaciones(i).Msg
                            Next
                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Any exception from building the request, calling the service or reading the
                    ' reply ends up here as error 6 with the exception text.
                    iUltimoNumeroError = 6
                    ccComprobanteConstatar = False
                End Try
            End If
        Else
            ' Production branch: the same sequence as the test branch, but with the ccAFIP types
            ' and the production URL.
            Dim XCmpAuthRequest As WSAFIPFE.ccAFIP.CmpAuthRequest
            XCmpAuthRequest = New WSAFIPFE.ccAFIP.CmpAuthRequest
            Try
                XCmpAuthRequest.Cuit = cuit
                XCmpAuthRequest.Token = cctoken
                XCmpAuthRequest.Sign = ccsign
            Catch ex As Exception
                ' Same error 55 as in the test branch for a failure building the credentials.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ccComprobanteConstatar = False
            End Try
            If ccComprobanteConstatar Then
                Try
                    'carga de datos____________________________________________________________
                    Dim XCmpDatos As WSAFIPFE.ccAFIP.CmpDatos
                    Dim XOpcional As WSAFIPFE.ccAFIP.Opcional
                    XCmpDatos = New WSAFIPFE.ccAFIP.CmpDatos

                    Dim ws As WSAFIPFE.ccAFIP.Service
                    ws = New WSAFIPFE.ccAFIP.Service()
                    ' The production address comes from ccDireccionServicioURL; an unreachable
                    ' address shows up as error 6 at the call below.
                    ws.Url = ccDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    XCmpDatos.CbteFch = ccFecha
                    XCmpDatos.CbteModo = ccModo
                    XCmpDatos.CbteNro = ccNro
                    XCmpDatos.CbteTipo = ccTipo
                    XCmpDatos.CodAutorizacion = cccodAutorizacion
                    XCmpDatos.CuitEmisor = cccuitEmisor
                    XCmpDatos.DocNroReceptor = ccdocNroReceptor
                    XCmpDatos.DocTipoReceptor = ccdocTipoReceptor
                    XCmpDatos.ImpTotal = ccImpTotal
                    XCmpDatos.PtoVta = ccPtoVta

                    'Opcion: esto resulta un problema con el WebService, porque
                    'no puede serializar un objeto con llaves "name" con punto
                    'en su nombre (que son los opcionales), pero la serialización
                    'la hacemos nosotros porque es para saber qué se envía.

                    If ccOpcionalItemCantidad = 0 Then
                        XCmpDatos.Opcionales = Nothing
                    Else
                        ' Same sizing rule as in the test branch: ccOpcionalItemCantidad entries,
                        ' indexed from 0.
                        Dim aOpcionales(ccOpcionalItemCantidad - 1) As WSAFIPFE.ccAFIP.Opcional
                        XCmpDatos.Opcionales = aOpcionales
                        For i = 0 To ccOpcionalItemCantidad - 1
                            XOpcional = New WSAFIPFE.ccAFIP.Opcional
                            XOpcional.Id = xccPedido.Opcionales(i).id
                            XOpcional.Valor = xccPedido.Opcionales(i).valor
                            XCmpDatos.Opcionales(i) = XOpcional
                        Next
                    End If
                    'Grabamos el pedido, si está seteado el archivo
                    If ArchivoXMLEnviado <> "" Then
                        ' Request capture to ArchivoXMLEnviado, as in the test branch; failures
                        ' only set strArchivoXMLError.
                        Try
                            Dim mXmlS As System.Xml.Serialization.XmlSerializer
                            Dim mXmlF As System.IO.StreamWriter

                            mXmlS = New System.Xml.Serialization.XmlSerializer(GetType(ccAFIP.CmpDatos)) 'ver ccPedido
                            mXmlF = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            mXmlS.Serialize(mXmlF, XCmpDatos)
                            mXmlF.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    'pedido__________________________________________________________________________________________
                    Dim cmpr As ccAFIP.CmpResponse

                    ' Production call; any exception here goes to error 6 below.
                    cmpr = ws.ComprobanteConstatar(XCmpAuthRequest, XCmpDatos)
                    'Grabamos la respuesta, si está seteado el archivo
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim mXmlS As System.Xml.Serialization.XmlSerializer
                            Dim mXmlF As System.IO.StreamWriter

                            mXmlS = New System.Xml.Serialization.XmlSerializer(GetType(ccAFIP.CmpResponse)) 'ver ccPedido
                            mXmlF = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            mXmlS.Serialize(mXmlF, cmpr)
                            mXmlF.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A Nothing reply means False with no error number, as in the test branch.
                    If cmpr Is Nothing Then
                        ccComprobanteConstatar = False

                    Else
                        '2) errores__________________________________________________

                        If cmpr.Errors IsNot Nothing Then
                            ' Production errors go to ccCargarErroresReal, which takes the ccAFIP
                            ' error type, instead of ccCargarErrores.
                            Call ccCargarErroresReal(cmpr.Errors, 0)
                        End If

                        '3) carga de datos efectiva________________________________________________________
                        xccRespuesta.fchProceso = cmpr.FchProceso
                        xccRespuesta.resultado = cmpr.Resultado
                        If cmpr.Observaciones Is Nothing Then
                            xccRespuesta.observaciones = Nothing


                        Else
                            ' Same exact-size ReDim and copy of the observations as in the test
                            ' branch.
                            ReDim xccRespuesta.observaciones(cmpr.Observaciones.Length - 1)

                            For i = 0 To cmpr.Observaciones.Length - 1
                                xccRespuesta.observaciones(i).code = cmpr.Observaciones(i).Code
                                xccRespuesta.observaciones(i).msg = cmpr.Observaciones(i).Msg
                            Next
                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    ccComprobanteConstatar = False
                End Try
            End If
        End If
    End Function

#End Region

#Region "Servicio de verificación general DUMMY"
    ''' <summary>
    ''' Probes the verification service and stores the status strings it reports for its database,
    ''' authentication and application servers. The strings are blanked first, so after a failure
    ''' they stay empty and the function returns False with error 60. No credentials are sent, so
    ''' this can run before a token is obtained.
    ''' </summary>
    Public Function ccDummy() As Boolean
        ccDummy = True
        strccRespuestaDummyDbServer = ""
        strccRespuestaDummyAuthServer = ""
        strccRespuestaDummyAppServer = ""

        ' Test mode targets ccDireccionServicioTestURL with the ccTest client; otherwise the
        ' production ccAFIP client is used.
        If Modo = modoFiscal.Test Then


            If ccDummy Then
                Try
                    Dim XDummyResponse As WSAFIPFE.ccTest.DummyResponse

                    Dim ws As WSAFIPFE.ccTest.Service
                    ws = New WSAFIPFE.ccTest.Service()
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    ws.Url = ccDireccionServicioTestURL

                    ' If the service returns Nothing, reading DbServer throws and is caught as
                    ' error 60.
                    XDummyResponse = ws.ComprobanteDummy()

                    'refresco el DbServer
                    strccRespuestaDummyDbServer = XDummyResponse.DbServer
                    strccRespuestaDummyAuthServer = XDummyResponse.AuthServer
                    strccRespuestaDummyAppServer = XDummyResponse.AppServer
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 60
                    ccDummy = False
                End Try
            End If

        Else

            ' Production probe against ccDireccionServicioURL, with the same error 60 handling.
            If ccDummy Then
                Try
                    Dim XDummyResponse As WSAFIPFE.ccAFIP.DummyResponse

                    Dim ws As WSAFIPFE.ccAFIP.Service
                    ws = New WSAFIPFE.ccAFIP.Service()
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    ws.Url = ccDireccionServicioURL

                    XDummyResponse = ws.ComprobanteDummy()

                    'refresco el DbServer
                    strccRespuestaDummyDbServer = XDummyResponse.DbServer
                    strccRespuestaDummyAuthServer = XDummyResponse.AuthServer
                    strccRespuestaDummyAppServer = XDummyResponse.AppServer
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 60
                    ccDummy = False
                End Try
            End If

        End If
    End Function
#End Region

#Region "Servicio de obtención de la lista de comprobantes"
    ''' <summary>
    ''' Fetches the list of voucher types from the service into accLista and sets
    ''' ccListaItemCantidad to their number. The credentials are sent as in ccComprobanteConstatar.
    ''' Error 55 marks a failure building them and error 6 a failure of the call or of copying the
    ''' reply, while a Nothing reply returns False with no error number.
    ''' </summary>
    Public Function ccComprobanteTipoConsultar() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim i As Integer
        ccComprobanteTipoConsultar = True
        ccListaItemCantidad = 0 'inicializamos la cantidad de items de la lista (la devuelve como none cuando hay errores) 
        ccErrorItemCantidad = 0 'inicializamos la cantidad de items de errores

        ' Test branch; the production branch below differs only in the client types, the URL and
        ' which error loader is used.
        If Modo = modoFiscal.Test Then


            Dim XCmpAuthRequest As WSAFIPFE.ccTest.CmpAuthRequest


            XCmpAuthRequest = New WSAFIPFE.ccTest.CmpAuthRequest
            Try
                XCmpAuthRequest.Cuit = cuit
                XCmpAuthRequest.Token = cctoken
                XCmpAuthRequest.Sign = ccsign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ccComprobanteTipoConsultar = False
            End Try


            If ccComprobanteTipoConsultar Then
                Try
                    Dim ws As WSAFIPFE.ccTest.Service
                    Dim crs As WSAFIPFE.ccTest.CbteTipoResponse

                    ws = New WSAFIPFE.ccTest.Service()
                    ws.Url = ccDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    'Proxy code:
                    crs = ws.ComprobantesTipoConsultar(XCmpAuthRequest)

                    If crs Is Nothing Then 'andó mal (analizar)
                        ccComprobanteTipoConsultar = False

                    Else
                        '1) carga de items____________________________________________________________
                        If crs.ResultGet IsNot Nothing Then
                            ' The count is set from the reply before copying, so accLista must
                            ' already have at least that many slots, and each Id is stored as text
                            ' with ToString. Example: a reply of five types fills accLista(0) to
                            ' accLista(4) and leaves the count at 5. If ResultGet is Nothing, the
                            ' count stays 0 from the reset at entry.
                            ccListaItemCantidad = crs.ResultGet.Length
                            For i = 0 To ccListaItemCantidad - 1
                                accLista(i).id = crs.ResultGet(i).Id.ToString
                                accLista(i).desc = crs.ResultGet(i).Desc
                            Next
                        End If


                        '2) errores__________________________________________________
                        If crs.Errors IsNot Nothing Then

                            ' Errors are loaded even when a list was also returned, so both can be
                            ' present after one call.
                            Call ccCargarErrores(crs.Errors, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    ccComprobanteTipoConsultar = False
                End Try
            End If
        Else
            ' Production branch with the ccAFIP types.
            Dim XCmpAuthRequest As WSAFIPFE.ccAFIP.CmpAuthRequest


            XCmpAuthRequest = New WSAFIPFE.ccAFIP.CmpAuthRequest
            Try
                XCmpAuthRequest.Cuit = cuit
                XCmpAuthRequest.Token = cctoken
                XCmpAuthRequest.Sign = ccsign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ccComprobanteTipoConsultar = False
            End Try


            If ccComprobanteTipoConsultar Then
                Try
                    Dim ws As WSAFIPFE.ccAFIP.Service
                    Dim crs As WSAFIPFE.ccAFIP.CbteTipoResponse

                    ws = New WSAFIPFE.ccAFIP.Service()
                    ' Production URL, used in place of the test address.
                    ws.Url = ccDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    'Proxy code:
                    crs = ws.ComprobantesTipoConsultar(XCmpAuthRequest)

                    If crs Is Nothing Then 'andó mal (analizar)
                        ccComprobanteTipoConsultar = False

                    Else
                        '1) carga de items____________________________________________________________
                        If crs.ResultGet IsNot Nothing Then
                            ' Same copy as in the test branch: the count first, then each id as
                            ' text and its description.
                            ccListaItemCantidad = crs.ResultGet.Length
                            For i = 0 To ccListaItemCantidad - 1
                                accLista(i).id = crs.ResultGet(i).Id.ToString
                                accLista(i).desc = crs.ResultGet(i).Desc
                            Next
                        End If


                        '2) errores__________________________________________________
                        If crs.Errors IsNot Nothing Then

                            ' Production errors go through ccCargarErroresReal.
                            Call ccCargarErroresReal(crs.Errors, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    ccComprobanteTipoConsultar = False
                End Try
            End If
        End If
    End Function

#End Region

End Class
