' Client proxy for a SOAP service, built on WCF's ClientBase over the IWebServiceSenasaPortType
' contract. Each of the six operations has two overloads. One takes the full request message and
' forwards it straight to the channel. The other takes the individual arguments, packs them into a
' new request message, dispatches it through the interface implementation and unwraps the return
' member of the response. The constructors only choose how the endpoint and binding are resolved,
' and no method catches exceptions, so communication and fault errors reach the caller.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace vsenasatest

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them, so a
    ''' breakpoint placed inside is the way to stop here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WebServiceSenasaPortTypeClient
        Inherits System.ServiceModel.ClientBase(Of WSAFIPFE.vsenasatest.IWebServiceSenasaPortType)
        Implements WSAFIPFE.vsenasatest.IWebServiceSenasaPortType

        ''' <summary>
        ''' Reads the endpoint settings from the application's configuration, where ClientBase needs
        ''' exactly one endpoint for this contract, or construction fails.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Selects a named endpoint element from configuration, which is needed when several
        ''' endpoints for the same contract are configured.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub

        ''' <summary>
        ''' Uses the binding and behaviors of the named configured endpoint but replaces its address
        ''' with the given URI string.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Same as the string-address overload, except that the address object can also carry
        ''' identity and headers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ''' <summary>
        ''' Needs no configuration file, because the binding and the address are both supplied in
        ''' code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub

        ''' <summary>
        ''' Raw form: the caller builds the saveTransacciones message, and the typed channel created
        ''' by ClientBase sends it and returns the response message unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function saveTransacciones(ByVal request As WSAFIPFE.vsenasatest.saveTransacciones) As WSAFIPFE.vsenasatest.saveTransaccionesResponse Implements WSAFIPFE.vsenasatest.IWebServiceSenasaPortType.saveTransacciones
            Return MyBase.Channel.saveTransacciones(request)
        End Function

        ''' <summary>
        ''' Convenience form: arg0 is the array of transaction DTOs, and arg1 and arg2 are passed
        ''' through as given; the meaning of each argument is set by the service contract and is not
        ''' checked here.
        ''' </summary>
        Public Function saveTransacciones(ByVal arg0() As WSAFIPFE.vsenasatest.transaccionSenasaDTO, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.vsenasatest.webServiceResult
            Dim inValue As WSAFIPFE.vsenasatest.saveTransacciones = New WSAFIPFE.vsenasatest.saveTransacciones()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            ' Casting Me to the interface routes the call through the Implements method above, so
            ' both overloads share one path to the channel.
            Dim retVal As WSAFIPFE.vsenasatest.saveTransaccionesResponse = CType(Me,WSAFIPFE.vsenasatest.IWebServiceSenasaPortType).saveTransacciones(inValue)
            ' The brackets are needed because Return is a keyword; only this member of the
            ' response reaches the caller.
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getTransaccionesAlertadas(ByVal request As WSAFIPFE.vsenasatest.getTransaccionesAlertadas) As WSAFIPFE.vsenasatest.getTransaccionesAlertadasResponse Implements WSAFIPFE.vsenasatest.IWebServiceSenasaPortType.getTransaccionesAlertadas
            Return MyBase.Channel.getTransaccionesAlertadas(request)
        End Function

        ''' <summary>
        ''' Copies 17 string filters and two Long values field by field into the request; a Nothing
        ''' string is assigned unchanged, with no default applied.
        ''' </summary>
        Public Function getTransaccionesAlertadas(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As String, ByVal arg16 As String, ByVal arg17 As Long, ByVal arg18 As Long) As WSAFIPFE.vsenasatest.resultadoTransaccionSenasaPaginadoWS
            Dim inValue As WSAFIPFE.vsenasatest.getTransaccionesAlertadas = New WSAFIPFE.vsenasatest.getTransaccionesAlertadas()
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
            ' Follows the same dispatch path as the other convenience overloads, and the paged
            ' result object is returned as received.
            Dim retVal As WSAFIPFE.vsenasatest.getTransaccionesAlertadasResponse = CType(Me,WSAFIPFE.vsenasatest.IWebServiceSenasaPortType).getTransaccionesAlertadas(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendCancelaTransac(ByVal request As WSAFIPFE.vsenasatest.sendCancelaTransac) As WSAFIPFE.vsenasatest.sendCancelaTransacResponse Implements WSAFIPFE.vsenasatest.IWebServiceSenasaPortType.sendCancelaTransac
            Return MyBase.Channel.sendCancelaTransac(request)
        End Function

        ''' <summary>
        ''' arg0 is a single Long here, unlike the array in sendAlertaTransacc, and both methods
        ''' return the shared webServiceResult type.
        ''' </summary>
        Public Function sendCancelaTransac(ByVal arg0 As Long, ByVal arg1 As String, ByVal arg2 As String) As WSAFIPFE.vsenasatest.webServiceResult
            Dim inValue As WSAFIPFE.vsenasatest.sendCancelaTransac = New WSAFIPFE.vsenasatest.sendCancelaTransac()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.vsenasatest.sendCancelaTransacResponse = CType(Me,WSAFIPFE.vsenasatest.IWebServiceSenasaPortType).sendCancelaTransac(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendAlertaTransacc(ByVal request As WSAFIPFE.vsenasatest.sendAlertaTransacc) As WSAFIPFE.vsenasatest.sendAlertaTransaccResponse Implements WSAFIPFE.vsenasatest.IWebServiceSenasaPortType.sendAlertaTransacc
            Return MyBase.Channel.sendAlertaTransacc(request)
        End Function

        ''' <summary>
        ''' arg2 is an array of Long values sent in one request; an empty or Nothing array is not
        ''' rejected here.
        ''' </summary>
        Public Function sendAlertaTransacc(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As Long) As WSAFIPFE.vsenasatest.webServiceResult
            Dim inValue As WSAFIPFE.vsenasatest.sendAlertaTransacc = New WSAFIPFE.vsenasatest.sendAlertaTransacc()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.vsenasatest.sendAlertaTransaccResponse = CType(Me,WSAFIPFE.vsenasatest.IWebServiceSenasaPortType).sendAlertaTransacc(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendConfirmaTransacc(ByVal request As WSAFIPFE.vsenasatest.sendConfirmaTransacc) As WSAFIPFE.vsenasatest.sendConfirmaTransaccResponse Implements WSAFIPFE.vsenasatest.IWebServiceSenasaPortType.sendConfirmaTransacc
            Return MyBase.Channel.sendConfirmaTransacc(request)
        End Function

        ''' <summary>
        ''' Sends the confirmation DTO array in arg2 together with the two strings in arg0 and arg1.
        ''' </summary>
        Public Function sendConfirmaTransacc(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2() As WSAFIPFE.vsenasatest.confirmacionTransaccionSenasaDTO) As WSAFIPFE.vsenasatest.webServiceResult
            Dim inValue As WSAFIPFE.vsenasatest.sendConfirmaTransacc = New WSAFIPFE.vsenasatest.sendConfirmaTransacc()
            inValue.arg0 = arg0
            inValue.arg1 = arg1
            inValue.arg2 = arg2
            Dim retVal As WSAFIPFE.vsenasatest.sendConfirmaTransaccResponse = CType(Me,WSAFIPFE.vsenasatest.IWebServiceSenasaPortType).sendConfirmaTransacc(inValue)
            Return retVal.[return]
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getTransacciones(ByVal request As WSAFIPFE.vsenasatest.getTransacciones) As WSAFIPFE.vsenasatest.getTransaccionesResponse Implements WSAFIPFE.vsenasatest.IWebServiceSenasaPortType.getTransacciones
            Return MyBase.Channel.getTransacciones(request)
        End Function

        ''' <summary>
        ''' Works like getTransaccionesAlertadas but takes 16 string arguments and no Long
        ''' arguments, and it returns the same paged result type.
        ''' </summary>
        Public Function getTransacciones(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As String, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As String, ByVal arg8 As String, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As String, ByVal arg14 As String, ByVal arg15 As String) As WSAFIPFE.vsenasatest.resultadoTransaccionSenasaPaginadoWS
            Dim inValue As WSAFIPFE.vsenasatest.getTransacciones = New WSAFIPFE.vsenasatest.getTransacciones()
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
            Dim retVal As WSAFIPFE.vsenasatest.getTransaccionesResponse = CType(Me,WSAFIPFE.vsenasatest.IWebServiceSenasaPortType).getTransacciones(inValue)
            Return retVal.[return]
        End Function
    End Class
End Namespace
