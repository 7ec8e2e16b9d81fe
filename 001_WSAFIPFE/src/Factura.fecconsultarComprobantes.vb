' Queries an electronic credit-invoice web service, either for a list of comprobantes matching a
' set of filters or for one current account (cuenta corriente) by id, using the test or the
' production proxy classes depending on Modo. Each query first clears the shared error fields and
' the stored response fields. It then fills an AuthRequestType from cuit, fectoken and fecSign,
' converts its string arguments into typed request values and calls the service. The response is
' kept in a class field for later reading, and any format errors it carries are passed to an error
' loader. When ArchivoXMLRecibido names a file, the response is also written there as XML,
' whatever the outcome; the two short wrappers forward to the account query.
Imports System

Partial Public Class Factura


#Region "Fields"


#End Region

    '-- parte nueva

    Public Function fecconsultarComprobantes(ByVal crolcuitrepresentada As String,
                                             ByVal ccuitrepresentada As String,
                                             ByVal ccodigocomprobante As String,
                                             ByVal cestadocomprobante As String,
                                             ByVal ctipofecha As String,
                                             ByVal cdesde As String,
                                             ByVal chasta As String,
                                             ByVal cestado As String,
                                             ByVal ccodigoctacte As String) As Boolean
        ' Clearing the last error text and number first means the caller sees only errors from
        ' this call; every failure path below writes both again before returning False.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' parámetros que se envían al web service
        Dim ifecultimopaginaBool As Boolean
        ' Starts as True and is turned False only by an exception or a Nothing response; it is set
        ' True again once a response arrives.
        fecconsultarComprobantes = True
        ' The error item counter restarts at zero before any errors from this call's response are
        ' loaded.
        ifecErrorItemCantidad = 0
        ' Both stored responses are cleared because each branch fills only its own field; without
        ' this, a response from an earlier call in the other mode would still be readable.
        xfecrespuestaconsultarComprobante = Nothing
        xfecRealrespuestaconsultarComprobante = Nothing
        Dim cuitAnnotado As Int64
        Dim ifecCtacteID As Integer = 0
        ' An empty strCuit is turned into "0" so the Int64 conversion below does not throw on it;
        ' a non-numeric value still throws, and because this conversion sits outside any Try the
        ' exception reaches the caller.
        If strCuit = "" Then
            strCuit = "0"
        End If
        cuitAnnotado = CType(strCuit, Int64)

        ' The page flag starts as True and is cleared only when fecNroPagina is zero, further
        ' down.
        ifecultimopaginaBool = True
        ''''''''''''''''''''''''''
        '
        ' parte común para 2 web services , mismo manejador y necesidades parecidas
        '
        If Modo = modoFiscal.Test Then
            ' The test branch uses the FECTest proxy types and the test URL; the production branch
            ' below repeats it step by step with afipFEC types, so a change here must be repeated
            ' there.
            Dim objAuthTest As New WSAFIPFEC.FECTest.AuthRequestType
            Try
                ' Converting cuit to Int64 is the step that can fail here; a failure records error
                ' number 55 and leaves the function at once, before any service object exists, so
                ' no XML file is written in that case.
                objAuthTest.cuitRepresentada = CType(cuit, Int64)
                objAuthTest.token = fectoken
                objAuthTest.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecconsultarComprobantes = False
                Exit Function
            End Try

            Dim itipodeRolSimpleType As WSAFIPFEC.FECTest.RolSimpleType = Nothing
            Dim objFiltrodeFechas As WSAFIPFEC.FECTest.FiltroFechaType = New WSAFIPFEC.FECTest.FiltroFechaType
            Dim cestadoctacte As WSAFIPFEC.FECTest.EstadoCtaCteSimpleType = Nothing
            ' Each optional filter travels with a Boolean that starts as True, meaning the value
            ' is sent; the parsing below clears a flag when its argument is empty or not
            ' recognised.
            Dim iestadoctacteBool As Boolean = True
            Dim iestadocomprobante As WSAFIPFEC.FECTest.EstadoCmpSimpleType = Nothing
            Dim iestadocomprobanteBool As Boolean = True
            Dim icuitrepresentadaBool As Boolean = True

            Dim icodigoctacteBool As Boolean = True
            ' Unlike the other flags, this one has no initial value, but both branches of the
            ' comprobante-code check assign it.
            Dim icodigocomprobanteBool As Boolean
            Dim ccodigocomprobanteInt As Integer

            Dim ifecctactevalue As Int64

            ' Declared outside the Try so that the XML dump after the Try can still reach it; it
            ' stays Nothing if anything inside the Try throws first.
            Dim obtenerUltimoAutorizadoRta As WSAFIPFEC.FECTest.ConsultarCmpReturnType = Nothing
            Try
                Dim fecService As New WSAFIPFEC.FECTest.FECredService
                fecService.Url = fecDireccionServicioTestURL
                ' A proxy is configured only when ProxyUserName is non-empty; otherwise the
                ' service object keeps its default proxy settings.
                If ProxyUserName = "" Then
                Else
                    fecService.Proxy = proxydatos()
                End If

                ' Matching is case-insensitive because both sides are upper-cased, so "Emisor",
                ' "EMISOR" and "emisor" all select Emisor. Any other text is converted to Integer
                ' and cast to the enum, so text that is not a number, including an empty string,
                ' throws and ends in the Catch with error number 66.
                Select Case crolcuitrepresentada.ToUpper
                    Case "emisor".ToUpper
                        itipodeRolSimpleType = WSAFIPFEC.FECTest.RolSimpleType.Emisor
                    Case "receptor".ToUpper
                        itipodeRolSimpleType = WSAFIPFEC.FECTest.RolSimpleType.Receptor
                    Case Else
                        itipodeRolSimpleType = CType(crolcuitrepresentada, Integer)
                End Select

                ' cuit representada
                Dim icuitrepresentada As Int64
                ' An empty CUIT sends zero with its flag cleared, marking this filter as not
                ' supplied; a non-numeric value throws and ends in the Catch below.
                If ccuitrepresentada = "" Then
                    icuitrepresentadaBool = False
                    icuitrepresentada = 0
                Else
                    icuitrepresentada = CType(ccuitrepresentada, Int64)
                End If

                ' codigo del comprobante
                If ccodigocomprobante = "" Then
                    ' Same pattern for the comprobante code: empty gives zero and a cleared flag;
                    ' anything else goes through an Integer conversion that throws on text or on
                    ' numbers beyond Integer range.
                    ccodigocomprobanteInt = 0
                    icodigocomprobanteBool = False
                Else
                    ccodigocomprobanteInt = CType(ccodigocomprobante, Integer)
                    icodigocomprobanteBool = True
                End If

                ' codigo de la cuenta corriente
                If ccodigoctacte = "" Then
                    ' The account code is converted to Int64, so it accepts longer numbers than
                    ' the comprobante code; its flag starts as True and is cleared only for an
                    ' empty string.
                    ifecctactevalue = 0
                    icodigoctacteBool = False
                Else
                    ifecctactevalue = CType(ccodigoctacte, Int64)
                End If
                ' Unlike the role, an unknown account state does not throw: Case Else fills in
                ' Modificable only as a placeholder and clears iestadoctacteBool. For example,
                ' "pendiente" yields Modificable with the flag False, while "modificable" yields
                ' Modificable with the flag True.
                Select Case cestado.ToUpper
                    Case "aceptada".ToUpper
                        cestadoctacte = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Aceptada
                    Case "canceladatotal".ToUpper
                        cestadoctacte = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.CanceladaTotal
                    Case "InformadaAgDpto".ToUpper
                        cestadoctacte = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.InformadaAgDpto
                    Case "Modificable".ToUpper
                        cestadoctacte = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Modificable
                    Case "rechazada".ToUpper
                        cestadoctacte = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Rechazada
                    Case Else
                        cestadoctacte = WSAFIPFEC.FECTest.EstadoCtaCteSimpleType.Modificable
                        iestadoctacteBool = False
                End Select

                ' Same fallback for the comprobante state: unknown text, including an empty
                ' string, gives PendienteRecepcion with its flag cleared. These states are spelled
                ' "aceptado" and "rechazado", while the account states above use "aceptada" and
                ' "rechazada"; passing the other form clears the flag.
                Select Case cestadocomprobante.ToUpper
                    Case "aceptado".ToUpper
                        iestadocomprobante = WSAFIPFEC.FECTest.EstadoCmpSimpleType.Aceptado
                    Case "InformadaAgDpto".ToUpper
                        iestadocomprobante = WSAFIPFEC.FECTest.EstadoCmpSimpleType.InformadaAgDpto
                    Case "PendienteRecepcion".ToUpper
                        iestadocomprobante = WSAFIPFEC.FECTest.EstadoCmpSimpleType.PendienteRecepcion
                    Case "recepcionado".ToUpper
                        iestadocomprobante = WSAFIPFEC.FECTest.EstadoCmpSimpleType.Recepcionado
                    Case "Rechazado".ToUpper
                        iestadocomprobante = WSAFIPFEC.FECTest.EstadoCmpSimpleType.Rechazado
                    Case Else
                        iestadocomprobante = WSAFIPFEC.FECTest.EstadoCmpSimpleType.PendienteRecepcion
                        iestadocomprobanteBool = False
                End Select


                ' "aceptada" and "acep" both select the Acep date type.
                Select Case ctipofecha.ToUpper
                    Case "aceptada".ToUpper, "acep".ToUpper
                        objFiltrodeFechas.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Acep
                    Case "emision".ToUpper
                        objFiltrodeFechas.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.Emision
                    Case "InfoAgDptoCltv".ToUpper
                        objFiltrodeFechas.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.InfoAgDptoCltv
                    Case "PuestaDispo".ToUpper
                        objFiltrodeFechas.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.PuestaDispo
                    Case "VenAcep".ToUpper
                        objFiltrodeFechas.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.VenAcep
                    Case "VenPago".ToUpper
                        objFiltrodeFechas.tipo = WSAFIPFEC.FECTest.TipoFechaSimpleType.VenPago
                    Case Else
                        ' The date type has no flag, so it cannot be left out: unrecognised text
                        ' must be numeric to be cast to the enum, and an empty or non-numeric
                        ' value throws into the Catch with error 66.
                        objFiltrodeFechas.tipo = CInt(ctipofecha)
                End Select
                ' Both limits must be exactly eight digits, year then month then day, such as
                ' "yyyyMMdd" describes; an empty string, separators or any other layout raise
                ' FormatException and end in the Catch with error 66.
                objFiltrodeFechas.desde = Date.ParseExact(cdesde, "yyyyMMdd", Nothing)
                objFiltrodeFechas.hasta = Date.ParseExact(chasta, "yyyyMMdd", Nothing)

                '19/06/10
                If fecNroPagina = 0 Then
                    ' A page number of zero is still passed to the service, but with its flag
                    ' False; any other fecNroPagina is sent with the flag True.
                    ifecultimopaginaBool = False
                End If

                ' The arguments follow the proxy's signature, with each optional value directly
                ' followed by its flag; the date filter has no flag and sits between the
                ' comprobante state and the account code.
                obtenerUltimoAutorizadoRta = fecService.consultarComprobantes(objAuthTest,
                                                                           itipodeRolSimpleType,
                                                                           icuitrepresentada,
                                                                           icuitrepresentadaBool,
                                                                           ccodigocomprobanteInt,
                                                                           icodigocomprobanteBool,
                                                                           iestadocomprobante,
                                                                           iestadocomprobanteBool,
                                                                           objFiltrodeFechas,
                                                                           ifecctactevalue,
                                                                           icodigoctacteBool,
                                                                           cestadoctacte,
                                                                           iestadoctacteBool,
                                                                           fecNroPagina,
                                                                           ifecultimopaginaBool)

                ' guardar valor de retorno para devolverlo despues
                xfecrespuestaconsultarComprobante = obtenerUltimoAutorizadoRta
                ' A Nothing response counts as failure but leaves the error text and number empty;
                ' Exit Try skips the error loading and goes straight to the optional XML dump.
                If obtenerUltimoAutorizadoRta Is Nothing Then
                    fecconsultarComprobantes = False
                    Exit Try
                Else
                    fecconsultarComprobantes = True
                End If

                ' The service can report format errors inside a non-Nothing response. These are
                ' handed to fecCargarErrores2, and the function still returns True, so the return
                ' value does not reflect them.
                If Not obtenerUltimoAutorizadoRta.arrayErroresFormato Is Nothing Then
                    fecCargarErrores2(obtenerUltimoAutorizadoRta.arrayErroresFormato, 0)
                End If

            Catch ex As Exception
                ' Any exception from the conversions, the date parsing, the service call or the
                ' error loader ends here with error number 66 and the exception message.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                fecconsultarComprobantes = False
            End Try

            ' The dump runs after the Try whether or not the call succeeded and serialises
            ' whatever the response variable holds. The StreamWriter replaces an existing file,
            ' and a serialisation or file error is kept only in strArchivoXMLError, leaving the
            ' return value unchanged.
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarCmpReturnType))
                    Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                    x.Serialize(writer, obtenerUltimoAutorizadoRta)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If

        Else
            ' para Producción

            Dim objAuthProd As New WSAFIPFE.afipFEC.AuthRequestType
            ' The production branch differs from the test branch only in its proxy types, the URL
            ' fecDireccionServicioURL, the response field xfecRealrespuestaconsultarComprobante
            ' and the error loader fecRealCargarErrores2; failing to fill the auth request again
            ' gives error 55 and an immediate exit.
            Try
                objAuthProd.cuitRepresentada = CType(cuit, Int64)
                objAuthProd.token = fectoken
                objAuthProd.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecconsultarComprobantes = False
                Exit Function
            End Try

            Dim itipodeRolSimpleType As afipFEC.RolSimpleType = Nothing
            Dim objFiltrodeFechas As New afipFEC.FiltroFechaType
            Dim cestadoctacte As afipFEC.EstadoCtaCteSimpleType = Nothing
            Dim iestadoctacteBool As Boolean = True
            Dim iestadocomprobante As afipFEC.EstadoCmpSimpleType = Nothing
            Dim iestadocomprobanteBool As Boolean = True
            Dim icuitrepresentadaBool As Boolean = True
            Dim icodigoctacteBool As Boolean = True
            Dim icodigocomprobanteBool As Boolean
            Dim ccodigocomprobanteInt As Integer

            Dim ifecctactevalue As Int64

            Dim obtenerUltimoAutorizadoRta As afipFEC.ConsultarCmpReturnType = Nothing
            Try
                Dim fecService As New afipFEC.FECredService
                fecService.Url = fecDireccionServicioURL
                If ProxyUserName = "" Then
                Else
                    fecService.Proxy = proxydatos()
                End If

                ' The role is matched case-insensitively in the same way; non-numeric text outside
                ' the two names throws into the Catch with error 66.
                Select Case crolcuitrepresentada.ToUpper
                    Case "emisor".ToUpper
                        itipodeRolSimpleType = afipFEC.RolSimpleType.Emisor
                    Case "receptor".ToUpper
                        itipodeRolSimpleType = afipFEC.RolSimpleType.Receptor
                    Case Else
                        itipodeRolSimpleType = CType(crolcuitrepresentada, Integer)
                End Select

                ' cuit representada
                Dim icuitrepresentada As Int64
                ' Same handling for empty CUIT, comprobante code and account code as in the test
                ' branch: empty means zero with a cleared flag.
                If ccuitrepresentada = "" Then
                    icuitrepresentadaBool = False
                    icuitrepresentada = 0
                Else
                    icuitrepresentada = CType(ccuitrepresentada, Int64)
                End If

                ' codigo del comprobante
                If ccodigocomprobante = "" Then
                    ccodigocomprobanteInt = 0
                    icodigocomprobanteBool = False
                Else
                    ccodigocomprobanteInt = CType(ccodigocomprobante, Integer)
                    icodigocomprobanteBool = True
                End If

                ' codigo de la cuenta corriente
                If ccodigoctacte = "" Then
                    ifecctactevalue = 0
                    icodigoctacteBool = False
                Else
                    ifecctactevalue = CType(ccodigoctacte, Int64)
                End If
                ' An unknown account state falls back to Modificable with its flag cleared,
                ' exactly as in the test branch.
                Select Case cestado.ToUpper
                    Case "aceptada".ToUpper
                        cestadoctacte = afipFEC.EstadoCtaCteSimpleType.Aceptada
                    Case "canceladatotal".ToUpper
                        cestadoctacte = afipFEC.EstadoCtaCteSimpleType.CanceladaTotal
                    Case "InformadaAgDpto".ToUpper
                        cestadoctacte = afipFEC.EstadoCtaCteSimpleType.InformadaAgDpto
                    Case "Modificable".ToUpper
                        cestadoctacte = afipFEC.EstadoCtaCteSimpleType.Modificable
                    Case "rechazada".ToUpper
                        cestadoctacte = afipFEC.EstadoCtaCteSimpleType.Rechazada
                    Case Else
                        cestadoctacte = afipFEC.EstadoCtaCteSimpleType.Modificable
                        iestadoctacteBool = False
                End Select

                ' An unknown comprobante state falls back to PendienteRecepcion with its flag
                ' cleared.
                Select Case cestadocomprobante.ToUpper
                    Case "aceptado".ToUpper
                        iestadocomprobante = afipFEC.EstadoCmpSimpleType.Aceptado
                    Case "InformadaAgDpto".ToUpper
                        iestadocomprobante = afipFEC.EstadoCmpSimpleType.InformadaAgDpto
                    Case "PendienteRecepcion".ToUpper
                        iestadocomprobante = afipFEC.EstadoCmpSimpleType.PendienteRecepcion
                    Case "recepcionado".ToUpper
                        iestadocomprobante = afipFEC.EstadoCmpSimpleType.Recepcionado
                    Case "Rechazado".ToUpper
                        iestadocomprobante = afipFEC.EstadoCmpSimpleType.Rechazado
                    Case Else
                        iestadocomprobante = afipFEC.EstadoCmpSimpleType.PendienteRecepcion
                        iestadocomprobanteBool = False
                End Select

                ' The date type again has no flag: unknown text must be numeric or the Catch
                ' records error 66.
                Select Case ctipofecha.ToUpper
                    Case "aceptada".ToUpper, "acep".ToUpper
                        objFiltrodeFechas.tipo = afipFEC.TipoFechaSimpleType.Acep
                    Case "emision".ToUpper
                        objFiltrodeFechas.tipo = afipFEC.TipoFechaSimpleType.Emision
                    Case "InfoAgDptoCltv".ToUpper
                        objFiltrodeFechas.tipo = afipFEC.TipoFechaSimpleType.InfoAgDptoCltv
                    Case "PuestaDispo".ToUpper
                        objFiltrodeFechas.tipo = afipFEC.TipoFechaSimpleType.PuestaDispo
                    Case "VenAcep".ToUpper
                        objFiltrodeFechas.tipo = afipFEC.TipoFechaSimpleType.VenAcep
                    Case "VenPago".ToUpper
                        objFiltrodeFechas.tipo = afipFEC.TipoFechaSimpleType.VenPago
                    Case Else
                        objFiltrodeFechas.tipo = CInt(ctipofecha)
                End Select
                objFiltrodeFechas.desde = Date.ParseExact(cdesde, "yyyyMMdd", Nothing)
                objFiltrodeFechas.hasta = Date.ParseExact(chasta, "yyyyMMdd", Nothing)

                ' 19/06/10
                If fecNroPagina = 0 Then
                    ' Page zero clears the page flag here too.
                    ifecultimopaginaBool = False
                End If

                obtenerUltimoAutorizadoRta = fecService.consultarComprobantes(objAuthProd,
                                                                           itipodeRolSimpleType,
                                                                           icuitrepresentada,
                                                                           icuitrepresentadaBool,
                                                                           ccodigocomprobanteInt,
                                                                           icodigocomprobanteBool,
                                                                           iestadocomprobante,
                                                                           iestadocomprobanteBool,
                                                                           objFiltrodeFechas,
                                                                           ifecctactevalue,
                                                                           icodigoctacteBool,
                                                                           cestadoctacte,
                                                                           iestadoctacteBool,
                                                                           fecNroPagina,
                                                                           ifecultimopaginaBool)

                ' Production responses are stored in a field separate from test ones, so a caller
                ' must read the field that matches Modo.
                xfecRealrespuestaconsultarComprobante = obtenerUltimoAutorizadoRta
                If obtenerUltimoAutorizadoRta Is Nothing Then
                    fecconsultarComprobantes = False
                    Exit Try
                Else
                    fecconsultarComprobantes = True
                End If

                If Not obtenerUltimoAutorizadoRta.arrayErroresFormato Is Nothing Then
                    ' Production format errors go to fecRealCargarErrores2 instead of the test
                    ' loader; the return value stays True.
                    fecRealCargarErrores2(obtenerUltimoAutorizadoRta.arrayErroresFormato, 0)
                End If

            Catch ex As Exception
                ' Any exception in the production call records error number 66, matching the test
                ' branch.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                fecconsultarComprobantes = False

            End Try

            ' Same XML dump as the test branch, serialised with the production response type.
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim x As New System.Xml.Serialization.XmlSerializer(GetType(afipFEC.ConsultarCmpReturnType))
                    Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                    x.Serialize(writer, obtenerUltimoAutorizadoRta)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If
        End If


    End Function

    ' dejada para compatibilidad tras error
    Public Function fecconsultactacte(ByVal cid As String) As Boolean
        ' Returns exactly what fecconsultarCtasCte returns and shares all of its effects on the
        ' error and response fields.
        fecconsultactacte = fecconsultarCtasCte(cid)
    End Function
    ' dejada para compatibilidad tras error
    Public Function fecconsultarctacte(ByVal cid As String) As Boolean
        ' Another forwarding name with the same result and effects as fecconsultarCtasCte.
        fecconsultarctacte = fecconsultarCtasCte(cid)
    End Function

    ''' <summary>
    ''' Looks up one current account by the numeric id in cid. It resets state, builds the auth
    ''' request, calls consultarCtaCte, stores the response, loads format errors and optionally
    ''' dumps the XML, in the same order as the comprobante query.
    ''' </summary>
    Public Function fecconsultarCtasCte(ByVal cid As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim cuitAnnotado As Int64
        Dim ifecCtacteID As Integer = 0
        fecconsultarCtasCte = True

        ifecErrorItemCantidad = 0
        ' Both stored account responses are cleared so that only the branch taken by this call
        ' leaves a value behind.
        xfecrespuestaconsultarCtasCte = Nothing
        xfecRealrespuestaconsultarCtasCte = Nothing

        ' An empty strCuit becomes "0" before the Int64 conversion; non-numeric text throws to the
        ' caller because this step is outside any Try.
        If strCuit = "" Then
            strCuit = "0"
        End If
        cuitAnnotado = CType(strCuit, Int64)


        If Modo = modoFiscal.Test Then
            ' parte perteneciente a test

            Dim objAuthTest As New WSAFIPFEC.FECTest.AuthRequestType
            Try
                ' A failure while filling the test auth request gives error 55 and returns False
                ' before any service call or XML dump.
                objAuthTest.cuitRepresentada = CType(cuit, Int64)
                objAuthTest.token = fectoken
                objAuthTest.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecconsultarCtasCte = False
                Exit Function
            End Try
            ' del mensaje ctacte
            Dim cid1 As New WSAFIPFEC.FECTest.IdCtaCteType
            ' Kept outside the Try so the dump below can serialise it even when the call failed
            ' and it is still Nothing.
            Dim respuestaconsultar As WSAFIPFEC.FECTest.ConsultarCtaCteReturnType = Nothing
            Try
                Dim servicio As New WSAFIPFEC.FECTest.FECredService
                servicio.Url = fecDireccionServicioTestURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If

                ' cid is converted inside the Try, so an empty or non-numeric id ends in the Catch
                ' with error 66 instead of reaching the caller; the converted id is carried by the
                ' Item property of IdCtaCteType.
                cid1.Item = CType(cid, Int64)
                respuestaconsultar = servicio.consultarCtaCte(objAuthTest, cid1)

                ' guardar valor de retorno para devolverlo despues
                xfecrespuestaconsultarCtasCte = respuestaconsultar
                ' A Nothing response returns False with no error text and skips the error loading.
                If respuestaconsultar Is Nothing Then
                    fecconsultarCtasCte = False
                    Exit Try
                Else
                    fecconsultarCtasCte = True
                End If

                If Not respuestaconsultar.arrayErroresFormato Is Nothing Then
                    ' Format errors in a returned response are loaded, but the function still
                    ' returns True.
                    fecCargarErrores2(respuestaconsultar.arrayErroresFormato, 0)
                End If
            Catch ex As Exception
                ' Any exception from the conversion, the call or the error loader is recorded as
                ' error number 66.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                fecconsultarCtasCte = False
            End Try
            ' The test response is written as XML whenever a file name is set, whatever the
            ' outcome of the call; a write failure is stored only in strArchivoXMLError.
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarCtaCteReturnType))
                    Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                    x.Serialize(writer, respuestaconsultar)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If
        Else
            ' parte perteneciente al servidor de producción 

            Dim objAuthProd As New WSAFIPFE.afipFEC.AuthRequestType
            Try
                ' A failure while filling the production auth request gives error 55 and an
                ' immediate exit.
                objAuthProd.cuitRepresentada = CType(cuit, Int64)
                objAuthProd.token = fectoken
                objAuthProd.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecconsultarCtasCte = False
                Exit Function
            End Try
            ' del mensaje ctacte
            Dim cid1 As New WSAFIPFE.afipFEC.IdCtaCteType
            Dim respuestaconsultar As WSAFIPFE.afipFEC.ConsultarCtaCteReturnType = Nothing
            Try
                Dim servicio As New WSAFIPFE.afipFEC.FECredService
                servicio.Url = fecDireccionServicioURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If


                ' The production id conversion follows the same rules: an empty or non-numeric cid
                ' throws into the Catch with error 66.
                cid1.Item = CType(cid, Int64)

                respuestaconsultar = servicio.consultarCtaCte(objAuthProd, cid1)

                ' guardar valor de retorno para devolverlo despues
                xfecRealrespuestaconsultarCtasCte = respuestaconsultar
                ' The production response was stored in xfecRealrespuestaconsultarCtasCte above;
                ' Nothing returns False and skips the error loading.
                If respuestaconsultar Is Nothing Then
                    fecconsultarCtasCte = False
                    Exit Try
                Else
                    fecconsultarCtasCte = True
                End If

                If Not respuestaconsultar.arrayErroresFormato Is Nothing Then
                    ' Production format errors are handed to fecRealCargarErrores2; the return
                    ' value stays True.
                    fecRealCargarErrores2(respuestaconsultar.arrayErroresFormato, 0)
                End If

            Catch ex As Exception
                ' Exceptions in the production account query are recorded as error number 66, as
                ' in the test branch.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                fecconsultarCtasCte = False
            End Try
            ' The production account response is written as XML under the same rules as the test
            ' branch, with the file replaced on each call.
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarCtaCteReturnType))
                    Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                    x.Serialize(writer, respuestaconsultar)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If
        End If


    End Function



End Class
