' Sends three remito operations to a remote web service for the current Factura instance:
' accepting or rejecting an issuer's remito, undoing that decision, and changing the trip on an
' existing remito. Each method follows the same steps. It clears the shared error fields, then
' uses Modo to choose the test or production proxy classes and URL. It builds the authentication
' header from cuit, rctoken and rcSign, adds a proxy when ProxyUserName is set, and calls the
' service. It stores the reply in a field for that mode and passes the reply's error lists to
' loader helpers. The reply can be written to the ArchivoXMLRecibido file, and for the trip change
' the outgoing trip can be written to ArchivoXMLEnviado.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.ServiceModel
Imports spr = Google.GData.Spreadsheets
Imports gd = Google.GData.Client
Imports QRCoder
Imports System.Drawing.Imaging

Partial Public Class Factura

#Region "RemHarinas"


#End Region

#Region ""

    ''' <summary>
    ''' Sends the issuer's accept or reject decision for one remito and returns True only when a
    ''' non-Nothing reply arrives. Errors that the service reports inside that reply do not turn the
    ''' result to False. The caller must check the loaded error lists, plus iUltimoNumeroError and
    ''' strUltimoMensajeError, which hold 55 for a bad authentication header and 66 for a failed
    ''' call or argument conversion.
    ''' </summary>
    Public Function rcConvalidarEmisor(ByVal cCodigoRemito As String, ByVal cEstado As String, ByVal cObservacion As String) As Boolean

        ' When rcVersion is 1 or 0, the method returns False with error 99 and puts the text in
        ' strUltimaRespuestaXML. It returns before the fields below are reset or any service
        ' object is created. Any other rcVersion value goes on to the call.
        Select Case rcVersion
            Case 1
                iUltimoNumeroError = 99
                strUltimaRespuestaXML = "no soportado en el servidor de remito harinero"
                Return False
            Case 0
                iUltimoNumeroError = 99
                strUltimaRespuestaXML = "no soportado en el servidor de remito cárnico"
                Return False
        End Select

        ' Resets the shared error state so that values left from an earlier call on this instance
        ' are not read as results of this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bRet As Boolean
        bRet = True
        ' The error-item count goes back to 0 before the loader helpers below can run for this
        ' reply.
        ircErrorItemCantidad = 0

        'inicializa el valor de la respuesta obtenida
        xraRespuestaConvalidarEmisor = Nothing
        ' Both the test and production result fields are cleared, so after the call only the field
        ' for the current Modo can hold a reply. A caller reading the other field gets Nothing.
        xraRealRespuestaConvalidarEmisor = Nothing

        Dim iTipoDebug As Integer
        iTipoDebug = 0

        ' Test mode uses the raAFIPTest proxy types and rcDireccionServicioTestURL. Any other mode
        ' uses the raAFIP types and rcDireccionServicioURL. The two branches are otherwise the
        ' same step for step, so a change made to one usually has to be copied to the other.
        If Modo = Factura.modoFiscal.Test Then

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de autenticacion
            '/////////////////////////////////////////////////////////////////////////
            Dim xAutorizacion As New WSAFIPFE.raAFIPTest.AuthRequestType

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de comunicacion con la respuesta
            '/////////////////////////////////////////////////////////////////////////
            Dim vRespuesta As WSAFIPFE.raAFIPTest.ConvalidarEmisorReturnType = Nothing

            ' GENERA LOS DATOS DE AUTENTICACION
            Try
                ' Option Strict is Off, so CLng converts the cuit string at run time. A
                ' non-numeric value such as an empty string throws, and the Catch below turns that
                ' into error 55. bRet then stays False, and the service is never contacted.
                xAutorizacion.cuitRepresentada = CLng(cuit)
                xAutorizacion.token = rctoken
                xAutorizacion.sign = rcSign
            Catch exAut As Exception
                ' Error 55 marks a failure while building the authentication header. It is
                ' different from 66, which covers failures during the request itself.
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAut.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'crea el objeto del servicio
                    Dim sv As New WSAFIPFE.raAFIPTest.RemAzucarService
                    ' The endpoint is set on each call from the instance's test URL. Changing
                    ' rcDireccionServicioTestURL between calls points the next request at the new
                    ' address.
                    sv.Url = rcDireccionServicioTestURL
                    ' configura el proxy si es necesario
                    If ProxyUserName = "" Then

                    Else
                        ' A proxy is attached only when ProxyUserName is non-empty. Otherwise the
                        ' service object keeps its default network settings.
                        Dim Proxy As Net.IWebProxy = proxydatos()
                        sv.Proxy = Proxy
                    End If

                    Dim pRechazo As New WSAFIPFE.raAFIPTest.ConvalidaRechazoReceptorType
                    ' The remito code is converted inside the request Try block. An empty or
                    ' non-numeric cCodigoRemito therefore ends the call with error 66 and bRet
                    ' False, not with an unhandled exception.
                    pRechazo.codigoRemito = CLng(cCodigoRemito)

                    Dim pc As String
                    pc = cEstado.ToUpper

                    ' Any of "1", "SI", "S", "V" or "T", in any letter case after ToUpper, counts
                    ' as acceptance (S). Every other value counts as N: for example "si" becomes
                    ' "SI" and gives S, while "no", "Y" or "" give N. A Nothing cEstado throws
                    ' inside the Try and gives error 66.
                    If pc = "1" OrElse pc = "SI" OrElse pc = "S" OrElse pc = "V" OrElse pc = "T" Then
                        pRechazo.convalida = WSAFIPFE.raAFIPTest.SiNoSimpleType.S
                    Else
                        pRechazo.convalida = WSAFIPFE.raAFIPTest.SiNoSimpleType.N
                    End If
                    pRechazo.observaciones = cObservacion

                    ' One request carries the authentication header and the remito, decision and
                    ' observation. The reply type is the same one used by
                    ' rccorregirConvalidacionEmisor, so both methods fill the same result fields.
                    vRespuesta = sv.convalidarEmisor(xAutorizacion, pRechazo)

                    ' A Nothing reply skips the storing and error loading. It jumps straight to
                    ' the file-writing step, so the received-XML file can still be written with
                    ' vRespuesta still Nothing.
                    If vRespuesta Is Nothing Then
                        bRet = False
                        GoTo salida
                    End If

                    ' From here True only means a reply object came back. Whether the service
                    ' accepted the request has to be read from the error lists loaded next.
                    bRet = True

                    ' carga el valor de retorno
                    xraRespuestaConvalidarEmisor = vRespuesta
                    'carga los errores
                    If Not vRespuesta.arrayErrores Is Nothing Then
                        ' The general error list goes to raCargarErrores with 0 as its second
                        ' argument, and the format-error list goes to raCargarErrores2 with 2.
                        ' Each is loaded only when the reply actually contains that array.
                        raCargarErrores(vRespuesta.arrayErrores, 0)
                    End If
                    ' carga los errores 2
                    If Not vRespuesta.arrayErroresFormato Is Nothing Then
                        raCargarErrores2(vRespuesta.arrayErroresFormato, 2)
                    End If


                Catch ex As Exception
                    ' Any exception during the request, such as a network failure, a conversion
                    ' error or a SOAP fault, is turned into error 66 with the exception text. It
                    ' is not rethrown, so callers must check the Boolean result.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
' The label is reached by normal completion, by the Nothing-reply jump and after a caught
' exception. Because of this, the received-XML file is written on every path that got past the
' authentication step.
salida:
                If ArchivoXMLRecibido <> "" Then
                    ' procesa el xml
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.raAFIPTest.ConvalidarEmisorReturnType))
                        Dim writer As StreamWriter
                        ' The file named by ArchivoXMLRecibido is opened for writing on each call,
                        ' so its contents are replaced with the latest reply. Any failure here
                        ' goes only to strArchivoXMLError and does not change bRet or the error
                        ' number.
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, vRespuesta)
                        writer.Close()
                    Catch exxml As Exception
                        ' error al actualizar el archivo xml
                        strArchivoXMLError = exxml.Message
                    End Try
                End If
            End If

        Else

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de autenticacion
            '/////////////////////////////////////////////////////////////////////////
            Dim xAutorizacion As New WSAFIPFE.raAFIP.AuthRequestType

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de comunicacion con la respuesta
            '/////////////////////////////////////////////////////////////////////////
            Dim vRespuesta As WSAFIPFE.raAFIP.ConvalidarEmisorReturnType = Nothing

            ' GENERA LOS DATOS DE AUTENTICACION
            Try
                ' Same header construction as in the test branch. A cuit that cannot be converted
                ' gives error 55, and the production service is not contacted.
                xAutorizacion.cuitRepresentada = CLng(cuit)
                xAutorizacion.token = rctoken
                xAutorizacion.sign = rcSign
            Catch exAut As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAut.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'crea el objeto del servicio
                    Dim sv As New WSAFIPFE.raAFIP.RemAzucarService
                    ' The production branch reads rcDireccionServicioURL, so the test and
                    ' production endpoints are configured separately on the instance.
                    sv.Url = rcDireccionServicioURL
                    ' configura el proxy si es necesario
                    If ProxyUserName = "" Then

                    Else
                        Dim Proxy As Net.IWebProxy = proxydatos()
                        sv.Proxy = Proxy
                    End If

                    Dim pRechazo As New WSAFIPFE.raAFIP.ConvalidaRechazoReceptorType
                    pRechazo.codigoRemito = CLng(cCodigoRemito)

                    Dim pc As String
                    pc = cEstado.ToUpper

                    If pc = "1" OrElse pc = "SI" OrElse pc = "S" OrElse pc = "V" OrElse pc = "T" Then
                        pRechazo.convalida = WSAFIPFE.raAFIP.SiNoSimpleType.S
                    Else
                        pRechazo.convalida = WSAFIPFE.raAFIP.SiNoSimpleType.N
                    End If
                    pRechazo.observaciones = cObservacion

                    ' The production reply goes to xraRealRespuestaConvalidarEmisor, and its
                    ' errors go to the raReal loader helpers instead of the test ones.
                    vRespuesta = sv.convalidarEmisor(xAutorizacion, pRechazo)

                    If vRespuesta Is Nothing Then
                        bRet = False
                        GoTo salida1
                    End If

                    bRet = True

                    ' carga el valor de retorno
                    xraRealRespuestaConvalidarEmisor = vRespuesta
                    'carga los errores
                    If Not vRespuesta.arrayErrores Is Nothing Then
                        raRealCargarErrores(vRespuesta.arrayErrores, 0)
                    End If
                    ' carga los errores 2
                    If Not vRespuesta.arrayErroresFormato Is Nothing Then
                        raRealCargarErrores2(vRespuesta.arrayErroresFormato, 2)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
salida1:
                ' As in the test branch, the production reply or Nothing is written to
                ' ArchivoXMLRecibido whenever that name is non-empty. A write failure is recorded
                ' only in strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    ' procesa el xml
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.raAFIP.ConvalidarEmisorReturnType))
                        Dim writer As StreamWriter
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, vRespuesta)
                        writer.Close()
                    Catch exxml As Exception
                        ' error al actualizar el archivo xml
                        strArchivoXMLError = exxml.Message
                    End Try
                End If
            End If

        End If

        ' bRet is False after an authentication error, a Nothing reply or a caught exception, and
        ' True otherwise.
        Return bRet

    End Function

    ''' <summary>
    ''' Asks the service to undo the issuer's earlier accept or reject decision for one remito. It
    ''' follows the same checks, mode selection, error codes and reply handling as
    ''' rcConvalidarEmisor, but sends only the remito code. It also stores its reply in the same
    ''' xraRespuestaConvalidarEmisor and xraRealRespuestaConvalidarEmisor fields, which replaces any
    ''' earlier validation reply.
    ''' </summary>
    Public Function rccorregirConvalidacionEmisor(ByVal cCodigoRemito As String) As Boolean

        ' The same version gate applies: rcVersion 1 or 0 gives error 99 with the text in
        ' strUltimaRespuestaXML and an immediate False.
        Select Case rcVersion
            Case 1
                iUltimoNumeroError = 99
                strUltimaRespuestaXML = "no soportado en el servidor de remito harinero"
                Return False
            Case 0
                iUltimoNumeroError = 99
                strUltimaRespuestaXML = "no soportado en el servidor de remito cárnico"
                Return False
        End Select


        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bRet As Boolean
        bRet = True
        ircErrorItemCantidad = 0

        'inicializa el valor de la respuesta obtenida
        xraRespuestaConvalidarEmisor = Nothing
        ' Both result fields are cleared here as well. After an undo, a validation reply from an
        ' earlier call is no longer available in either field.
        xraRealRespuestaConvalidarEmisor = Nothing

        Dim iTipoDebug As Integer
        iTipoDebug = 0

        ' Test mode chooses the raAFIPTest types and the test URL, as in rcConvalidarEmisor.
        If Modo = Factura.modoFiscal.Test Then

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de autenticacion
            '/////////////////////////////////////////////////////////////////////////
            Dim xAutorizacion As New WSAFIPFE.raAFIPTest.AuthRequestType

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de comunicacion con la respuesta
            '/////////////////////////////////////////////////////////////////////////
            Dim vRespuesta As WSAFIPFE.raAFIPTest.ConvalidarEmisorReturnType = Nothing

            ' GENERA LOS DATOS DE AUTENTICACION
            Try
                ' A cuit that cannot be converted to Long gives error 55 and stops before any
                ' request is sent.
                xAutorizacion.cuitRepresentada = CLng(cuit)
                xAutorizacion.token = rctoken
                xAutorizacion.sign = rcSign
            Catch exAut As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAut.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'crea el objeto del servicio
                    Dim sv As New WSAFIPFE.raAFIPTest.RemAzucarService
                    sv.Url = rcDireccionServicioTestURL
                    ' configura el proxy si es necesario
                    If ProxyUserName = "" Then

                    Else
                        Dim Proxy As Net.IWebProxy = proxydatos()
                        sv.Proxy = Proxy
                    End If

                    ' The remito code is converted inline inside the Try block, so an empty or
                    ' non-numeric cCodigoRemito gives error 66.
                    vRespuesta = sv.corregirConvalidacionEmisor(xAutorizacion, CLng(cCodigoRemito))

                    ' A Nothing reply jumps to the file-writing step without loading errors, and
                    ' the method returns False.
                    If vRespuesta Is Nothing Then
                        bRet = False
                        GoTo salida
                    End If

                    bRet = True

                    ' carga el valor de retorno
                    xraRespuestaConvalidarEmisor = vRespuesta
                    'carga los errores
                    If Not vRespuesta.arrayErrores Is Nothing Then
                        ' Error lists are loaded with the same loaders and second arguments, 0 and
                        ' 2, as the validation call, because the reply type is the same.
                        raCargarErrores(vRespuesta.arrayErrores, 0)
                    End If
                    ' carga los errores 2
                    If Not vRespuesta.arrayErroresFormato Is Nothing Then
                        raCargarErrores2(vRespuesta.arrayErroresFormato, 2)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
