' Sends a shipping-document request to the AFIP web services and records the outcome in fields
' shared by the class: one method issues a document, another authorizes or rejects one, and a
' public entry point dispatches between product lines using rcVersion. Every path follows the same
' order. It clears the previous error and response fields, checks that strCuit converts to a
' number, builds the authentication header from cuit, rctoken and rcSign, and picks the test or
' production client from Modo. It then calls the service, loads any returned errors into the
' shared error lists, and can save the request and response as XML files. Callers read
' strUltimoMensajeError, iUltimoNumeroError and the response fields after the call returns.
Imports System.Runtime.InteropServices
Imports System.Web.Script.Serialization
Imports System.Xml.Serialization
Imports System.IO
Partial Public Class Factura
    'Variables para el manejo con el webservice de facturacion electrónica
    'FACTURAS

    Friend Function raEmitirRemito(ByVal cCodRemito As String) As Boolean
        'InvocaciÃ³n al mÃ©todo autorizar
        strUltimoMensajeError = ""
        ' Each call clears the last error state and the response fields, so after it returns they
        ' describe only this call and never an earlier one.
        iUltimoNumeroError = 0
        ' The result starts as True and later steps only lower it; the check on it before the
        ' service call is what skips the call when the authentication header could not be filled.
        raEmitirRemito = True
        ircErrorItemCantidad = 0
        ' Both the test and the production response fields are cleared, whichever mode runs, so a
        ' stale response from the other mode cannot be mistaken for this call's result.
        xraRespuestaRemito = Nothing
        xraRealRespuestaRemito = Nothing
        Dim lcean As Integer = 0
        Dim lid As Long

        If cCodRemito = "" Then
            cCodRemito = "0"
        End If
        ' strCuit must hold digits only. An empty or non-numeric value gives error 55.
        Try
            lid = strCuit
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        ' The test and production branches do the same steps but use different generated proxy
        ' types and different fields: test uses xraEmitirRemito and xraRespuestaRemito, production
        ' uses xraRealEmitirRemito and xraRealRespuestaRemito.
        If Me.Modo = modoFiscal.Test Then
            ' CARGAR EL INICIO DE LA AUTENTICACION CONTRA AFIP
            Dim oAuth As New raAFIPTest.AuthRequestType
            Try
                ' Any exception while copying the shared credentials into the header gives error
                ' 55. There is no early return here, so the method falls through with a False
                ' result and no response.
                oAuth.cuitRepresentada = cuit
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                raEmitirRemito = False
            End Try
            If raEmitirRemito = True Then
                Dim oRes As raAFIPTest.RemitoReturnType = Nothing
                Try
                    ' CARGAR LA URL DEL SERVICIO DE PRUEBA (ara5.AFIP.GOV.AR)
                    Dim oSvc As New raAFIPTest.RemAzucarService
                    ' The service URL comes from the shared test URL field. A proxy is assigned
                    ' only when ProxyUserName is non-empty; otherwise the client keeps its default
                    ' proxy setting.
                    oSvc.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        oSvc.Proxy = proxydatos()
                    End If
                    ' When ArchivoXMLEnviado holds a path, the outgoing request is written there
                    ' before sending. A failure is kept in strArchivoXMLError and changes neither
                    ' the result nor whether the call is made.
                    If Not (ArchivoXMLEnviado = "") Then
                        Try
                            ' COMENTARLO PARA USARLO EN PRODUCCION
                            Dim mySerializer As XmlSerializer = _
                                New XmlSerializer(GetType(WSAFIPFE.raAFIPTest.EmitirRemitoType))
                            Using objStreamWriter As New StreamWriter(ArchivoXMLEnviado)
                                ' The caller must fill xraEmitirRemito beforehand; the object
                                ' written here is the same one sent to the service on the next
                                ' step.
                                mySerializer.Serialize(objStreamWriter, xraEmitirRemito)
                            End Using
                        Catch ex As Exception
                            ' SI LOS VALORES PUEDEN SER SERIALIZADOS DE FORMA NATIVA,
                            ' NO GENERAR EXCEPCIÓN EN ESTE CASO
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The raw response is stored before it is inspected, so callers can read it
                    ' through xraRespuestaRemito even when it carries rejection errors.
                    oRes = oSvc.emitirRemito(oAuth, xraEmitirRemito)
                    xraRespuestaRemito = oRes
                    ' True here means only that a response object came back. Business errors are
                    ' loaded with category 0 and format errors with category 2, so callers must
                    ' check the error lists and not just the Boolean.
                    If oRes Is Nothing Then
                        raEmitirRemito = False
                    Else
                        raEmitirRemito = True
                        If Not (oRes.arrayErrores Is Nothing) Then
                            raCargarErrores(oRes.arrayErrores, 0)
                        End If
                        If Not (oRes.arrayErroresFormato Is Nothing) Then
                            raCargarErrores2(oRes.arrayErroresFormato, 2)
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception while building the client or calling the service, for example
                    ' a network or SOAP failure, becomes error 66 with a False result. The
                    ' response field then stays Nothing.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    raEmitirRemito = False
                End Try
                ' This save runs after the call's Try block, so it is also tried when the call
                ' failed, in which case oRes is Nothing.
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        ' COMENTARLO PARA USARLO EN PRODUCCION
                        Dim mySerializer As XmlSerializer = _
                            New XmlSerializer(GetType(WSAFIPFE.raAFIPTest.RemitoReturnType))
                        Using objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                            mySerializer.Serialize(objStreamWriter, oRes)
                        End Using
                    Catch ex As Exception
                        ' SI LOS VALORES PUEDEN SER SERIALIZADOS DE FORMA NATIVA,
                        ' NO GENERAR EXCEPCIÓN EN ESTE CASO
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' CARGAR EL INICIO DE LA AUTENTICACION CONTRA AFIP
            Dim oAuth As New raAFIP.AuthRequestType
            Try
                oAuth.cuitRepresentada = cuit
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                raEmitirRemito = False
            End Try
            If raEmitirRemito = True Then
                Dim oRes As raAFIP.RemitoReturnType = Nothing
                Try
                    ' CARGAR LA URL DEL SERVICIO DE PRODUCCION (ara.AFIP.GOV.AR)
                    Dim oSvc As New raAFIP.RemAzucarService
                    ' Production reads a separate URL field from test, so both fields must point
                    ' at the service that matches this method's proxy type.
                    oSvc.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oSvc.Proxy = proxydatos()
                    End If
                    If Not (ArchivoXMLEnviado = "") Then
                        Try
                            ' COMENTARLO PARA USARLO EN PRODUCCION
                            Dim mySerializer As XmlSerializer = _
                                New XmlSerializer(GetType(WSAFIPFE.raAFIP.EmitirRemitoType))
                            Using objStreamWriter As New StreamWriter(ArchivoXMLEnviado)
                                ' Production serializes and sends xraRealEmitirRemito, which the
                                ' caller must have filled; the test request object is ignored in
                                ' this branch.
                                mySerializer.Serialize(objStreamWriter, xraRealEmitirRemito)
                            End Using
                        Catch ex As Exception
                            ' SI LOS VALORES PUEDEN SER SERIALIZADOS DE FORMA NATIVA,
                            ' NO GENERAR EXCEPCIÓN EN ESTE CASO
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    oRes = oSvc.emitirRemito(oAuth, xraRealEmitirRemito)
                    xraRealRespuestaRemito = oRes
                    If oRes Is Nothing Then
                        raEmitirRemito = False
                    Else
                        raEmitirRemito = True
                        If Not (oRes.arrayErrores Is Nothing) Then
                            ' The Real loaders are used because the production response types are
                            ' separate generated classes from the test ones.
                            raRealCargarErrores(oRes.arrayErrores, 0)
                        End If
                        If Not (oRes.arrayErroresFormato Is Nothing) Then
                            raRealCargarErrores2(oRes.arrayErroresFormato, 2)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    raEmitirRemito = False
                End Try
                ' As in test mode, the response file is written even when the call threw, with
                ' oRes possibly Nothing.
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        ' COMENTARLO PARA USARLO EN PRODUCCION
                        Dim mySerializer As XmlSerializer = _
                            New XmlSerializer(GetType(WSAFIPFE.raAFIP.RemitoReturnType))
                        Using objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                            mySerializer.Serialize(objStreamWriter, oRes)
                        End Using
                    Catch ex As Exception
                        ' SI LOS VALORES PUEDEN SER SERIALIZADOS DE FORMA NATIVA,
                        ' NO GENERAR EXCEPCIÓN EN ESTE CASO
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' The public entry point branches on rcVersion: 1 delegates to rhAutorizarRemito2 and 2 to
    ''' raAutorizarRemito2. Any other value runs the inline branch against the rcAFIP services. The
    ''' result and the error fields come from whichever path runs.
    ''' </summary>
    Public Function rcAutorizarRemito2(ByVal cCodRemito As String, ByVal cEstado As String) As Boolean
        'InvocaciÃ³n al mÃ©todo autorizar
        Select Case rcVersion

            Case 1 ' Harina
                Return rhAutorizarRemito2(cCodRemito, cEstado)
            Case 2 ' Azucar
                Return raAutorizarRemito2(cCodRemito, cEstado)
            Case Else ' Carne

                ' Only the inline branch resets state here; the delegated methods do their own
                ' reset, so every path starts from a cleared error state.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                rcAutorizarRemito2 = True
                ircErrorItemCantidad = 0
                xrcRespuestaAutorizar = Nothing
                xrcRealRespuestaAutorizar = Nothing
                Dim lcean As Integer = 0
                Dim lid As Long

                ' An empty remito code is sent to the service as "0" rather than as an empty
                ' string.
                If cCodRemito = "" Then
                    cCodRemito = "0"
                End If
                Try
                    ' This is the same numeric CUIT check as the other methods; a failure returns
                    ' False at once with error 55, before any mode-specific work.
                    lid = strCuit
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try
                If Me.Modo = modoFiscal.Test Then
                    ' CARGAR EL INICIO DE LA AUTENTICACION CONTRA AFIP
                    Dim oAuth As New rcAFIPTest.AuthRequestType
                    Try
                        oAuth.cuitRepresentada = cuit
                        oAuth.token = rctoken
                        oAuth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        ' A failure to fill the header gives error 55 and skips the call;
                        ' execution continues to the end with a False result.
                        rcAutorizarRemito2 = False
                    End Try
                    If rcAutorizarRemito2 = True Then
                        xrcAutorizarRemito = New WSAFIPFE.rcAFIPTest.AutorizacionSimpleType
                        ' Only "A", in any case, means approval; every other value, including ""
                        ' and "ACP", is sent as D. Example: "a" becomes "A" and maps to A, while
                        ' "x" maps to D.
                        Select Case cEstado.ToUpper
                            Case "A"
                                xrcAutorizarRemito = rcAFIPTest.AutorizacionSimpleType.A
                            Case Else
                                xrcAutorizarRemito = rcAFIPTest.AutorizacionSimpleType.D
                        End Select
                        Dim oRes As rcAFIPTest.AutorizarRemitoReturnType = Nothing
                        Try
                            ' CARGAR LA URL DEL SERVICIO DE PRUEBA (rc4.AFIP.GOV.AR)
                            Dim oSvc As New rcAFIPTest.RemCarneService
                            ' This branch reads the same shared test URL field as the other
                            ' methods, so it must be set for the service that matches the active
                            ' rcVersion.
                            oSvc.Url = rcDireccionServicioTestURL
                            If ProxyUserName = "" Then
                            Else
                                oSvc.Proxy = proxydatos()
                            End If
                            ' The remito code and the decision are sent together, and the raw
                            ' response is stored before it is inspected.
                            oRes = oSvc.autorizarRemito(oAuth, cCodRemito, xrcAutorizarRemito)
                            xrcRespuestaAutorizar = oRes
                            If oRes Is Nothing Then
                                rcAutorizarRemito2 = False
                            Else
                                rcAutorizarRemito2 = True
                                If Not (oRes.arrayErrores Is Nothing) Then
                                    rcCargarErrores(oRes.arrayErrores, 0)
                                End If
                                If Not (oRes.arrayErroresFormato Is Nothing) Then
                                    rcCargarErrores2(oRes.arrayErroresFormato, 2)
                                End If
                                ' Unlike the issuing response, this one also carries observations.
                                ' They go through the same loader as the errors but with category
                                ' 3, so callers tell them apart only by that category.
                                If Not (oRes.arrayObservaciones Is Nothing) Then
                                    rcCargarErrores(oRes.arrayObservaciones, 3)
                                End If
                            End If
                        Catch ex As Exception
                            ' Exceptions from the client or the call give error 66, and the
                            ' response field stays Nothing.
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            rcAutorizarRemito2 = False
                        End Try
                        ' The response file is written after the call whether or not it succeeded.
                        If Not (ArchivoXMLRecibido = "") Then
                            Try
                                ' COMENTARLO PARA USARLO EN PRODUCCION
                                Dim mySerializer As XmlSerializer = _
                                  New XmlSerializer(GetType(rcAFIPTest.AutorizarRemitoReturnType))
                                ' Para guardar:
                                Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                                mySerializer.Serialize(objStreamWriter, oRes)
                                ' The writer is closed explicitly after Serialize so the file is
                                ' flushed before the method returns.
                                objStreamWriter.Close()
                            Catch ex As Exception
                                ' SI LOS VALORES PUEDEN SER SERIALIZADOS DE FORMA NATIVA,
                                ' NO GENERAR EXCEPCIÓN EN ESTE CASO
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                Else
                    ' CARGAR EL INICIO DE LA AUTENTICACION CONTRA AFIP
                    Dim oAuth As New rcAFIP.AuthRequestType
                    Try
                        oAuth.cuitRepresentada = cuit
                        oAuth.token = rctoken
                        oAuth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        rcAutorizarRemito2 = False
                    End Try
                    If rcAutorizarRemito2 = True Then
                        xrcRealAutorizarRemito = New WSAFIPFE.rcAFIP.AutorizacionSimpleType
                        ' Production uses the same decision mapping as test, with only "A"
                        ' counting as approval, but stores the result in xrcRealAutorizarRemito.
                        Select Case cEstado.ToUpper
                            Case "A"
                                xrcRealAutorizarRemito = rcAFIP.AutorizacionSimpleType.A
                            Case Else
                                xrcRealAutorizarRemito = rcAFIP.AutorizacionSimpleType.D
                        End Select
                        Dim oRes As rcAFIP.AutorizarRemitoReturnType = Nothing
                        Try
                            ' CARGAR LA URL DEL SERVICIO DE PRODUCCION (rc.AFIP.GOV.AR)
                            Dim oSvc As New rcAFIP.RemCarneService
                            ' Production reads the shared production URL field, the same one the
                            ' other product lines use.
                            oSvc.Url = rcDireccionServicioURL
                            If ProxyUserName = "" Then
                            Else
                                oSvc.Proxy = proxydatos()
                            End If

                            ' The raw production response is kept in xrcRealRespuestaAutorizar;
                            ' the test response field stays Nothing in this mode.
                            oRes = oSvc.autorizarRemito(oAuth, cCodRemito, xrcRealAutorizarRemito)
                            xrcRealRespuestaAutorizar = oRes
                            If oRes Is Nothing Then
                                rcAutorizarRemito2 = False
                            Else
                                rcAutorizarRemito2 = True
                                If Not (oRes.arrayErrores Is Nothing) Then
                                    ' Errors, format errors and observations go to the Real
                                    ' loaders with categories 0, 2 and 3, the same categories the
                                    ' test branch uses.
                                    rcRealCargarErrores(oRes.arrayErrores, 0)
                                End If
                                If Not (oRes.arrayErroresFormato Is Nothing) Then
                                    rcRealCargarErrores2(oRes.arrayErroresFormato, 2)
                                End If
                                If Not (oRes.arrayObservaciones Is Nothing) Then
                                    rcRealCargarErrores(oRes.arrayObservaciones, 3)
                                End If
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            rcAutorizarRemito2 = False
                        End Try
                        ' As in test mode, the production response is saved even when the call
                        ' failed.
                        If Not (ArchivoXMLRecibido = "") Then
                            Try
                                ' COMENTARLO PARA USARLO EN PRODUCCION
                                Dim mySerializer As XmlSerializer = _
                                  New XmlSerializer(GetType(WSAFIPFE.rcAFIP.AutorizarRemitoReturnType))
                                ' Para guardar:
                                Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                                mySerializer.Serialize(objStreamWriter, oRes)
                                objStreamWriter.Close()
                            Catch ex As Exception
                                ' SI LOS VALORES PUEDEN SER SERIALIZADOS DE FORMA NATIVA,
                                ' NO GENERAR EXCEPCIÓN EN ESTE CASO
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
        End Select
    End Function
    ''' <summary>
    ''' This has the same flow as the inline branch of rcAutorizarRemito2, but it uses the rhAFIP
    ''' proxy types, stores into the xrh fields, and gets an OperacionReturnType response.
    ''' </summary>
    Friend Function rhAutorizarRemito2(ByVal cCodRemito As String, ByVal cEstado As String) As Boolean
        'InvocaciÃ³n al mÃ©todo autorizar
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The result starts as True and is lowered by a header or call failure. A response that
        ' carries errors still leaves it True.
        rhAutorizarRemito2 = True
        ircErrorItemCantidad = 0
        xrhRespuestaAutorizar = Nothing
        xrhRealRespuestaAutorizar = Nothing
        Dim lcean As Integer = 0
        Dim lid As Long

        If cCodRemito = "" Then
            cCodRemito = "0"
        End If
        Try
            ' A CUIT that does not convert to a number returns False at once with error 55, before
            ' any mode is picked.
            lid = strCuit
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        If Me.Modo = modoFiscal.Test Then
            ' CARGAR EL INICIO DE LA AUTENTICACION CONTRA AFIP
            Dim oAuth As New rhAFIPTest.AuthRequestType
            Try
                oAuth.cuitRepresentada = cuit
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhAutorizarRemito2 = False
            End Try
            If rhAutorizarRemito2 = True Then
                xrhAutorizarRemito = New WSAFIPFE.rhAFIPTest.AutorizacionSimpleType
                ' This method accepts "ACP" as approval as well as "A". Example: "acp" becomes
                ' "ACP" and maps to A here, while the inline branch of rcAutorizarRemito2 would
                ' send D for it.
                Select Case cEstado.ToUpper
                    Case "A", "ACP"
                        xrhAutorizarRemito = rhAFIPTest.AutorizacionSimpleType.A
                    Case Else
                        xrhAutorizarRemito = rhAFIPTest.AutorizacionSimpleType.D
                End Select
                Dim oRes As rhAFIPTest.OperacionReturnType = Nothing
                Try
                    ' CARGAR LA URL DEL SERVICIO DE PRUEBA (rh4.AFIP.GOV.AR)
                    Dim oSvc As New rhAFIPTest.RemHarinaService
                    ' This uses the same shared test URL field as the other product lines.
                    oSvc.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        oSvc.Proxy = proxydatos()
                    End If
                    ' The remito code, with "" already turned into "0", is sent with the decision,
                    ' and the response is stored at once.
                    oRes = oSvc.autorizarRemito(oAuth, cCodRemito, xrhAutorizarRemito)
                    xrhRespuestaAutorizar = oRes
                    If oRes Is Nothing Then
                        rhAutorizarRemito2 = False
                    Else
                        rhAutorizarRemito2 = True
                        ' The loaders use categories 0 for errors, 2 for format errors and 3 for
                        ' observations, matching the other authorization branch.
                        If Not (oRes.arrayErrores Is Nothing) Then
                            rhCargarErrores(oRes.arrayErrores, 0)
                        End If
                        If Not (oRes.arrayErroresFormato Is Nothing) Then
                            rhCargarErrores2(oRes.arrayErroresFormato, 2)
                        End If
                        If Not (oRes.arrayObservaciones Is Nothing) Then
                            rhCargarErrores(oRes.arrayObservaciones, 3)
                        End If
                    End If
                Catch ex As Exception
                    ' Exceptions become error 66 with a False result, and xrhRespuestaAutorizar
                    ' stays Nothing.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rhAutorizarRemito2 = False
                End Try
                ' The response file is written after the call even when it failed.
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        ' COMENTARLO PARA USARLO EN PRODUCCION
                        Dim mySerializer As XmlSerializer = _
                            New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.OperacionReturnType))
                        Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(objStreamWriter, oRes)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        ' SI LOS VALORES PUEDEN SER SERIALIZADOS DE FORMA NATIVA,
                        ' NO GENERAR EXCEPCIÓN EN ESTE CASO
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' CARGAR EL INICIO DE LA AUTENTICACION CONTRA AFIP
            Dim oAuth As New rhAFIP.AuthRequestType
            Try
                oAuth.cuitRepresentada = cuit
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhAutorizarRemito2 = False
            End Try
            If rhAutorizarRemito2 = True Then
                ' Production repeats the test decision mapping, "A" and "ACP" to A and anything
                ' else to D, into the production field.
                xrhRealAutorizarRemito = New WSAFIPFE.rhAFIP.AutorizacionSimpleType
                Select Case cEstado.ToUpper
                    Case "A", "ACP"
                        xrhRealAutorizarRemito = rhAFIP.AutorizacionSimpleType.A
                    Case Else
                        xrhRealAutorizarRemito = rhAFIP.AutorizacionSimpleType.D
                End Select
                Dim oRes As rhAFIP.OperacionReturnType = Nothing
                Try
                    ' CARGAR LA URL DEL SERVICIO DE PRODUCCION (rh.AFIP.GOV.AR)
                    Dim oSvc As New rhAFIP.RemHarinaService
                    ' This uses the shared production URL field.
                    oSvc.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oSvc.Proxy = proxydatos()
                    End If

                    oRes = oSvc.autorizarRemito(oAuth, cCodRemito, xrhRealAutorizarRemito)
                    xrhRealRespuestaAutorizar = oRes
                    If oRes Is Nothing Then
                        rhAutorizarRemito2 = False
                    Else
                        rhAutorizarRemito2 = True
                        If Not (oRes.arrayErrores Is Nothing) Then
                            ' The Real loaders are used because the production response is a
                            ' separate generated type.
                            rhRealCargarErrores(oRes.arrayErrores, 0)
                        End If
                        If Not (oRes.arrayErroresFormato Is Nothing) Then
                            rhRealCargarErrores2(oRes.arrayErroresFormato, 2)
                        End If
                        If Not (oRes.arrayObservaciones Is Nothing) Then
                            rhRealCargarErrores(oRes.arrayObservaciones, 3)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rhAutorizarRemito2 = False
                End Try
                ' The production response is saved the same way as in test mode, including when
                ' the call failed.
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        ' COMENTARLO PARA USARLO EN PRODUCCION
                        Dim mySerializer As XmlSerializer = _
                            New XmlSerializer(GetType(WSAFIPFE.rhAFIP.OperacionReturnType))
                        Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(objStreamWriter, oRes)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        ' SI LOS VALORES PUEDEN SER SERIALIZADOS DE FORMA NATIVA,
                        ' NO GENERAR EXCEPCIÓN EN ESTE CASO
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
    End Function

End Class
