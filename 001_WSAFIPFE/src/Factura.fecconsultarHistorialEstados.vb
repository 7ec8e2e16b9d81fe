' Two history queries against the FECredService web service, plus supporting data classes. Each
' query switches between the test proxy types (WSAFIPFEC.FECTest) and the production ones
' (WSAFIPFE.afipFEC) according to Modo. It builds an AuthRequestType from cuit, fectoken and
' fecSign, and can write the outgoing acceptance holder to ArchivoXMLEnviado. It then calls the
' service with an id read from that holder and stores the response in a class field. Returned
' error arrays go to the fecCargarErrores helpers, and the response can be written to
' ArchivoXMLRecibido. The caller must fill xfecAceptarCtaCte (test) or xfecRealAceptarCtaCte
' (production) first, because the request id comes only from there.
Imports System.IO
Imports WSAFIPFEC
Imports System.Web.Services.Protocols
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Reflection
Imports System.Xml.Serialization

Imports System.Configuration
Imports MySql.Data.MySqlClient

Imports WSAFIPFEC.pyxis2
Imports WSAFIPFEC.pyxis2Test
Imports System.Data.OleDb
Imports System.Web.Services
Imports System.Web.Services.Configuration


Partial Public Class Factura

    ''' <summary>
    ''' Queries the state history for the idctacte in the acceptance holder of the active mode. It
    ''' returns True whenever the service answers with a non-null response, even if that response
    ''' carries error arrays. It returns False only when filling the credentials fails (error 55),
    ''' the response is Nothing, or any step of the call throws (error 66).
    ''' </summary>
    Public Function fecconsultarHistorialEstadosCtaCte() As Boolean

        ' Clearing the last error first means a True result never leaves a message from an earlier
        ' call behind.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        fecconsultarHistorialEstadosCtaCte = True

        ' The error item count is reset before any error list of this call is loaded.
        ifecErrorItemCantidad = 0
        ' Both mode-specific response fields are cleared, so after the call only the field for the
        ' active mode can hold a value.
        xfecRespuestaConsultarHistorialCtaCte = Nothing
        xfecRealRespuestaConsultarHistorialCtaCte = Nothing

        Dim itry As Integer
        itry = 0


        ' Test mode uses the FECTest proxy and fecDireccionServicioTestURL, and any other Modo
        ' value uses afipFEC and fecDireccionServicioURL. The two sets of generated types are
        ' distinct, so each branch keeps its own request, response and acceptance holder.
        If Modo = modoFiscal.Test Then

            Dim impreq As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                impreq.cuitRepresentada = cuit
                impreq.token = fectoken
                impreq.sign = fecSign

            Catch ex As Exception
                ' Error 55 marks a failure while copying the credentials, and the check below then
                ' skips the service call entirely.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecconsultarHistorialEstadosCtaCte = False
            End Try

            If fecconsultarHistorialEstadosCtaCte = True Then

                Dim impresp As WSAFIPFEC.FECTest.consultarHistorialEstadosCtaCteReturnType = Nothing


                Try


                    Dim fec As New WSAFIPFEC.FECTest.FECredService
                    fec.Url = fecDireccionServicioTestURL

                    ' A proxy is assigned only when ProxyUserName is non-empty; otherwise the
                    ' service client keeps its default proxy setting.
                    If ProxyUserName = "" Then
                    Else
                        fec.Proxy = proxydatos()
                    End If


                    ' The whole acceptance object is written, not just the id that is sent. A
                    ' failure while writing is kept in strArchivoXMLError and does not stop the
                    ' service call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer(GetType(xAceptarCtaCte))
                            Dim r As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(r, xfecAceptarCtaCte)
                            r.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' If xfecAceptarCtaCte is Nothing, reading idctacte throws, and the catch
                    ' below reports it as error 66.
                    impresp = fec.consultarHistorialEstadosCtaCte(impreq, xfecAceptarCtaCte.idctacte)
                    xfecRespuestaConsultarHistorialCtaCte = impresp

                    ' A null response jumps straight to fecsalir, which skips error loading but
                    ' still writes the (empty) received file.
                    If impresp Is Nothing Then
                        fecconsultarHistorialEstadosCtaCte = False
                        GoTo fecsalir
                    End If

                    ' Set again here because success is decided only once a response object
                    ' exists.
                    fecconsultarHistorialEstadosCtaCte = True

                    ' Format errors go through the "2" loader with 0, and the other error list
                    ' through the plain loader with 1, so the two lists are loaded separately.
                    If impresp.arrayErroresFormato IsNot Nothing Then
                        fecCargarErrores2(impresp.arrayErroresFormato, 0) '// Carga los errores
                    End If
                    If impresp.arrayErrores IsNot Nothing Then
                        fecCargarErrores(impresp.arrayErrores, 1) '// Carga los errores
                    End If

                Catch ex As Exception
                    ' Error 66 covers any exception from creating the client, setting the proxy,
                    ' the service call itself or loading the errors.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    fecconsultarHistorialEstadosCtaCte = False
                End Try
