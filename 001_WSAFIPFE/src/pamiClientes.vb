Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Environment that pami's Modo selects: 0 is the test (homologation) service.
''' </summary>
Public Enum rTipoAmbiente
    ''' <summary>
    ''' The only member; pamiVersion1 compares Modo with it, and any other value of Modo selects the
    ''' production clients.
    ''' </summary>
    iTestHomologacion = 0
End Enum

''' <summary>
''' Clients of the SENASA (ssenasa, vsenasa) and PAMI drug (panmat) services that the pami jobs
''' call. Each one is built like aanmatTest in pami.aanmatClientes.vb: a channel over the
''' username-over-transport binding, TUsuario and TPassword in the WS-Security header, usr and pass
''' in the body.
''' </summary>
Partial Public Class pami

    ' pami.pqClientes.vb and pami.aanmatClientes.vb name the PAMI hosts; the SENASA services of the
    ' same provider live beside them under the name their contract namespace gives
    ' (business.WebServiceSenasa).
    Friend Shared ReadOnly Property ssDireccionServicioTest As String
        Get
            ' Read from application settings, so the test address can change in configuration;
            ' senasaTest and vvsenasaTest both use it, while the production addresses below are
            ' constants.
            Return My.Settings.WSAFIPFE_ssenasatest_WebServiceSenasa
        End Get
    End Property
    ''' <summary>
    ''' Production address shared by senasa and vvsenasa.
    ''' </summary>
    Friend Const ssDireccionServicio As String = "https://trazabilidad.pami.org.ar:59050/trazamed.WebServiceSenasa"
    ''' <summary>
    ''' Production address of ppanmat; ppanmattest uses amtDireccionServicioTest instead.
    ''' </summary>
    Friend Const amtDireccionServicio As String = "https://trazabilidad.pami.org.ar:9050/trazamed.WebService"

    ''' <summary>
    ''' Builds a channel of contract T to the given address. A timeout above 0 (milliseconds, as
    ''' the library's other timeouts) becomes the binding's send timeout.
    ''' </summary>
    Friend Shared Function CrearCanal(Of T)(ByVal direccion As String, ByVal usr As String, ByVal pass As String, ByVal timeout As Integer) As T
        ' DirectCast requires the returned binding to be a CustomBinding and throws
        ' InvalidCastException otherwise; SendTimeout is a CustomBinding property set on this
        ' object.
        Dim binding As CustomBinding = DirectCast(aanmatTest.CreateMultiFactorAuthenticationBinding(), CustomBinding)
        ' A timeout of 0 or below leaves the binding's default send timeout in place; for example,
        ' 30000 becomes 30 seconds. senasa and senasaTest always pass 0.
        If timeout > 0 Then
            binding.SendTimeout = TimeSpan.FromMilliseconds(timeout)
        End If
        ' ServicePointManager is process-wide, so this callback replaces any earlier one for every
        ' HTTP connection in the process, and it is assigned again on each call.
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf aanmatTest.customXertificateValidation
        ' The protocols are combined with Or into one flags value, which also replaces the
        ' process-wide setting on every call; the two numbers are cast straight to the enum.
        System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls Or CType(768, System.Net.SecurityProtocolType) Or CType(3072, System.Net.SecurityProtocolType)
        Dim fabrica As New ChannelFactory(Of T)(binding, New EndpointAddress(direccion))
        ' The callers pass TUsuario and TPassword here, so this pair goes into the WS-Security
        ' header, while usr and pass of the request objects go into the body.
        fabrica.Credentials.UserName.UserName = usr
        fabrica.Credentials.UserName.Password = pass
        ' Has to come before CreateChannel: creating the channel opens the factory, and endpoint
        ' behaviours are applied only at that point.
        pamiCabeceraUsuario.Aplicar(fabrica)
        ' A new factory and channel on every call; the channel is returned unopened and opens on
        ' its first operation.
        Return fabrica.CreateChannel()
    End Function

    ''' <summary>
    ''' A Long filter of sTransaccion goes out as text; 0 (not set) goes out empty.
    ''' </summary>
    Friend Shared Function FiltroLong(ByVal valor As Long) As String
        ' An unset value becomes an empty string rather than "0"; 12345 becomes "12345", and a
        ' negative value keeps its minus sign.
        If valor = 0 Then Return ""
        Return valor.ToString()
    End Function

    ''' <summary>
    ''' The fourteen filters of getTransacciones, in the order of the drug service's
    ''' getTransaccionesNoConfirmadas: global id, informer, origin and destination GLN, GTIN, event,
    ''' operation dates, transaction dates, expiry dates, delivery note and invoice.
    ''' </summary>
    Friend Shared Function FiltrosSenasa(ByVal t As sTransaccion) As String()
        ' Indexes 0 to 13 map to the request's fourteen filter slots in this order: 0 and 5 go
        ' through FiltroLong, 6 to 9 carry the four date bounds of sTransaccion, 12 is n_remito,
        ' and 10, 11 and 13 are always empty. String fields that are Nothing are passed on as
        ' Nothing.
        Return New String() {FiltroLong(t.idtransaccionglobal), t.gln_informador, t.gln_origen, t.gln_destino, t.gtin,
                             FiltroLong(t.id_evento), t.fechaEvDesde, t.fechaEvHasta, t.fechaTDesde, t.fechatHasta,
                             "", "", t.n_remito, ""}
    End Function

    Partial Friend Class aanmat
        ''' <summary>
        ''' Uses EndPointAddr with timeout 0, so the binding's default send timeout applies.
        ''' </summary>
        Private Function GetClient(ByVal usr As String, ByVal pass As String) As anmat.IWebServicePortTypeChannel
            Return CrearCanal(Of anmat.IWebServicePortTypeChannel)(EndPointAddr, usr, pass, 0)
        End Function
    End Class

    Friend Class senasaTest
        ''' <summary>
        ''' senasaTest has no timeout field, so its channels always keep the binding's default send
        ''' timeout.
        ''' </summary>
        Private Function GetClient(ByVal usr As String, ByVal pass As String) As ssenasatest.IWebServiceSenasaPortType
            Return CrearCanal(Of ssenasatest.IWebServiceSenasaPortType)(ssDireccionServicioTest, usr, pass, 0)
        End Function

        ''' <summary>
        ''' The filter order must match the request constructor's: f(0) to f(12) fill a2 to a14, and
        ''' f(13) goes last, into the optional a15.
        ''' </summary>
        Public Function getTransacciones(ByVal t As sTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As ssenasatest.getTransaccionesResponse
            Dim f As String() = FiltrosSenasa(t)
            Return getTransaccionesManual(f(0), f(1), f(2), f(3), f(4), f(5), f(6), f(7), f(8), f(9), f(10), f(11), f(12), usr, pass, TUsuario, TPassword, f(13))
        End Function

        ''' <summary>
        ''' The request takes usr and pass first, then the fourteen filters; when a caller leaves
        ''' out a15, it is sent as an empty string.
        ''' </summary>
        Public Function getTransaccionesManual(a2 As String, a3 As String, a4 As String, a5 As String, a6 As String, a7 As String, a8 As String, a9 As String, a10 As String, a11 As String, a12 As String, a13 As String, a14 As String, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String, Optional a15 As String = "") As ssenasatest.getTransaccionesResponse
            Dim request As New ssenasatest.getTransacciones(usr, pass, a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, a15)
            ' Each call builds a new factory and channel through GetClient.
            Return GetClient(TUsuario, TPassword).getTransacciones(request)
        End Function

        Public Function sendCancelaTransac(ByVal id As Long, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As ssenasatest.sendCancelaTransacResponse
            ' The argument order differs between request types: sendCancelaTransac takes the id
            ' before usr and pass, while sendAlertaTransacc and sendConfirmaTransacc take usr and
            ' pass first.
            Return GetClient(TUsuario, TPassword).sendCancelaTransac(New ssenasatest.sendCancelaTransac(id, usr, pass))
        End Function

        ''' <summary>
        ''' The ids array is passed as given; this method does not check whether it is empty or
        ''' Nothing.
        ''' </summary>
        Public Function sendAlertaTransacc(ByVal ids As Long(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As ssenasatest.sendAlertaTransaccResponse
            Return GetClient(TUsuario, TPassword).sendAlertaTransacc(New ssenasatest.sendAlertaTransacc(usr, pass, ids))
        End Function

        Public Function sendConfirmaTransacc(ByVal confirmaciones As ssenasatest.confirmacionTransaccionSenasaDTO(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As ssenasatest.sendConfirmaTransaccResponse
            Return GetClient(TUsuario, TPassword).sendConfirmaTransacc(New ssenasatest.sendConfirmaTransacc(usr, pass, confirmaciones))
        End Function
    End Class

    ''' <summary>
    ''' Same operations as senasaTest, but against the production address with the ssenasa types;
    ''' these request and response types cannot be swapped with the ssenasatest ones.
    ''' </summary>
    Friend Class senasa
        Private Function GetClient(ByVal usr As String, ByVal pass As String) As ssenasa.IWebServiceSenasaPortType
            Return CrearCanal(Of ssenasa.IWebServiceSenasaPortType)(ssDireccionServicio, usr, pass, 0)
        End Function

        Public Function getTransacciones(ByVal t As sTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As ssenasa.getTransaccionesResponse
            Dim f As String() = FiltrosSenasa(t)
            ' Same mapping of filters as in senasaTest.getTransacciones.
            Return getTransaccionesManual(f(0), f(1), f(2), f(3), f(4), f(5), f(6), f(7), f(8), f(9), f(10), f(11), f(12), usr, pass, TUsuario, TPassword, f(13))
        End Function

        Public Function getTransaccionesManual(a2 As String, a3 As String, a4 As String, a5 As String, a6 As String, a7 As String, a8 As String, a9 As String, a10 As String, a11 As String, a12 As String, a13 As String, a14 As String, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String, Optional a15 As String = "") As ssenasa.getTransaccionesResponse
            Dim request As New ssenasa.getTransacciones(usr, pass, a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, a15)
            Return GetClient(TUsuario, TPassword).getTransacciones(request)
        End Function

        Public Function sendCancelaTransac(ByVal id As Long, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As ssenasa.sendCancelaTransacResponse
            Return GetClient(TUsuario, TPassword).sendCancelaTransac(New ssenasa.sendCancelaTransac(id, usr, pass))
        End Function

        Public Function sendAlertaTransacc(ByVal ids As Long(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As ssenasa.sendAlertaTransaccResponse
            Return GetClient(TUsuario, TPassword).sendAlertaTransacc(New ssenasa.sendAlertaTransacc(usr, pass, ids))
        End Function

        Public Function sendConfirmaTransacc(ByVal confirmaciones As ssenasa.confirmacionTransaccionSenasaDTO(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As ssenasa.sendConfirmaTransaccResponse
            Return GetClient(TUsuario, TPassword).sendConfirmaTransacc(New ssenasa.sendConfirmaTransacc(usr, pass, confirmaciones))
        End Function
    End Class

    Friend Class vvsenasaTest
        ''' <summary>
        ''' Send timeout in milliseconds; it must be set before the first call, because GetClient
        ''' reads it every time it builds a channel. 0 keeps the binding's default.
        ''' </summary>
        Friend isendtimeout As Integer

        Private Function GetClient(ByVal usr As String, ByVal pass As String) As vsenasatest.IWebServiceSenasaPortType
            Return CrearCanal(Of vsenasatest.IWebServiceSenasaPortType)(ssDireccionServicioTest, usr, pass, isendtimeout)
        End Function

        ''' <summary>
        ''' Named in the singular but calls saveTransacciones; that request takes the data first,
        ''' then usr and pass.
        ''' </summary>
        Public Function saveTransaccion(ByVal transacciones As vsenasatest.transaccionSenasaDTO(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasatest.saveTransaccionesResponse
            Return GetClient(TUsuario, TPassword).saveTransacciones(New vsenasatest.saveTransacciones(transacciones, usr, pass))
        End Function

        Public Function getTransacciones(ByVal t As sTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasatest.getTransaccionesResponse
            Dim f As String() = FiltrosSenasa(t)
            ' The filter array fills the arguments in the same order as in the other
            ' getTransacciones methods.
            Return getTransaccionesManual(f(0), f(1), f(2), f(3), f(4), f(5), f(6), f(7), f(8), f(9), f(10), f(11), f(12), usr, pass, TUsuario, TPassword, f(13))
        End Function

        Public Function getTransaccionesManual(a2 As String, a3 As String, a4 As String, a5 As String, a6 As String, a7 As String, a8 As String, a9 As String, a10 As String, a11 As String, a12 As String, a13 As String, a14 As String, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String, Optional a15 As String = "") As vsenasatest.getTransaccionesResponse
            Dim request As New vsenasatest.getTransacciones(usr, pass, a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, a15)
            Return GetClient(TUsuario, TPassword).getTransacciones(request)
        End Function

        Public Function sendCancelaTransac(ByVal id As Long, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasatest.sendCancelaTransacResponse
            Return GetClient(TUsuario, TPassword).sendCancelaTransac(New vsenasatest.sendCancelaTransac(id, usr, pass))
        End Function

        Public Function sendAlertaTransacc(ByVal ids As Long(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasatest.sendAlertaTransaccResponse
            Return GetClient(TUsuario, TPassword).sendAlertaTransacc(New vsenasatest.sendAlertaTransacc(usr, pass, ids))
        End Function

        Public Function sendConfirmaTransacc(ByVal confirmaciones As vsenasatest.confirmacionTransaccionSenasaDTO(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasatest.sendConfirmaTransaccResponse
            Return GetClient(TUsuario, TPassword).sendConfirmaTransacc(New vsenasatest.sendConfirmaTransacc(usr, pass, confirmaciones))
        End Function
    End Class

    ''' <summary>
    ''' Production version of vvsenasaTest, with the same timeout field and operations.
    ''' </summary>
    Friend Class vvsenasa
        Friend isendtimeout As Integer

        Private Function GetClient(ByVal usr As String, ByVal pass As String) As vsenasa.IWebServiceSenasaPortType
            Return CrearCanal(Of vsenasa.IWebServiceSenasaPortType)(ssDireccionServicio, usr, pass, isendtimeout)
        End Function

        Public Function saveTransaccion(ByVal transacciones As vsenasa.transaccionSenasaDTO(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasa.saveTransaccionesResponse
            ' The data goes before usr and pass, as in the test class.
            Return GetClient(TUsuario, TPassword).saveTransacciones(New vsenasa.saveTransacciones(transacciones, usr, pass))
        End Function

        Public Function getTransacciones(ByVal t As sTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasa.getTransaccionesResponse
            Dim f As String() = FiltrosSenasa(t)
            Return getTransaccionesManual(f(0), f(1), f(2), f(3), f(4), f(5), f(6), f(7), f(8), f(9), f(10), f(11), f(12), usr, pass, TUsuario, TPassword, f(13))
        End Function

        Public Function getTransaccionesManual(a2 As String, a3 As String, a4 As String, a5 As String, a6 As String, a7 As String, a8 As String, a9 As String, a10 As String, a11 As String, a12 As String, a13 As String, a14 As String, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String, Optional a15 As String = "") As vsenasa.getTransaccionesResponse
            Dim request As New vsenasa.getTransacciones(usr, pass, a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, a15)
            Return GetClient(TUsuario, TPassword).getTransacciones(request)
        End Function

        Public Function sendCancelaTransac(ByVal id As Long, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasa.sendCancelaTransacResponse
            Return GetClient(TUsuario, TPassword).sendCancelaTransac(New vsenasa.sendCancelaTransac(id, usr, pass))
        End Function

        Public Function sendAlertaTransacc(ByVal ids As Long(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasa.sendAlertaTransaccResponse
            Return GetClient(TUsuario, TPassword).sendAlertaTransacc(New vsenasa.sendAlertaTransacc(usr, pass, ids))
        End Function

        Public Function sendConfirmaTransacc(ByVal confirmaciones As vsenasa.confirmacionTransaccionSenasaDTO(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As vsenasa.sendConfirmaTransaccResponse
            Return GetClient(TUsuario, TPassword).sendConfirmaTransacc(New vsenasa.sendConfirmaTransacc(usr, pass, confirmaciones))
        End Function
    End Class

    Friend Class ppanmattest
        ''' <summary>
        ''' Send timeout in milliseconds, with the same meaning as in vvsenasaTest.
        ''' </summary>
        Friend isendtimeout As Integer

        Private Function GetClient(ByVal usr As String, ByVal pass As String) As panmatTest.IWebService
            ' amtDireccionServicioTest is the test counterpart of amtDireccionServicio.
            Return CrearCanal(Of panmatTest.IWebService)(amtDireccionServicioTest, usr, pass, isendtimeout)
        End Function

        Public Function InformarProducto(ByVal transacciones As panmatTest.transaccionDTO(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As panmatTest.informarProductoResponse
            ' The transactions go before usr and pass in the request.
            Return GetClient(TUsuario, TPassword).informarProducto(New panmatTest.informarProducto(transacciones, usr, pass))
        End Function

        ''' <summary>
        ''' Sends t as the query; when ArchivoXMLEnviado is set the request is written there first,
        ''' as aanmatTest.getTransaccionesWS does. Empty numeric fields go out as 0.
        ''' </summary>
        Public Function getTransaccionesWS(ByVal t As aTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String, ByVal ArchivoXMLEnviado As String) As panmatTest.getTransaccionesWSResponse
            ' Val reads only the leading number of the text and CLng converts the resulting
            ' Double: "" gives 0, "42" gives 42 and "12abc" gives 12. The other fields of t are
            ' passed as they are.
            Dim request As New panmatTest.getTransaccionesWS(usr, pass, CLng(Val(t.id_transaccion)), t.gln_origen, t.gln_destino, t.gln_informador, t.gtin, t.lote, t.numero_serial, CLng(Val(t.id_evento)),
                                                             t.fechaOpDesde, t.fechaOpHasta, t.fechaTDesde, t.fechatHasta, t.fechaVtoDesde, t.fechaVtoHasta, t.n_remito, t.n_factura,
                                                             t.idProvincia, t.idEstadoTransaccion, t.pagina, t.offset, t.orderby)
            ' The file is written before sending, so the request is kept even when the call fails;
            ' any error while writing is ignored and the request still goes out.
            If ArchivoXMLEnviado <> "" Then
                Try
                    Dim xmlSerializer As New XmlSerializer(GetType(panmatTest.getTransaccionesWS))
                    Dim writer As New StreamWriter(ArchivoXMLEnviado)
                    xmlSerializer.Serialize(writer, request)
                    writer.Close()
                Catch ex As Exception

                End Try
            End If
            ' GetClient builds a new channel here, after the optional file write.
            Return GetClient(TUsuario, TPassword).getTransaccionesWS(request)
        End Function

        Public Function getCatalogoElectronicoByGLN(ByVal gln As String, ByVal cuit As String, ByVal descripcion As String, ByVal idTipoAgente As Long, ByVal idProvincia As Long, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As panmatTest.getCatalogoElectronicoByGLNResponse
            ' The request takes idProvincia before idTipoAgente, the opposite of this method's
            ' parameter order; its last two arguments are always 0.
            Dim request As New panmatTest.getCatalogoElectronicoByGLN(usr, pass, gln, cuit, descripcion, idProvincia, idTipoAgente, 0, 0)
            Return GetClient(TUsuario, TPassword).getCatalogoElectronicoByGLN(request)
        End Function

        Public Function sendCancelacTransacc(ByVal cId As String, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As panmatTest.sendCancelacTransaccResponse
            ' cId is converted with CLng, so text that is not numeric throws and the exception
            ' reaches the caller, since nothing here catches it.
            Return GetClient(TUsuario, TPassword).sendCancelacTransacc(New panmatTest.sendCancelacTransacc(CLng(cId), usr, pass))
        End Function
    End Class

    ''' <summary>
    ''' Production version of ppanmattest, using amtDireccionServicio.
    ''' </summary>
    Friend Class ppanmat
        Friend isendtimeout As Integer

        Private Function GetClient(ByVal usr As String, ByVal pass As String) As panmat.IWebService
            Return CrearCanal(Of panmat.IWebService)(amtDireccionServicio, usr, pass, isendtimeout)
        End Function

        Public Function InformarProducto(ByVal transacciones As panmat.transaccionDTO(), ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As panmat.informarProductoResponse
            Return GetClient(TUsuario, TPassword).informarProducto(New panmat.informarProducto(transacciones, usr, pass))
        End Function

        Public Function getTransaccionesWS(ByVal t As aTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String, ByVal ArchivoXMLEnviado As String) As panmat.getTransaccionesWSResponse
            ' Numeric fields are converted with Val as in ppanmattest.getTransaccionesWS.
            Dim request As New panmat.getTransaccionesWS(usr, pass, CLng(Val(t.id_transaccion)), t.gln_origen, t.gln_destino, t.gln_informador, t.gtin, t.lote, t.numero_serial, CLng(Val(t.id_evento)),
                                                         t.fechaOpDesde, t.fechaOpHasta, t.fechaTDesde, t.fechatHasta, t.fechaVtoDesde, t.fechaVtoHasta, t.n_remito, t.n_factura,
                                                         t.idProvincia, t.idEstadoTransaccion, t.pagina, t.offset, t.orderby)
            ' Write errors are ignored here as well, and the request is sent either way.
            If ArchivoXMLEnviado <> "" Then
                Try
                    Dim xmlSerializer As New XmlSerializer(GetType(panmat.getTransaccionesWS))
                    Dim writer As New StreamWriter(ArchivoXMLEnviado)
                    xmlSerializer.Serialize(writer, request)
                    writer.Close()
                Catch ex As Exception

                End Try
            End If
            Return GetClient(TUsuario, TPassword).getTransaccionesWS(request)
        End Function

        Public Function getCatalogoElectronicoByGLN(ByVal gln As String, ByVal cuit As String, ByVal descripcion As String, ByVal idTipoAgente As Long, ByVal idProvincia As Long, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As panmat.getCatalogoElectronicoByGLNResponse
            ' idProvincia and idTipoAgente are swapped relative to the parameters here too, and
            ' the last two arguments are again 0.
            Dim request As New panmat.getCatalogoElectronicoByGLN(usr, pass, gln, cuit, descripcion, idProvincia, idTipoAgente, 0, 0)
            Return GetClient(TUsuario, TPassword).getCatalogoElectronicoByGLN(request)
        End Function

        Public Function sendCancelacTransacc(ByVal cId As String, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As panmat.sendCancelacTransaccResponse
            ' A non-numeric cId throws before any channel is built.
            Return GetClient(TUsuario, TPassword).sendCancelacTransacc(New panmat.sendCancelacTransacc(CLng(cId), usr, pass))
        End Function
    End Class

End Class
