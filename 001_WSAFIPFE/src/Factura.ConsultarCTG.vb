#Region "Imports"

Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Net.Mail
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.Web.Script.Serialization
Imports System.Drawing
Imports System.Drawing.Imaging
Imports QRCoder

Imports MySql.Data.MySqlClient
Imports MySql.Data.Types
#End Region

Partial Public Class Factura


#Region "Declaración de variables"

    ' Ultimo error


#End Region

    ' FUNCIONES

#Region "Funciones especificas Argentina: Factura Electrónica"
    ''' <summary>
    ''' Consulta del estado de un CTG
    ''' </summary>
    ''' <returns>Método Consultar CTG devuelve si o no el resultado, en caso no haya problemas.</returns>
    ''' <remarks></remarks>
    Friend Function g2ConsultarCTG() As Boolean

        ' boolean de retorno
        g2ConsultarCTG = True
        ' inicio

        ' si queda algo hay que limpiarla
        strUltimoMensajeError = ""
        ' Runs the query against the version 3 service, using the test or production proxy.
        ' Returns True only when authentication is filled in, a response arrives, it carries a
        ' data array, and its error array can be read. Errors listed by the service do not by
        ' themselves make it return False.
        iUltimoNumeroError = 0

        ' paso las variables a cero.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        g1iRespuestaCTGControlItemCantidad = 0

        ' Reset here so the count reads 0 when the response brings no data array.
        g1CTGConsultaItemCantidad = 0

        g1iRespuestaCTGErrorItemCantidad = 0

        ' redimensiona a uno
        ReDim ag1RespuestaCTGControles(0)
        ' After this, a query with no service errors still leaves one empty error element in
        ' the array.
        ReDim ag1RespuestaCTGErrores(0)

        'declaro una variable.
        Dim i As Integer
        Dim s As Integer

        ' si se eligió modo de producción Test/Homologación
        If Modo = modoFiscal.Test Then
            ' declaro una variable WSaA
            Dim gc1authreq As New g2AFIPTest.authType
            Try
                ' CLng throws if the represented CUIT cannot be converted to Long. That is
                ' caught below as error 55, and the service is never called.
                gc1authreq.cuitRepresentado = CLng(g1CTGCuitRepresentado)
                gc1authreq.token = gtoken
                gc1authreq.sign = gsign
            Catch excepcion As Exception
                ' aviso cual error me genero al tratar de autorizar a testear
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcion.Message
                g2ConsultarCTG = False
            End Try

            ' si logra generar la autorización
            If g2ConsultarCTG Then
                ' declaro dos variables para la llamada del método
                Try
                    Dim gc1consultarctgrequest As New g2AFIPTest.consultarCTGRequestType
                    Dim gc1consultarCTGDatos As New g2AFIPTest.consultarCTGDatosType

                    ' declaro el proxy hacia el servicio
                    Dim gc1servicio As New g2AFIPTest.CTGService_v30 ' Proxy
                    gc1servicio.Url = g2DireccionServicioTestURL
                    ' A proxy is assigned only when a proxy user name is set. Otherwise the
                    ' generated client keeps its own proxy setting.
                    If Me.ProxyUserName = "" Then
                    Else
                        gc1servicio.Proxy = proxydatos()
                    End If

                    gc1consultarctgrequest.auth = gc1authreq

                    ' XmlSerializer leaves out an optional element when its Specified flag is
                    ' False, so these flags decide which filters are sent. The CLng
                    ' conversions below still run for filters that are switched off. A value
                    ' that cannot be converted then makes the whole query fail with error 7.
                    gc1consultarCTGDatos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    gc1consultarCTGDatos.ctgSpecified = Not g1CTGNO
                    gc1consultarCTGDatos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    gc1consultarCTGDatos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                    gc1consultarCTGDatos.cartaPorte = CLng(g1CTGCartaPorte)
                    gc1consultarCTGDatos.ctg = CLng(g1CTG)
                    gc1consultarCTGDatos.cuitDestino = CLng(g1CTGCuitDestino)
                    gc1consultarCTGDatos.cuitSolicitante = CLng(g1CTGCuitSolicitante)
                    gc1consultarCTGDatos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    gc1consultarCTGDatos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                    gc1consultarCTGDatos.patente = g1CTGPatente

                    ' meto el ítem consultarDatos dentro de la consulta.
                    gc1consultarctgrequest.consultarCTGDatos = gc1consultarCTGDatos

                    ' si hay que guardar como xml enviado lo guarda
                    If Me.ArchivoXMLEnviado <> "" Then
                        ' hago el serialize sobre una clase
                        Try
                            Dim SerializerXML As New XmlSerializer(GetType(g2AFIPTest.consultarCTGRequestType))
                            Dim StreamWriterXML As New StreamWriter(ArchivoXMLEnviado)
                            SerializerXML.Serialize(StreamWriterXML, gc1consultarctgrequest)
                            StreamWriterXML.Close()
                        Catch df As Exception
                            strArchivoXMLError = df.Message
                        End Try
                    End If


                    ' obtengo la respuesta del método consultarCTG
                    Dim gc1consultaResponseConsult As g2AFIPTest.consultarCTGReturnType = gc1servicio.consultarCTG(gc1consultarctgrequest)

                    ' si no me devolvió respuesta entonces no conecto
                    If gc1consultaResponseConsult Is Nothing Then
                        g2ConsultarCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' Exit Try skips all result processing, so the function returns False
                        ' with error 101 and the received XML is not saved.
                        Exit Try
                    Else

                        ' si hay que guardar como xml recibido lo guarda
                        If Me.ArchivoXMLRecibido <> "" Then
                            ' hago el serialize sobre una clase
                            Try
                                Dim SerializerXML As New XmlSerializer(GetType(g2AFIPTest.consultarCTGReturnType))
                                Dim StreamWriterXML As New StreamWriter(ArchivoXMLRecibido)
                                SerializerXML.Serialize(StreamWriterXML, gc1consultaResponseConsult)
                                StreamWriterXML.Close()
                            Catch df As Exception
                                strArchivoXMLError = df.Message
                            End Try
                        End If

                    End If


                    ' A missing data array gives False, but no error number or message is set,
                    ' and the service errors below are still copied.
                    If gc1consultaResponseConsult.arrayDatosConsultarCTG Is Nothing Then
                        g2ConsultarCTG = False
                    Else
                        ' Example: with 3 items, i = 2 and ReDim gives indices 0 to 2. With 0
                        ' items, ReDim to -1 makes an empty array, the loop does not run, and
                        ' the function still returns True.
                        g1CTGConsultaItemCantidad = gc1consultaResponseConsult.arrayDatosConsultarCTG.Length
                        i = g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(i)
                        For s = 0 To g1CTGConsultaItemCantidad - 1
                            ag1Consulta(s).cartaporte = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).cartaPorte
                            ag1Consulta(s).ctg = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).ctg
                            ag1Consulta(s).estado = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).estado
                            ag1Consulta(s).fechaemision = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).fechaSolicitud
                            ag1Consulta(s).imprimeconstante = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).imprimeConstancia
                        Next
                    End If

                    ' se calculan la cantidad de errores
                    g1iRespuestaCTGErrorItemCantidad = If(gc1consultaResponseConsult.arrayErrores Is Nothing, 0, gc1consultaResponseConsult.arrayErrores.Length)
                    ' se declara una clase que almacena los errores
                    i = g1iRespuestaCTGErrorItemCantidad - 1
                    ' With no errors, i is -1 and the one-element array from the start is
                    ' kept.
                    If i >= 0 Then
                        ReDim ag1RespuestaCTGErrores(i)
                        For s = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(s).descripcion = gc1consultaResponseConsult.arrayErrores(s)
                        Next
                    End If

                Catch gc1excepcion As SoapException
                    ' aviso cual error me genero y asigno las propiedades del error
                    g2ConsultarCTG = False
                    gstrErrorMensaje = gc1excepcion.Message
                    ' SoapException.Code is an XmlQualifiedName, so ToString gives the fault
                    ' code with its namespace. iUltimoNumeroError is not set here, so a caller
                    ' that checks only the number sees 0 for a SOAP fault.
                    gstrErrorCodigo = gc1excepcion.Code.ToString
                    strUltimoMensajeError = gc1excepcion.Message
                Catch gc1excepcion As Exception
                    ' aviso cual error me genero
                    strUltimoMensajeError = gc1excepcion.Message
                    ' This also catches the CLng failures of the filter values and any
                    ' exception from building the proxy.
                    iUltimoNumeroError = 7
                    g2ConsultarCTG = False
                End Try

            End If

        Else
            ' declaro una variable WSaA
            Dim gc1authreq As New g2AFIP.authType

            Try
                ' Same conversion rule as in test mode: a failure here gives error 55 and
                ' skips the call.
                gc1authreq.cuitRepresentado = CLng(g1CTGCuitRepresentado)
                gc1authreq.token = gtoken
                gc1authreq.sign = gsign
            Catch excepcion As Exception
                ' aviso cual error me genero al tratar de autorizar a producción
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcion.Message
                g2ConsultarCTG = False
            End Try

            ' si logra generar la autorización
            If g2ConsultarCTG Then

                ' declaro dos variables para la llamada del método
                Try
                    Dim gc1consultarctgrequest As New g2AFIP.consultarCTGRequestType
                    Dim gc1consultarCTGDatos As New g2AFIP.consultarCTGDatosType

                    ' declaro el proxy hacia el servicio
                    Dim gc1servicio As New g2AFIP.CTGService_v30 ' Proxy

                    ' The production branch uses g2DireccionServicioURL, while the test branch
                    ' uses g2DireccionServicioTestURL. Each proxy type gets its own address.
                    gc1servicio.Url = g2DireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        gc1servicio.Proxy = proxydatos()
                    End If

                    gc1consultarctgrequest.auth = gc1authreq

                    ' Same filter rule as in test mode: only the Specified flags decide what
                    ' is sent, but every CLng below must still succeed.
                    gc1consultarCTGDatos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    gc1consultarCTGDatos.ctgSpecified = Not g1CTGNO
                    gc1consultarCTGDatos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    gc1consultarCTGDatos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                    gc1consultarCTGDatos.cartaPorte = CLng(g1CTGCartaPorte)
                    gc1consultarCTGDatos.ctg = CLng(g1CTG)
                    gc1consultarCTGDatos.cuitDestino = CLng(g1CTGCuitDestino)
                    gc1consultarCTGDatos.cuitSolicitante = CLng(g1CTGCuitSolicitante)
                    gc1consultarCTGDatos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    gc1consultarCTGDatos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                    gc1consultarCTGDatos.patente = g1CTGPatente

                    ' meto el ítem consultarDatos dentro de la consulta.
                    gc1consultarctgrequest.consultarCTGDatos = gc1consultarCTGDatos

                    ' si hay que guardar como xml enviado lo guarda
                    If Me.ArchivoXMLEnviado <> "" Then
                        ' hago el serialize sobre una clase
                        Try
                            Dim SerializerXML As New XmlSerializer(GetType(g2AFIP.consultarCTGRequestType))
                            Dim StreamWriterXML As New StreamWriter(ArchivoXMLEnviado)
                            SerializerXML.Serialize(StreamWriterXML, gc1consultarctgrequest)
                            StreamWriterXML.Close()
                        Catch df As Exception
                            strArchivoXMLError = df.Message
                        End Try
                    End If

                    '-----======  E N V I O  D E  L O S  D A T O S ======------
                    ' obtengo la respuesta del método consultarCTG
                    Dim gc1RespuestaCTG As g2AFIP.consultarCTGReturnType

                    ' Exceptions from this call skip straight to the Catch blocks, as in test
                    ' mode.
                    gc1RespuestaCTG = gc1servicio.consultarCTG(gc1consultarctgrequest)
                    '-----======  R E S P U E S T A  D E  L O S  D A T O S ======------

                    ' si no me devolvió respuesta entonces no conecto
                    If gc1RespuestaCTG Is Nothing Then
                        g2ConsultarCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' The function returns False with error 101, and no received XML is
                        ' written.
                        Exit Try
                    Else

                        ' si hay que guardar como xml recibido lo guarda
                        If Me.ArchivoXMLRecibido <> "" Then
                            ' hago el serialize sobre una clase
                            Try
                                Dim SerializerXML As New XmlSerializer(GetType(g2AFIP.consultarCTGReturnType))
                                Dim StreamWriterXML As New StreamWriter(ArchivoXMLRecibido)
                                SerializerXML.Serialize(StreamWriterXML, gc1RespuestaCTG)
                                StreamWriterXML.Close()
                            Catch df As Exception
                                strArchivoXMLError = df.Message
                            End Try
                        End If

                    End If

                    ' No data array gives False with no error number, and ag1Consulta keeps
                    ' whatever it held before.
                    If gc1RespuestaCTG.arrayDatosConsultarCTG Is Nothing Then
                        g2ConsultarCTG = False
                    Else
                        g1CTGConsultaItemCantidad = gc1RespuestaCTG.arrayDatosConsultarCTG.Length
                        i = g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(i)
                        For s = 0 To g1CTGConsultaItemCantidad - 1
                            ag1Consulta(s).cartaporte = gc1RespuestaCTG.arrayDatosConsultarCTG(s).cartaPorte
                            ag1Consulta(s).ctg = gc1RespuestaCTG.arrayDatosConsultarCTG(s).ctg
                            ag1Consulta(s).estado = gc1RespuestaCTG.arrayDatosConsultarCTG(s).estado
                            ag1Consulta(s).fechaemision = gc1RespuestaCTG.arrayDatosConsultarCTG(s).fechaSolicitud
                            ag1Consulta(s).imprimeconstante = gc1RespuestaCTG.arrayDatosConsultarCTG(s).imprimeConstancia
                        Next
                    End If

                    ' se calculan la cantidad de errores
                    g1iRespuestaCTGErrorItemCantidad = If(gc1RespuestaCTG.arrayErrores Is Nothing, 0, gc1RespuestaCTG.arrayErrores.Length)
                    ' se declara una clase que almacena los errores
                    i = g1iRespuestaCTGErrorItemCantidad - 1
                    If i >= 0 Then
                        ReDim ag1RespuestaCTGErrores(i)
                        For s = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(s).descripcion = gc1RespuestaCTG.arrayErrores(s)
                        Next
                    End If

                Catch gc1excepcion As SoapException
                    ' aviso cual error me genero y asigno las propiedades del error
                    g2ConsultarCTG = False
                    gstrErrorMensaje = gc1excepcion.Message
                    ' Only the SOAP fault fields and the message are set; iUltimoNumeroError
                    ' stays 0.
                    gstrErrorCodigo = gc1excepcion.Code.ToString
                    strUltimoMensajeError = gc1excepcion.Message
                Catch gc1excepcion As Exception
                    ' aviso cual error me genero
                    strUltimoMensajeError = gc1excepcion.Message
                    iUltimoNumeroError = 7
                    g2ConsultarCTG = False
                End Try

            End If
        End If

        ' termino el proceso
        g1ccNoEspecificar = Nothing

        Exit Function
    End Function

#End Region


    ''' <summary>
    ''' Same steps and result rules as g2ConsultarCTG, against the version 4 service. The test
    ''' proxy types come from WSAFIPFEC.G4Test and the production ones from g4AFIP, with
    ''' addresses g4DireccionServicioTestURL and g4DireccionServicioURL. Any change to the
    ''' request or to the result handling has to be made in all four branches.
    ''' </summary>
    Friend Function g4ConsultarCTG() As Boolean

        ' boolean de retorno
        g4ConsultarCTG = True
        ' inicio

        ' si queda algo hay que limpiarla
        strUltimoMensajeError = ""
        ' Cleared before anything else so the last-error fields describe only this call.
        iUltimoNumeroError = 0

        ' paso las variables a cero.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        g1iRespuestaCTGControlItemCantidad = 0

        g1CTGConsultaItemCantidad = 0

        g1iRespuestaCTGErrorItemCantidad = 0

        ' redimensiona a uno
        ReDim ag1RespuestaCTGControles(0)
        ' The error array starts with one empty element. The real count is
        ' g1iRespuestaCTGErrorItemCantidad, which starts at 0.
        ReDim ag1RespuestaCTGErrores(0)

        'declaro una variable.
        Dim i As Integer
        Dim s As Integer

        ' si se eligió modo de producción Test/Homologación
        If Modo = modoFiscal.Test Then
            ' declaro una variable WSaA
            Dim gc1authreq As New WSAFIPFEC.G4Test.authType
            Try
                ' A value that cannot be converted gives error 55, and the service is not
                ' called.
                gc1authreq.cuitRepresentado = CLng(g1CTGCuitRepresentado)
                gc1authreq.token = gtoken
                gc1authreq.sign = gsign
            Catch excepcion As Exception
                ' aviso cual error me genero al tratar de autorizar a testear
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcion.Message
                g4ConsultarCTG = False
            End Try

            ' si logra generar la autorización
            If g4ConsultarCTG Then
                ' declaro dos variables para la llamada del método
                Try
                    Dim gc1consultarctgrequest As New WSAFIPFEC.G4Test.consultarCTGRequestType
                    Dim gc1consultarCTGDatos As New WSAFIPFEC.G4Test.consultarCTGDatosType

                    ' declaro el proxy hacia el servicio
                    Dim gc1servicio As New WSAFIPFEC.G4Test.CTGService_v40 ' Proxy
                    gc1servicio.Url = g4DireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        gc1servicio.Proxy = proxydatos()
                    End If

                    gc1consultarctgrequest.auth = gc1authreq

                    ' Disabled filters are left out of the XML, but their values are still
                    ' converted by CLng and must be convertible.
                    gc1consultarCTGDatos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    gc1consultarCTGDatos.ctgSpecified = Not g1CTGNO
                    gc1consultarCTGDatos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    gc1consultarCTGDatos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                    gc1consultarCTGDatos.cartaPorte = CLng(g1CTGCartaPorte)
                    gc1consultarCTGDatos.ctg = CLng(g1CTG)
                    gc1consultarCTGDatos.cuitDestino = CLng(g1CTGCuitDestino)
                    gc1consultarCTGDatos.cuitSolicitante = CLng(g1CTGCuitSolicitante)
                    gc1consultarCTGDatos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    gc1consultarCTGDatos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                    gc1consultarCTGDatos.patente = g1CTGPatente

                    ' meto el ítem consultarDatos dentro de la consulta.
                    gc1consultarctgrequest.consultarCTGDatos = gc1consultarCTGDatos

                    ' si hay que guardar como xml enviado lo guarda
                    If Me.ArchivoXMLEnviado <> "" Then
                        ' hago el serialize sobre una clase
                        Try
                            Dim SerializerXML As New XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarCTGRequestType))
                            Dim StreamWriterXML As New StreamWriter(ArchivoXMLEnviado)
                            SerializerXML.Serialize(StreamWriterXML, gc1consultarctgrequest)
                            StreamWriterXML.Close()
                        Catch df As Exception
                            strArchivoXMLError = df.Message
                        End Try
                    End If


                    ' obtengo la respuesta del método consultarCTG
                    Dim gc1consultaResponseConsult As WSAFIPFEC.G4Test.consultarCTGReturnType = gc1servicio.consultarCTG(gc1consultarctgrequest)

                    ' si no me devolvió respuesta entonces no conecto
                    If gc1consultaResponseConsult Is Nothing Then
                        g4ConsultarCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' Leaves the Try with False and error 101. The received XML is not
                        ' saved.
                        Exit Try
                    Else

                        ' si hay que guardar como xml recibido lo guarda
                        If Me.ArchivoXMLRecibido <> "" Then
                            ' hago el serialize sobre una clase
                            Try
                                Dim SerializerXML As New XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarCTGReturnType))
                                Dim StreamWriterXML As New StreamWriter(ArchivoXMLRecibido)
                                SerializerXML.Serialize(StreamWriterXML, gc1consultaResponseConsult)
                                StreamWriterXML.Close()
                            Catch df As Exception
                                strArchivoXMLError = df.Message
                            End Try
                        End If

                    End If


                    ' No data array gives False without an error number. ag1Consulta is left
                    ' as it was.
                    If gc1consultaResponseConsult.arrayDatosConsultarCTG Is Nothing Then
                        g4ConsultarCTG = False
                    Else
                        g1CTGConsultaItemCantidad = gc1consultaResponseConsult.arrayDatosConsultarCTG.Length
                        i = g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(i)
                        For s = 0 To g1CTGConsultaItemCantidad - 1
                            ag1Consulta(s).cartaporte = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).cartaPorte
                            ag1Consulta(s).ctg = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).ctg
                            ag1Consulta(s).estado = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).estado
                            ag1Consulta(s).fechaemision = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).fechaSolicitud
                            ag1Consulta(s).imprimeconstante = gc1consultaResponseConsult.arrayDatosConsultarCTG(s).imprimeConstancia
                        Next
                    End If

                    ' se calculan la cantidad de errores
                    g1iRespuestaCTGErrorItemCantidad = If(gc1consultaResponseConsult.arrayErrores Is Nothing, 0, gc1consultaResponseConsult.arrayErrores.Length)
                    ' se declara una clase que almacena los errores
                    i = g1iRespuestaCTGErrorItemCantidad - 1
                    If i >= 0 Then
                        ReDim ag1RespuestaCTGErrores(i)
                        For s = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(s).descripcion = gc1consultaResponseConsult.arrayErrores(s)
                        Next
                    End If

                Catch gc1excepcion As SoapException
                    ' aviso cual error me genero y asigno las propiedades del error
                    g4ConsultarCTG = False
                    gstrErrorMensaje = gc1excepcion.Message
                    ' iUltimoNumeroError stays 0 for SOAP faults.
                    gstrErrorCodigo = gc1excepcion.Code.ToString
                    strUltimoMensajeError = gc1excepcion.Message
                Catch gc1excepcion As Exception
                    ' aviso cual error me genero
                    strUltimoMensajeError = gc1excepcion.Message
                    iUltimoNumeroError = 7
                    g4ConsultarCTG = False
                End Try

            End If

        Else
            ' declaro una variable WSaA
            Dim gc1authreq As New g4AFIP.authType

            Try
                gc1authreq.cuitRepresentado = CLng(g1CTGCuitRepresentado)
                gc1authreq.token = gtoken
                gc1authreq.sign = gsign
            Catch excepcion As Exception
                ' aviso cual error me genero al tratar de autorizar a producción
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcion.Message
                g4ConsultarCTG = False
            End Try

            ' si logra generar la autorización
            If g4ConsultarCTG Then

                ' declaro dos variables para la llamada del método
                Try
                    Dim gc1consultarctgrequest As New g4AFIP.consultarCTGRequestType
                    Dim gc1consultarCTGDatos As New g4AFIP.consultarCTGDatosType

                    ' declaro el proxy hacia el servicio
                    Dim gc1servicio As New g4AFIP.CTGService_v40 ' Proxy

                    gc1servicio.Url = g4DireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        gc1servicio.Proxy = proxydatos()
                    End If

                    gc1consultarctgrequest.auth = gc1authreq

                    ' Same filter rule as the other branches: the flags decide what is sent,
                    ' and the CLng below must succeed for every filter.
                    gc1consultarCTGDatos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    gc1consultarCTGDatos.ctgSpecified = Not g1CTGNO
                    gc1consultarCTGDatos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    gc1consultarCTGDatos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                    gc1consultarCTGDatos.cartaPorte = CLng(g1CTGCartaPorte)
                    gc1consultarCTGDatos.ctg = CLng(g1CTG)
                    gc1consultarCTGDatos.cuitDestino = CLng(g1CTGCuitDestino)
                    gc1consultarCTGDatos.cuitSolicitante = CLng(g1CTGCuitSolicitante)
                    gc1consultarCTGDatos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    gc1consultarCTGDatos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                    gc1consultarCTGDatos.patente = g1CTGPatente

                    ' meto el ítem consultarDatos dentro de la consulta.
                    gc1consultarctgrequest.consultarCTGDatos = gc1consultarCTGDatos

                    ' si hay que guardar como xml enviado lo guarda
                    If Me.ArchivoXMLEnviado <> "" Then
                        ' hago el serialize sobre una clase
                        Try
                            Dim SerializerXML As New XmlSerializer(GetType(g4AFIP.consultarCTGRequestType))
                            Dim StreamWriterXML As New StreamWriter(ArchivoXMLEnviado)
                            SerializerXML.Serialize(StreamWriterXML, gc1consultarctgrequest)
                            StreamWriterXML.Close()
                        Catch df As Exception
                            strArchivoXMLError = df.Message
                        End Try
                    End If

                    '-----======  E N V I O  D E  L O S  D A T O S ======------
                    ' obtengo la respuesta del método consultarCTG
                    Dim gc1RespuestaCTG As g4AFIP.consultarCTGReturnType

                    ' Exceptions from the call go to the Catch blocks, skipping the saving of
                    ' the received XML.
                    gc1RespuestaCTG = gc1servicio.consultarCTG(gc1consultarctgrequest)
                    '-----======  R E S P U E S T A  D E  L O S  D A T O S ======------

                    ' si no me devolvió respuesta entonces no conecto
                    If gc1RespuestaCTG Is Nothing Then
                        g4ConsultarCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    Else

                        ' si hay que guardar como xml recibido lo guarda
                        If Me.ArchivoXMLRecibido <> "" Then
                            ' hago el serialize sobre una clase
                            Try
                                Dim SerializerXML As New XmlSerializer(GetType(g4AFIP.consultarCTGReturnType))
                                Dim StreamWriterXML As New StreamWriter(ArchivoXMLRecibido)
                                SerializerXML.Serialize(StreamWriterXML, gc1RespuestaCTG)
                                StreamWriterXML.Close()
                            Catch df As Exception
                                strArchivoXMLError = df.Message
                            End Try
                        End If

                    End If

                    ' No data array gives False with no error number, and earlier results stay
                    ' in ag1Consulta.
                    If gc1RespuestaCTG.arrayDatosConsultarCTG Is Nothing Then
                        g4ConsultarCTG = False
                    Else
                        g1CTGConsultaItemCantidad = gc1RespuestaCTG.arrayDatosConsultarCTG.Length
                        i = g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(i)
                        For s = 0 To g1CTGConsultaItemCantidad - 1
                            ag1Consulta(s).cartaporte = gc1RespuestaCTG.arrayDatosConsultarCTG(s).cartaPorte
                            ag1Consulta(s).ctg = gc1RespuestaCTG.arrayDatosConsultarCTG(s).ctg
                            ag1Consulta(s).estado = gc1RespuestaCTG.arrayDatosConsultarCTG(s).estado
                            ag1Consulta(s).fechaemision = gc1RespuestaCTG.arrayDatosConsultarCTG(s).fechaSolicitud
                            ag1Consulta(s).imprimeconstante = gc1RespuestaCTG.arrayDatosConsultarCTG(s).imprimeConstancia
                        Next
                    End If

                    ' se calculan la cantidad de errores
                    g1iRespuestaCTGErrorItemCantidad = If(gc1RespuestaCTG.arrayErrores Is Nothing, 0, gc1RespuestaCTG.arrayErrores.Length)
                    ' se declara una clase que almacena los errores
                    i = g1iRespuestaCTGErrorItemCantidad - 1
                    If i >= 0 Then
                        ReDim ag1RespuestaCTGErrores(i)
                        For s = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(s).descripcion = gc1RespuestaCTG.arrayErrores(s)
                        Next
                    End If

                Catch gc1excepcion As SoapException
                    ' aviso cual error me genero y asigno las propiedades del error
                    g4ConsultarCTG = False
                    gstrErrorMensaje = gc1excepcion.Message
                    ' Only the SOAP fault fields and the message are set; the error number
                    ' stays 0.
                    gstrErrorCodigo = gc1excepcion.Code.ToString
                    strUltimoMensajeError = gc1excepcion.Message
                Catch gc1excepcion As Exception
                    ' aviso cual error me genero
                    strUltimoMensajeError = gc1excepcion.Message
                    iUltimoNumeroError = 7
                    g4ConsultarCTG = False
                End Try

            End If
        End If

        ' termino el proceso
        g1ccNoEspecificar = Nothing

        Exit Function
    End Function


End Class
