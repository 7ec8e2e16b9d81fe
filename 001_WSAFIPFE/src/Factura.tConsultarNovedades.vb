Option Strict Off
Option Explicit On 

Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.HttpUtility
Imports System
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Partial Public Class Factura
#Region "Variables"
    'Propiedades varias
    'Consulta Novedades Otros Comprobantes

#End Region

#Region "Métodos conexión a web services"
    '''<summary>Trae un listado de las novedades de Factura de Credito Electrónica presentes en el sistema, es decir, los 
    '''comprobantes de otros emisores por los cuales se ha recibido un requerimiento de conformidad aún no rechazada,
    '''aceptada o reconocido.</summary>
    '''<returns>Valor boooleano de éxito o fracaso.</returns>
    '''<remarks></remarks>
    Function tConsultarNovedades() As Boolean
        ' Both error fields are reset before anything else, so a failure reported after this call
        ' cannot come from an earlier query.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        ' Cleared on every call, even when the query then fails before reaching the service.
        TErrorItemCantidad = 0
        ' Both the test and the production answer are cleared. After the call only the field for
        ' the current Modo can hold a value, and it stays Nothing if the call throws.
        xtRespuestaConsultarNovedades = Nothing
        xtRealRespuestaConsultarNovedades = Nothing
        Dim auxRendimiento As Integer = 0

        'Versionado------------------------------------
        '******************************************************************************************************************
        'Producción/Testeo
        '******************************************************************************************************************
        If Me.Modo = modoFiscal.Test Then
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismoTest.AuthRequestType = New WSAFIPFE.turismoTest.AuthRequestType
            ' If reading cuit, ttoken or tSign throws, the error number is 55, bResultado becomes
            ' False, and neither the web call nor the XML save is attempted.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                ' The test branch always targets tDireccionServicioTestURL with turismoTest types.
                ' The production branch mirrors it with tDireccionServicioURL and turismo types. A
                ' change to one branch must be repeated in the other and in the four sibling
                ' queries.
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarNovedadesReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismoTest.CTService = New WSAFIPFE.turismoTest.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioTestURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        ' The proxy is applied only when ProxyUserName is non-empty. With an empty
                        ' user name, proxydatos is ignored and the client keeps its default proxy
                        ' setting.
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarNovedades(xtAuth)
                    ' Stored before the null check, so a Nothing answer leaves this field Nothing
                    ' as well.
                    xtRespuestaConsultarNovedades = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True

                        ' Errors reported by the service do not turn the result False. Once any
                        ' answer arrives the method returns True and the errors are only handed to
                        ' tCargarErrores. A True result means an answer arrived, not that the
                        ' service accepted the request.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            ' Test answers go to tCargarErrores and production answers to
                            ' tCargarErroresReal, because the error arrays are different generated
                            ' types in the two namespaces.
                            tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception from the call, including a SOAP fault raised by the client, is
                    ' reported as 66 and makes the method return False.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                '************************************************************************
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    ' The save runs whether or not the call succeeded, so xtRespuesta may still be
                    ' Nothing here. A write failure only sets strArchivoXMLError and changes
                    ' neither the return value nor the other error fields.
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarNovedadesReturnType))
                        ' A StreamWriter opened on a path overwrites an existing file, so
                        ' ArchivoXMLRecibido holds only the latest answer.
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            ' The serializer type must match this branch's response type. Passing a
                            ' turismo object to a turismoTest serializer throws, and that would only
                            ' surface through strArchivoXMLError.
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If
        Else
            '******************************************************************************************************************
            'Produccion real
            '******************************************************************************************************************
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismo.AuthRequestType = New WSAFIPFE.turismo.AuthRequestType
            ' Production branch: any Modo other than modoFiscal.Test ends up here.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarNovedadesReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismo.CTService = New WSAFIPFE.turismo.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarNovedades(xtAuth)
                    ' Only the Real field is filled in this branch. The test field stays Nothing
                    ' from the reset at the top.
                    xtRealRespuestaConsultarNovedades = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True
                        'En caso de no tener errores devuelve un xtRespuesta.arrayErrores = nothing.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            ' Production errors use tCargarErroresReal with the same second
                            ' argument as the test branch.
                            tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try

                'GUARDO EN EL ARCHIVO DE LOG
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    ' Same save as the test branch, but with the turismo response type and the
                    ' same ArchivoXMLRecibido path.
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarNovedadesReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If

            End If
        End If

        ' True only when the credentials were read, the call did not throw and an answer came
        ' back. Errors inside the answer and failures to save the XML do not affect it.
        tConsultarNovedades = bResultado
    End Function
    '''<summary>Trae un listado con los Países disponibles .</summary>
    '''<returns>Valor boooleano de éxito o fracaso.</returns>
    '''<remarks></remarks>
    Function tConsultarPaises() As Boolean
        ' Same flow as tConsultarNovedades, calling consultarPaises. The answer ends up in
        ' xtRespuestaConsultarPaises or xtRealRespuestaConsultarPaises depending on Modo.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        TErrorItemCantidad = 0
        xtRespuestaConsultarPaises = Nothing
        xtRealRespuestaConsultarPaises = Nothing
        Dim auxRendimiento As Integer = 0

        'Versionado------------------------------------
        '******************************************************************************************************************
        'Producción/Testeo
        '******************************************************************************************************************
        If Me.Modo = modoFiscal.Test Then
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismoTest.AuthRequestType = New WSAFIPFE.turismoTest.AuthRequestType
            ' A failure reading the credentials gives 55 and skips both the call and the save.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarPaisesReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismoTest.CTService = New WSAFIPFE.turismoTest.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioTestURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarPaises(xtAuth)
                    ' Stored before the null check, so this field is Nothing when the service
                    ' returns nothing or the call throws.
                    xtRespuestaConsultarPaises = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True

                        ' Service errors are passed on but still leave the result True.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                '************************************************************************
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    ' Runs after a failed call too, so xtRespuesta may be Nothing here. A write
                    ' failure only sets strArchivoXMLError.
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarPaisesReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If
        Else
            '******************************************************************************************************************
            'Produccion real
            '******************************************************************************************************************
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismo.AuthRequestType = New WSAFIPFE.turismo.AuthRequestType
            ' Production branch, used for every Modo other than modoFiscal.Test.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarPaisesReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismo.CTService = New WSAFIPFE.turismo.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarPaises(xtAuth)
                    ' Only the Real field is set here. The test field keeps the Nothing assigned
                    ' at the top.
                    xtRealRespuestaConsultarPaises = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True
                        'En caso de no tener errores devuelve un xtRespuesta.arrayErrores = nothing.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try

                'GUARDO EN EL ARCHIVO DE LOG
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarPaisesReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If

            End If
        End If

        ' Same meaning as in tConsultarNovedades: service errors and XML save failures do not make
        ' this False.
        tConsultarPaises = bResultado
    End Function
    '''<summary>Trae un listado con los Relaciones de Emisor y Receptor de comprobantes.</summary>
    '''<returns>Valor boooleano de éxito o fracaso.</returns>
    '''<remarks></remarks>
    Function tConsultarRelacionEmisorReceptor() As Boolean
        ' Same flow as tConsultarNovedades, calling consultarRelacionEmisorReceptor. Only the
        ' credentials are sent, with no further filter.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        TErrorItemCantidad = 0
        xtRespuestaConsultarRelacionEmisorReceptor = Nothing
        xtRealRespuestaConsultarRelacionEmisorReceptor = Nothing
        Dim auxRendimiento As Integer = 0

        'Versionado------------------------------------
        '******************************************************************************************************************
        'Producción/Testeo
        '******************************************************************************************************************
        If Me.Modo = modoFiscal.Test Then
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismoTest.AuthRequestType = New WSAFIPFE.turismoTest.AuthRequestType
            ' A failure reading the credentials gives 55 and skips both the call and the save.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarRelacionEmisorReceptorReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismoTest.CTService = New WSAFIPFE.turismoTest.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioTestURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarRelacionEmisorReceptor(xtAuth)
                    ' Stored before the null check, so this field is Nothing when the service
                    ' returns nothing or the call throws.
                    xtRespuestaConsultarRelacionEmisorReceptor = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True

                        ' Service errors are passed on but still leave the result True.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                '************************************************************************
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    ' Runs after a failed call too. Each query writes to the same
                    ' ArchivoXMLRecibido path and replaces whatever answer an earlier query saved
                    ' there.
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarRelacionEmisorReceptorReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If
        Else
            '******************************************************************************************************************
            'Produccion real
            '******************************************************************************************************************
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismo.AuthRequestType = New WSAFIPFE.turismo.AuthRequestType
            ' Production branch, used for every Modo other than modoFiscal.Test.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarRelacionEmisorReceptorReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismo.CTService = New WSAFIPFE.turismo.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarRelacionEmisorReceptor(xtAuth)
                    ' Only the Real field is set here. The test field keeps the Nothing assigned
                    ' at the top.
                    xtRealRespuestaConsultarRelacionEmisorReceptor = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True
                        'En caso de no tener errores devuelve un xtRespuesta.arrayErrores = nothing.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try

                'GUARDO EN EL ARCHIVO DE LOG
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarRelacionEmisorReceptorReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If

            End If
        End If

        ' True means an answer arrived. It says nothing about errors inside it.
        tConsultarRelacionEmisorReceptor = bResultado
    End Function

    '''<summary>Trae un listado con los Tipos de Comprobantes disponibles para un rol determinado del contribuyente.</summary>
    '''<returns>Valor boooleano de éxito o fracaso.</returns>
    '''<remarks></remarks>
    Function tConsultarTiposComprobantes() As Boolean
        ' Same flow as tConsultarNovedades, calling consultarTiposComprobantes. Only the
        ' credentials are sent.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        TErrorItemCantidad = 0
        xtRespuestaConsultarTiposComprobantes = Nothing
        xtRealRespuestaConsultarTiposComprobantes = Nothing
        Dim auxRendimiento As Integer = 0

        ''******************************************************************************************************************
        'Producción/Testeo
        ''******************************************************************************************************************
        If Me.Modo = modoFiscal.Test Then
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismoTest.AuthRequestType = New WSAFIPFE.turismoTest.AuthRequestType
            ' A failure reading the credentials gives 55 and skips both the call and the save.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarTiposComprobantesReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismoTest.CTService = New WSAFIPFE.turismoTest.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioTestURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarTiposComprobantes(xtAuth)
                    ' Stored before the null check, so this field is Nothing when the service
                    ' returns nothing or the call throws.
                    xtRespuestaConsultarTiposComprobantes = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True

                        ' Service errors are passed on but still leave the result True.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                '************************************************************************
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    ' Runs after a failed call too, so xtRespuesta may be Nothing here. A write
                    ' failure only sets strArchivoXMLError.
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarTiposComprobantesReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If
        Else
            '******************************************************************************************************************
            'Produccion real
            '******************************************************************************************************************
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismo.AuthRequestType = New WSAFIPFE.turismo.AuthRequestType
            ' Production branch, used for every Modo other than modoFiscal.Test.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarTiposComprobantesReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismo.CTService = New WSAFIPFE.turismo.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarTiposComprobantes(xtAuth)
                    ' Only the Real field is set here. The test field keeps the Nothing assigned
                    ' at the top.
                    xtRealRespuestaConsultarTiposComprobantes = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True
                        'En caso de no tener errores devuelve un xtRespuesta.arrayErrores = nothing.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try

                'GUARDO EN EL ARCHIVO DE LOG
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarTiposComprobantesReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If

            End If
        End If

        ' True means an answer arrived. It says nothing about errors inside it.
        tConsultarTiposComprobantes = bResultado
    End Function


    '''<summary>Trae un listado con los Tipos de Documentos informados. El mismo contendrá el código de tipo de documento que deberá
    '''colocar como parámetro en la columna Tipo de Documento al requerir este datamediante la Interfaz de Servicios.</summary>
    '''<returns>Valor boooleano de éxito o fracaso.</returns>
    '''<remarks></remarks>
    Function tConsultarTiposDocumento() As Boolean
        ' Same flow as tConsultarNovedades, calling consultarTiposDocumento. Only the credentials
        ' are sent.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        TErrorItemCantidad = 0
        xtRespuestaConsultarTiposDocumento = Nothing
        xtRealRespuestaConsultarTiposDocumento = Nothing
        Dim auxRendimiento As Integer = 0

        'Versionado------------------------------------
        '******************************************************************************************************************
        'Producción/Testeo
        '******************************************************************************************************************
        If Me.Modo = modoFiscal.Test Then
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismoTest.AuthRequestType = New WSAFIPFE.turismoTest.AuthRequestType
            ' A failure reading the credentials gives 55 and skips both the call and the save.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarTiposDocumentoReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismoTest.CTService = New WSAFIPFE.turismoTest.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioTestURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarTiposDocumento(xtAuth)
                    ' Stored before the null check, so this field is Nothing when the service
                    ' returns nothing or the call throws.
                    xtRespuestaConsultarTiposDocumento = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True

                        ' Service errors are passed on but still leave the result True.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                '************************************************************************
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    ' Runs after a failed call too, so xtRespuesta may be Nothing here. A write
                    ' failure only sets strArchivoXMLError.
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarTiposDocumentoReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If
        Else
            '******************************************************************************************************************
            'Produccion real
            '******************************************************************************************************************
            '------Inicio de la llamada a la web--------
            Dim xtAuth As WSAFIPFE.turismo.AuthRequestType = New WSAFIPFE.turismo.AuthRequestType
            ' Production branch, used for every Modo other than modoFiscal.Test.
            Try
                'Parametros de seguridad
                xtAuth.cuitRepresentada = Me.cuit
                xtAuth.token = Me.ttoken
                xtAuth.sign = Me.tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarTiposDocumentoReturnType = Nothing
                '****************************LA SECCION DE LA CONEXION!*****************************
                Try
                    'Parámetros del método
                    Dim xService As WSAFIPFE.turismo.CTService = New WSAFIPFE.turismo.CTService
                    'Asigno las direcciones de los servicios a la conexion
                    xService.Url = Me.tDireccionServicioURL
                    'Si se trabaja con proxy
                    If ProxyUserName = "" Then
                    Else
                        xService.Proxy = Me.proxydatos
                    End If
                    'Genero la Conexion al webservice y trao el resultado
                    xtRespuesta = xService.consultarTiposDocumento(xtAuth)
                    ' Only the Real field is set here. The test field keeps the Nothing assigned
                    ' at the top.
                    xtRealRespuestaConsultarTiposDocumento = xtRespuesta
                    'Verifico que la conexión no haya devuelto nulo
                    If xtRespuesta Is Nothing Then
                        'Error en conexión
                        bResultado = False
                    Else
                        'Conexión Exitosa 
                        bResultado = True
                        'En caso de no tener errores devuelve un xtRespuesta.arrayErrores = nothing.
                        If xtRespuesta.arrayErrores Is Nothing Then
                        Else
                            tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try

                'GUARDO EN EL ARCHIVO DE LOG
                If Me.ArchivoXMLRecibido = "" Then
                Else
                    Try
                        'Versionado------------------------------------
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarTiposDocumentoReturnType))
                        Using Filestream As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                            serializer.Serialize(Filestream, xtRespuesta)
                        End Using
                        '************************************
                    Catch exc As Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If

            End If
        End If

        ' True means an answer arrived. It says nothing about errors inside it or whether the XML
        ' file was written.
        tConsultarTiposDocumento = bResultado
    End Function

#End Region

End Class
