' Wraps a remote service contract so each operation can be called like a local method, with two
' ways into every operation. The request-wrapper overload sends a message object straight through
' the ClientBase channel. The flattened overload takes loose arguments, copies them into a new
' message object and routes it through the interface member. It then returns only the message's
' return payload. State lives in the ClientBase instance: the constructor picks the endpoint and
' binding, and every call then goes through that one channel. Faults and communication errors are
' never caught here, so they reach the caller.
Imports System.ServiceModel

Namespace anmat

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over every member of this class, so stepping
    ''' into a call lands in the caller rather than in these one-line forwards. Implementing the
    ''' contract interface is what lets the flattened overloads cast Me to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class WebServicePortTypeClient
        Inherits System.ServiceModel.ClientBase(Of WSAFIPFE.anmat.IWebServicePortType)
        Implements WSAFIPFE.anmat.IWebServicePortType

        ''' <summary>
        ''' Takes the endpoint from the application's configuration for this contract; ClientBase
        ''' throws when configuration offers no endpoint for it, or more than one without a name to
        ''' choose.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Selects the endpoint element by its configured name, so one config file can hold several
        ''' endpoints for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Keeps the named endpoint's binding and behaviors but replaces its address with this
        ''' string, so the same configuration can point at another server.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Same as the string form, but the address arrives already parsed, which lets callers
        ''' attach identity or headers to it.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Needs no configuration file at all: the binding and address given here fully define the
        ''' endpoint.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' EditorBrowsable Advanced hides this request-wrapper overload from ordinary IntelliSense
        ''' lists, steering callers to the flattened overload below while the interface still needs
        ''' this member.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function sendMedicamentosFraccion(ByVal request As WSAFIPFE.anmat.sendMedicamentosFraccion) As WSAFIPFE.anmat.sendMedicamentosFraccionResponse Implements WSAFIPFE.anmat.IWebServicePortType.sendMedicamentosFraccion
            ' MyBase.Channel is the typed proxy ClientBase keeps for the contract, so this line
            ' performs the actual remote call and any exception it raises propagates unhandled.
            Return MyBase.Channel.sendMedicamentosFraccion(request)
        End Function

        ''' <summary>
        ''' Flattened overload: the array goes first here, while sendConfirmaTransacc and
        ''' sendAlertaTransacc take their arrays as the third argument, so argument position matters
        ''' across operations.
        ''' </summary>
        Public Function sendMedicamentosFraccion(ByVal arg0 As WSAFIPFE.anmat.medicamentosDTOFraccion(), ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.anmat.webServiceResult
            ' A fresh message object is built per call, so nothing from a previous call leaks into
            ' this one.
            Dim inValue As WSAFIPFE.anmat.sendMedicamentosFraccion = New WSAFIPFE.anmat.sendMedicamentosFraccion()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            ' Casting Me to the interface selects the request-wrapper implementation above rather
            ' than this overload, so both entry points end in the same channel call.
            Dim retVal As WSAFIPFE.anmat.sendMedicamentosFraccionResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).sendMedicamentosFraccion(inValue)
            ' The brackets escape the keyword Return, used here as a member name; only this
            ' payload is handed back and the rest of the response message is dropped.
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function sendConfirmaTransacc(ByVal request As WSAFIPFE.anmat.sendConfirmaTransacc) As WSAFIPFE.anmat.sendConfirmaTransaccResponse Implements WSAFIPFE.anmat.IWebServicePortType.sendConfirmaTransacc
            Return MyBase.Channel.sendConfirmaTransacc(request)
        End Function

        ''' <summary>
        ''' The array of confirmation items is arg2, after the two strings, unlike sendMedicamentos
        ''' where the array is arg0.
        ''' </summary>
        Public Function sendConfirmaTransacc(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As WSAFIPFE.anmat.confirmacionTransaccionDTO) As WSAFIPFE.anmat.webServiceConfirmResult
            Dim inValue As WSAFIPFE.anmat.sendConfirmaTransacc = New WSAFIPFE.anmat.sendConfirmaTransacc()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.anmat.sendConfirmaTransaccResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).sendConfirmaTransacc(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function sendCancelacTransacc(ByVal request As WSAFIPFE.anmat.sendCancelacTransacc) As WSAFIPFE.anmat.sendCancelacTransaccResponse Implements WSAFIPFE.anmat.IWebServicePortType.sendCancelacTransacc
            Return MyBase.Channel.sendCancelacTransacc(request)
        End Function

        ''' <summary>
        ''' arg0 is a Long, not a string; the two strings that follow are copied unchanged into the
        ''' message.
        ''' </summary>
        Public Function sendCancelacTransacc(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.anmat.webServiceResult
            Dim inValue As WSAFIPFE.anmat.sendCancelacTransacc = New WSAFIPFE.anmat.sendCancelacTransacc()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.anmat.sendCancelacTransaccResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).sendCancelacTransacc(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function getTransaccionesNoConfirmadas(ByVal request As WSAFIPFE.anmat.getTransaccionesNoConfirmadas) As WSAFIPFE.anmat.getTransaccionesNoConfirmadasResponse Implements WSAFIPFE.anmat.IWebServicePortType.getTransaccionesNoConfirmadas
            Return MyBase.Channel.getTransaccionesNoConfirmadas(request)
        End Function

        ''' <summary>
        ''' Twenty-one purely positional arguments of mixed String and Long type; swapping two
        ''' adjacent strings, for example arg3 and arg4, still compiles and silently sends the
        ''' values in the wrong fields.
        ''' </summary>
        Public Function getTransaccionesNoConfirmadas(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As Long, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As String, ByVal arg16 As Long, ByVal arg17 As String, ByVal arg18 As String, ByVal arg19 As Long, ByVal arg20 As Long) As WSAFIPFE.anmat.transaccionesNoConfirmadasWSResult
            Dim inValue As WSAFIPFE.anmat.getTransaccionesNoConfirmadas = New WSAFIPFE.anmat.getTransaccionesNoConfirmadas()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            inValue.arg8 = arg8
            inValue.arg9 = arg9
            inValue.arg10 = arg10
            inValue.arg11 = arg11
            inValue.arg12 = arg12
            inValue.arg13 = arg13
            inValue.arg14 = arg14
            inValue.arg15 = arg15
            inValue.arg16 = arg16
            inValue.arg17 = arg17
            inValue.arg18 = arg18
            inValue.arg19 = arg19
            inValue.arg20 = arg20
            ' Same routing as the other operations: the interface member sends the fully filled
            ' message over the channel.
            Dim retVal As WSAFIPFE.anmat.getTransaccionesNoConfirmadasResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).getTransaccionesNoConfirmadas(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function sendAlertaTransacc(ByVal request As WSAFIPFE.anmat.sendAlertaTransacc) As WSAFIPFE.anmat.sendAlertaTransaccResponse Implements WSAFIPFE.anmat.IWebServicePortType.sendAlertaTransacc
            Return MyBase.Channel.sendAlertaTransacc(request)
        End Function

        ''' <summary>
        ''' arg2 is an array of Long; the array reference is placed in the message as given, not
        ''' copied element by element here.
        ''' </summary>
        Public Function sendAlertaTransacc(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As Long) As WSAFIPFE.anmat.webServiceResult
            Dim inValue As WSAFIPFE.anmat.sendAlertaTransacc = New WSAFIPFE.anmat.sendAlertaTransacc()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.anmat.sendAlertaTransaccResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).sendAlertaTransacc(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function sendMedicamentos(ByVal request As WSAFIPFE.anmat.sendMedicamentos) As WSAFIPFE.anmat.sendMedicamentosResponse Implements WSAFIPFE.anmat.IWebServicePortType.sendMedicamentos
            Return MyBase.Channel.sendMedicamentos(request)
        End Function

        Public Function sendMedicamentos(ByVal arg0() As WSAFIPFE.anmat.medicamentosDTO, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.anmat.webServiceResult
            Dim inValue As WSAFIPFE.anmat.sendMedicamentos = New WSAFIPFE.anmat.sendMedicamentos()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.anmat.sendMedicamentosResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).sendMedicamentos(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function getConsultaStock(ByVal request As WSAFIPFE.anmat.getConsultaStock) As WSAFIPFE.anmat.getConsultaStockResponse Implements WSAFIPFE.anmat.IWebServicePortType.getConsultaStock
            Return MyBase.Channel.getConsultaStock(request)
        End Function

        ''' <summary>
        ''' Eleven positional arguments; the Long ones sit at positions 5, 9 and 10, so moving an
        ''' argument shifts it into a field of a different type or meaning.
        ''' </summary>
        Public Function getConsultaStock(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As Long, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As Long, ByVal arg10 As Long) As WSAFIPFE.anmat.consultaStockWSResult
            Dim inValue As WSAFIPFE.anmat.getConsultaStock = New WSAFIPFE.anmat.getConsultaStock()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            inValue.arg8 = arg8
            inValue.arg9 = arg9
            inValue.arg10 = arg10
            Dim retVal As WSAFIPFE.anmat.getConsultaStockResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).getConsultaStock(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function getEnviosPropiosAlertados(ByVal request As WSAFIPFE.anmat.getEnviosPropiosAlertados) As WSAFIPFE.anmat.getEnviosPropiosAlertadosResponse Implements WSAFIPFE.anmat.IWebServicePortType.getEnviosPropiosAlertados
            Return MyBase.Channel.getEnviosPropiosAlertados(request)
        End Function

        ''' <summary>
        ''' Returns the same transaccionesNoConfirmadasWSResult type as
        ''' getTransaccionesNoConfirmadas, so callers can share result-handling code between the two
        ''' operations.
        ''' </summary>
        Public Function getEnviosPropiosAlertados(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As Long, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As Long, ByVal arg15 As Long) As WSAFIPFE.anmat.transaccionesNoConfirmadasWSResult
            Dim inValue As WSAFIPFE.anmat.getEnviosPropiosAlertados = New WSAFIPFE.anmat.getEnviosPropiosAlertados()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            inValue.arg8 = arg8
            inValue.arg9 = arg9
            inValue.arg10 = arg10
            inValue.arg11 = arg11
            inValue.arg12 = arg12
            inValue.arg13 = arg13
            inValue.arg14 = arg14
            inValue.arg15 = arg15
            Dim retVal As WSAFIPFE.anmat.getEnviosPropiosAlertadosResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).getEnviosPropiosAlertados(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function sendCancelacTransaccParcial(ByVal request As WSAFIPFE.anmat.sendCancelacTransaccParcial) As WSAFIPFE.anmat.sendCancelacTransaccParcialResponse Implements WSAFIPFE.anmat.IWebServicePortType.sendCancelacTransaccParcial
            Return MyBase.Channel.sendCancelacTransaccParcial(request)
        End Function

        ''' <summary>
        ''' Five arguments, the first a Long; it mirrors sendCancelacTransacc with two extra
        ''' strings.
        ''' </summary>
        Public Function sendCancelacTransaccParcial(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String) As WSAFIPFE.anmat.webServiceResult
            Dim inValue As WSAFIPFE.anmat.sendCancelacTransaccParcial = New WSAFIPFE.anmat.sendCancelacTransaccParcial()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            Dim retVal As WSAFIPFE.anmat.sendCancelacTransaccParcialResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).sendCancelacTransaccParcial(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function getTransaccionesWS(ByVal request As WSAFIPFE.anmat.getTransaccionesWS) As WSAFIPFE.anmat.getTransaccionesWSResponse Implements WSAFIPFE.anmat.IWebServicePortType.getTransaccionesWS
            Return MyBase.Channel.getTransaccionesWS(request)
        End Function

        ''' <summary>
        ''' Eighteen positional arguments ending in three Longs (arg15 to arg17); each is copied
        ''' one-to-one into the field of the same name.
        ''' </summary>
        Public Function getTransaccionesWS(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As Long, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As Long, ByVal arg16 As Long, ByVal arg17 As Long) As WSAFIPFE.anmat.transaccionesWSResult
            Dim inValue As WSAFIPFE.anmat.getTransaccionesWS = New WSAFIPFE.anmat.getTransaccionesWS()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            inValue.arg8 = arg8
            inValue.arg9 = arg9
            inValue.arg10 = arg10
            inValue.arg11 = arg11
            inValue.arg12 = arg12
            inValue.arg13 = arg13
            inValue.arg14 = arg14
            inValue.arg15 = arg15
            inValue.arg16 = arg16
            inValue.arg17 = arg17
            Dim retVal As WSAFIPFE.anmat.getTransaccionesWSResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).getTransaccionesWS(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function getCatalogoElectronicoByGTIN(ByVal request As WSAFIPFE.anmat.getCatalogoElectronicoByGTIN) As WSAFIPFE.anmat.getCatalogoElectronicoByGTINResponse Implements WSAFIPFE.anmat.IWebServicePortType.getCatalogoElectronicoByGTIN
            Return MyBase.Channel.getCatalogoElectronicoByGTIN(request)
        End Function

        ''' <summary>
        ''' Eight arguments: six strings followed by two Longs, copied in the same order into the
        ''' message.
        ''' </summary>
        Public Function getCatalogoElectronicoByGTIN(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As Long, ByVal arg7 As Long) As WSAFIPFE.anmat.catalogoGTINResult
            Dim inValue As WSAFIPFE.anmat.getCatalogoElectronicoByGTIN = New WSAFIPFE.anmat.getCatalogoElectronicoByGTIN()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            Dim retVal As WSAFIPFE.anmat.getCatalogoElectronicoByGTINResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).getCatalogoElectronicoByGTIN(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function getCatalogoElectronicoByGLN(ByVal request As WSAFIPFE.anmat.getCatalogoElectronicoByGLN) As WSAFIPFE.anmat.getCatalogoElectronicoByGLNResponse Implements WSAFIPFE.anmat.IWebServicePortType.getCatalogoElectronicoByGLN
            Return MyBase.Channel.getCatalogoElectronicoByGLN(request)
        End Function

        ''' <summary>
        ''' Ten arguments; unlike the GTIN lookup, a string (arg9) follows the block of four Longs.
        ''' </summary>
        Public Function getCatalogoElectronicoByGLN(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As Long, ByVal arg6 As Long, ByVal arg7 As Long, ByVal arg8 As Long, ByVal arg9 As String) As WSAFIPFE.anmat.catalogoGLNResult
            Dim inValue As WSAFIPFE.anmat.getCatalogoElectronicoByGLN = New WSAFIPFE.anmat.getCatalogoElectronicoByGLN()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            inValue.arg3 = arg3
            inValue.arg4 = arg4
            inValue.arg5 = arg5
            inValue.arg6 = arg6
            inValue.arg7 = arg7
            inValue.arg8 = arg8
            inValue.arg9 = arg9
            Dim retVal As WSAFIPFE.anmat.getCatalogoElectronicoByGLNResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).getCatalogoElectronicoByGLN(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Function sendMedicamentosDHSerie(ByVal request As WSAFIPFE.anmat.sendMedicamentosDHSerie) As WSAFIPFE.anmat.sendMedicamentosDHSerieResponse Implements WSAFIPFE.anmat.IWebServicePortType.sendMedicamentosDHSerie
            Return MyBase.Channel.sendMedicamentosDHSerie(request)
        End Function

        ''' <summary>
        ''' Takes an array of medicamentosDTODHSerie items first, then two strings, the same shape
        ''' as sendMedicamentos with a different item type.
        ''' </summary>
        Public Function sendMedicamentosDHSerie(ByVal arg0() As WSAFIPFE.anmat.medicamentosDTODHSerie, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.anmat.webServiceResult
            Dim inValue As WSAFIPFE.anmat.sendMedicamentosDHSerie = New WSAFIPFE.anmat.sendMedicamentosDHSerie()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.anmat.sendMedicamentosDHSerieResponse = CType(Me, WSAFIPFE.anmat.IWebServicePortType).sendMedicamentosDHSerie(inValue)
            ' As in every flattened overload, only the return payload of the response message
            ' reaches the caller.
            Return retVal.[return]
        End Function

    End Class


End Namespace
