' Queries reference tables from a CTService SOAP client: IVA conditions, item codes, country
' CUITs, payment forms and currencies. Every public method follows the same path. It clears the
' shared error fields, then uses Modo to choose the turismoTest or turismo client types. It builds
' an AuthRequestType from cuit, ttoken and tSign, calls the service, and keeps the response in a
' field for the chosen mode. Any returned errors go to tCargarErrores or tCargarErroresReal, and
' the response can be written to ArchivoXMLRecibido. The token, sign and cuit must hold usable
' values before any method is called. Callers read results from the fields, not from the Boolean
' return.
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.Xml

Imports System.Data.SqlClient

Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.Security.AccessControl
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Xml


Imports MySql.Data.MySqlClient
Imports System.ServiceModel

Imports WSAFIPFE.wsfe1
Imports WSAFIPFE.fix

Partial Public Class Factura



    ''' <summary>
    ''' Returns True when the service answers with a non-null response, even if that response
    ''' carries an error array. It returns False when the auth request cannot be built (code 55),
    ''' when the call throws (code 66), or when the response is Nothing. In that last case the error
    ''' code stays 0 and the message stays empty.
    ''' </summary>
    Public Function tConsultarCondicionesIVA() As Boolean

        Dim intCodigoItem As Integer


        ' Clears the error state first, so a message or code left by an earlier call on this
        ' instance does not appear to belong to this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        tConsultarCondicionesIVA = True

        ' Zeroes the error counter before any errors from this response are loaded below.
        TErrorItemCantidad = 0
        ' Both response fields are cleared, so the field for the other mode stays Nothing after
        ' the call. A caller must read the field that matches Modo.
        xtRespuestaConsultarCondicionesIVA = Nothing
        xtRealRespuestaConsultarCondicionesIVA = Nothing
        intCodigoItem = 0


        ' The test and production clients come from separate generated namespaces with
        ' incompatible types, so the whole sequence is written once per mode. Test mode uses
        ' tDireccionServicioTestURL, fills the non-"Real" field and loads errors with
        ' tCargarErrores.
        If Modo = modoFiscal.Test Then

            Dim tAuth As New WSAFIPFE.turismoTest.AuthRequestType
            Try
                ' CLng throws when cuit is not numeric, for example when it holds dashes; that
                ' case gets error 55 and the service is never called. The value is a Long because
                ' an eleven-digit number such as 20123456789 is larger than the Integer maximum of
                ' 2147483647.
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarCondicionesIVA = False
            End Try

            ' Skips the network call when building the auth request failed, so the method returns
            ' False with code 55.
            If tConsultarCondicionesIVA Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarCondicionesIVAReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismoTest.CTService

                    ' Overrides the URL built into the generated client, which lets the endpoint
                    ' be configured on the instance.
                    tServicio.Url = Me.tDireccionServicioTestURL

                    ' A proxy from proxydatos is set only when ProxyUserName is not empty;
                    ' otherwise the client keeps its default proxy behaviour.
                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If

                    ' Transport failures, SOAP faults and timeouts raised here go to the Catch
                    ' below and become error 66.
                    xtRespuesta = tServicio.consultarCondicionesIVA(tAuth)
                    xtRespuestaConsultarCondicionesIVA = xtRespuesta
                    ' A missing response counts as a failure but sets no error number or message,
                    ' so callers must check the return value as well as iUltimoNumeroError.
                    If xtRespuesta Is Nothing Then
                        tConsultarCondicionesIVA = False
                    Else
                        tConsultarCondicionesIVA = True
                        ' Service-side errors do not change the True result; they are passed on to
                        ' tCargarErrores starting at index 0, and the caller has to inspect them
                        ' separately.
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            Call tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarCondicionesIVA = False
                End Try
                ' The response is saved after the call whether or not the call succeeded, so when
                ' the call threw, the serializer receives Nothing. StreamWriter overwrites any
                ' existing file at that path, and a write failure only sets strArchivoXMLError
                ' without changing the return value.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarCondicionesIVAReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            ' The production branch mirrors the test branch step for step but uses the turismo
            ' types and tDireccionServicioURL.
            Dim tAuth As New WSAFIPFE.turismo.AuthRequestType
            Try
                ' Same conversion rule as in test mode: a non-numeric cuit gives error 55 and
                ' skips the call.
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarCondicionesIVA = False
            End Try

            If tConsultarCondicionesIVA Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarCondicionesIVAReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismo.CTService

                    ' The production endpoint comes from tDireccionServicioURL rather than the
                    ' test address.
                    tServicio.Url = Me.tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If


                    xtRespuesta = tServicio.consultarCondicionesIVA(tAuth)
                    ' In production the response goes to the "Real" field, leaving the test field
                    ' as Nothing from the reset above.
                    xtRealRespuestaConsultarCondicionesIVA = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarCondicionesIVA = False
                    Else
                        tConsultarCondicionesIVA = True
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            ' Production errors are loaded with tCargarErroresReal, which takes
                            ' the production error array type.
                            Call tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarCondicionesIVA = False
                End Try
                ' Same optional dump as in test mode, typed for the production response class so
                ' the XML matches what production returned.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarCondicionesIVAReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

    End Function


    ''' <summary>
    ''' Fetches item codes with the same sequence as tConsultarCondicionesIVA. True means only that
    ''' a response arrived; the codes and any service errors are read from the stored response and
    ''' the loaded errors.
    ''' </summary>
    Public Function tConsultarCodigosItemTurismo() As Boolean

        Dim intCodigoItem As Integer


        ' Resets the message, error number and return value so this call's outcome stands on its
        ' own.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        tConsultarCodigosItemTurismo = True

        TErrorItemCantidad = 0
        ' Clearing both fields keeps a stale list from an earlier call from being mistaken for
        ' this one's.
        xtRespuestaConsultarCodigosItemTurismo = Nothing
        xtRealRespuestaConsultarCodigosItemTurismo = Nothing
        intCodigoItem = 0


        If Modo = modoFiscal.Test Then

            Dim tAuth As New WSAFIPFE.turismoTest.AuthRequestType
            Try
                ' Conversion errors on cuit mark error 55 and stop the method before any request
                ' is sent.
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarCodigosItemTurismo = False
            End Try

            If tConsultarCodigosItemTurismo Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarCodigosItemTurismoReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismoTest.CTService

                    tServicio.Url = Me.tDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If

                    ' Network or SOAP failures thrown by this call become error 66 in the Catch.
                    xtRespuesta = tServicio.consultarCodigosItemTurismo(tAuth)
                    xtRespuestaConsultarCodigosItemTurismo = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarCodigosItemTurismo = False
                    Else
                        tConsultarCodigosItemTurismo = True
                        ' Errors returned by the service leave the result True; they are only
                        ' loaded for the caller to inspect.
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            Call tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarCodigosItemTurismo = False
                End Try
                ' Serializes the test response type; when the call failed, xtRespuesta is still
                ' Nothing at this point.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarCodigosItemTurismoReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            Dim tAuth As New WSAFIPFE.turismo.AuthRequestType
            Try
                ' Production mode applies the same cuit-to-Long conversion and the same error code
                ' 55 on failure.
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarCodigosItemTurismo = False
            End Try

            If tConsultarCodigosItemTurismo Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarCodigosItemTurismoReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismo.CTService

                    tServicio.Url = Me.tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If


                    xtRespuesta = tServicio.consultarCodigosItemTurismo(tAuth)
                    ' The production response lands in the "Real" field, so callers in production
                    ' mode must read that field.
                    xtRealRespuestaConsultarCodigosItemTurismo = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarCodigosItemTurismo = False
                    Else
                        tConsultarCodigosItemTurismo = True
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            ' tCargarErroresReal handles the production error array, starting at
                            ' index 0.
                            Call tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarCodigosItemTurismo = False
                End Try
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer type must match the production response class, or
                        ' Serialize throws and the message ends up in strArchivoXMLError.
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarCodigosItemTurismoReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

    End Function


    ''' <summary>
    ''' Fetches the country CUIT list with the same pattern as the other queries. The service
    ''' operation it calls is consultarCUITsPaises, while the method and fields use the name
    ''' ConsultarCuitPaises.
    ''' </summary>
    Public Function tConsultarCuitPaises() As Boolean

        Dim intCodigoItem As Integer


        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        tConsultarCuitPaises = True

        ' Error counter and both response fields are reset before the mode is checked, as in the
        ' other queries.
        TErrorItemCantidad = 0
        xtRespuestaConsultarCuitPaises = Nothing
        xtRealRespuestaConsultarCuitPaises = Nothing
        intCodigoItem = 0


        If Modo = modoFiscal.Test Then

            Dim tAuth As New WSAFIPFE.turismoTest.AuthRequestType
            Try
                ' A cuit that cannot be converted to Long stops the method here with error 55.
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarCuitPaises = False
            End Try

            If tConsultarCuitPaises Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarCuitPaisesReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismoTest.CTService

                    tServicio.Url = Me.tDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If

                    ' The operation name on the client differs from this method's name; keep that
                    ' in mind when matching calls to the service contract.
                    xtRespuesta = tServicio.consultarCUITsPaises(tAuth)
                    xtRespuestaConsultarCuitPaises = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarCuitPaises = False
                    Else
                        tConsultarCuitPaises = True
                        ' Service errors are loaded with tCargarErrores in test mode; the method
                        ' still returns True.
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            Call tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarCuitPaises = False
                End Try
                ' The file is written even after a failed call, and it overwrites the same
                ' ArchivoXMLRecibido used by every other query.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarCuitPaisesReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            Dim tAuth As New WSAFIPFE.turismo.AuthRequestType
            Try
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarCuitPaises = False
            End Try

            If tConsultarCuitPaises Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarCuitPaisesReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismo.CTService

                    tServicio.Url = Me.tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If


                    ' Production call to the same operation; exceptions here set error 66 and a
                    ' False result.
                    xtRespuesta = tServicio.consultarCUITsPaises(tAuth)
                    ' Stored in the "Real" field, which is the only response field that can be
                    ' non-null in production mode.
                    xtRealRespuestaConsultarCuitPaises = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarCuitPaises = False
                    Else
                        tConsultarCuitPaises = True
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            Call tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarCuitPaises = False
                End Try
                ' A failure writing the file sets strArchivoXMLError but leaves the method's
                ' result unchanged.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarCuitPaisesReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

    End Function


    ''' <summary>
    ''' Fetches payment forms following the same sequence as tConsultarCondicionesIVA, with the same
    ''' error codes 55 and 66 and the same split of response fields by mode.
    ''' </summary>
    Public Function tConsultarFormasPago() As Boolean

        Dim intCodigoItem As Integer


        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        tConsultarFormasPago = True

        ' Each call starts with a cleared error counter and cleared response fields.
        TErrorItemCantidad = 0
        xtRespuestaConsultarFormasPago = Nothing
        xtRealRespuestaConsultarFormasPago = Nothing
        intCodigoItem = 0


        If Modo = modoFiscal.Test Then

            Dim tAuth As New WSAFIPFE.turismoTest.AuthRequestType
            Try
                ' A non-numeric cuit gives error 55 and the service call is skipped.
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarFormasPago = False
            End Try

            If tConsultarFormasPago Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarFormasPagoReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismoTest.CTService

                    tServicio.Url = Me.tDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If

                    ' Any exception from the test client is caught below and recorded as error 66.
                    xtRespuesta = tServicio.consultarFormasPago(tAuth)
                    xtRespuestaConsultarFormasPago = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarFormasPago = False
                    Else
                        tConsultarFormasPago = True
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            ' Errors in the response are loaded starting at index 0 and do not
                            ' turn the result to False.
                            Call tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarFormasPago = False
                End Try
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' Serializes the test payment-forms response; a bad path or access denial
                        ' ends up in strArchivoXMLError.
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarFormasPagoReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            Dim tAuth As New WSAFIPFE.turismo.AuthRequestType
            Try
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarFormasPago = False
            End Try

            If tConsultarFormasPago Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarFormasPagoReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismo.CTService

                    tServicio.Url = Me.tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If


                    ' Production request for payment forms; a null response returns False with no
                    ' error code set.
                    xtRespuesta = tServicio.consultarFormasPago(tAuth)
                    xtRealRespuestaConsultarFormasPago = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarFormasPago = False
                    Else
                        tConsultarFormasPago = True
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            ' Production error arrays go through tCargarErroresReal.
                            Call tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarFormasPago = False
                End Try
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarFormasPagoReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

    End Function


    ''' <summary>
    ''' Fetches currencies with the same sequence as the other queries. A True result means a
    ''' response arrived, and the currency data is read from the stored response field for the
    ''' current Modo.
    ''' </summary>
    Public Function tConsultarMonedas() As Boolean

        Dim intCodigoItem As Integer


        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        tConsultarMonedas = True

        ' Clears the error counter and both currency response fields before the mode is chosen.
        TErrorItemCantidad = 0
        xtRespuestaConsultarMonedas = Nothing
        xtRealRespuestaConsultarMonedas = Nothing
        intCodigoItem = 0


        If Modo = modoFiscal.Test Then

            Dim tAuth As New WSAFIPFE.turismoTest.AuthRequestType
            Try
                ' Error 55 marks a cuit that cannot be converted to Long; the service is then not
                ' contacted.
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarMonedas = False
            End Try

            If tConsultarMonedas Then
                Dim xtRespuesta As WSAFIPFE.turismoTest.ConsultarMonedasReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismoTest.CTService

                    tServicio.Url = Me.tDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If

                    ' Transport or SOAP failures from the test client are recorded as error 66.
                    xtRespuesta = tServicio.consultarMonedas(tAuth)
                    xtRespuestaConsultarMonedas = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarMonedas = False
                    Else
                        tConsultarMonedas = True
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            ' Service-reported errors are loaded but leave the method returning
                            ' True.
                            Call tCargarErrores(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarMonedas = False
                End Try
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' Writes the test currency response to ArchivoXMLRecibido, replacing
                        ' whatever the previous query wrote there.
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarMonedasReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            Dim tAuth As New WSAFIPFE.turismo.AuthRequestType
            Try
                tAuth.cuitRepresentada = CLng(Me.cuit)
                tAuth.token = Me.ttoken
                tAuth.sign = Me.tSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                tConsultarMonedas = False
            End Try

            If tConsultarMonedas Then
                Dim xtRespuesta As WSAFIPFE.turismo.ConsultarMonedasReturnType = Nothing
                Try

                    Dim tServicio As New WSAFIPFE.turismo.CTService

                    tServicio.Url = Me.tDireccionServicioURL


                    If ProxyUserName = "" Then
                    Else
                        tServicio.Proxy = proxydatos()
                    End If


                    ' Production currency request; the result is stored in the "Real" field on the
                    ' next line.
                    xtRespuesta = tServicio.consultarMonedas(tAuth)
                    xtRealRespuestaConsultarMonedas = xtRespuesta
                    If xtRespuesta Is Nothing Then
                        tConsultarMonedas = False
                    Else
                        tConsultarMonedas = True
                        If xtRespuesta.arrayErrores IsNot Nothing Then
                            ' tCargarErroresReal receives the production error array starting at
                            ' index 0.
                            Call tCargarErroresReal(xtRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    tConsultarMonedas = False
                End Try
                ' Saves the production response when a file path is set; write errors go only to
                ' strArchivoXMLError.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x1 As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarMonedasReturnType))
                        Using sw1 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                            x1.Serialize(sw1, xtRespuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

    End Function


End Class