' This point is reached normally, through GoTo, or after the catch. In every case the received
' file is written from whatever impresp holds, which is Nothing if the call threw before
' assignment.
fecsalir:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFEC.FECTest.consultarHistorialEstadosCtaCteReturnType))
                        Dim r As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(r, impresp)
                        r.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else


            ' The production branch mirrors the test branch step for step, using the afipFEC types
            ' and the production URL.
            Dim realimpreq As New WSAFIPFE.afipFEC.AuthRequestType

            Try
                realimpreq.cuitRepresentada = cuit
                realimpreq.token = fectoken
                realimpreq.sign = fecSign

            Catch ex As Exception
                ' Same error code 55 as in test mode, so callers cannot tell the modes apart from
                ' the error number alone.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecconsultarHistorialEstadosCtaCte = False
            End Try

            If fecconsultarHistorialEstadosCtaCte = True Then

                Dim realimpresp As WSAFIPFE.afipFEC.consultarHistorialEstadosCtaCteReturnType = Nothing


                Try


                    Dim realfec As New WSAFIPFE.afipFEC.FECredService
                    realfec.Url = fecDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        realfec.Proxy = proxydatos()
                    End If


                    ' The production acceptance holder xfecRealAceptarCtaCte is serialized here,
                    ' not the test one.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer(GetType(xRealAceptarCtaCte))
                            Dim r As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(r, xfecRealAceptarCtaCte)
                            r.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' In production mode the id comes from xfecRealAceptarCtaCte, so filling only
                    ' the test holder leads to error 66.
                    realimpresp = realfec.consultarHistorialEstadosCtaCte(realimpreq, xfecRealAceptarCtaCte.idctacte)
                    xfecRealRespuestaConsultarHistorialCtaCte = realimpresp

                    ' As in the test branch, a null response skips error loading but still reaches
                    ' the received-file step.
                    If realimpresp Is Nothing Then
                        fecconsultarHistorialEstadosCtaCte = False
                        GoTo fecrealsalir
                    End If

                    fecconsultarHistorialEstadosCtaCte = True

                    If realimpresp.arrayErroresFormato IsNot Nothing Then
                        fecRealCargarErrores2(realimpresp.arrayErroresFormato, 0) '// Carga los errores
                    End If
                    If realimpresp.arrayErrores IsNot Nothing Then
                        fecRealCargarErrores(realimpresp.arrayErrores, 1) '// Carga los errores
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    fecconsultarHistorialEstadosCtaCte = False
                End Try