salida:
                If ArchivoXMLRecibido <> "" Then
                    ' procesa el xml
                    Try
                        ' The test reply type is serialized into ArchivoXMLRecibido, replacing the
                        ' file's earlier contents.
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.raAFIPTest.ConvalidarEmisorReturnType))
                        Dim writer As StreamWriter
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, vRespuesta)
                        writer.Close()
                    Catch exxml As Exception
                        ' error al actualizar el archivo xml
                        strArchivoXMLError = exxml.Message
                    End Try
                End If
            End If

        Else

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de autenticacion
            '/////////////////////////////////////////////////////////////////////////
            Dim xAutorizacion As New WSAFIPFE.raAFIP.AuthRequestType

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de comunicacion con la respuesta
            '/////////////////////////////////////////////////////////////////////////
            Dim vRespuesta As WSAFIPFE.raAFIP.ConvalidarEmisorReturnType = Nothing

            ' GENERA LOS DATOS DE AUTENTICACION
            Try
                ' The production branch builds the same header from cuit, rctoken and rcSign, with
                ' error 55 on a conversion failure.
                xAutorizacion.cuitRepresentada = CLng(cuit)
                xAutorizacion.token = rctoken
                xAutorizacion.sign = rcSign
            Catch exAut As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAut.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'crea el objeto del servicio
                    Dim sv As New WSAFIPFE.raAFIP.RemAzucarService
                    sv.Url = rcDireccionServicioURL
                    ' configura el proxy si es necesario
                    If ProxyUserName = "" Then

                    Else
                        Dim Proxy As Net.IWebProxy = proxydatos()
                        sv.Proxy = Proxy
                    End If

                    ' The production request goes to rcDireccionServicioURL, and its reply is
                    ' loaded through the raReal helpers.
                    vRespuesta = sv.corregirConvalidacionEmisor(xAutorizacion, CLng(cCodigoRemito))

                    If vRespuesta Is Nothing Then
                        bRet = False
                        GoTo salida1
                    End If

                    bRet = True

                    ' carga el valor de retorno
                    xraRealRespuestaConvalidarEmisor = vRespuesta
                    'carga los errores
                    If Not vRespuesta.arrayErrores Is Nothing Then
                        raRealCargarErrores(vRespuesta.arrayErrores, 0)
                    End If
                    ' carga los errores 2
                    If Not vRespuesta.arrayErroresFormato Is Nothing Then
                        raRealCargarErrores2(vRespuesta.arrayErroresFormato, 2)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
