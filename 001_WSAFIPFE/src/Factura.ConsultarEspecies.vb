' Checks that the grain-transport web services answer and reads the lists of species and provinces
' from them, keeping every result in fields of the shared Factura class rather than in return
' values. Each method picks a test or production client from Modo, sets the URL from a field, and
' adds a proxy when ProxyUserName is not empty. The dummy checks fill three server-status strings
' and can copy the raw reply to the file named by ArchivoXMLRecibido. The query methods build an
' auth block from cuit, gtoken and gsign, call the service and copy codes and descriptions into
' agEspecie or agProvincia. Failures are reported through strUltimoMensajeError and
' iUltimoNumeroError, and the Boolean result is True on success.
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports WSAFIPFEC
Imports System.Web.Services
Imports System.ServiceModel

Partial Public Class Factura

    ' for connection test (Dummy)

    ' para los servicios
    ' These are infrastructure functions
    ' Method for connection dummy test
    Friend Function g4Dummy() As Boolean
        ' Calls dummy on the version 4 client and stores its dbserver, authserver and appserver
        ' values, returning False with error code 6 if building the client, calling it or reading
        ' the reply throws. The three result fields are cleared first, so after a failure they
        ' hold empty strings and never values left over from an earlier call.
        Dim respuesta As Boolean = True
        Dim g4DummyRespuestaTest As WSAFIPFEC.G4Test.dummyResponseType = Nothing
        Dim g4DummyRespuesta As WSAFIPFE.g4AFIP.dummyResponseType = Nothing
        Dim g4DummyRespuestaBinding As WSAFIPFE.g4AFIP.CTGService_v40 = Nothing
        Dim g4DummyRespuestaBindingTest As WSAFIPFEC.G4Test.CTGService_v40 = Nothing
        strgRespuestaDummyDbServer = ""
        strgRespuestaDummyAuthServer = ""
        strgRespuestaDummyAppServer = ""
        ' Test mode uses the WSAFIPFEC.G4Test client and g4DireccionServicioTestURL, and any other
        ' Modo value goes to the WSAFIPFE.g4AFIP client and g4DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            If respuesta Then
                Try
                    g4DummyRespuestaBindingTest = New WSAFIPFEC.G4Test.CTGService_v40
                    If ProxyUserName = "" Then
                    Else
                        ' The test client is cast to HttpWebClientProtocol to reach its Proxy
                        ' property, and no proxy is set at all when ProxyUserName is empty.
                        CType(g4DummyRespuestaBindingTest, System.Web.Services.Protocols.HttpWebClientProtocol).Proxy = proxydatos()
                    End If
                    g4DummyRespuestaBindingTest.Url = g4DireccionServicioTestURL
                    g4DummyRespuestaTest = g4DummyRespuestaBindingTest.dummy()
                    ' guarda el xml recibido
                    If ArchivoXMLRecibido <> "" Then
                        ' This inner Try only guards the copy of the reply to disk, so a write
                        ' failure is kept in strArchivoXMLError and the check still counts as a
                        ' success.
                        Try
                            Dim xmlserializer As New XmlSerializer(GetType(WSAFIPFEC.G4Test.dummyResponseType))
                            ' StreamWriter with only a path overwrites an existing file, so the
                            ' file holds just the latest reply.
                            Dim writer1 As New StreamWriter(ArchivoXMLRecibido)
                            xmlserializer.Serialize(writer1, g4DummyRespuestaTest)
                            writer1.Close()
                        Catch e4 As Exception
                            strArchivoXMLError = e4.Message
                        End Try
                    End If
                    ' fin guardar xml recibido
                    ' obtiene los datos de retorno
                    strgRespuestaDummyDbServer = g4DummyRespuestaTest.response.dbserver
                    ' If dummy returned Nothing or a reply without a response element, these reads
                    ' throw and the outer Catch reports code 6.
                    strgRespuestaDummyAuthServer = g4DummyRespuestaTest.response.authserver
                    strgRespuestaDummyAppServer = g4DummyRespuestaTest.response.appserver

                Catch e1 As Exception
                    ' Code 6 is used for any failure while calling a service or reading its reply.
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    Return False
                End Try

            End If
        Else                                      ' modo = produccion
            If respuesta Then
                Try
                    g4DummyRespuestaBinding = New WSAFIPFE.g4AFIP.CTGService_v40
                    If ProxyUserName = "" Then
                    Else
                        ' The production client exposes Proxy directly, so no cast is needed here.
                        g4DummyRespuestaBinding.Proxy = proxydatos()
                    End If
                    g4DummyRespuestaBinding.Url = g4DireccionServicioURL
                    g4DummyRespuesta = g4DummyRespuestaBinding.dummy()
                    ' guarda el xml recibido
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlserializer As New XmlSerializer(GetType(WSAFIPFE.g4AFIP.dummyResponseType))
                            Dim writer1 As New StreamWriter(ArchivoXMLRecibido)
                            xmlserializer.Serialize(writer1, g4DummyRespuesta)
                            writer1.Close()
                        Catch e4 As Exception
                            strArchivoXMLError = e4.Message
                        End Try
                    End If
                    ' fin guardar xml recibido
                    ' obtiene los datos de retorno
                    strgRespuestaDummyDbServer = g4DummyRespuesta.response.dbserver
                    strgRespuestaDummyAuthServer = g4DummyRespuesta.response.authserver
                    strgRespuestaDummyAppServer = g4DummyRespuesta.response.appserver
                Catch e1 As Exception
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    Return False
                End Try
            End If
        End If
        ' Reached only when the selected branch finished without an exception.
        Return True
    End Function

    Public Function lpgDummy() As Boolean
        ' Same steps as g4Dummy, using the Lpg service clients and filling the
        ' strlpgRespuestaDummy fields instead of the strgRespuestaDummy fields.
        Dim respuesta As Boolean = True
        Dim lpgDummyRespuestaTest As WSAFIPFE.lpgAFIPTest.dummyRespType = Nothing
        Dim lpgDummyRespuesta As WSAFIPFE.lpgAFIP.dummyRespType = Nothing
        Dim lpgDummyRespuestaBinding As WSAFIPFE.lpgAFIP.LpgService = Nothing
        Dim lpgDummyRespuestaBindingTest As WSAFIPFE.lpgAFIPTest.LpgService = Nothing
        strlpgRespuestaDummyDbServer = ""
        strlpgRespuestaDummyAuthServer = ""
        strlpgRespuestaDummyAppServer = ""
        ' Test mode uses lpgAFIPTest and lpgDireccionServicioTestURL, and any other Modo value
        ' uses lpgAFIP and lpgDireccionServicioURL.
        If Modo = modoFiscal.Test Then
            If respuesta Then
                Try
                    lpgDummyRespuestaBindingTest = New WSAFIPFE.lpgAFIPTest.LpgService
                    If ProxyUserName = "" Then
                    Else
                        lpgDummyRespuestaBindingTest.Proxy = proxydatos()
                    End If
                    lpgDummyRespuestaBindingTest.Url = lpgDireccionServicioTestURL
                    ' The reply type here carries its data in a member named return, which needs
                    ' brackets in Visual Basic because Return is a keyword.
                    lpgDummyRespuestaTest = lpgDummyRespuestaBindingTest.dummy()
                    ' guarda el xml recibido
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlserializer As New XmlSerializer(GetType(WSAFIPFE.lpgAFIPTest.dummyRespType))
                            ' Writes to the same ArchivoXMLRecibido file as g4Dummy, so whichever
                            ' check ran last decides the file's content.
                            Dim writer1 As New StreamWriter(ArchivoXMLRecibido)
                            xmlserializer.Serialize(writer1, lpgDummyRespuestaTest)
                            writer1.Close()
                        Catch e4 As Exception
                            strArchivoXMLError = e4.Message
                        End Try
                    End If
                    ' fin guardar xml recibido
                    ' obtiene los datos de retorno
                    strlpgRespuestaDummyDbServer = lpgDummyRespuestaTest.[return].dbserver
                    strlpgRespuestaDummyAuthServer = lpgDummyRespuestaTest.[return].authserver
                    strlpgRespuestaDummyAppServer = lpgDummyRespuestaTest.[return].appserver
                Catch e1 As Exception
                    ' Error code 6 with the exception message, as in the other service calls.
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    Return False
                End Try
            End If
        Else                                      ' modo = produccion
            If respuesta Then
                Try
                    lpgDummyRespuestaBinding = New WSAFIPFE.lpgAFIP.LpgService
                    If ProxyUserName = "" Then
                    Else
                        lpgDummyRespuestaBinding.Proxy = proxydatos()
                    End If
                    lpgDummyRespuestaBinding.Url = lpgDireccionServicioURL
                    ' A reply of Nothing makes the reads below throw, which ends in code 6 and a
                    ' False result.
                    lpgDummyRespuesta = lpgDummyRespuestaBinding.dummy()
                    ' guarda el xml recibido
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlserializer As New XmlSerializer(GetType(WSAFIPFE.lpgAFIP.dummyRespType))
                            Dim writer1 As New StreamWriter(ArchivoXMLRecibido)
                            xmlserializer.Serialize(writer1, lpgDummyRespuesta)
                            writer1.Close()
                        Catch e4 As Exception
                            strArchivoXMLError = e4.Message
                        End Try
                    End If
                    ' fin guardar xml recibido
                    ' obtiene los datos de retorno
                    strlpgRespuestaDummyDbServer = lpgDummyRespuesta.[return].dbserver
                    ' The three lpg fields stay empty unless all of these reads succeed.
                    strlpgRespuestaDummyAuthServer = lpgDummyRespuesta.[return].authserver
                    strlpgRespuestaDummyAppServer = lpgDummyRespuesta.[return].appserver
                Catch e1 As Exception
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    Return False
                End Try
            End If
        End If
        ' True here means the dummy call and the reads of its reply all succeeded.
        Return True
    End Function

    ' Consultar especies disponibles
    Public Function gObtenerEspecies() As Boolean

    End Function

    Public Function g1ConsultarEspecies() As Boolean
        ' A g1Version of 1 is served by the v30 client in g2ConsultarEspecies and 4 by the v40
        ' client in g4ConsultarEspecies, and any other value goes on to the v11 client below.
        If g1Version = 1 Then
            Return g2ConsultarEspecies()
        ElseIf g1Version = 4 Then
            Return g4ConsultarEspecies()
        End If
        ' Despite its name, bError starts True and is set False at each failure, and it is
        ' returned as the result, so True means success.
        Dim bError As Boolean = True
        ' The error fields are reset first so that a failure with no exception, such as a reply of
        ' Nothing, leaves code 0 and an empty message.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        igEspecieItemCantidad = 0
        If Modo = modoFiscal.Test Then
            Dim g1AuthTest As New WSAFIPFE.g1AFIPTest.authType
            Try
                ' If converting Me.cuit with CLng throws, for example on a non-numeric or too
                ' large value, the Catch stores code 55 and the service is never called.
                g1AuthTest.cuitRepresentado = CLng(Me.cuit)
                g1AuthTest.token = gtoken
                g1AuthTest.sign = gsign
            Catch e1 As Exception
                ' Code 55 marks a failure while building the auth block, kept apart from the code
                ' 6 used for the service call.
                iUltimoNumeroError = 55
                strUltimoMensajeError = e1.Message
                bError = False
            End Try
            ' no hubo error en autenticacion
            If bError Then
                ' The request, reply and client are built inside the Try below so that a failure
                ' in any of them ends up in the same Catch.
                Dim g1EspeciesRequestTest As WSAFIPFE.g1AFIPTest.consultarEspeciesRequestType
                ' creacion del request
                Dim g1EspeciesReturnTest As WSAFIPFE.g1AFIPTest.consultarEspeciesReturnType
                ' creacion de la respuesta
                Dim g1EspeciesSoapTest As WSAFIPFE.g1AFIPTest.CTGService_v11
                ' creacion del objeto
                Try
                    g1EspeciesRequestTest = New WSAFIPFE.g1AFIPTest.consultarEspeciesRequestType
                    g1EspeciesSoapTest = New WSAFIPFE.g1AFIPTest.CTGService_v11
                    ' The URL is assigned before the call, so changing g1DireccionServicioTestURL
                    ' takes effect on the next query.
                    g1EspeciesSoapTest.Url = g1DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        g1EspeciesSoapTest.Proxy = proxydatos()
                    End If
                    ' The request carries only the auth block, and gtoken and gsign must be set
                    ' before this method runs because they are copied as they stand.
                    g1EspeciesRequestTest.auth = g1AuthTest
                    g1EspeciesReturnTest = g1EspeciesSoapTest.consultarEspecies(g1EspeciesRequestTest)
                    ' A reply of Nothing returns False without setting a message or code, which
                    ' the caller sees as code 0.
                    If g1EspeciesReturnTest Is Nothing Then
                        bError = False
                    Else
                        ' If the reply has no arrayEspecies, reading Length throws and the Catch
                        ' reports code 6.
                        g1EspecieItemCantidad = g1EspeciesReturnTest.arrayEspecies.Length
                        Dim i As Integer
                        ' Entries are copied position for position, so agEspecie(i) mirrors
                        ' arrayEspecies(i), and agEspecie needs a slot for every index the loop
                        ' reaches or the indexing throws and is reported as code 6.
                        For i = 0 To gEspecieItemCantidad - 1
                            agEspecie(i).codigoEspecie = g1EspeciesReturnTest.arrayEspecies(i).codigo
                            agEspecie(i).descripcionEspecie = g1EspeciesReturnTest.arrayEspecies(i).descripcion
                        Next
                    End If
                Catch e1 As Exception
                    ' Any exception from the client, the call or the copy loop lands here, and
                    ' copying may already have filled part of agEspecie before it.
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    bError = False
                End Try
            End If
        Else
            ' Production uses the g1AFIP types and g1DireccionServicioURL, with the same steps as
            ' the test branch above.
            Dim g1AuthProduccion As New WSAFIPFE.g1AFIP.authType
            Try
                g1AuthProduccion.cuitRepresentado = CLng(Me.cuit)
                g1AuthProduccion.token = gtoken
                g1AuthProduccion.sign = gsign
            Catch e1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e1.Message
                bError = False
            End Try
            ' Skips the service call when the auth block could not be built, keeping code 55 as
            ' the reported error.
            If bError Then
                Dim g1EspeciesRequest As WSAFIPFE.g1AFIP.consultarEspeciesRequestType
                Dim g1EspeciesReturn As WSAFIPFE.g1AFIP.consultarEspeciesReturnType
                Dim g1EspeciesSoap As WSAFIPFE.g1AFIP.CTGService_v11
                Dim i As Integer
                Try
                    g1EspeciesRequest = New WSAFIPFE.g1AFIP.consultarEspeciesRequestType
                    g1EspeciesSoap = New WSAFIPFE.g1AFIP.CTGService_v11
                    g1EspeciesSoap.Url = g1DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        g1EspeciesSoap.Proxy = proxydatos()
                    End If
                    g1EspeciesRequest.auth = g1AuthProduccion
                    ' Any exception from this call, including network or SOAP faults, ends in the
                    ' Catch with code 6.
                    g1EspeciesReturn = g1EspeciesSoap.consultarEspecies(g1EspeciesRequest)
                    If g1EspeciesReturn Is Nothing Then
                        bError = False
                    Else
                        g1EspecieItemCantidad = g1EspeciesReturn.arrayEspecies.Length
                        ' Same position for position copy as the test branch, with the same need
                        ' for enough slots in agEspecie.
                        For i = 0 To gEspecieItemCantidad - 1
                            agEspecie(i).codigoEspecie = g1EspeciesReturn.arrayEspecies(i).codigo
                            agEspecie(i).descripcionEspecie = g1EspeciesReturn.arrayEspecies(i).descripcion
                        Next
                    End If
                Catch e1 As Exception
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    bError = False
                End Try
            End If
        End If
        ' Every failure path set bError to False, so True is returned only when the reply arrived
        ' and was copied.
        Return bError
    End Function

    ''' <summary>
    ''' Runs the species query against the v30 client, which g1ConsultarEspecies selects when
    ''' g1Version is 1, and reports results and errors in the same fields and codes as the v11 path.
    ''' </summary>
    Friend Function g2ConsultarEspecies() As Boolean
        Dim bError As Boolean = True
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        igEspecieItemCantidad = 0
        If Modo = modoFiscal.Test Then
            Dim g2AuthTest As New WSAFIPFE.g2AFIPTest.authType
            Try
                ' A CLng failure on Me.cuit is reported as code 55 and the service is not called.
                g2AuthTest.cuitRepresentado = CLng(Me.cuit)
                g2AuthTest.token = gtoken
                g2AuthTest.sign = gsign
            Catch e1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e1.Message
                bError = False
            End Try
            ' no hubo error en autenticacion
            If bError Then
                Dim g2EspeciesRequestTest As WSAFIPFE.g2AFIPTest.consultarEspeciesRequestType
                ' creacion del request
                Dim g2EspeciesReturnTest As WSAFIPFE.g2AFIPTest.consultarEspeciesReturnType
                ' creacion de la respuesta
                Dim g2EspeciesSoapTest As WSAFIPFE.g2AFIPTest.CTGService_v30
                ' creacion del objeto
                Try
                    g2EspeciesRequestTest = New WSAFIPFE.g2AFIPTest.consultarEspeciesRequestType
                    g2EspeciesSoapTest = New WSAFIPFE.g2AFIPTest.CTGService_v30
                    ' The v30 test client is reached through g2DireccionServicioTestURL.
                    g2EspeciesSoapTest.Url = g2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        g2EspeciesSoapTest.Proxy = proxydatos()
                    End If
                    g2EspeciesRequestTest.auth = g2AuthTest
                    ' A reply of Nothing below gives False with code 0, while an exception gives
                    ' code 6.
                    g2EspeciesReturnTest = g2EspeciesSoapTest.consultarEspecies(g2EspeciesRequestTest)
                    If g2EspeciesReturnTest Is Nothing Then
                        bError = False
                    Else
                        g1EspecieItemCantidad = g2EspeciesReturnTest.arrayEspecies.Length
                        Dim i As Integer
                        ' Copies each entry into the same index of agEspecie, so the array needs a
                        ' slot for every index reached or the Catch reports code 6.
                        For i = 0 To gEspecieItemCantidad - 1
                            agEspecie(i).codigoEspecie = g2EspeciesReturnTest.arrayEspecies(i).codigo
                            agEspecie(i).descripcionEspecie = g2EspeciesReturnTest.arrayEspecies(i).descripcion
                        Next
                    End If
                Catch e1 As Exception
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    bError = False
                End Try
            End If
        Else
            ' Production uses the g2AFIP types and g2DireccionServicioURL with the same steps as
            ' the test branch.
            Dim g2AuthProduccion As New WSAFIPFE.g2AFIP.authType
            Try
                g2AuthProduccion.cuitRepresentado = CLng(Me.cuit)
                g2AuthProduccion.token = gtoken
                g2AuthProduccion.sign = gsign
            Catch e1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e1.Message
                bError = False
            End Try
            If bError Then
                Dim g2EspeciesRequest As WSAFIPFE.g2AFIP.consultarEspeciesRequestType
                Dim g2EspeciesReturn As WSAFIPFE.g2AFIP.consultarEspeciesReturnType
                Dim g2EspeciesSoap As WSAFIPFE.g2AFIP.CTGService_v30
                Dim i As Integer
                Try
                    g2EspeciesRequest = New WSAFIPFE.g2AFIP.consultarEspeciesRequestType
                    g2EspeciesSoap = New WSAFIPFE.g2AFIP.CTGService_v30
                    g2EspeciesSoap.Url = g2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        g2EspeciesSoap.Proxy = proxydatos()
                    End If
                    g2EspeciesRequest.auth = g2AuthProduccion
                    ' Both a Nothing reply and an exception end the method with False.
                    g2EspeciesReturn = g2EspeciesSoap.consultarEspecies(g2EspeciesRequest)
                    If g2EspeciesReturn Is Nothing Then
                        bError = False
                    Else
                        g1EspecieItemCantidad = g2EspeciesReturn.arrayEspecies.Length
                        For i = 0 To gEspecieItemCantidad - 1
                            agEspecie(i).codigoEspecie = g2EspeciesReturn.arrayEspecies(i).codigo
                            agEspecie(i).descripcionEspecie = g2EspeciesReturn.arrayEspecies(i).descripcion
                        Next
                    End If
                Catch e1 As Exception
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    bError = False
                End Try
            End If
        End If
        ' True only when the call succeeded and the reply was copied.
        Return bError
    End Function

    ''' <summary>
    ''' Runs the species query against the v40 client, which g1ConsultarEspecies selects when
    ''' g1Version is 4, with its test types in WSAFIPFEC.G4Test and its production types in
    ''' WSAFIPFE.g4AFIP.
    ''' </summary>
    Friend Function g4ConsultarEspecies() As Boolean
        Dim bError As Boolean = True
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        igEspecieItemCantidad = 0
        If Modo = modoFiscal.Test Then
            ' The test auth block comes from the WSAFIPFEC.G4Test namespace, so it is a different
            ' type from the production one built further down.
            Dim g4AuthTest As New WSAFIPFEC.G4Test.authType
            Try
                g4AuthTest.cuitRepresentado = CLng(Me.cuit)
                g4AuthTest.token = gtoken
                g4AuthTest.sign = gsign
            Catch e1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e1.Message
                bError = False
            End Try
            ' no hubo error en autenticacion
            If bError Then
                Dim g4EspeciesRequestTest As WSAFIPFEC.G4Test.consultarEspeciesRequestType
                ' creacion del request
                Dim g4EspeciesReturnTest As WSAFIPFEC.G4Test.consultarEspeciesReturnType
                ' creacion de la respuesta
                Dim g4EspeciesSoapTest As WSAFIPFEC.G4Test.CTGService_v40
                ' creacion del objeto
                Try
                    g4EspeciesRequestTest = New WSAFIPFEC.G4Test.consultarEspeciesRequestType
                    g4EspeciesSoapTest = New WSAFIPFEC.G4Test.CTGService_v40
                    g4EspeciesSoapTest.Url = g4DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        ' As in g4Dummy, the test client is cast to HttpWebClientProtocol to set
                        ' its proxy.
                        CType(g4EspeciesSoapTest, System.Web.Services.Protocols.HttpWebClientProtocol).Proxy = proxydatos()
                    End If
                    g4EspeciesRequestTest.auth = g4AuthTest
                    g4EspeciesReturnTest = g4EspeciesSoapTest.consultarEspecies(g4EspeciesRequestTest)
                    If g4EspeciesReturnTest Is Nothing Then
                        bError = False
                    Else
                        ' If the reply has no arrayEspecies, reading Length throws and ends in
                        ' code 6.
                        g1EspecieItemCantidad = g4EspeciesReturnTest.arrayEspecies.Length
                        Dim i As Integer
                        ' Copies codes and descriptions position for position into agEspecie,
                        ' which needs a slot for every index reached.
                        For i = 0 To gEspecieItemCantidad - 1
                            agEspecie(i).codigoEspecie = g4EspeciesReturnTest.arrayEspecies(i).codigo
                            agEspecie(i).descripcionEspecie = g4EspeciesReturnTest.arrayEspecies(i).descripcion
                        Next
                    End If
                Catch e1 As Exception
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    bError = False
                End Try
            End If
        Else
            ' Production uses the WSAFIPFE.g4AFIP types and g4DireccionServicioURL, and here Proxy
            ' is set directly on the client.
            Dim g4AuthProduccion As New WSAFIPFE.g4AFIP.authType
            Try
                g4AuthProduccion.cuitRepresentado = CLng(Me.cuit)
                g4AuthProduccion.token = gtoken
                g4AuthProduccion.sign = gsign
            Catch e1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e1.Message
                bError = False
            End Try
            If bError Then
                Dim g4EspeciesRequest As WSAFIPFE.g4AFIP.consultarEspeciesRequestType
                Dim g4EspeciesReturn As WSAFIPFE.g4AFIP.consultarEspeciesReturnType
                Dim g4EspeciesSoap As WSAFIPFE.g4AFIP.CTGService_v40
                Dim i As Integer
                Try
                    g4EspeciesRequest = New WSAFIPFE.g4AFIP.consultarEspeciesRequestType
                    g4EspeciesSoap = New WSAFIPFE.g4AFIP.CTGService_v40
                    g4EspeciesSoap.Url = g4DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        g4EspeciesSoap.Proxy = proxydatos()
                    End If
                    g4EspeciesRequest.auth = g4AuthProduccion
                    ' A reply of Nothing gives False with code 0, while an exception gives code 6.
                    g4EspeciesReturn = g4EspeciesSoap.consultarEspecies(g4EspeciesRequest)
                    If g4EspeciesReturn Is Nothing Then
                        bError = False
                    Else
                        g1EspecieItemCantidad = g4EspeciesReturn.arrayEspecies.Length
                        For i = 0 To gEspecieItemCantidad - 1
                            agEspecie(i).codigoEspecie = g4EspeciesReturn.arrayEspecies(i).codigo
                            agEspecie(i).descripcionEspecie = g4EspeciesReturn.arrayEspecies(i).descripcion
                        Next
                    End If
                Catch e1 As Exception
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    bError = False
                End Try
            End If
        End If
        ' True only when the reply arrived and was copied without an exception.
        Return bError
    End Function

    ' Consultar provincias disponibles
    Public Function gObtenerProvincias() As Boolean

    End Function

    ''' <summary>
    ''' Dispatches on g1Version like g1ConsultarEspecies, with 1 going to g2ConsultarProvincias, 4
    ''' to g4ConsultarProvincias and any other value to the v11 client below.
    ''' </summary>
    Public Function g1ConsultarProvincias() As Boolean
        If g1Version = 1 Then
            Return g2ConsultarProvincias()
        ElseIf g1Version = 4 Then
            Return g4ConsultarProvincias()
        End If
        ' bError holds the result, and True means success.
        Dim bError As Boolean = True
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        igProvinciaItemCantidad = 0
        If Modo = modoFiscal.Test Then
            Dim g1AuthTest As New WSAFIPFE.g1AFIPTest.authType
            Try
                ' A CLng failure on Me.cuit stores code 55 and skips the service call.
                g1AuthTest.cuitRepresentado = CLng(Me.cuit)
                g1AuthTest.token = gtoken
                g1AuthTest.sign = gsign
            Catch e1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e1.Message
                bError = False
            End Try
            ' no hubo error en autenticacion
            If bError Then
                Dim g1ProvinciasRequestTest As WSAFIPFE.g1AFIPTest.consultarProvinciasRequestType
                ' creacion del request
                Dim g1ProvinciasReturnTest As WSAFIPFE.g1AFIPTest.consultarProvinciasReturnType
                ' creacion de la respuesta
                Dim g1ProvinciasSoapTest As WSAFIPFE.g1AFIPTest.CTGService_v11
                ' creacion del objeto
                Try
                    g1ProvinciasRequestTest = New WSAFIPFE.g1AFIPTest.consultarProvinciasRequestType
                    g1ProvinciasSoapTest = New WSAFIPFE.g1AFIPTest.CTGService_v11
                    ' The URL is assigned before the call, so changing g1DireccionServicioTestURL
                    ' takes effect on the next query.
                    g1ProvinciasSoapTest.Url = g1DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        g1ProvinciasSoapTest.Proxy = proxydatos()
                    End If
                    g1ProvinciasRequestTest.auth = g1AuthTest
                    ' A reply of Nothing below gives False with code 0, while an exception gives
                    ' code 6.
                    g1ProvinciasReturnTest = g1ProvinciasSoapTest.consultarProvincias(g1ProvinciasRequestTest)
                    If g1ProvinciasReturnTest Is Nothing Then
                        bError = False
                    Else
                        ' The count is taken from the reply, so a reply with 24 provinces sets
                        ' g1ProvinciaItemCantidad to 24 and the loop copies indexes 0 to 23, and a
                        ' reply with no arrayProvincias throws here and is reported as code 6.
                        g1ProvinciaItemCantidad = g1ProvinciasReturnTest.arrayProvincias.Length
                        Dim i As Integer
                        ' agProvincia needs at least as many entries as the reply has provinces,
                        ' or the indexing throws and the Catch reports code 6 after a partial
                        ' copy.
                        For i = 0 To g1ProvinciaItemCantidad - 1
                            agProvincia(i).codigoProvincia = g1ProvinciasReturnTest.arrayProvincias(i).codigo
                            agProvincia(i).descripcionProvincia = g1ProvinciasReturnTest.arrayProvincias(i).descripcion
                        Next
                    End If
                Catch e1 As Exception
                    ' Any exception from the client, the call or the copy ends here with code 6.
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    bError = False
                End Try
            End If
        Else
            ' Production uses the g1AFIP types and g1DireccionServicioURL with the same steps as
            ' the test branch.
            Dim g1AuthProduccion As New WSAFIPFE.g1AFIP.authType
            Try
                g1AuthProduccion.cuitRepresentado = CLng(Me.cuit)
                g1AuthProduccion.token = gtoken
                g1AuthProduccion.sign = gsign
            Catch e1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e1.Message
                bError = False
            End Try
            If bError Then
                Dim g1ProvinciasRequest As WSAFIPFE.g1AFIP.consultarProvinciasRequestType
                Dim g1ProvinciasReturn As WSAFIPFE.g1AFIP.consultarProvinciasReturnType
                Dim g1ProvinciasSoap As WSAFIPFE.g1AFIP.CTGService_v11
                Dim i As Integer
                Try
                    g1ProvinciasRequest = New WSAFIPFE.g1AFIP.consultarProvinciasRequestType
                    g1ProvinciasSoap = New WSAFIPFE.g1AFIP.CTGService_v11
                    g1ProvinciasSoap.Url = g1DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        g1ProvinciasSoap.Proxy = proxydatos()
                    End If
                    g1ProvinciasRequest.auth = g1AuthProduccion
                    ' Network or SOAP faults from this call are caught below and reported as code
                    ' 6.
                    g1ProvinciasReturn = g1ProvinciasSoap.consultarProvincias(g1ProvinciasRequest)
                    If g1ProvinciasReturn Is Nothing Then
                        bError = False
                    Else
                        ' Stores the reply's length before copying, so a reply with 3 provinces
                        ' gives a count of 3 and the loop runs over indexes 0 to 2.
                        g1ProvinciaItemCantidad = g1ProvinciasReturn.arrayProvincias.Length
                        For i = 0 To g1ProvinciaItemCantidad - 1
                            agProvincia(i).codigoProvincia = g1ProvinciasReturn.arrayProvincias(i).codigo
                            agProvincia(i).descripcionProvincia = g1ProvinciasReturn.arrayProvincias(i).descripcion
                        Next
                    End If
                Catch e1 As Exception
                    strUltimoMensajeError = e1.Message
                    iUltimoNumeroError = 6
                    bError = False
                End Try
            End If
        End If
        ' True only when the provinces arrived and were copied, and False after a failed auth
        ' block, a Nothing reply or any exception.
        Return bError
    End Function

End Class
