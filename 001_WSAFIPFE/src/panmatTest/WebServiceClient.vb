' Wraps the remote IWebService contract in a client whose operations each come in two forms. One
' form takes and returns whole request and response message objects and forwards them over the
' channel held by the ClientBase base class. The other takes plain arguments, packs them into the
' matching request object, calls the first form through the interface, and hands back only the
' response's return member. Every call carries usuario and password inside its request body rather
' than through client credentials. All calls on one instance share that instance's channel.
Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel


Namespace panmatTest
    
    ''' <summary>
    ''' The class inherits ClientBase(Of IWebService) and also implements IWebService, so the
    ''' message-object methods satisfy the interface and the flat-argument overloads are extra
    ''' conveniences. Adding an operation to the contract means adding both forms here.
    ''' DebuggerStepThrough makes the debugger step over these bodies instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class WebServiceClient
        Inherits System.ServiceModel.ClientBase(Of WSAFIPFE.panmatTest.IWebService)
        Implements WSAFIPFE.panmatTest.IWebService
        
        ''' <summary>
        ''' Takes binding and address from the application configuration. The base class looks for
        ''' the endpoint configured for IWebService, and construction fails if it cannot settle on
        ''' one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint element from configuration, so the name must match an entry
        ''' declared for this contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Uses the named configuration for binding and behaviours but swaps its address for the
        ''' given URI string, which the base class turns into an EndpointAddress. A malformed string
        ''' makes construction fail rather than the first call.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration entry at all, because the caller supplies both the binding and
        ''' the address in code.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Sends the request object unchanged over the base class channel, which is opened on first
        ''' use. Transport errors and service faults come out of here as exceptions to the caller.
        ''' EditorBrowsable Advanced keeps this form out of default IntelliSense, so callers see the
        ''' flat overload first.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function informarProducto(ByVal request As WSAFIPFE.panmatTest.informarProducto) As WSAFIPFE.panmatTest.informarProductoResponse Implements WSAFIPFE.panmatTest.IWebService.informarProducto
            Return MyBase.Channel.informarProducto(request)
        End Function
        
        ''' <summary>
        ''' The array is stored by reference, not copied, so the caller's own transaccionDTO objects
        ''' are what get serialized. These are panmatTest.transaccionDTO instances, a separate type
        ''' from sPami.transaccionDTO, so objects of one cannot stand in for the other.
        ''' </summary>
        Public Function informarProducto(ByVal transacciones() As WSAFIPFE.panmatTest.transaccionDTO, ByVal usuario As String, ByVal password As String) As WSAFIPFE.panmatTest.webServiceResponse
            Dim inValue As WSAFIPFE.panmatTest.informarProducto = New WSAFIPFE.panmatTest.informarProducto()
            inValue.transacciones = transacciones
            inValue.usuario = usuario
            inValue.password = password
            ' The call goes through the interface cast rather than straight to MyBase.Channel.
            ' That routes the flat overload through the message-object method above, so a change
            ' made there affects both forms.
            Dim retVal As WSAFIPFE.panmatTest.informarProductoResponse = CType(Me,WSAFIPFE.panmatTest.IWebService).informarProducto(inValue)
            ' Brackets are needed because Return is a Visual Basic keyword used here as a member
            ' name.
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getTransaccionesWS(ByVal request As WSAFIPFE.panmatTest.getTransaccionesWS) As WSAFIPFE.panmatTest.getTransaccionesWSResponse Implements WSAFIPFE.panmatTest.IWebService.getTransaccionesWS
            Return MyBase.Channel.getTransaccionesWS(request)
        End Function
        
        ''' <summary>
        ''' Each argument is copied one-to-one into the request. The Long filters cannot be Nothing,
        ''' so a number is always sent for each of them. The String filters, including the date
        ''' ranges, may be Nothing and pass through with no format check. Paging depends only on
        ''' pagina and offset, which are also passed through unchanged.
        ''' </summary>
        Public Function getTransaccionesWS( _
                    ByVal usuario As String,  _
                    ByVal password As String,  _
                    ByVal idTransaccion As Long,  _
                    ByVal glnAgenteOrigen As String,  _
                    ByVal glnAgenteDestino As String,  _
                    ByVal glnAgenteInformador As String,  _
                    ByVal gtin As String,  _
                    ByVal lote As String,  _
                    ByVal serie As String,  _
                    ByVal idEvento As Long,  _
                    ByVal fechaOperacionDesde As String,  _
                    ByVal fechaOperacionHasta As String,  _
                    ByVal fechaTransaccionDesde As String,  _
                    ByVal fechaTransaccionHasta As String,  _
                    ByVal fechaVencimientoDesde As String,  _
                    ByVal fechaVencimientoHasta As String,  _
                    ByVal remito As String,  _
                    ByVal factura As String,  _
                    ByVal idProvincia As Long,  _
                    ByVal idEstadoTransaccion As Long,  _
                    ByVal pagina As Long,  _
                    ByVal offset As Long,  _
                    ByVal orderBy As String) As WSAFIPFE.panmatTest.transaccionesResponse
            Dim inValue As WSAFIPFE.panmatTest.getTransaccionesWS = New WSAFIPFE.panmatTest.getTransaccionesWS()
            inValue.usuario = usuario
            inValue.password = password
            inValue.idTransaccion = idTransaccion
            inValue.glnAgenteOrigen = glnAgenteOrigen
            inValue.glnAgenteDestino = glnAgenteDestino
            inValue.glnAgenteInformador = glnAgenteInformador
            inValue.gtin = gtin
            inValue.lote = lote
            inValue.serie = serie
            inValue.idEvento = idEvento
            inValue.fechaOperacionDesde = fechaOperacionDesde
            inValue.fechaOperacionHasta = fechaOperacionHasta
            inValue.fechaTransaccionDesde = fechaTransaccionDesde
            inValue.fechaTransaccionHasta = fechaTransaccionHasta
            inValue.fechaVencimientoDesde = fechaVencimientoDesde
            inValue.fechaVencimientoHasta = fechaVencimientoHasta
            inValue.remito = remito
            inValue.factura = factura
            inValue.idProvincia = idProvincia
            inValue.idEstadoTransaccion = idEstadoTransaccion
            inValue.pagina = pagina
            inValue.offset = offset
            inValue.orderBy = orderBy
            ' Only the transaccionesResponse inside the wrapper reaches the caller; the wrapper
            ' itself is thrown away.
            Dim retVal As WSAFIPFE.panmatTest.getTransaccionesWSResponse = CType(Me,WSAFIPFE.panmatTest.IWebService).getTransaccionesWS(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getCatalogoElectronicoByGLN(ByVal request As WSAFIPFE.panmatTest.getCatalogoElectronicoByGLN) As WSAFIPFE.panmatTest.getCatalogoElectronicoByGLNResponse Implements WSAFIPFE.panmatTest.IWebService.getCatalogoElectronicoByGLN
            Return MyBase.Channel.getCatalogoElectronicoByGLN(request)
        End Function
        
        ''' <summary>
        ''' Follows the same packing pattern as the other flat overloads: nine arguments become
        ''' fields of one request, and the catalogoGLNResponse is unwrapped from the reply.
        ''' </summary>
        Public Function getCatalogoElectronicoByGLN( _
                    ByVal usuario As String,  _
                    ByVal password As String,  _
                    ByVal gln As String,  _
                    ByVal cuit As String,  _
                    ByVal descripcion As String,  _
                    ByVal idProvincia As Long,  _
                    ByVal idTipoAgente As Long,  _
                    ByVal pagina As Long,  _
                    ByVal offset As Long) As WSAFIPFE.panmatTest.catalogoGLNResponse
            Dim inValue As WSAFIPFE.panmatTest.getCatalogoElectronicoByGLN = New WSAFIPFE.panmatTest.getCatalogoElectronicoByGLN()
            inValue.usuario = usuario
            inValue.password = password
            inValue.gln = gln
            inValue.cuit = cuit
            inValue.descripcion = descripcion
            inValue.idProvincia = idProvincia
            inValue.idTipoAgente = idTipoAgente
            inValue.pagina = pagina
            inValue.offset = offset
            Dim retVal As WSAFIPFE.panmatTest.getCatalogoElectronicoByGLNResponse = CType(Me,WSAFIPFE.panmatTest.IWebService).getCatalogoElectronicoByGLN(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendCancelacTransacc(ByVal request As WSAFIPFE.panmatTest.sendCancelacTransacc) As WSAFIPFE.panmatTest.sendCancelacTransaccResponse Implements WSAFIPFE.panmatTest.IWebService.sendCancelacTransacc
            Return MyBase.Channel.sendCancelacTransacc(request)
        End Function
        
        ''' <summary>
        ''' Cancels by transaction number alone. sendCancelacTransaccParcial below sends the same
        ''' three values plus gtin and serie.
        ''' </summary>
        Public Function sendCancelacTransacc(ByVal transaccion As Long, ByVal usuario As String, ByVal password As String) As WSAFIPFE.panmatTest.webServiceResponse
            Dim inValue As WSAFIPFE.panmatTest.sendCancelacTransacc = New WSAFIPFE.panmatTest.sendCancelacTransacc()
            inValue.transaccion = transaccion
            inValue.usuario = usuario
            inValue.password = password
            Dim retVal As WSAFIPFE.panmatTest.sendCancelacTransaccResponse = CType(Me,WSAFIPFE.panmatTest.IWebService).sendCancelacTransacc(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getMedico(ByVal request As WSAFIPFE.panmatTest.getMedico) As WSAFIPFE.panmatTest.getMedicoResponse Implements WSAFIPFE.panmatTest.IWebService.getMedico
            Return MyBase.Channel.getMedico(request)
        End Function
        
        ''' <summary>
        ''' Looks up by cuit. The three strings go into the request unchanged, and the
        ''' medicoResponse is unwrapped from the reply.
        ''' </summary>
        Public Function getMedico(ByVal usuario As String, ByVal password As String, ByVal cuit As String) As WSAFIPFE.panmatTest.medicoResponse
            Dim inValue As WSAFIPFE.panmatTest.getMedico = New WSAFIPFE.panmatTest.getMedico()
            inValue.usuario = usuario
            inValue.password = password
            inValue.cuit = cuit
            Dim retVal As WSAFIPFE.panmatTest.getMedicoResponse = CType(Me,WSAFIPFE.panmatTest.IWebService).getMedico(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendCancelacTransaccParcial(ByVal request As WSAFIPFE.panmatTest.sendCancelacTransaccParcial) As WSAFIPFE.panmatTest.sendCancelacTransaccParcialResponse Implements WSAFIPFE.panmatTest.IWebService.sendCancelacTransaccParcial
            Return MyBase.Channel.sendCancelacTransaccParcial(request)
        End Function
        
        ''' <summary>
        ''' Differs from sendCancelacTransacc only by the extra gtin and serie fields. Both return
        ''' the same webServiceResponse type, so one piece of caller code can handle either result.
        ''' </summary>
        Public Function sendCancelacTransaccParcial(ByVal transaccion As Long, ByVal usuario As String, ByVal password As String, ByVal gtin As String, ByVal serie As String) As WSAFIPFE.panmatTest.webServiceResponse
            Dim inValue As WSAFIPFE.panmatTest.sendCancelacTransaccParcial = New WSAFIPFE.panmatTest.sendCancelacTransaccParcial()
            inValue.transaccion = transaccion
            inValue.usuario = usuario
            inValue.password = password
            inValue.gtin = gtin
            inValue.serie = serie
            Dim retVal As WSAFIPFE.panmatTest.sendCancelacTransaccParcialResponse = CType(Me,WSAFIPFE.panmatTest.IWebService).sendCancelacTransaccParcial(inValue)
            Return retVal.[return]
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getCatalogoElectronicoByGTIN(ByVal request As WSAFIPFE.panmatTest.getCatalogoElectronicoByGTIN) As WSAFIPFE.panmatTest.getCatalogoElectronicoByGTINResponse Implements WSAFIPFE.panmatTest.IWebService.getCatalogoElectronicoByGTIN
            Return MyBase.Channel.getCatalogoElectronicoByGTIN(request)
        End Function
        
        ''' <summary>
        ''' Works like the GLN catalogue query but also filters by gtin, marca, modelo and
        ''' idNombreGenerico. Both queries share the cuit, gln, pagina and offset arguments.
        ''' </summary>
        Public Function getCatalogoElectronicoByGTIN( _
                    ByVal usuario As String,  _
                    ByVal password As String,  _
                    ByVal gtin As String,  _
                    ByVal gln As String,  _
                    ByVal marca As String,  _
                    ByVal modelo As String,  _
                    ByVal idNombreGenerico As Long,  _
                    ByVal cuit As String,  _
                    ByVal pagina As Long,  _
                    ByVal offset As Long) As WSAFIPFE.panmatTest.catalogoGTINResponse
            Dim inValue As WSAFIPFE.panmatTest.getCatalogoElectronicoByGTIN = New WSAFIPFE.panmatTest.getCatalogoElectronicoByGTIN()
            inValue.usuario = usuario
            inValue.password = password
            inValue.gtin = gtin
            inValue.gln = gln
            inValue.marca = marca
            inValue.modelo = modelo
            inValue.idNombreGenerico = idNombreGenerico
            inValue.cuit = cuit
            inValue.pagina = pagina
            inValue.offset = offset
            Dim retVal As WSAFIPFE.panmatTest.getCatalogoElectronicoByGTINResponse = CType(Me,WSAFIPFE.panmatTest.IWebService).getCatalogoElectronicoByGTIN(inValue)
            Return retVal.[return]
        End Function
    End Class
End Namespace
