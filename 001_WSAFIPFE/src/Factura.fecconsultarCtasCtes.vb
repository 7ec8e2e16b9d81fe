' Queries the electronic credit invoice web service for three things: retention types, operation
' adjustment types and current accounts. Each public function has the same shape. Modo chooses
' between the test proxy types (FECTest, with fecDireccionServicioTestURL) and the production
' types (afipFEC, with fecDireccionServicioURL). The function builds an auth request from the
' shared fields cuit, fectoken and fecSign, calls the service and stores the raw answer in an
' xfec... field for test or an xfecReal... field for production. Errors go into
' strUltimoMensajeError and iUltimoNumeroError, format errors go to fecCargarErrores2 or
' fecRealCargarErrores2, and the answer is optionally dumped as XML to ArchivoXMLRecibido. The
' credential fields are read at call time, so they must be filled before any of these functions
' runs.
Imports System.IO
Imports System.Xml.Serialization

Partial Public Class Factura

    ''' <summary>
    ''' Asks for the list of retention types. Returns True when a non-Nothing response arrives, even
    ''' if it carries format errors. Returns False when building the request fails (error 55), when
    ''' the call throws (error 66) or when the response is Nothing, and in that last case no error
    ''' number is set.
    ''' </summary>
    Public Function fecconsultarTiposRetenciones() As Boolean

        ' Error state is reset on every call, so after a False return these fields describe only
        ' this call's failure; on success they stay empty and 0.
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        Dim bResultado As Boolean
        bResultado = True

        ' Cleared together with both response fields, so nothing from an earlier query carries
        ' into this one.
        ifecErrorItemCantidad = 0

        ' Both fields are cleared although only one branch fills one of them, so after the call
        ' the field for the mode not used is always Nothing.
        xfecRespuestaConsultarTiposRetenciones = Nothing
        xfecRealRespuestaConsultarTiposRetenciones = Nothing

        Dim intItemPosicion As Integer = 0
        Dim lcuit As Long
        ' An empty strCuit is rewritten to "0" in the field itself so CLng does not throw. A
        ' non-numeric value still throws here, outside any Try, so it reaches the caller instead
        ' of setting an error number.
        If strCuit = "" Then strCuit = "0"
        lcuit = CLng(strCuit)

        ' Test uses the FECTest types with fecDireccionServicioTestURL, and every other mode falls
        ' to the afipFEC branch. The two type families are distinct, so a request built for one
        ' branch cannot be passed to the other service.
        If Modo = modoFiscal.Test Then
            Dim myAuthRequest As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                ' Credentials come from the fields cuit, fectoken and fecSign as they stand now.
                ' An exception while assigning them sets error 55 and skips the service call
                ' entirely.
                myAuthRequest.cuitRepresentada = cuit
                myAuthRequest.token = fectoken
                myAuthRequest.sign = fecSign

            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado = True Then
                Dim myRespuesta As WSAFIPFEC.FECTest.ConsultarTiposRetencionesReturnType = Nothing

                Try
                    Dim myService As New WSAFIPFEC.FECTest.FECredService
                    myService.Url = fecDireccionServicioTestURL
                    ' An empty ProxyUserName leaves the service's default proxy setting in place;
                    ' otherwise proxydatos() supplies the proxy.
                    If ProxyUserName = "" Then

                    Else
                        myService.Proxy = proxydatos()
                    End If

                    ' The response is stored at once, so a caller can inspect it even when it also
                    ' carries format errors.
                    myRespuesta = myService.consultarTiposRetenciones(myAuthRequest)
                    xfecRespuestaConsultarTiposRetenciones = myRespuesta

                    ' A Nothing response gives False with error 0 and an empty message. Exit Try
                    ' skips the error loading below, but the XML dump after the Try still runs.
                    If myRespuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    bResultado = True

                    ' Format errors are handed to fecCargarErrores2 starting at position 0. They
                    ' do not change bResultado, so True means an answer arrived, not that it had
                    ' no errors.
                    If myRespuesta.arrayErroresFormato IsNot Nothing Then
                        Call fecCargarErrores2(myRespuesta.arrayErroresFormato, 0)
                    End If

                Catch excepcionxml As System.Exception
                    ' Any failure of the call itself, such as a network error or a SOAP fault,
                    ' lands here as error 66.
                    Me.strUltimoMensajeError = excepcionxml.Message
                    Me.iUltimoNumeroError = 66
                    bResultado = False
                End Try

                ' The dump runs whenever a file name is set, whatever the outcome of the call, so
                ' after an exception the file receives whatever myRespuesta holds, which may be
                ' Nothing.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' Create an XmlSerializer for the ReturnValue type.
                        Dim myXmlSerializer As _
                            New XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarTiposRetencionesReturnType))

                        ' This StreamWriter constructor overwrites any existing file at that path
                        ' rather than appending to it.
                        Dim myStreamWriter As _
                           New StreamWriter(Me.ArchivoXMLRecibido)
                        myXmlSerializer.Serialize(myStreamWriter, myRespuesta)
                        myStreamWriter.Close()
                    Catch eexml As Exception
                        ' A failure to write the file is recorded only in strArchivoXMLError;
                        ' bResultado and the error number from the query keep their values.
                        strArchivoXMLError = eexml.Message
                    End Try
                End If

            End If
        Else
            ' Production branch with the same steps as the test branch, using the afipFEC types,
            ' fecDireccionServicioURL, the xfecReal... field and fecRealCargarErrores2.
            Dim myAuthRequest As New WSAFIPFE.afipFEC.AuthRequestType

            Try
                myAuthRequest.cuitRepresentada = cuit
                myAuthRequest.token = fectoken
                myAuthRequest.sign = fecSign

            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado = True Then
                Dim myRespuesta As WSAFIPFE.afipFEC.ConsultarTiposRetencionesReturnType = Nothing

                Try
                    Dim myService As New WSAFIPFE.afipFEC.FECredService
                    myService.Url = fecDireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        myService.Proxy = proxydatos()
                    End If

                    myRespuesta = myService.consultarTiposRetenciones(myAuthRequest)
                    ' Only the production field is filled here, so the test field keeps the
                    ' Nothing set at the start.
                    xfecRealRespuestaConsultarTiposRetenciones = myRespuesta

                    If myRespuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    bResultado = True

                    If myRespuesta.arrayErroresFormato IsNot Nothing Then
                        ' Each branch calls its own loader because the error arrays come from
                        ' different generated namespaces and so have different types.
                        Call fecRealCargarErrores2(myRespuesta.arrayErroresFormato, 0)
                    End If


                Catch excepcionxml As System.Exception
                    Me.strUltimoMensajeError = excepcionxml.Message
                    Me.iUltimoNumeroError = 66
                    bResultado = False
                End Try

                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' Create an XmlSerializer for the ReturnValue type.
                        Dim myXmlSerializer As _
                            New XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarTiposRetencionesReturnType))

                        Dim myStreamWriter As _
                           New StreamWriter(Me.ArchivoXMLRecibido)
                        myXmlSerializer.Serialize(myStreamWriter, myRespuesta)
                        myStreamWriter.Close()
                    Catch eexml As Exception
                        strArchivoXMLError = eexml.Message
                    End Try
                End If

            End If
        End If

        Return bResultado
    End Function

    ''' <summary>
    ''' Same flow as fecconsultarTiposRetenciones, but for operation adjustment types. The answer
    ''' uses the generic code/description response type and is kept in
    ''' xfecRespuestaconsultarTiposAjustesOperacion or in
    ''' xfecRealRespuestaconsultarTiposAjustesOperacion.
    ''' </summary>
    Public Function fecconsultarTiposAjustesOperacion() As Boolean

        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        Dim bResultado As Boolean
        bResultado = True

        ifecErrorItemCantidad = 0

        xfecRespuestaconsultarTiposAjustesOperacion = Nothing
        xfecRealRespuestaconsultarTiposAjustesOperacion = Nothing

        Dim intItemPosicion As Integer = 0
        Dim lcuit As Long
        If strCuit = "" Then strCuit = "0"
        lcuit = CLng(strCuit)

        ' The same mode split as the retention query, so the URL field read here depends only on
        ' Modo.
        If Modo = modoFiscal.Test Then
            Dim myAuthRequest As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                myAuthRequest.cuitRepresentada = cuit
                myAuthRequest.token = fectoken
                myAuthRequest.sign = fecSign

            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado = True Then
                Dim myRespuesta As WSAFIPFEC.FECTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try
                    Dim myService As New WSAFIPFEC.FECTest.FECredService
                    myService.Url = fecDireccionServicioTestURL
                    If ProxyUserName = "" Then

                    Else
                        myService.Proxy = proxydatos()
                    End If

                    ' The method name differs from the response type:
                    ' consultarTiposAjustesOperacion answers with
                    ' ConsultarCodigoDescripcionReturnType.
                    myRespuesta = myService.consultarTiposAjustesOperacion(myAuthRequest)
                    xfecRespuestaconsultarTiposAjustesOperacion = myRespuesta

                    If myRespuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    bResultado = True

                    If myRespuesta.arrayErroresFormato IsNot Nothing Then
                        Call fecCargarErrores2(myRespuesta.arrayErroresFormato, 0)
                    End If


                Catch excepcionxml As System.Exception
                    Me.strUltimoMensajeError = excepcionxml.Message
                    Me.iUltimoNumeroError = 66
                    bResultado = False
                End Try

                If Me.ArchivoXMLRecibido <> "" Then
                    ' The serializer below is built for ConsultarCodigoDescripcionReturnType
                    ' because that is the declared type of myRespuesta; a mismatched type would
                    ' make Serialize throw, and that error would end up only in
                    ' strArchivoXMLError.
                    Try
                        ' Create an XmlSerializer for the ReturnValue type.
                        Dim myXmlSerializer As _
                            New XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarCodigoDescripcionReturnType))

                        Dim myStreamWriter As _
                           New StreamWriter(Me.ArchivoXMLRecibido)
                        myXmlSerializer.Serialize(myStreamWriter, myRespuesta)
                        myStreamWriter.Close()
                    Catch eexml As Exception
                        strArchivoXMLError = eexml.Message
                    End Try
                End If

            End If
        Else
            ' Production mirror of the test branch above, with the same error numbers 55 and 66.
            Dim myAuthRequest As New WSAFIPFE.afipFEC.AuthRequestType

            Try
                myAuthRequest.cuitRepresentada = cuit
                myAuthRequest.token = fectoken
                myAuthRequest.sign = fecSign

            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado = True Then
                Dim myRespuesta As WSAFIPFE.afipFEC.ConsultarCodigoDescripcionReturnType = Nothing

                Try
                    Dim myService As New WSAFIPFE.afipFEC.FECredService
                    myService.Url = fecDireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        myService.Proxy = proxydatos()
                    End If

                    myRespuesta = myService.consultarTiposAjustesOperacion(myAuthRequest)
                    ' Kept even when it holds format errors, as in the test branch.
                    xfecRealRespuestaconsultarTiposAjustesOperacion = myRespuesta

                    If myRespuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    bResultado = True

                    If myRespuesta.arrayErroresFormato IsNot Nothing Then
                        Call fecRealCargarErrores2(myRespuesta.arrayErroresFormato, 0)
                    End If


                Catch excepcionxml As System.Exception
                    Me.strUltimoMensajeError = excepcionxml.Message
                    Me.iUltimoNumeroError = 66
                    bResultado = False
                End Try

                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' Create an XmlSerializer for the ReturnValue type.
                        Dim myXmlSerializer As _
                            New XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarCodigoDescripcionReturnType))

                        Dim myStreamWriter As _
                           New StreamWriter(Me.ArchivoXMLRecibido)
                        myXmlSerializer.Serialize(myStreamWriter, myRespuesta)
                        myStreamWriter.Close()
                    Catch eexml As Exception
                        strArchivoXMLError = eexml.Message
                    End Try
                End If

            End If
        End If

        Return bResultado
    End Function

    ''' <summary>
    ''' Queries current accounts. The text arguments are turned into the service's role and state
    ''' enums, a Long CUIT and a date filter before the call. Role, state and date type are matched
    ''' case-insensitively, and both dates must be exactly yyyyMMdd. Every conversion runs inside
    ''' the Try that wraps the service call, so a bad argument ends as error 66 and False, and is
    ''' then followed by the XML dump.
    ''' </summary>
    Public Function fecconsultarCtasCtes(ByVal crolcuitrepresentada As String, ByVal ccuitrepresentada As String, ByVal ctipofecha As String, ByVal cdesde As String, ByVal chasta As String, ByVal cestado As String) As Boolean

        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        Dim bResultado As Boolean
        bResultado = True

        ifecErrorItemCantidad = 0

        xfecrespuestaconsultarCtasCtes = Nothing
        xfecRealrespuestaconsultarCtasCtes = Nothing

        Dim intItemPosicion As Integer = 0
        Dim lcuit As Long
        If strCuit = "" Then strCuit = "0"
        lcuit = CLng(strCuit)

        If Modo = modoFiscal.Test Then
            Dim myAuthRequest As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                myAuthRequest.cuitRepresentada = cuit
                myAuthRequest.token = fectoken
                myAuthRequest.sign = fecSign

            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            ' The request values are declared here but filled only inside the Try, so a failed
            ' conversion never reaches the service.
            If bResultado = True Then
                'Consulta de cta cte
                Dim myrolcuitrepresentada As WSAFIPFEC.FECTest.RolSimpleType
                'Receptor = 1, Emisor = 0
                Dim mycuitRepresentada As Long
                'Ej. - Consultar CTA de una empresa determinada
                Dim myFiltroFecha As New WSAFIPFEC.FECTest.FiltroFechaType
                'Para su composición ver Tabla Tipos de Fecha.
                'PuestaDispo = 1, 
                'VenPago = 2, 
                'VenAcep = 3, 
                'Acep = 4, 
                'InfoAgDptoCltv = 5.
                Dim myestadoExplicitado As WSAFIPFEC.FECTest.EstadoCtaCteSimpleType
                'Modificable = 0,
                'Aceptada = 1,
                'Rechazada = 2,
                'InformadaAgDpto = 3,
                'CanceladaTotal = 4
                Dim bsoloPendientes As Boolean = True
                ' Starts True and is cleared only when ccuitrepresentada is empty.
                Dim bestadoExplicitadoEspecificado As Boolean = True
                Dim myRespuesta As WSAFIPFEC.FECTest.ConsultarCtasCtesReturnType = Nothing

                Try
                    Dim myService As New WSAFIPFEC.FECTest.FECredService
                    myService.Url = fecDireccionServicioTestURL
                    If ProxyUserName = "" Then

                    Else
                        myService.Proxy = proxydatos()
                    End If

                    'afip.gob.ar/fe/ayuda/documentos/Codigos_Tipo_de_Fecha.pdf
                    Dim cvrolcuitrepresentada As String
                    ' Upper-casing both sides makes the match case-insensitive: "emisor", "Emisor"
                    ' and "EMISOR" all select Emisor. A Nothing argument throws
                    ' NullReferenceException here, which becomes error 66.
                    cvrolcuitrepresentada = crolcuitrepresentada.ToUpper

                    If cvrolcuitrepresentada = "emisor".ToUpper Then
                        myrolcuitrepresentada = WSAFIPFEC.FECTest.RolSimpleType.Emisor
                    Else
                        If cvrolcuitrepresentada = "receptor".ToUpper Then
                            myrolcuitrepresentada = WSAFIPFEC.FECTest.RolSimpleType.Receptor
                        Else
                            ' Any other text is converted implicitly to the enum through its
                            ' numeric value. So "0" or "1" works, while an unrecognised word
                            ' throws InvalidCastException and becomes error 66.
                            myrolcuitrepresentada = crolcuitrepresentada
                        End If
                    End If

                    ' An empty CUIT sends 0 and also clears bestadoExplicitadoEspecificado, the
                    ' fourth argument of the call. A non-empty value is converted implicitly to
                    ' Long, so any non-digit character throws and gives error 66.
                    If ccuitrepresentada = "" Then
                        bestadoExplicitadoEspecificado = False
                        mycuitRepresentada = 0
                    Else
                        mycuitRepresentada = ccuitrepresentada
                    End If

                    Dim cvestado As String
                    cvestado = cestado.ToUpper
                    ' The state text is matched case-insensitively against five names. For
                    ' example, "RECHAZADA" selects Rechazada and keeps bsoloPendientes True.
                    If cvestado = "aceptada".ToUpper Then
                        myestadoExplicitado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Aceptada
                    Else
                        If cvestado = "canceladatotal".ToUpper Then
                            myestadoExplicitado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.CanceladaTotal
                        Else
                            If cvestado = "InformadaAgDpto".ToUpper Then
                                myestadoExplicitado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.InformadaAgDpto
                            Else
                                If cvestado = "Modificable".ToUpper Then
                                    myestadoExplicitado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Modificable
                                Else
                                    If cvestado = "rechazada".ToUpper Then
                                        myestadoExplicitado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Rechazada
                                    Else
                                        ' Any unmatched state text, including "", sends
                                        ' Modificable with bsoloPendientes False. For example,
                                        ' cestado "xyz" still queries, but with the pending-only
                                        ' flag off.
                                        myestadoExplicitado = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Modificable
                                        bsoloPendientes = False
                                    End If
                                End If
                            End If
                        End If
                    End If

                    'afip.gob.ar/fe/ayuda/documentos/Codigos_Tipo_de_Fecha.pdf
                    ' 1      Puesta Disponibilidad 
                    ' 2      Vencimiento a Pago   
                    '3      Vencimiento Aceptación
                    ' 4      Aceptación   
                    '5      Último Plazo Comunicación Info
                    Dim cvctipofecha As String
                    ' A Nothing ctipofecha throws here and is reported as error 66, like the other
                    ' argument conversions.
                    cvctipofecha = ctipofecha.ToUpper
                    ' Both "aceptada" and "acep" select Acep. "emision" selects Emision, which is
                    ' outside the 1 to 5 list above.
                    If cvctipofecha = "aceptada".ToUpper Then
                        myFiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Acep
                    Else
                        If cvctipofecha = "acep".ToUpper Then
                            myFiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Acep
                        Else
                            If cvctipofecha = "emision".ToUpper Then
                                myFiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Emision
                            Else
                                If cvctipofecha = "InfoAgDptoCltv".ToUpper Then
                                    myFiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.InfoAgDptoCltv
                                Else
                                    If cvctipofecha = "PuestaDispo".ToUpper Then
                                        myFiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.PuestaDispo
                                    Else
                                        If cvctipofecha = "VenAcep".ToUpper Then
                                            myFiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.VenAcep
                                        Else
                                            If cvctipofecha = "VenPago".ToUpper Then
                                                myFiltroFecha.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.VenPago
                                            Else
                                                ' Unmatched text goes through implicit numeric
                                                ' conversion: "2" selects the member whose value is
                                                ' 2, and a non-number throws InvalidCastException,
                                                ' which becomes error 66.
                                                myFiltroFecha.tipo = ctipofecha
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If


                    ' ParseExact requires exactly eight digits in year, month, day order;
                    ' separators, a time part or an impossible day throw FormatException, which
                    ' becomes error 66. Passing Nothing as provider uses the current culture. A
                    ' desde later than hasta is not checked here.
                    myFiltroFecha.desde = DateTime.ParseExact(cdesde, "yyyyMMdd", Nothing)
                    myFiltroFecha.hasta = DateTime.ParseExact(chasta, "yyyyMMdd", Nothing)

                    ' Arguments are positional and must follow the generated proxy signature. The
                    ' 0, both False values and SCA are fixed, so callers of this method cannot
                    ' change them.
                    myRespuesta = myService.consultarCtasCtes(myAuthRequest,
                                                             myrolcuitrepresentada,
                                                             mycuitRepresentada,
                                                             bestadoExplicitadoEspecificado,
                                                             myFiltroFecha,
                                                             myestadoExplicitado,
                                                             bsoloPendientes,
                                                             0,
                                                             False,
                                                             WSAFIPFEC.FECTest.OpcionTransferenciaSimpleType.SCA,
                                                             False)
                    'Index,Opcion de transferencia de la consulta, si es SCA devuelve todos los comprobantes EMITIDOS POR HOMOLOGADOR, de igual Cuit que declara (CUIT emisor), 
                    'que deben ser aplicados por distintos Agentes de Percepcion o Retencion
                    xfecrespuestaconsultarCtasCtes = myRespuesta

                    ' Same Nothing handling as the other queries: False with error 0, skipping
                    ' fecCargarErrores2.
                    If myRespuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    bResultado = True

                    If myRespuesta.arrayErroresFormato IsNot Nothing Then
                        Call fecCargarErrores2(myRespuesta.arrayErroresFormato, 0)
                    End If


                Catch excepcionxml As System.Exception
                    Me.strUltimoMensajeError = excepcionxml.Message
                    Me.iUltimoNumeroError = 66
                    bResultado = False
                End Try

                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' Create an XmlSerializer for the ReturnValue type.
                        Dim myXmlSerializer As _
                            New XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarCtasCtesReturnType))

                        ' Using closes the file even when Serialize throws partway, so the path is
                        ' released before strArchivoXMLError is set.
                        Using myStreamWriter As _
                           New StreamWriter(Me.ArchivoXMLRecibido)
                            myXmlSerializer.Serialize(myStreamWriter, myRespuesta)
                        End Using
                    Catch eexml As Exception
                        strArchivoXMLError = eexml.Message
                    End Try
                End If

            End If
        Else
            ' Production branch: the same conversions as the test branch, but into the afipFEC
            ' enum and filter types.
            Dim myAuthRequest As New WSAFIPFE.afipFEC.AuthRequestType

            Try
                myAuthRequest.cuitRepresentada = cuit
                myAuthRequest.token = fectoken
                myAuthRequest.sign = fecSign

            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado = True Then
                'Consulta de cta cte
                Dim myrolcuitrepresentada As WSAFIPFE.afipFEC.RolSimpleType
                'Receptor = 1, Emisor = 0
                Dim mycuitRepresentada As Long
                'Ej. - Consultar CTA de una empresa determinada
                Dim myFiltroFecha As New WSAFIPFE.afipFEC.FiltroFechaType
                'Para su composición ver Tabla Tipos de Fecha.
                'PuestaDispo = 1, 
                'VenPago = 2, 
                'VenAcep = 3, 
                'Acep = 4, 
                'InfoAgDptoCltv = 5.
                Dim myestadoExplicitado As WSAFIPFE.afipFEC.EstadoCtaCteSimpleType
                'Modificable = 0,
                'Aceptada = 1,
                'Rechazada = 2,
                'InformadaAgDpto = 3,
                'CanceladaTotal = 4
                Dim bsoloPendientes As Boolean = True
                ' As in the test branch, cleared only when ccuitrepresentada is empty.
                Dim bestadoExplicitadoEspecificado As Boolean = True
                Dim myRespuesta As WSAFIPFE.afipFEC.ConsultarCtasCtesReturnType = Nothing

                Try
                    Dim myService As New WSAFIPFE.afipFEC.FECredService
                    myService.Url = fecDireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        myService.Proxy = proxydatos()
                    End If

                    'afip.gob.ar/fe/ayuda/documentos/Codigos_Tipo_de_Fecha.pdf
                    Dim cvrolcuitrepresentada As String
                    ' Same case-insensitive role match; a Nothing role throws and becomes error
                    ' 66.
                    cvrolcuitrepresentada = crolcuitrepresentada.ToUpper

                    If cvrolcuitrepresentada = "emisor".ToUpper Then
                        myrolcuitrepresentada = WSAFIPFE.afipFEC.RolSimpleType.Emisor
                    Else
                        If cvrolcuitrepresentada = "receptor".ToUpper Then
                            myrolcuitrepresentada = WSAFIPFE.afipFEC.RolSimpleType.Receptor
                        Else
                            ' Numeric text such as "1" converts to the enum, and other words throw
                            ' InvalidCastException, which becomes error 66.
                            myrolcuitrepresentada = crolcuitrepresentada
                        End If
                    End If

                    If ccuitrepresentada = "" Then
                        bestadoExplicitadoEspecificado = False
                        mycuitRepresentada = 0
                    Else
                        ' Implicit conversion to Long; digits only, otherwise error 66.
                        mycuitRepresentada = ccuitrepresentada
                    End If

                    Dim cvestado As String
                    cvestado = cestado.ToUpper
                    If cvestado = "aceptada".ToUpper Then
                        myestadoExplicitado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.Aceptada
                    Else
                        If cvestado = "canceladatotal".ToUpper Then
                            myestadoExplicitado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.CanceladaTotal
                        Else
                            If cvestado = "InformadaAgDpto".ToUpper Then
                                myestadoExplicitado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.InformadaAgDpto
                            Else
                                If cvestado = "Modificable".ToUpper Then
                                    myestadoExplicitado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.Modificable
                                Else
                                    If cvestado = "rechazada".ToUpper Then
                                        myestadoExplicitado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.Rechazada
                                    Else
                                        myestadoExplicitado = WSAFIPFE.afipFEC.EstadoCtaCteSimpleType.Modificable
                                        ' Unmatched state text, "" included, sends Modificable and
                                        ' turns bsoloPendientes off, exactly as in the test
                                        ' branch.
                                        bsoloPendientes = False
                                    End If
                                End If
                            End If
                        End If
                    End If

                    'afip.gob.ar/fe/ayuda/documentos/Codigos_Tipo_de_Fecha.pdf
                    ' 1      Puesta Disponibilidad 
                    ' 2      Vencimiento a Pago   
                    '3      Vencimiento Aceptación
                    ' 4      Aceptación   
                    '5      Último Plazo Comunicación Info
                    Dim cvctipofecha As String
                    cvctipofecha = ctipofecha.ToUpper
                    ' "aceptada" and "acep" both select Acep here too, and "emision" selects
                    ' Emision.
                    If cvctipofecha = "aceptada".ToUpper Then
                        myFiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.Acep
                    Else
                        If cvctipofecha = "acep".ToUpper Then
                            myFiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.Acep
                        Else
                            If cvctipofecha = "emision".ToUpper Then
                                myFiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.Emision
                            Else
                                If cvctipofecha = "InfoAgDptoCltv".ToUpper Then
                                    myFiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.InfoAgDptoCltv
                                Else
                                    If cvctipofecha = "PuestaDispo".ToUpper Then
                                        myFiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.PuestaDispo
                                    Else
                                        If cvctipofecha = "VenAcep".ToUpper Then
                                            myFiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.VenAcep
                                        Else
                                            If cvctipofecha = "VenPago".ToUpper Then
                                                myFiltroFecha.tipo = WSAFIPFE.afipFEC.TipoFechaSimpleType.VenPago
                                            Else
                                                ' Unmatched date-type text is converted numerically,
                                                ' so only a number that fits the enum's underlying
                                                ' type gets through.
                                                myFiltroFecha.tipo = ctipofecha
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' The same strict yyyyMMdd parsing as the test branch; a malformed date stops
                    ' before the call with error 66.
                    myFiltroFecha.desde = DateTime.ParseExact(cdesde, "yyyyMMdd", Nothing)
                    myFiltroFecha.hasta = DateTime.ParseExact(chasta, "yyyyMMdd", Nothing)
                    ' Same fixed trailing arguments as the test call, passed to the production
                    ' service at fecDireccionServicioURL.
                    myRespuesta = myService.consultarCtasCtes(myAuthRequest, myrolcuitrepresentada, mycuitRepresentada, bestadoExplicitadoEspecificado, myFiltroFecha, myestadoExplicitado, bsoloPendientes, 0, False, WSAFIPFE.afipFEC.OpcionTransferenciaSimpleType.SCA, False)
                    xfecRealrespuestaconsultarCtasCtes = myRespuesta

                    If myRespuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    bResultado = True

                    If myRespuesta.arrayErroresFormato IsNot Nothing Then
                        ' Production format errors go through fecRealCargarErrores2, again
                        ' starting at position 0, and do not turn the result False.
                        Call fecRealCargarErrores2(myRespuesta.arrayErroresFormato, 0)
                    End If


                Catch excepcionxml As System.Exception
                    Me.strUltimoMensajeError = excepcionxml.Message
                    Me.iUltimoNumeroError = 66
                    bResultado = False
                End Try

                ' The dump runs even after a failed call, so the file may receive an empty
                ' response.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' Create an XmlSerializer for the ReturnValue type.
                        Dim myXmlSerializer As _
                            New XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarCtasCtesReturnType))

                        Using myStreamWriter As _
                           New StreamWriter(Me.ArchivoXMLRecibido)
                            myXmlSerializer.Serialize(myStreamWriter, myRespuesta)
                        End Using
                    Catch eexml As Exception
                        ' A write failure is kept apart from the query error, so a True result can
                        ' coexist with a non-empty strArchivoXMLError.
                        strArchivoXMLError = eexml.Message
                    End Try
                End If

            End If
        End If

        Return bResultado
    End Function

End Class