' The received file is written even after an exception, serializing realimpresp as it stands.
fecrealsalir:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.afipFEC.consultarHistorialEstadosCtaCteReturnType))
                        Dim r As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(r, realimpresp)
                        r.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

    End Function

    ''' <summary>
    ''' Follows the same flow, error codes and file handling as fecconsultarHistorialEstadosCtaCte.
    ''' It queries by idComprobante instead of idctacte and stores the result in the
    ''' ...EstadosComprobante response fields.
    ''' </summary>
    Public Function fecConsultarHistorialEstadosComprobante() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        fecConsultarHistorialEstadosComprobante = True

        ifecErrorItemCantidad = 0
        ' Clearing both fields keeps a response from a previous run in the other mode from being
        ' mistaken for this call's result.
        xfecRespuestaConsultarHistorialEstadosComprobante = Nothing
        xfecRealRespuestaConsultarHistorialEstadosComprobante = Nothing

        Dim itry As Integer
        itry = 0


        If Modo = modoFiscal.Test Then

            Dim impreq As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                impreq.cuitRepresentada = cuit
                impreq.token = fectoken
                impreq.sign = fecSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecConsultarHistorialEstadosComprobante = False
            End Try

            If fecConsultarHistorialEstadosComprobante = True Then

                Dim impresp As WSAFIPFEC.FECTest.ConsultarHistorialEstadosComprobanteReturnType = Nothing


                Try


                    Dim fec As New WSAFIPFEC.FECTest.FECredService
                    fec.Url = fecDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        fec.Proxy = proxydatos()
                    End If


                    ' The sent file still holds the full acceptance object, because idComprobante
                    ' is one of its members.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer(GetType(xAceptarCtaCte))
                            Dim r As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(r, xfecAceptarCtaCte)
                            r.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' idComprobante is marked optional in the holder; if it was never set, Nothing
                    ' is what goes to the service.
                    impresp = fec.consultarHistorialEstadosComprobante(impreq, xfecAceptarCtaCte.idComprobante)
                    xfecRespuestaConsultarHistorialEstadosComprobante = impresp

                    ' A null response reports False but still writes the received file at
                    ' fecsalir.
                    If impresp Is Nothing Then
                        fecConsultarHistorialEstadosComprobante = False
                        GoTo fecsalir
                    End If

                    fecConsultarHistorialEstadosComprobante = True

                    If impresp.arrayErroresFormato IsNot Nothing Then
                        fecCargarErrores2(impresp.arrayErroresFormato, 0) '// Carga los errores
                    End If
                    If impresp.arrayErrores IsNot Nothing Then
                        fecCargarErrores(impresp.arrayErrores, 1) '// Carga los errores
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    fecConsultarHistorialEstadosComprobante = False
                End Try
fecsalir:
                ' The serializer type must match the Comprobante response type; reusing the CtaCte
                ' type here would make Serialize throw, which only sets strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFEC.FECTest.ConsultarHistorialEstadosComprobanteReturnType))
                        Dim r As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(r, impresp)
                        r.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else


            Dim realimpreq As New WSAFIPFE.afipFEC.AuthRequestType

            Try
                realimpreq.cuitRepresentada = cuit
                realimpreq.token = fectoken
                realimpreq.sign = fecSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fecConsultarHistorialEstadosComprobante = False
            End Try

            If fecConsultarHistorialEstadosComprobante = True Then

                Dim realimpresp As WSAFIPFE.afipFEC.ConsultarHistorialEstadosComprobanteReturnType = Nothing


                Try


                    Dim realfec As New WSAFIPFE.afipFEC.FECredService
                    realfec.Url = fecDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        realfec.Proxy = proxydatos()
                    End If


                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer(GetType(xRealAceptarCtaCte))
                            Dim r As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(r, xfecRealAceptarCtaCte)
                            r.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Production mode reads idComprobante from xfecRealAceptarCtaCte, which holds
                    ' the afipFEC id type the production client expects.
                    realimpresp = realfec.consultarHistorialEstadosComprobante(realimpreq, xfecRealAceptarCtaCte.idComprobante)
                    xfecRealRespuestaConsultarHistorialEstadosComprobante = realimpresp

                    If realimpresp Is Nothing Then
                        fecConsultarHistorialEstadosComprobante = False
                        GoTo fecrealsalir
                    End If

                    fecConsultarHistorialEstadosComprobante = True

                    If realimpresp.arrayErroresFormato IsNot Nothing Then
                        fecRealCargarErrores2(realimpresp.arrayErroresFormato, 0) '// Carga los errores
                    End If
                    If realimpresp.arrayErrores IsNot Nothing Then
                        fecRealCargarErrores(realimpresp.arrayErrores, 1) '// Carga los errores
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    fecConsultarHistorialEstadosComprobante = False
                End Try
' Reached on success, on a null response and after an exception alike.
fecrealsalir:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.afipFEC.ConsultarHistorialEstadosComprobanteReturnType))
                        Dim r As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(r, realimpresp)
                        r.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

    End Function

    ''' <summary>
    ''' A plain property bag in which every property reads and writes one private field with no
    ''' checks or conversion. Several backing fields carry a "str" prefix although they hold
    ''' Integer, Long or Decimal values.
    ''' </summary>
    Public Class f1qrjson

        Public Property ver() As Integer
            Get
                Return strver
            End Get
            Set(ByVal value As Integer)
                strver = value
            End Set
        End Property
        Private strver As Integer
        Public Property fecha() As String
            Get
                Return strfecha
            End Get
            Set(ByVal value As String)
                strfecha = value
            End Set
        End Property
        Private strfecha As String
        ''' <summary>
        ''' cuit, nroCmp, nroDocRec and codAut are Long, so values beyond the Integer range fit
        ''' without overflow.
        ''' </summary>
        Public Property cuit() As Long
            Get
                Return strcuit
            End Get
            Set(ByVal value As Long)
                strcuit = value
            End Set
        End Property
        Private strcuit As Long
        Public Property ptoVta() As Integer
            Get
                Return strptovta
            End Get
            Set(ByVal value As Integer)
                strptovta = value
            End Set
        End Property
        Private strptovta As Integer
        Public Property tipoCmp() As Integer
            Get
                Return strtipocmp
            End Get
            Set(ByVal value As Integer)
                strtipocmp = value
            End Set
        End Property
        Private strtipocmp As Integer
        Public Property nroCmp() As Long
            Get
                Return strnrocmp
            End Get
            Set(ByVal value As Long)
                strnrocmp = value
            End Set
        End Property
        Private strnrocmp As Long
        ''' <summary>
        ''' Amounts and the exchange factor use Decimal, so values keep exact decimal digits instead
        ''' of binary floating-point rounding.
        ''' </summary>
        Public Property importe() As Decimal
            Get
                Return strimporte
            End Get
            Set(ByVal value As Decimal)
                strimporte = value
            End Set
        End Property
        Private strimporte As Decimal
        Public Property moneda() As String
            Get
                Return strmoneda
            End Get
            Set(ByVal value As String)
                strmoneda = value
            End Set
        End Property
        Private strmoneda As String
        Public Property ctz() As Decimal
            Get
                Return strctz
            End Get
            Set(ByVal value As Decimal)
                strctz = value
            End Set
        End Property
        Private strctz As Decimal
        Public Property tipoDocRec() As Integer
            Get
                Return strtipodocrec
            End Get
            Set(ByVal value As Integer)
                strtipodocrec = value
            End Set
        End Property
        Private strtipodocrec As Integer
        Public Property nroDocRec() As Long
            Get
                Return strnrodocrec
            End Get
            Set(ByVal value As Long)
                strnrodocrec = value
            End Set
        End Property
        Private strnrodocrec As Long
        ''' <summary>
        ''' tipoCodAut is a String while codAut is a Long, so a code is kept as a number and its
        ''' kind as text.
        ''' </summary>
        Public Property tipoCodAut() As String
            Get
                Return strtipocodaut
            End Get
            Set(ByVal value As String)
                strtipocodaut = value
            End Set
        End Property
        Private strtipocodaut As String
        Public Property codAut() As Long
            Get
                Return strcodaut
            End Get
            Set(ByVal value As Long)
                strcodaut = value
            End Set
        End Property
        Private strcodaut As Long
    End Class

    ''' <summary>
    ''' Acceptance data holder built from the test (FECTest) types. The history queries read only
    ''' idctacte and idComprobante from it, but the whole object is what goes to ArchivoXMLEnviado.
    ''' </summary>
    Public Class xAceptarCtaCte

        Public idctacte As WSAFIPFEC.FECTest.IdCtaCteType

        Public arrayconfirmarNotasDC() As WSAFIPFEC.FECTest.ConfirmarNotaDCType
        Public arrayFromasCancelacion() As WSAFIPFEC.FECTest.CodigoDescripcionType
        Public arrayRetenciones() As WSAFIPFEC.FECTest.RetencionType
        Public arrayAjustesOperacion() As WSAFIPFEC.FECTest.AjusteOperacionType

        ''' <summary>
        ''' Each optional value is paired with a "specified" Boolean, which must be set together
        ''' with the value it accompanies.
        ''' </summary>
        Public tipoCancelacion As WSAFIPFEC.FECTest.TipoCancelacionSimpleType ' - Optional
        Public tipoCancelacionspecified As Boolean ' - Optional

        Public importecancelado As Decimal ' - Optional
        Public importecanceladospecified As Boolean ' - Optional

        Public importeTotalRetPesos As Decimal ' - Optional
        Public importeTotalRetPesosspecified As Boolean ' - Optional

        Public importeEmbargadoPeso As Decimal ' - Optional
        Public importeEmbargadoPesospecified As Boolean ' - Optional

        ''' <summary>
        ''' saldoAceptado has no accompanying flag, unlike the optional amounts above it.
        ''' </summary>
        Public saldoAceptado As Decimal

        Public codMoneda As String ' - Optional
        Public cotizacionMonedaUlt As Decimal ' - Optional

        ''' <summary>
        ''' motivoRechazo is filled only when the invoice is rejected, per the existing note.
        ''' </summary>
        Public motivoRechazo() As WSAFIPFEC.FECTest.MotivoRechazoType ' Cuando se rechaza la factura

        Public idComprobante As WSAFIPFEC.FECTest.IdComprobanteType ' - Optional
        Public ctacomitente As WSAFIPFEC.FECTest.CuentaEnAgenteType ' - Optional

        ''' <summary>
        ''' informarCBU uses the production afipFEC enum even in this test holder, so code that
        ''' fills it must use that type in both modes.
        ''' </summary>
        Public informarCBU As WSAFIPFE.afipFEC.SiNoSimpleType
        Public informarCBUspecified As Boolean
        Public cbucomprador As String

    End Class


    ''' <summary>
    ''' Production counterpart of xAceptarCtaCte, with the same members typed from afipFEC. The two
    ''' holders must stay field-for-field in step, because the test and production branches read the
    ''' same member names.
    ''' </summary>
    Public Class xRealAceptarCtaCte

        Public idctacte As WSAFIPFE.afipFEC.IdCtaCteType

        Public arrayconfirmarNotasDC() As WSAFIPFE.afipFEC.ConfirmarNotaDCType
        Public arrayFromasCancelacion() As WSAFIPFE.afipFEC.CodigoDescripcionType
        Public arrayRetenciones() As WSAFIPFE.afipFEC.RetencionType
        Public arrayAjustesOperacion() As WSAFIPFE.afipFEC.AjusteOperacionType

        Public tipoCancelacion As WSAFIPFE.afipFEC.TipoCancelacionSimpleType ' - Optional
        Public tipoCancelacionspecified As Boolean ' - Optional

        Public importecancelado As Decimal ' - Optional
        Public importecanceladospecified As Boolean ' - Optional

        Public importeTotalRetPesos As Decimal ' - Optional
        Public importeTotalRetPesosspecified As Boolean ' - Optional

        Public importeEmbargadoPeso As Decimal ' - Optional
        Public importeEmbargadoPesospecified As Boolean ' - Optional

        Public saldoAceptado As Decimal

        Public codMoneda As String ' - Optional
        Public cotizacionMonedaUlt As Decimal ' - Optional

        Public motivoRechazo() As WSAFIPFE.afipFEC.MotivoRechazoType ' Cuando se rechaza la factura

        Public idComprobante As WSAFIPFE.afipFEC.IdComprobanteType ' - Optional
        Public ctacomitente As WSAFIPFE.afipFEC.CuentaEnAgenteType ' - Optional

        Public informarCBU As WSAFIPFE.afipFEC.SiNoSimpleType
        Public informarCBUspecified As Boolean
        Public cbucomprador As String

    End Class
    ''' <summary>
    ''' Adds a SoapExtension type to the process's web services configuration at run time, for
    ''' client proxies created after the change.
    ''' </summary>
    Friend Class RegisterSOAP


        ''' <summary>
        ''' Callers need unrestricted reflection permission, because the method below reaches
        ''' non-public configuration members.
        ''' </summary>
        <Security.Permissions.ReflectionPermission(Security.Permissions.SecurityAction.Demand, Unrestricted:=True)> _
        Friend Function RegisterSoapExtension(ByVal [type] As [Type], ByVal priority As Integer, ByVal group As PriorityGroup) As String

            ' Any type that does not derive from SoapExtension is rejected before the
            ' configuration is touched.
            If Not [type].IsSubclassOf(GetType(SoapExtension)) Then
                Throw New ArgumentException("Type must be derived from SoapException.", "type")
            End If

            ' Priorities below 1 are rejected, so for example 0 throws and 1 is the lowest
            ' accepted value.
            If priority < 1 Then
                Throw New ArgumentOutOfRangeException("priority", priority, "Priority must be greater or equal to 1.")
            End If

            Dim configField As FieldInfo, resetModifiedMethod As MethodInfo, setReadOnlyMethod As MethodInfo
            ' WebServicesSection.Current is the live section shared by the whole application
            ' domain, so the change affects every later SOAP client in the process.
            Dim webServicesSection As WebServicesSection = WebServicesSection.Current


            ' The runtime collection is read-only. The private bReadOnly flag is switched off so
            ' Add succeeds, and then ResetModified and SetReadOnly lock it again, so this order
            ' must be kept. If the private members cannot be found, GetField or GetMethod returns
            ' Nothing and the following call throws.
            configField = GetType(ConfigurationElementCollection).GetField("bReadOnly", BindingFlags.Instance Or BindingFlags.NonPublic)
            configField.SetValue(webServicesSection.SoapExtensionTypes, False)
            webServicesSection.SoapExtensionTypes.Add(New SoapExtensionTypeElement([type], priority, group))

            resetModifiedMethod = GetType(ConfigurationElement).GetMethod("ResetModified", BindingFlags.Instance Or BindingFlags.NonPublic)
            resetModifiedMethod.Invoke(webServicesSection.SoapExtensionTypes, Nothing)
            setReadOnlyMethod = GetType(ConfigurationElement).GetMethod("SetReadOnly", BindingFlags.Instance Or BindingFlags.NonPublic)
            setReadOnlyMethod.Invoke(webServicesSection.SoapExtensionTypes, Nothing)

            ' Success always returns "ok"; every failure surfaces as an exception rather than a
            ' different string.
            Return "ok"

        End Function


    End Class

    Partial Public Class GetRawResponseSoapExtension
        Inherits SoapExtension


        ''' <summary>
        ''' ListaMetodos and ListaServicios are shared by all instances, and their setters replace
        ''' the whole collection rather than adding to it.
        ''' </summary>
        Private Shared ccMetodos As New Collection
        Shared Property ListaMetodos() As Collection
            Get
                Return ccMetodos
            End Get
            Set(ByVal value As Collection)
                ccMetodos = value
            End Set
        End Property

        ''' <summary>
        ''' Each instance starts with isRquest set to True.
        ''' </summary>
        Private bisRequest As Boolean = True
        Public Property isRquest() As Boolean
            Get
                Return bisRequest
            End Get
            Set(ByVal value As Boolean)
                bisRequest = value
            End Set
        End Property

        ''' <summary>
        ''' intervenido is backed by the shared bIntervenido field declared further down, so one
        ''' value is seen by every instance.
        ''' </summary>
        Shared Property intervenido() As Boolean
            Get
                Return bIntervenido
            End Get
            Set(ByVal value As Boolean)
                bIntervenido = value
            End Set
        End Property

        ''' <summary>
        ''' The sent SOAP file path is shared, and an empty string is its starting value.
        ''' </summary>
        Shared Property ArchivoSOAPEnviado() As String
            Get
                Return cArchivoSOAPEnviado
            End Get
            Set(ByVal value As String)
                cArchivoSOAPEnviado = value
            End Set
        End Property
        Private Shared cArchivoSOAPEnviado As String = ""

        ''' <summary>
        ''' Unlike intervenido, IntervenidoYRecibido is per instance and starts False.
        ''' </summary>
        Dim bIntervenidoYRecibido As Boolean = False
        Public Property IntervenidoYRecibido() As Boolean
            Get
                Return bIntervenidoYRecibido
            End Get
            Set(ByVal value As Boolean)
                bIntervenidoYRecibido = value
            End Set
        End Property

        Private cmetodo As String
        Private cclase As String

        ''' <summary>
        ''' Per-instance flags for each service and test variant, all starting False on every new
        ''' instance.
        ''' </summary>
        Dim IsResponseSRI As Boolean = False
        Dim IsResponseCPE As Boolean = False
        Dim IsResponseCPE2 As Boolean = False
        Dim IsResponseRAzucar As Boolean = False

        Dim IsResponseCPETest As Boolean = False
        Dim IsResponseCPE2Test As Boolean = False
        Dim IsResponseSRITest As Boolean = False
        Dim IsResponseRAzucarTest As Boolean = False

        Dim IsResponseGeneral As Boolean = False

        Dim miOrigen As String = ""

        Shared bIntervenido As Boolean = False

        ''' <summary>
        ''' Per-instance references for the service proxy classes, all Nothing until assigned.
        ''' </summary>
        Private sriLLamador As WSAFIPFEC.sri.C2005SoapService
        Private sriTestLLamador As WSAFIPFEC.sri.C2005SoapService
        Private cpeLLamador As WSAFIPFEC.CPE.CpeService
        Private cpe2LLamador As WSAFIPFEC.CPE2.CpeService
        Private cpeTestLLamador As WSAFIPFEC.CPETest.CpeService
        Private cpe2TestLLamador As WSAFIPFEC.CPE2TEST.CpeService

        Private RAZUCARTestLLamador As WSAFIPFE.raAFIPTest.RemAzucarService


        ''' <summary>
        ''' The service list is likewise shared across instances and starts as an empty collection.
        ''' </summary>
        Private Shared ccServicios As New Collection
        Shared Property ListaServicios() As Collection
            Get
                Return ccServicios
            End Get
            Set(ByVal value As Collection)
                ccServicios = value
            End Set
        End Property


        ''' <summary>
        ''' The method-level initializer is simply the attribute passed in, and the type-level
        ''' overload returns the service Type itself.
        ''' </summary>
        Public Overrides Function GetInitializer(ByVal methodInfo As LogicalMethodInfo, ByVal attribute As SoapExtensionAttribute) As Object
            Return attribute

        End Function

        Public Overrides Function GetInitializer(ByVal serviceType As System.Type) As Object

            Return serviceType

        End Function

        ''' <summary>
        ''' Initialize ignores the initializer, so neither value returned above sets up any instance
        ''' state.
        ''' </summary>
        Public Overrides Sub Initialize(ByVal initializer As Object)

        End Sub


        Dim isRequestSRI As Boolean = True

#Region " Variables de clase necesarias "

        Private savedstream, chainedstream As Stream
        Private etapa As SoapMessageStage

#End Region

    End Class

End Class
