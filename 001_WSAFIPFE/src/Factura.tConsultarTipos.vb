' Each public function asks the remote CTService for one reference list and leaves the answer in
' class fields. The five lists are item types, IVA types, tributo types, card types for a given
' payment form, and additional-data types. Every method follows the same path: it clears the error
' fields and both response fields, then picks the turismoTest or turismo namespace from Modo. It
' builds an AuthRequestType from cuit, ttoken and tSign, points the service at the matching URL,
' and attaches proxydatos() only when ProxyUserName is set. It stores the response in the test or
' "Real" field, hands any arrayErrores to tCargarErrores or tCargarErroresReal, and serializes the
' response to ArchivoXMLRecibido when that path is set. This code only reads ttoken and tSign, so
' they must already hold credentials, and the Boolean result only reports whether a response
' object arrived.
Partial Public Class Factura

#Region "Propiedades de la Clase"

#End Region
#Region "Propiedades Públicas"

    ''' <summary>
    ''' Requests the item-type list. Returns False when the auth fields can't be built (error 55),
    ''' when the call throws (error 66), or when the service returns Nothing. A response that
    ''' carries arrayErrores still returns True.
    ''' </summary>
    Public Function tConsultarTiposItem() As Boolean
        ' The shared error fields are cleared first, so any message or number read after this
        ' method returns was produced by this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim boResultado As Boolean = True
        ' Reset before tCargarErrores or tCargarErroresReal may run, so no value from an earlier
        ' query survives into this one.
        TErrorItemCantidad = 0

        ' Both the test and the production fields are set to Nothing. Afterwards at most one of
        ' them, the one matching Modo, can hold a response, and reading the other gives Nothing.
        xtRespuestaConsultarTiposItem = Nothing
        xtRealRespuestaConsultarTiposItem = Nothing

        Dim iMensaje As Integer = 0
        ' Any Modo other than modoFiscal.Test takes the production branch. The two branches use
        ' separate generated namespaces whose types are not interchangeable, which is why the
        ' whole sequence appears twice.
        If Modo = modoFiscal.Test Then
            Dim xtAuth As New WSAFIPFE.turismoTest.AuthRequestType

            Try
                ' CLng throws when cuit isn't numeric, e.g. "abc". The Catch then sets error 55
                ' and boResultado False, which skips the service call entirely.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarTiposItemReturnType = Nothing
                Try

                    Dim xService As New WSAFIPFE.turismoTest.CTService
                    ' The test branch always targets tDireccionServicioTestURL, while the
                    ' production branch uses tDireccionServicioURL.
                    xService.Url = tDireccionServicioTestURL


                    ' An empty ProxyUserName leaves whatever proxy setting the new CTService
                    ' already has; only a non-empty name causes proxydatos() to be assigned.
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    ' Transport or SOAP failures raise here and are caught below as error 66, with
                    ' xtRespuesta left Nothing.
                    xtRespuesta = xService.consultarTiposItem(xtAuth)
                    ' Assigned before the Nothing check, so the field mirrors exactly what the
                    ' service returned, Nothing included.
                    xtRespuestaConsultarTiposItem = xtRespuesta


                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' Service-reported errors go to tCargarErrores but do not turn boResultado
                        ' to False. Callers must inspect the loaded errors as well as the return
                        ' value.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErrores(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                ' Runs after the call whatever its outcome. The StreamWriter constructor creates
                ' or overwrites the file, and any write failure lands in strArchivoXMLError
                ' without changing boResultado.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' The serializer must be built for the turismoTest return type to match
                        ' xtRespuesta; XmlSerializer throws when handed an object of a different
                        ' type.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarTiposItemReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If

            End If
        Else
            'Accesos al Servidor de Produccion
            Dim xtAuth As New WSAFIPFE.turismo.AuthRequestType

            Try
                ' Same conversion as in the test branch, so a non-numeric cuit yields error 55
                ' here as well.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarTiposItemReturnType = Nothing
                Try

                    Dim xService As New WSAFIPFE.turismo.CTService
                    ' Production calls go to tDireccionServicioURL; switching Modo is the only
                    ' thing that changes the endpoint.
                    xService.Url = tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    xtRespuesta = xService.consultarTiposItem(xtAuth)
                    ' Production responses go to the "Real" field, which keeps test and production
                    ' results apart for callers.
                    xtRealRespuestaConsultarTiposItem = xtRespuesta

                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' tCargarErroresReal is the production counterpart of tCargarErrores, and
                        ' the two are never mixed within one branch.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErroresReal(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                ' Same optional dump as in the test branch, but with the production return type.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarTiposItemReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If
            End If


        End If
        ' True only when a non-Nothing response came back. The outcome of the file write has no
        ' effect on it.
        Return boResultado
    End Function
    ''' <summary>
    ''' Same flow as tConsultarTiposItem but calls consultarTiposIVA, and the return value means the
    ''' same thing.
    ''' </summary>
    Public Function tConsultarTiposIVA() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim boResultado As Boolean = True

        TErrorItemCantidad = 0
        ' Clearing both IVA fields means a failed or refused call leaves them Nothing rather than
        ' holding an older list.
        xtRespuestaConsultarTiposIVA = Nothing
        xtRealRespuestaConsultarTiposIVA = Nothing

        ' Servidor de Testing 

        Dim iMensaje As Integer = 0
        If Modo = modoFiscal.Test Then
            Dim xtAuth As New WSAFIPFE.turismoTest.AuthRequestType

            Try
                ' A cuit that CLng can't convert stops the method here with error 55 before any
                ' network traffic.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarTiposIVAReturnType = Nothing
                Try
                    Dim xService As New WSAFIPFE.turismoTest.CTService

                    xService.Url = tDireccionServicioTestURL


                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    ' A thrown exception skips the assignment below, so the IVA test field stays
                    ' Nothing and error 66 is recorded.
                    xtRespuesta = xService.consultarTiposIVA(xtAuth)
                    xtRespuestaConsultarTiposIVA = xtRespuesta


                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' A response with arrayErrores still counts as success for the return
                        ' value.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErrores(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                ' The file at ArchivoXMLRecibido is overwritten on every call, so only the latest
                ' response is kept.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' Type must match the turismoTest IVA response or Serialize throws, which
                        ' would put the message in strArchivoXMLError.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarTiposIVAReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If

            End If
        Else
            'Accesos al Servidor de Produccion
            Dim xtAuth As New WSAFIPFE.turismo.AuthRequestType

            Try
                ' Production branch: the same three auth fields, built from the turismo namespace
                ' type.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarTiposIVAReturnType = Nothing
                Try

                    Dim xService As New WSAFIPFE.turismo.CTService

                    xService.Url = tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    xtRespuesta = xService.consultarTiposIVA(xtAuth)
                    ' Only the Real IVA field is filled in production mode;
                    ' xtRespuestaConsultarTiposIVA stays Nothing.
                    xtRealRespuestaConsultarTiposIVA = xtRespuesta

                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' Production errors are routed to tCargarErroresReal.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErroresReal(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' The serializer uses the production IVA return type to match xtRespuesta
                        ' in this branch.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarTiposIVAReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If

            End If
        End If

        ' False means error 55, error 66 or a Nothing response; file write problems only show in
        ' strArchivoXMLError.
        Return boResultado
    End Function
    ''' <summary>
    ''' Queries the tributo-type list through the same sequence and error codes as the other
    ''' queries.
    ''' </summary>
    Public Function tConsultarTipostributos() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim boResultado As Boolean = True
        TErrorItemCantidad = 0

        ' Both tributo fields are cleared up front, so after a failed call neither holds data.
        xtRespuestaConsultarConsultarTiposTributo = Nothing
        xtRealRespuestaConsultarConsultarTiposTributo = Nothing

        Dim iMensaje As Integer = 0
        If Modo = modoFiscal.Test Then
            Dim xtAuth As New WSAFIPFE.turismoTest.AuthRequestType

            Try
                ' Error 55 here means the auth object could not be filled, most plainly because
                ' cuit failed CLng.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarTiposTributoReturnType = Nothing
                Try

                    Dim xService As New WSAFIPFE.turismoTest.CTService
                    xService.Url = tDireccionServicioTestURL


                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    ' Result lands in xtRespuestaConsultarConsultarTiposTributo, spelled exactly
                    ' as declared, which callers must read in test mode.
                    xtRespuesta = xService.consultarTiposTributo(xtAuth)
                    xtRespuestaConsultarConsultarTiposTributo = xtRespuesta


                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' Any arrayErrores goes to tCargarErrores without affecting the True
                        ' result.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErrores(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' Serializing uses the turismoTest tributo return type, matching the
                        ' variable declared above.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarTiposTributoReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If

            End If
        Else
            'Accesos al Servidor de Produccion
            Dim xtAuth As New WSAFIPFE.turismo.AuthRequestType

            Try
                ' Production auth is built separately because AuthRequestType differs per
                ' namespace.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarTiposTributoReturnType = Nothing
                Try

                    Dim xService As New WSAFIPFE.turismo.CTService
                    xService.Url = tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else

                        ' Proxy only applies when ProxyUserName is non-empty, the same rule as in
                        ' every other branch.
                        xService.Proxy = proxydatos()
                    End If

                    xtRespuesta = xService.consultarTiposTributo(xtAuth)
                    ' In production mode only the Real tributo field receives the response.
                    xtRealRespuestaConsultarConsultarTiposTributo = xtRespuesta

                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' Production error arrays go to tCargarErroresReal.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErroresReal(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' Production tributo return type, paired with xtRespuesta of the same
                        ' type.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarTiposTributoReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If

            End If

        End If
        ' Return value follows the same rules as the other queries.
        Return boResultado
    End Function
    ''' <summary>
    ''' Requests the card types for the payment form given in nformadepago, the only query here that
    ''' sends a parameter besides the auth block.
    ''' </summary>
    Public Function tConsultarTiposTarjeta(ByVal nformadepago As Integer) As Boolean
        ' Servidor de Testing 

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim boResultado As Boolean = True

        TErrorItemCantidad = 0
        ' Both card-type fields are cleared, so a failure in either mode leaves both Nothing.
        xtRespuestaConsultarConsultarTiposTarjeta = Nothing
        xtRealRespuestaConsultarConsultarTiposTarjeta = Nothing

        Dim iMensaje As Integer = 0
        If Modo = modoFiscal.Test Then
            Dim xtAuth As New WSAFIPFE.turismoTest.AuthRequestType

            Try
                ' A non-numeric cuit ends the test path here with error 55.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarTiposTarjetaReturnType = Nothing
                Try
                    Dim xService As New WSAFIPFE.turismoTest.CTService
                    xService.Url = tDireccionServicioTestURL


                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    ' CShort narrows nformadepago inside this Try. A value outside the Short
                    ' range, e.g. 40000, throws OverflowException, is recorded as error 66, and no
                    ' request is sent.
                    xtRespuesta = xService.consultarTiposTarjeta(xtAuth, CShort(nformadepago))
                    xtRespuestaConsultarConsultarTiposTarjeta = xtRespuesta

                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' Errors returned for the requested payment form are loaded via
                        ' tCargarErrores while boResultado stays True.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErrores(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' Serializer type matches the turismoTest card-type response.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarTiposTarjetaReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If

            End If
        Else
            'Accesos al Servidor de Produccion
            Dim xtAuth As New WSAFIPFE.turismo.AuthRequestType

            Try
                ' Same 55 path as the test branch when cuit can't be converted.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarTiposTarjetaReturnType = Nothing
                Try

                    Dim xService As New WSAFIPFE.turismo.CTService
                    xService.Url = tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    ' The same Short narrowing applies in production, so out-of-range payment
                    ' forms also end as error 66.
                    xtRespuesta = xService.consultarTiposTarjeta(xtAuth, CShort(nformadepago))
                    ' Production card types are kept only in the Real field.
                    xtRealRespuestaConsultarConsultarTiposTarjeta = xtRespuesta

                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' tCargarErroresReal receives production errors.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErroresReal(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' Production card-type return type for the optional XML dump.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarTiposTarjetaReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If
            End If
        End If
        ' True means the service answered for this payment form, even if it reported errors.
        Return boResultado
    End Function
    ''' <summary>
    ''' Requests the additional-data type list through the same steps, codes and result rules as the
    ''' other queries.
    ''' </summary>
    Public Function tConsultarTiposDatosAdicionales() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim boResultado As Boolean = True

        TErrorItemCantidad = 0
        ' Both additional-data fields are reset before the mode is checked.
        xtRespuestaConsultarTiposDatosAdicionales = Nothing
        xtRealRespuestaConsultarTiposDatosAdicionales = Nothing

        ' Servidor de Testing 

        Dim iMensaje As Integer = 0
        If Modo = modoFiscal.Test Then
            Dim xtAuth As New WSAFIPFE.turismoTest.AuthRequestType

            Try
                ' An unconvertible cuit sets error 55 and skips the call.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarTiposDatosAdicionalesReturnType = Nothing
                Try
                    Dim xService As New WSAFIPFE.turismoTest.CTService
                    xService.Url = tDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    ' Exceptions from this call become error 66 and leave the test field Nothing.
                    xtRespuesta = xService.consultarTiposDatosAdicionales(xtAuth)
                    xtRespuestaConsultarTiposDatosAdicionales = xtRespuesta

                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' arrayErrores is loaded through tCargarErrores, and the result stays
                        ' True.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErrores(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' Serializer built for the turismoTest additional-data return type.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarTiposDatosAdicionalesReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If

            End If
        Else
            'Accesos al Servidor de Produccion
            Dim xtAuth As New WSAFIPFE.turismo.AuthRequestType

            Try
                ' Production auth block, with error 55 on a bad cuit as before.
                xtAuth.cuitRepresentada = CLng(cuit)
                xtAuth.token = ttoken
                xtAuth.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                boResultado = False
            End Try

            If boResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarTiposDatosAdicionalesReturnType = Nothing
                Try

                    Dim xService As New WSAFIPFE.turismo.CTService
                    xService.Url = tDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = proxydatos()
                    End If

                    xtRespuesta = xService.consultarTiposDatosAdicionales(xtAuth)
                    ' In production only xtRealRespuestaConsultarTiposDatosAdicionales is filled.
                    xtRealRespuestaConsultarTiposDatosAdicionales = xtRespuesta

                    If xtRespuesta Is Nothing Then
                        boResultado = False
                    Else
                        boResultado = True
                        ' Production errors go to tCargarErroresReal.
                        If Not xtRespuesta.arrayErrores Is Nothing Then tCargarErroresReal(xtRespuesta.arrayErrores, 0)

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    ' Error de Lectura en el Servicio Remoto
                    boResultado = False
                End Try


                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Guarda el xml recibido para guardar en Stock y lo acompañe a la Factura
                        Dim archivoSolicitud As System.IO.StreamWriter
                        ' Production return type for the dump, which overwrites any earlier file
                        ' at ArchivoXMLRecibido.
                        Dim XMLLoginSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarTiposDatosAdicionalesReturnType))
                        archivoSolicitud = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XMLLoginSolicitud.Serialize(archivoSolicitud, xtRespuesta)
                        archivoSolicitud.Close()
                    Catch impexp As Exception
                        strArchivoXMLError = impexp.Message
                    End Try
                End If

            End If
        End If
        ' Returns whether a non-Nothing response arrived; the error fields and loaded errors give
        ' the details.
        Return boResultado
    End Function

#End Region

End Class