salida1:
                ' The production reply is written to ArchivoXMLRecibido on every path after a
                ' successful authentication step, including a Nothing reply.
                If ArchivoXMLRecibido <> "" Then
                    ' procesa el xml
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.raAFIP.ConvalidarEmisorReturnType))
                        Dim writer As StreamWriter
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, vRespuesta)
                        writer.Close()
                    Catch exxml As Exception
                        ' error al actualizar el archivo xml
                        strArchivoXMLError = exxml.Message
                    End Try
                End If
            End If

        End If

        ' True means only that the service returned a reply. Errors the service reported are in
        ' the loaded lists.
        Return bRet

    End Function

    ''' <summary>
    ''' Sends a trip change for an existing remito to the harina service and returns True when a
    ''' reply arrives. It has no rcVersion check. The trip data is not built from the CUIT or plate
    ''' arguments here. It is taken from xrhRemito.viaje in test mode or xrhRealRemito.viaje in
    ''' production, so that remito object must be populated before the call. If it is Nothing, the
    ''' call fails with error 66.
    ''' </summary>
    Friend Function rhModificarViaje(ByVal cCodRemito As String, ByVal cCuitTransportista As String, ByVal cCuitConductor As String, ByVal cDominioAcoplado As String, ByVal cDominioVehiculo As String) As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bRet As Boolean
        bRet = True
        ircErrorItemCantidad = 0

        'inicializa el valor de la respuesta obtenida
        xrhRespuestaModificarViaje = Nothing
        xrhRealRespuestaModificarViaje = Nothing

        Dim iTipoDebug As Integer
        iTipoDebug = 0

        ' An empty remito code becomes "0", so the later CLng gives 0 and does not throw. A
        ' non-empty, non-numeric code still throws inside the Try and gives error 66.
        If cCodRemito = "" Then
            cCodRemito = "0"
        End If

        Dim prm_cuit_trans As Boolean
        Dim prm_cuit_cond As Boolean
        prm_cuit_trans = True
        prm_cuit_cond = True
        ' An empty transport or driver CUIT is replaced by "0" and its flag is set to False. A
        ' non-empty value leaves its flag True.
        If cCuitTransportista = "" Then
            cCuitTransportista = "0"
            prm_cuit_trans = False
        End If
        If cCuitConductor = "" Then
            cCuitConductor = "0"
            prm_cuit_cond = False
        End If


        ' Test mode uses the rhAFIPTest harina proxy types. Any other mode uses the rhAFIP types.
        ' Each branch reads its own remito object.
        If Modo = Factura.modoFiscal.Test Then

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de autenticacion
            '/////////////////////////////////////////////////////////////////////////
            Dim xAutorizacion As New WSAFIPFE.rhAFIPTest.AuthRequestType

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de comunicacion con la respuesta
            '/////////////////////////////////////////////////////////////////////////
            Dim vRespuesta As WSAFIPFE.rhAFIPTest.OperacionReturnType = Nothing

            Dim bvn As New WSAFIPFE.rhAFIPTest.VehiculoType

            ' GENERA LOS DATOS DE AUTENTICACION
            Try
                ' A cuit that cannot be converted gives error 55. The request file is then not
                ' written and the service is not called.
                xAutorizacion.cuitRepresentada = CLng(cuit)
                xAutorizacion.token = rctoken
                xAutorizacion.sign = rcSign
            Catch exAut As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAut.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'crea el objeto del servicio
                    Dim sv As New WSAFIPFE.rhAFIPTest.RemHarinaService
                    ' The harina test service uses the same rcDireccionServicioTestURL property as
                    ' the remito calls above.
                    sv.Url = rcDireccionServicioTestURL
                    ' configura el proxy si es necesario
                    If ProxyUserName = "" Then

                    Else
                        Dim Proxy As Net.IWebProxy = proxydatos()
                        sv.Proxy = Proxy
                    End If

                    ' The outgoing trip is written before the request is sent, so the
                    ' ArchivoXMLEnviado file exists even if the call then fails. A write failure
                    ' goes only to strArchivoXMLError and does not stop the request.
                    If ArchivoXMLEnviado <> "" Then
                        ' procesa el xml
                        Try
                            Dim serializer As New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.ViajeType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xrhRemito.viaje)
                            writer.Close()
                        Catch exxml As Exception
                            ' error al actualizar el archivo xml
                            strArchivoXMLError = exxml.Message
                        End Try
                    End If


                    ' The remito code is converted here and sent with the trip object already
                    ' stored on xrhRemito. If xrhRemito is Nothing, reading .viaje throws and
                    ' gives error 66.
                    vRespuesta = sv.modificarViaje(xAutorizacion, CLng(cCodRemito), xrhRemito.viaje)

                    If vRespuesta Is Nothing Then
                        bRet = False
                        GoTo salida
                    End If

                    bRet = True

                    ' carga el valor de retorno
                    xrhRespuestaModificarViaje = vRespuesta
                    'carga los errores
                    If Not vRespuesta.arrayErrores Is Nothing Then
                        ' This reply has a third list, observations, which is loaded through
                        ' rhCargarErrores with 3 as the second argument. Errors use 0 and format
                        ' errors use rhCargarErrores2 with 2.
                        rhCargarErrores(vRespuesta.arrayErrores, 0)
                    End If
                    ' carga los errores 2
                    If Not vRespuesta.arrayErroresFormato Is Nothing Then
                        rhCargarErrores2(vRespuesta.arrayErroresFormato, 2)
                    End If
                    ' carga advertencias
                    If Not vRespuesta.arrayObservaciones Is Nothing Then
                        rhCargarErrores(vRespuesta.arrayObservaciones, 3)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
salida:
                ' The test reply, or Nothing after a failed call, is written to
                ' ArchivoXMLRecibido, replacing its contents.
                If ArchivoXMLRecibido <> "" Then
                    ' procesa el xml
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.OperacionReturnType))
                        Dim writer As StreamWriter
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, vRespuesta)
                        writer.Close()
                    Catch exxml As Exception
                        ' error al actualizar el archivo xml
                        strArchivoXMLError = exxml.Message
                    End Try
                End If
            End If

        Else

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de autenticacion
            '/////////////////////////////////////////////////////////////////////////
            Dim xAutorizacion As New WSAFIPFE.rhAFIP.AuthRequestType

            '/////////////////////////////////////////////////////////////////////////
            ' crea el encabezado de comunicacion con la respuesta
            '/////////////////////////////////////////////////////////////////////////
            Dim vRespuesta As WSAFIPFE.rhAFIP.OperacionReturnType = Nothing

            Dim bvn As New WSAFIPFE.rhAFIP.VehiculoType

            ' GENERA LOS DATOS DE AUTENTICACION
            Try
                ' The production header is built the same way, and a conversion failure again
                ' gives error 55.
                xAutorizacion.cuitRepresentada = CLng(cuit)
                xAutorizacion.token = rctoken
                xAutorizacion.sign = rcSign
            Catch exAut As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAut.Message
                bRet = False
            End Try

            If bRet Then
                Try
                    'crea el objeto del servicio
                    Dim sv As New WSAFIPFE.rhAFIP.RemHarinaService
                    ' The production harina service reads rcDireccionServicioURL.
                    sv.Url = rcDireccionServicioURL
                    ' configura el proxy si es necesario
                    If ProxyUserName = "" Then

                    Else
                        Dim Proxy As Net.IWebProxy = proxydatos()
                        sv.Proxy = Proxy
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        ' procesa el xml
                        Try
                            Dim serializer As New XmlSerializer(GetType(WSAFIPFE.rhAFIP.ViajeType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            ' In production the request file is written from xrhRealRemito.viaje,
                            ' not xrhRemito. Each mode needs its own remito object populated.
                            serializer.Serialize(writer, xrhRealRemito.viaje)
                            writer.Close()
                        Catch exxml As Exception
                            ' error al actualizar el archivo xml
                            strArchivoXMLError = exxml.Message
                        End Try
                    End If


                    ' The production call sends xrhRealRemito.viaje. Its reply is stored in
                    ' xrhRealRespuestaModificarViaje and loaded through the rhReal helpers.
                    vRespuesta = sv.modificarViaje(xAutorizacion, CLng(cCodRemito), xrhRealRemito.viaje)

                    If vRespuesta Is Nothing Then
                        bRet = False
                        GoTo salida1
                    End If

                    bRet = True

                    ' carga el valor de retorno
                    xrhRealRespuestaModificarViaje = vRespuesta
                    'carga los errores
                    If Not vRespuesta.arrayErrores Is Nothing Then
                        rhRealCargarErrores(vRespuesta.arrayErrores, 0)
                    End If
                    ' carga los errores 2
                    If Not vRespuesta.arrayErroresFormato Is Nothing Then
                        rhRealCargarErrores2(vRespuesta.arrayErroresFormato, 2)
                    End If
                    ' carga advertencias
                    If Not vRespuesta.arrayObservaciones Is Nothing Then
                        ' Observations go through rhRealCargarErrores with 3, the same tag the
                        ' test branch uses for them.
                        rhRealCargarErrores(vRespuesta.arrayObservaciones, 3)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
salida1:
                ' The production reply is written to ArchivoXMLRecibido on every path past a
                ' successful authentication step. A failure is recorded only in
                ' strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    ' procesa el xml
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.rhAFIP.OperacionReturnType))
                        Dim writer As StreamWriter
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, vRespuesta)
                        writer.Close()
                    Catch exxml As Exception
                        ' error al actualizar el archivo xml
                        strArchivoXMLError = exxml.Message
                    End Try
                End If
            End If

        End If

        ' The result is False after error 55, a Nothing reply or a caught exception, and True
        ' otherwise, even when the reply contains errors or observations.
        Return bRet

    End Function

#End Region

End Class
