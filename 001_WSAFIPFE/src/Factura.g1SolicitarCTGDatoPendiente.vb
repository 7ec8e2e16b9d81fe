' Asks a web service for pending CTG data and stores the reply in fields of the Factura class,
' which callers read once the function returns. When g1Version is 1 or 4 the work goes to
' g2SolicitarCTGDatoPendiente or g4SolicitarCTGDatoPendiente. Otherwise the function clears the
' shared result fields and builds an authType from g1CTGCuitRepresentado, gtoken and gsign. It
' then sends the request through either the g1AFIPTest or the g1AFIP proxy types and copies the
' reply into scalars and arrays. Failure shows as a False return plus the error fields, and XML
' dump failures only set strArchivoXMLError.
Option Strict Off
Option Explicit On
Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Net.Security
Imports System.Web.Services.Protocols

Partial Public Class Factura

#Region "Estructuras y objetos publicos"

#Region "Enumeraciones"

#End Region


#End Region '#Region "Estructuras y objetos publicos"


#Region "Métodos PÚBLICOS"



    ''' <summary>
    ''' Returns True unless building the authorization, calling the service or reading the reply
    ''' fails. The result fields stay at their reset values wherever the reply leaves parts out.
    ''' </summary>
    Public Function g1SolicitarCTGDatoPendiente() As Boolean

        ' Version 1 is handed to g2SolicitarCTGDatoPendiente and version 4 to
        ' g4SolicitarCTGDatoPendiente. Those early returns skip the reset below and the clearing
        ' of g1ccNoEspecificar at the end.
        If g1Version = 1 Then
            Return g2SolicitarCTGDatoPendiente()
        End If

        If g1Version = 4 Then
            Return g4SolicitarCTGDatoPendiente()
        End If

        ' The function name acts as the result variable. It starts True, each failure sets it
        ' False, and the service call is gated on it.
        g1SolicitarCTGDatoPendiente = True

        ' Clearing every result field first means a failed or partial reply never leaves values
        ' from an earlier call for the caller to read.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1strRespuestaCTGObservacion = ""

        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0

        ' ReDim to 0 leaves a one-element array, not an empty one. Callers must rely on the two
        ' item counts, which stay 0 here, rather than on the array lengths.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Both branches run the same logic. Test mode uses the g1AFIPTest types and
        ' g1DireccionServicioTestURL, and the other branch uses g1AFIP and g1DireccionServicioURL.
        If Modo = modoFiscal.Test Then

            Dim oAuthT As WSAFIPFE.g1AFIPTest.authType = New WSAFIPFE.g1AFIPTest.authType

            Try

                ' Any exception while filling the authorization is reported as error 55 and stops
                ' the request from being sent.
                oAuthT.cuitRepresentado = g1CTGCuitRepresentado

                oAuthT.token = gtoken
                oAuthT.sign = gsign
            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g1SolicitarCTGDatoPendiente = False

            End Try

            If g1SolicitarCTGDatoPendiente Then

                Try
                    Dim oAR As WSAFIPFE.g1AFIPTest.solicitarCTGDatoPendienteRequestType = New WSAFIPFE.g1AFIPTest.solicitarCTGDatoPendienteRequestType

                    Dim oS1 As WSAFIPFE.g1AFIPTest.CTGService_v11 = New WSAFIPFE.g1AFIPTest.CTGService_v11

                    oS1.Url = g1DireccionServicioTestURL

                    ' A proxy is attached only when ProxyUserName is not empty. Otherwise the
                    ' service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        oS1.Proxy = proxydatos()
                    End If


                    oAR.auth = oAuthT

                    Dim oAuxS1 As WSAFIPFE.g1AFIPTest.datosSolicitarCTGDatoPendienteType = New WSAFIPFE.g1AFIPTest.datosSolicitarCTGDatoPendienteType
                    ' When a Specified flag is False, XmlSerializer leaves that optional element
                    ' out of the SOAP body. Setting g1CTGCantHorasNO or g1CTGCuitTrasnportistaNO
                    ' to True therefore omits the value entirely instead of sending it.
                    oAuxS1.cantHorasSpecified = Not g1CTGCantHorasNO
                    oAuxS1.cuitTransportistaSpecified = Not g1CTGCuitTrasnportistaNO

                    oAuxS1.cantHoras = g1CTGCantHoras
                    oAuxS1.cuitTransportista = g1CTGCuitTrasnportista
                    oAuxS1.cartaPorte = g1CTGCartaPorte
                    oAuxS1.patente = g1CTGPatente

                    oAR.datosSolicitarCTGDatoPendiente = oAuxS1

                    ' Writing the request to ArchivoXMLEnviado is optional. A failure there is
                    ' kept in strArchivoXMLError and does not change the function result.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim ser As System.Xml.Serialization.XmlSerializer

                            ser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.solicitarCTGDatoPendienteRequestType))

                            writer = New StreamWriter(ArchivoXMLEnviado)

                            ser.Serialize(writer, oAR)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    Dim oRet4 As WSAFIPFE.g1AFIPTest.solicitarCTGReturnType = oS1.solicitarCTGDatoPendiente(oAR)

                    ' A reply of Nothing counts as a failure with error 101, and none of the
                    ' result fields are filled.
                    If oRet4 Is Nothing Then
                        g1SolicitarCTGDatoPendiente = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else


                        ' The received reply is saved the same way as the request, and only when
                        ' ArchivoXMLRecibido is set.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim ser As System.Xml.Serialization.XmlSerializer

                                ser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.solicitarCTGReturnType))

                                writer = New StreamWriter(ArchivoXMLRecibido)

                                ser.Serialize(writer, oRet4)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If


                        ' Each nested part of the reply is checked for Nothing before it is read,
                        ' and a missing part simply leaves its fields at the values reset above.
                        ' With Option Strict Off, the ToString results are converted implicitly on
                        ' assignment to the g1l fields.
                        If oRet4.datosSolicitarCTGResponse Is Nothing Then
                        Else
                            g1lRespuestaCTGCartaPorte = oRet4.datosSolicitarCTGResponse.cartaPorte.ToString()
                            If oRet4.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                            Else
                                g1lRespuestaCTG = oRet4.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString
                                g1strRespuestaCTGFechaEmision = oRet4.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                                g1strRespuestaCTGVigenciaDesde = oRet4.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                                g1strRespuestaCTGVigenciaHasta = oRet4.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                            End If

                            If oRet4.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                            Else
                                ' The control count is set only when arrayControles exists. The
                                ' copy loop below depends on this to index it safely.
                                g1iRespuestaCTGControlItemCantidad = oRet4.datosSolicitarCTGResponse.arrayControles.Length
                            End If

                        End If

                        ' observacion is copied whether or not any errors came back.
                        If oRet4.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRet4.arrayErrores.Length

                        g1strRespuestaCTGObservacion = oRet4.observacion


                        Dim iTope As Integer

                        ' iTope is the upper bound for ReDim. For example, 3 controls give iTope
                        ' 2, an array indexed 0 to 2 and three copied items. With 0 controls iTope
                        ' is -1, and the one-element array from the reset is kept.
                        iTope = g1iRespuestaCTGControlItemCantidad - 1
                        If iTope >= 0 Then
                            ReDim ag1RespuestaCTGControles(iTope)
                            For i As Integer = 0 To g1iRespuestaCTGControlItemCantidad - 1
                                ' Only tipo and descripcion are copied, into the class's own
                                ' element type, so callers don't depend on the service proxy
                                ' types.
                                ag1RespuestaCTGControles(i).tipo = oRet4.datosSolicitarCTGResponse.arrayControles(i).tipo
                                ag1RespuestaCTGControles(i).descripcion = oRet4.datosSolicitarCTGResponse.arrayControles(i).descripcion
                            Next
                        End If

                        iTope = g1iRespuestaCTGErrorItemCantidad - 1
                        If iTope >= 0 Then
                            ReDim ag1RespuestaCTGErrores(iTope)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ' The service returns errors as plain strings, and each one goes
                                ' into the descripcion of its element.
                                ag1RespuestaCTGErrores(i).descripcion = oRet4.arrayErrores(i)
                            Next
                        End If


                    End If

                Catch ex As SoapException
                    ' A SOAP fault fills gstrErrorMensaje and gstrErrorCodigo but leaves
                    ' iUltimoNumeroError at its reset value of 0. A caller can tell these faults
                    ' apart by that zero together with the error code.
                    g1SolicitarCTGDatoPendiente = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message


                Catch ex As Exception
                    ' Any other exception, such as a network or deserialization error, is reported
                    ' as error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g1SolicitarCTGDatoPendiente = False
                End Try
            End If
        Else
            ' This is the production branch and mirrors the test branch step by step. A change to
            ' one branch normally needs the same change in the other.
            Dim oAuthT As WSAFIPFE.g1AFIP.authType = New WSAFIPFE.g1AFIP.authType

            Try


                ' Failures here are reported as error 55 and block the call, exactly as in the
                ' test branch.
                oAuthT.cuitRepresentado = g1CTGCuitRepresentado

                oAuthT.token = gtoken
                oAuthT.sign = gsign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g1SolicitarCTGDatoPendiente = False

            End Try

            If g1SolicitarCTGDatoPendiente Then

                Try
                    Dim oAR As WSAFIPFE.g1AFIP.solicitarCTGDatoPendienteRequestType = New WSAFIPFE.g1AFIP.solicitarCTGDatoPendienteRequestType

                    Dim oS1 As WSAFIPFE.g1AFIP.CTGService_v11 = New WSAFIPFE.g1AFIP.CTGService_v11

                    ' Production mode sends the request to g1DireccionServicioURL.
                    oS1.Url = g1DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        oS1.Proxy = proxydatos()
                    End If


                    oAR.auth = oAuthT

                    Dim oAuxS1 As WSAFIPFE.g1AFIP.datosSolicitarCTGDatoPendienteType = New WSAFIPFE.g1AFIP.datosSolicitarCTGDatoPendienteType
                    ' The NO flags control whether the optional elements are sent at all, not only
                    ' what value they carry.
                    oAuxS1.cantHorasSpecified = Not g1CTGCantHorasNO
                    oAuxS1.cuitTransportistaSpecified = Not g1CTGCuitTrasnportistaNO

                    oAuxS1.cantHoras = g1CTGCantHoras
                    oAuxS1.cuitTransportista = g1CTGCuitTrasnportista
                    oAuxS1.cartaPorte = g1CTGCartaPorte
                    oAuxS1.patente = g1CTGPatente

                    oAR.datosSolicitarCTGDatoPendiente = oAuxS1

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim ser As System.Xml.Serialization.XmlSerializer

                            ser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIP.solicitarCTGDatoPendienteRequestType))

                            writer = New StreamWriter(ArchivoXMLEnviado)

                            ser.Serialize(writer, oAR)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Everything after this call reads oRet5. Any exception it throws falls to the
                    ' catch blocks below.
                    Dim oRet5 As WSAFIPFE.g1AFIP.solicitarCTGReturnType = oS1.solicitarCTGDatoPendiente(oAR)

                    ' Same error 101 handling as the test branch when the service returns nothing.
                    If oRet5 Is Nothing Then
                        g1SolicitarCTGDatoPendiente = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else


                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim ser As System.Xml.Serialization.XmlSerializer

                                ser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIP.solicitarCTGReturnType))

                                writer = New StreamWriter(ArchivoXMLRecibido)

                                ser.Serialize(writer, oRet5)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If


                        ' The same guarded copy into the shared fields as in the test branch. A
                        ' missing part leaves its field at the reset value.
                        If oRet5.datosSolicitarCTGResponse Is Nothing Then
                        Else
                            g1lRespuestaCTGCartaPorte = oRet5.datosSolicitarCTGResponse.cartaPorte.ToString()
                            If oRet5.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                            Else
                                g1lRespuestaCTG = oRet5.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString
                                g1strRespuestaCTGFechaEmision = oRet5.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                                g1strRespuestaCTGVigenciaDesde = oRet5.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                                g1strRespuestaCTGVigenciaHasta = oRet5.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                            End If

                            If oRet5.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                            Else
                                g1iRespuestaCTGControlItemCantidad = oRet5.datosSolicitarCTGResponse.arrayControles.Length
                            End If

                        End If

                        If oRet5.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRet5.arrayErrores.Length

                        g1strRespuestaCTGObservacion = oRet5.observacion


                        Dim iTope As Integer

                        ' Same sizing rule as above: the arrays are resized only when the count is
                        ' at least 1.
                        iTope = g1iRespuestaCTGControlItemCantidad - 1
                        If iTope >= 0 Then
                            ReDim ag1RespuestaCTGControles(iTope)
                            For i As Integer = 0 To g1iRespuestaCTGControlItemCantidad - 1
                                ag1RespuestaCTGControles(i).tipo = oRet5.datosSolicitarCTGResponse.arrayControles(i).tipo
                                ag1RespuestaCTGControles(i).descripcion = oRet5.datosSolicitarCTGResponse.arrayControles(i).descripcion
                            Next
                        End If

                        iTope = g1iRespuestaCTGErrorItemCantidad - 1
                        If iTope >= 0 Then
                            ReDim ag1RespuestaCTGErrores(iTope)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRet5.arrayErrores(i)
                            Next
                        End If

                    End If

                Catch ex As SoapException
                    ' The SOAP fault leaves iUltimoNumeroError at 0 and records the fault code in
                    ' gstrErrorCodigo.
                    g1SolicitarCTGDatoPendiente = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message


                Catch ex As Exception
                    ' Other exceptions again map to error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g1SolicitarCTGDatoPendiente = False
                End Try
            End If
        End If

        ' g1ccNoEspecificar is cleared after every call that takes the version-neutral path,
        ' whether it succeeded or failed.
        g1ccNoEspecificar = Nothing
    End Function


#End Region '#Region "Métodos PÚBLICOS"

End Class
