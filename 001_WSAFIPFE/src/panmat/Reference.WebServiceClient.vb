' Defines a service-model client for a remote service and XML-serializable data classes for its
' messages. Each operation on WebServiceClient comes in two forms. One takes a prepared request
' object and forwards it to the channel that ClientBase supplies. The other takes loose arguments,
' packs them into a new request object, calls the first form through IWebService and returns only
' the reply's return member. The classes in panmatTest hold one transaction, one product and one
' paged catalogue reply; their properties store values in private fields, raise PropertyChanged on
' every assignment, and carry XmlSerializer attributes that fix element order and decide when
' optional values appear.
Option Strict On
Option Explicit On

Namespace panmat
    
    ''' <summary>
    ''' Proxy for the IWebService contract. It inherits channel creation, opening and closing from
    ''' ClientBase, so it keeps no state of its own beyond the channel. Whoever creates an instance
    ''' owns it and must Close or Abort it when done. Once the underlying channel faults, ClientBase
    ''' does not let the same instance be reused, so a new client has to be built.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class WebServiceClient
        Inherits System.ServiceModel.ClientBase(Of WSAFIPFE.panmat.IWebService)
        Implements WSAFIPFE.panmat.IWebService
        
        ''' <summary>
        ''' Takes binding, address and behaviours from the application configuration entry for the
        ''' IWebService contract. With this constructor ClientBase requires exactly one such
        ''' endpoint, and it throws if there is none or more than one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a configured endpoint by its name attribute. Use this overload when the
        ''' configuration lists several endpoints for the same contract, because the parameterless
        ''' constructor cannot choose between them.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Reads binding and behaviours from the named configuration entry but replaces its address
        ''' with the given URI string. The same configuration can then point at another host without
        ''' editing the file.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but the address is an EndpointAddress object. Such an
        ''' object can carry identity and headers as well as the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the endpoint entirely in code, so no configuration entry is read. Both the
        ''' binding and the address must be supplied by the caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' EditorBrowsable Advanced hides this overload from IntelliSense by default. It is the
        ''' method that implements IWebService.informarProducto, and the argument-based overload
        ''' below reaches the channel through it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function informarProducto(ByVal request As WSAFIPFE.panmat.informarProducto) As WSAFIPFE.panmat.informarProductoResponse Implements WSAFIPFE.panmat.IWebService.informarProducto
            ' ClientBase creates Channel on first access. Nothing here catches errors, so
            ' communication, timeout and fault exceptions reach the caller unchanged.
            Return MyBase.Channel.informarProducto(request)
        End Function
        
        ''' <summary>
        ''' Convenience form that takes the transactions and credentials as plain arguments. It
        ''' returns only the webServiceResponse inside the reply wrapper, not the wrapper itself.
        ''' </summary>
        Public Function informarProducto(ByVal transacciones() As WSAFIPFE.panmat.transaccionDTO, ByVal usuario As String, ByVal password As String) As WSAFIPFE.panmat.webServiceResponse
            ' A new request object is built on every call, so nothing from one call carries over
            ' to the next.
            Dim inValue As WSAFIPFE.panmat.informarProducto = New WSAFIPFE.panmat.informarProducto
            inValue.transacciones = transacciones
            inValue.usuario = usuario
            ' The credentials are set on the request object itself. The client stores none of
            ' them, so every operation in this class asks for usuario and password again.
            inValue.password = password
            ' The cast to IWebService routes the call to the Implements method above rather than
            ' back to this overload. Both forms therefore share one path to the channel.
            Dim retVal As WSAFIPFE.panmat.informarProductoResponse = CType(Me,WSAFIPFE.panmat.IWebService).informarProducto(inValue)
            ' The brackets around return are needed because Return is a reserved word in Visual
            ' Basic. Only that member of the wrapper is handed back.
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Raw form of the transaction query. It implements the interface member and passes the
        ''' request object to the channel untouched.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getTransaccionesWS(ByVal request As WSAFIPFE.panmat.getTransaccionesWS) As WSAFIPFE.panmat.getTransaccionesWSResponse Implements WSAFIPFE.panmat.IWebService.getTransaccionesWS
            Return MyBase.Channel.getTransaccionesWS(request)
        End Function
        
        ''' <summary>
        ''' Query form with 23 arguments, each copied to the same-named member of a fresh request.
        ''' The Long arguments are value types: a caller passing Nothing for idEvento, idProvincia
        ''' or any other Long sends 0. Only the String filters can truly be left unset.
        ''' </summary>
        Public Function getTransaccionesWS(ByVal usuario As String, ByVal password As String, ByVal idTransaccion As Long, ByVal glnAgenteOrigen As String, ByVal glnAgenteDestino As String, ByVal glnAgenteInformador As String, ByVal gtin As String, ByVal lote As String, ByVal serie As String, ByVal idEvento As Long, ByVal fechaOperacionDesde As String, ByVal fechaOperacionHasta As String, ByVal fechaTransaccionDesde As String, ByVal fechaTransaccionHasta As String, ByVal fechaVencimientoDesde As String, ByVal fechaVencimientoHasta As String, ByVal remito As String, ByVal factura As String, ByVal idProvincia As Long, ByVal idEstadoTransaccion As Long, ByVal pagina As Long, ByVal offset As Long, ByVal orderBy As String) As WSAFIPFE.panmat.transaccionesResponse
            Dim inValue As WSAFIPFE.panmat.getTransaccionesWS = New WSAFIPFE.panmat.getTransaccionesWS
            ' Credentials come first on the request, matching their position in the argument list.
            inValue.usuario = usuario
            inValue.password = password
            ' idTransaccion is always assigned, so a numeric filter always carries a value, 0 when
            ' the caller gave nothing.
            inValue.idTransaccion = idTransaccion
            inValue.glnAgenteOrigen = glnAgenteOrigen
            inValue.glnAgenteDestino = glnAgenteDestino
            inValue.glnAgenteInformador = glnAgenteInformador
            inValue.gtin = gtin
            inValue.lote = lote
            inValue.serie = serie
            inValue.idEvento = idEvento
            ' The date bounds are strings and are copied without parsing or comparison. A
            ' fechaOperacionDesde later than fechaOperacionHasta is sent as given, and any check
            ' happens on the receiving side.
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
            ' pagina and offset are passed through unchecked. Negative or zero values reach the
            ' service exactly as supplied.
            inValue.pagina = pagina
            inValue.offset = offset
            ' orderBy is free text; the client does not restrict it to known field names.
            inValue.orderBy = orderBy
            ' Goes through the interface cast, like the other convenience methods, so this call
            ' runs the request-object overload.
            Dim retVal As WSAFIPFE.panmat.getTransaccionesWSResponse = CType(Me,WSAFIPFE.panmat.IWebService).getTransaccionesWS(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Raw form of the catalogue lookup that searches by gln. It forwards the request object
        ''' unchanged.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getCatalogoElectronicoByGLN(ByVal request As WSAFIPFE.panmat.getCatalogoElectronicoByGLN) As WSAFIPFE.panmat.getCatalogoElectronicoByGLNResponse Implements WSAFIPFE.panmat.IWebService.getCatalogoElectronicoByGLN
            Return MyBase.Channel.getCatalogoElectronicoByGLN(request)
        End Function
        
        ''' <summary>
        ''' Nine-argument convenience form that returns a catalogoGLNResponse. As with the
        ''' transaction query, pagina and offset select a page but are not validated here.
        ''' </summary>
        Public Function getCatalogoElectronicoByGLN(ByVal usuario As String, ByVal password As String, ByVal gln As String, ByVal cuit As String, ByVal descripcion As String, ByVal idProvincia As Long, ByVal idTipoAgente As Long, ByVal pagina As Long, ByVal offset As Long) As WSAFIPFE.panmat.catalogoGLNResponse
            Dim inValue As WSAFIPFE.panmat.getCatalogoElectronicoByGLN = New WSAFIPFE.panmat.getCatalogoElectronicoByGLN
            inValue.usuario = usuario
            inValue.password = password
            inValue.gln = gln
            inValue.cuit = cuit
            inValue.descripcion = descripcion
            ' idProvincia and idTipoAgente are Long, so leaving them out is impossible; 0 is what
            ' a Nothing argument becomes.
            inValue.idProvincia = idProvincia
            inValue.idTipoAgente = idTipoAgente
            inValue.pagina = pagina
            inValue.offset = offset
            ' The reply wrapper is unwrapped on the next line. A failure in the call throws before
            ' that point, so no partial result is returned.
            Dim retVal As WSAFIPFE.panmat.getCatalogoElectronicoByGLNResponse = CType(Me,WSAFIPFE.panmat.IWebService).getCatalogoElectronicoByGLN(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Raw form of the cancel operation; it implements the interface member and forwards the
        ''' request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendCancelacTransacc(ByVal request As WSAFIPFE.panmat.sendCancelacTransacc) As WSAFIPFE.panmat.sendCancelacTransaccResponse Implements WSAFIPFE.panmat.IWebService.sendCancelacTransacc
            Return MyBase.Channel.sendCancelacTransacc(request)
        End Function
        
        ''' <summary>
        ''' Sends a single transaction number with credentials. It returns the same
        ''' webServiceResponse type that informarProducto returns, so callers can treat both replies
        ''' alike.
        ''' </summary>
        Public Function sendCancelacTransacc(ByVal transaccion As Long, ByVal usuario As String, ByVal password As String) As WSAFIPFE.panmat.webServiceResponse
            Dim inValue As WSAFIPFE.panmat.sendCancelacTransacc = New WSAFIPFE.panmat.sendCancelacTransacc
            ' transaccion is a Long, so the request always carries a number even when the caller
            ' meant to omit it.
            inValue.transaccion = transaccion
            inValue.usuario = usuario
            inValue.password = password
            Dim retVal As WSAFIPFE.panmat.sendCancelacTransaccResponse = CType(Me,WSAFIPFE.panmat.IWebService).sendCancelacTransacc(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Raw form of the getMedico lookup.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getMedico(ByVal request As WSAFIPFE.panmat.getMedico) As WSAFIPFE.panmat.getMedicoResponse Implements WSAFIPFE.panmat.IWebService.getMedico
            Return MyBase.Channel.getMedico(request)
        End Function
        
        ''' <summary>
        ''' Looks up by cuit with credentials and returns the medicoResponse taken out of the
        ''' wrapper.
        ''' </summary>
        Public Function getMedico(ByVal usuario As String, ByVal password As String, ByVal cuit As String) As WSAFIPFE.panmat.medicoResponse
            Dim inValue As WSAFIPFE.panmat.getMedico = New WSAFIPFE.panmat.getMedico
            inValue.usuario = usuario
            inValue.password = password
            inValue.cuit = cuit
            Dim retVal As WSAFIPFE.panmat.getMedicoResponse = CType(Me,WSAFIPFE.panmat.IWebService).getMedico(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Raw form of the partial cancel operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function sendCancelacTransaccParcial(ByVal request As WSAFIPFE.panmat.sendCancelacTransaccParcial) As WSAFIPFE.panmat.sendCancelacTransaccParcialResponse Implements WSAFIPFE.panmat.IWebService.sendCancelacTransaccParcial
            Return MyBase.Channel.sendCancelacTransaccParcial(request)
        End Function
        
        ''' <summary>
        ''' Same request shape as sendCancelacTransacc plus gtin and serie. The two added strings
        ''' are copied as given, and Nothing stays Nothing on the request.
        ''' </summary>
        Public Function sendCancelacTransaccParcial(ByVal transaccion As Long, ByVal usuario As String, ByVal password As String, ByVal gtin As String, ByVal serie As String) As WSAFIPFE.panmat.webServiceResponse
            Dim inValue As WSAFIPFE.panmat.sendCancelacTransaccParcial = New WSAFIPFE.panmat.sendCancelacTransaccParcial
            inValue.transaccion = transaccion
            inValue.usuario = usuario
            inValue.password = password
            inValue.gtin = gtin
            inValue.serie = serie
            ' Same dispatch through IWebService as the other convenience methods.
            Dim retVal As WSAFIPFE.panmat.sendCancelacTransaccParcialResponse = CType(Me,WSAFIPFE.panmat.IWebService).sendCancelacTransaccParcial(inValue)
            Return retVal.[return]
        End Function
        
        ''' <summary>
        ''' Raw form of the catalogue lookup that searches by gtin.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function getCatalogoElectronicoByGTIN(ByVal request As WSAFIPFE.panmat.getCatalogoElectronicoByGTIN) As WSAFIPFE.panmat.getCatalogoElectronicoByGTINResponse Implements WSAFIPFE.panmat.IWebService.getCatalogoElectronicoByGTIN
            Return MyBase.Channel.getCatalogoElectronicoByGTIN(request)
        End Function
        
        ''' <summary>
        ''' Ten-argument convenience form. Its return type is the catalogoGTINResponse declared in
        ''' WSAFIPFE.panmat, which is a different type from the panmatTest class of the same name
        ''' further down.
        ''' </summary>
        Public Function getCatalogoElectronicoByGTIN(ByVal usuario As String, ByVal password As String, ByVal gtin As String, ByVal gln As String, ByVal marca As String, ByVal modelo As String, ByVal idNombreGenerico As Long, ByVal cuit As String, ByVal pagina As Long, ByVal offset As Long) As WSAFIPFE.panmat.catalogoGTINResponse
            Dim inValue As WSAFIPFE.panmat.getCatalogoElectronicoByGTIN = New WSAFIPFE.panmat.getCatalogoElectronicoByGTIN
            inValue.usuario = usuario
            inValue.password = password
            inValue.gtin = gtin
            inValue.gln = gln
            inValue.marca = marca
            inValue.modelo = modelo
            ' idNombreGenerico is a Long and is always sent; passing Nothing gives 0.
            inValue.idNombreGenerico = idNombreGenerico
            inValue.cuit = cuit
            inValue.pagina = pagina
            inValue.offset = offset
            Dim retVal As WSAFIPFE.panmat.getCatalogoElectronicoByGTINResponse = CType(Me,WSAFIPFE.panmat.IWebService).getCatalogoElectronicoByGTIN(inValue)
            ' Returns the catalogue page object from the wrapper's return member.
            Return retVal.[return]
        End Function
    End Class
End Namespace
Namespace panmatTest
    
    ''' <summary>
    ''' Record for one transaction, mapped to XML by XmlSerializer under the namespace given in
    ''' XmlType. Because it sits in panmatTest, it is a separate type from
    ''' WSAFIPFE.panmat.transaccionDTO, which informarProducto takes, so instances of one cannot be
    ''' passed where the other is expected. DesignerCategory code makes Visual Studio open the class
    ''' in the code editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class transaccionDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The backing fields hold values exactly as assigned. Strings start as Nothing and Longs
        ''' as 0 until a setter runs.
        ''' </summary>
        Private apellidosField As String
        
        Private calleField As String
        
        Private codDiagnosticoField As String
        
        Private codHivField As String
        
        Private codPostalField As String
        
        Private cuitMedicoField As String
        
        Private departamentoField As String
        
        Private fechaNacimientoField As String
        
        Private glnDestinoField As String
        
        Private glnOrigenField As String
        
        Private gtinField As String
        
        ''' <summary>
        ''' idEventoField is paired with idEventoFieldSpecified below. A Long cannot be Nothing, so
        ''' the flag records whether the value should be present in the XML.
        ''' </summary>
        Private idEventoField As Long
        
        Private idEventoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The same value-and-flag pairing applies to idMotivoDevolucion, idObraSocial,
        ''' idTipoDocumento and nroCalle, the only Long members of this class.
        ''' </summary>
        Private idMotivoDevolucionField As Long
        
        Private idMotivoDevolucionFieldSpecified As Boolean
        
        Private idObraSocialField As Long
        
        Private idObraSocialFieldSpecified As Boolean
        
        Private idTipoDocumentoField As Long
        
        Private idTipoDocumentoFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private loteField As String
        
        Private nombresField As String
        
        Private nroAfiliadoField As String
        
        Private nroCalleField As Long
        
        Private nroCalleFieldSpecified As Boolean
        
        Private nroDocumentoField As String
        
        Private nroFacturaField As String
        
        Private nroRemitoField As String
        
        Private nroSerialField As String
        
        Private otroMotivoDevolucionField As String
        
        Private pisoField As String
        
        Private provinciaField As String
        
        Private sexoField As String
        
        Private telefonoField As String
        
        Private vencimientoField As String
        
        Private fEventoField As String
        
        Private hEventoField As String
        
        ''' <summary>
        ''' Order fixes the position of each element in the XML sequence. Once one member uses
        ''' Order, XmlSerializer requires it on every serialized member, so a property added after
        ''' hEvento needs Order 32. Form Unqualified writes the element without a namespace prefix.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidos() As String
            Get
                ' Getters return the stored field directly and do no conversion.
                Return Me.apellidosField
            End Get
            Set
                Me.apellidosField = value
                ' PropertyChanged fires on every assignment, even when the new value equals the
                ' old one, so listeners may see repeated notifications.
                Me.RaisePropertyChanged("apellidos")
            End Set
        End Property
        
        ''' <summary>
        ''' A String left as Nothing is left out of the XML, because IsNullable is not set on these
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property calle() As String
            Get
                Return Me.calleField
            End Get
            Set
                Me.calleField = value
                Me.RaisePropertyChanged("calle")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property codDiagnostico() As String
            Get
                Return Me.codDiagnosticoField
            End Get
            Set
                Me.codDiagnosticoField = value
                Me.RaisePropertyChanged("codDiagnostico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property codHiv() As String
            Get
                Return Me.codHivField
            End Get
            Set
                Me.codHivField = value
                Me.RaisePropertyChanged("codHiv")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property codPostal() As String
            Get
                Return Me.codPostalField
            End Get
            Set
                Me.codPostalField = value
                Me.RaisePropertyChanged("codPostal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property cuitMedico() As String
            Get
                Return Me.cuitMedicoField
            End Get
            Set
                Me.cuitMedicoField = value
                Me.RaisePropertyChanged("cuitMedico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property departamento() As String
            Get
                Return Me.departamentoField
            End Get
            Set
                Me.departamentoField = value
                Me.RaisePropertyChanged("departamento")
            End Set
        End Property
        
        ''' <summary>
        ''' fechaNacimiento is held as text. This class checks no date format, so the receiving side
        ''' sees whatever string was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property fechaNacimiento() As String
            Get
                Return Me.fechaNacimientoField
            End Get
            Set
                Me.fechaNacimientoField = value
                Me.RaisePropertyChanged("fechaNacimiento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property glnDestino() As String
            Get
                Return Me.glnDestinoField
            End Get
            Set
                Me.glnDestinoField = value
                Me.RaisePropertyChanged("glnDestino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property glnOrigen() As String
            Get
                Return Me.glnOrigenField
            End Get
            Set
                Me.glnOrigenField = value
                Me.RaisePropertyChanged("glnOrigen")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property gtin() As String
            Get
                Return Me.gtinField
            End Get
            Set
                Me.gtinField = value
                Me.RaisePropertyChanged("gtin")
            End Set
        End Property
        
        ''' <summary>
        ''' When serializing, idEvento is written only if idEventoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property idEvento() As Long
            Get
                Return Me.idEventoField
            End Get
            Set
                Me.idEventoField = value
                Me.RaisePropertyChanged("idEvento")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer treats a Boolean named after a member plus Specified as that member's
        ''' presence flag, and XmlIgnore keeps the flag itself out of the XML. For example, with
        ''' idEvento = 3 and idEventoSpecified False, no idEvento element is sent; both must be set
        ''' to send it. When reading, the flag becomes True only if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idEventoSpecified() As Boolean
            Get
                Return Me.idEventoFieldSpecified
            End Get
            Set
                Me.idEventoFieldSpecified = value
                Me.RaisePropertyChanged("idEventoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' idMotivoDevolucion follows the same rule: its value is omitted unless
        ''' idMotivoDevolucionSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property idMotivoDevolucion() As Long
            Get
                Return Me.idMotivoDevolucionField
            End Get
            Set
                Me.idMotivoDevolucionField = value
                Me.RaisePropertyChanged("idMotivoDevolucion")
            End Set
        End Property
        
        ''' <summary>
        ''' After deserializing, a False here means the element was absent, and idMotivoDevolucion
        ''' then holds 0 rather than a received value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idMotivoDevolucionSpecified() As Boolean
            Get
                Return Me.idMotivoDevolucionFieldSpecified
            End Get
            Set
                Me.idMotivoDevolucionFieldSpecified = value
                Me.RaisePropertyChanged("idMotivoDevolucionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' idObraSocial is written only when idObraSocialSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property idObraSocial() As Long
            Get
                Return Me.idObraSocialField
            End Get
            Set
                Me.idObraSocialField = value
                Me.RaisePropertyChanged("idObraSocial")
            End Set
        End Property
        
        ''' <summary>
        ''' Setting idObraSocial does not set this flag automatically; the two properties are
        ''' independent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idObraSocialSpecified() As Boolean
            Get
                Return Me.idObraSocialFieldSpecified
            End Get
            Set
                Me.idObraSocialFieldSpecified = value
                Me.RaisePropertyChanged("idObraSocialSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' idTipoDocumento is written only when idTipoDocumentoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property idTipoDocumento() As Long
            Get
                Return Me.idTipoDocumentoField
            End Get
            Set
                Me.idTipoDocumentoField = value
                Me.RaisePropertyChanged("idTipoDocumento")
            End Set
        End Property
        
        ''' <summary>
        ''' This flag must be set True separately, or idTipoDocumento is dropped from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idTipoDocumentoSpecified() As Boolean
            Get
                Return Me.idTipoDocumentoFieldSpecified
            End Get
            Set
                Me.idTipoDocumentoFieldSpecified = value
                Me.RaisePropertyChanged("idTipoDocumentoSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property nombres() As String
            Get
                Return Me.nombresField
            End Get
            Set
                Me.nombresField = value
                Me.RaisePropertyChanged("nombres")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property nroAfiliado() As String
            Get
                Return Me.nroAfiliadoField
            End Get
            Set
                Me.nroAfiliadoField = value
                Me.RaisePropertyChanged("nroAfiliado")
            End Set
        End Property
        
        ''' <summary>
        ''' nroCalle is numeric here, while the other address parts are strings, so it needs its own
        ''' presence flag below.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property nroCalle() As Long
            Get
                Return Me.nroCalleField
            End Get
            Set
                Me.nroCalleField = value
                Me.RaisePropertyChanged("nroCalle")
            End Set
        End Property
        
        ''' <summary>
        ''' With nroCalleSpecified False, nroCalle is not written even if it is nonzero.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroCalleSpecified() As Boolean
            Get
                Return Me.nroCalleFieldSpecified
            End Get
            Set
                Me.nroCalleFieldSpecified = value
                Me.RaisePropertyChanged("nroCalleSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' nroDocumento is a String, so unlike the numeric fields it needs no presence flag:
        ''' Nothing alone keeps it out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property nroDocumento() As String
            Get
                Return Me.nroDocumentoField
            End Get
            Set
                Me.nroDocumentoField = value
                Me.RaisePropertyChanged("nroDocumento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property nroFactura() As String
            Get
                Return Me.nroFacturaField
            End Get
            Set
                Me.nroFacturaField = value
                Me.RaisePropertyChanged("nroFactura")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property nroRemito() As String
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
                Me.RaisePropertyChanged("nroRemito")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property nroSerial() As String
            Get
                Return Me.nroSerialField
            End Get
            Set
                Me.nroSerialField = value
                Me.RaisePropertyChanged("nroSerial")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property otroMotivoDevolucion() As String
            Get
                Return Me.otroMotivoDevolucionField
            End Get
            Set
                Me.otroMotivoDevolucionField = value
                Me.RaisePropertyChanged("otroMotivoDevolucion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property sexo() As String
            Get
                Return Me.sexoField
            End Get
            Set
                Me.sexoField = value
                Me.RaisePropertyChanged("sexo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property telefono() As String
            Get
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
                Me.RaisePropertyChanged("telefono")
            End Set
        End Property
        
        ''' <summary>
        ''' vencimiento, fEvento and hEvento are also plain strings, and no date or time format is
        ''' checked.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property vencimiento() As String
            Get
                Return Me.vencimientoField
            End Get
            Set
                Me.vencimientoField = value
                Me.RaisePropertyChanged("vencimiento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property fEvento() As String
            Get
                Return Me.fEventoField
            End Get
            Set
                Me.fEventoField = value
                Me.RaisePropertyChanged("fEvento")
            End Set
        End Property
        
        ''' <summary>
        ''' hEvento carries the highest Order in this class, 31. Elements are expected in that
        ''' sequence when read back.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property hEvento() As String
            Get
                Return Me.hEventoField
            End Get
            Set
                Me.hEventoField = value
                Me.RaisePropertyChanged("hEvento")
            End Set
        End Property
        
        ''' <summary>
        ''' Implementing INotifyPropertyChanged lets binding code subscribe without knowing the
        ''' concrete class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters work on instances nobody
        ''' observes. The name passed must match the property name exactly, or bound listeners
        ''' refresh the wrong member.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Product record that appears inside a catalogue reply. Every member is a String, so there are
    ''' no Specified flags, and any element missing from a reply reads back as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class productoDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The fields hold raw text, including the date-like vigencia fields; no parsing happens in
        ''' this class.
        ''' </summary>
        Private certificadoAnmatField As String
        
        Private dioptriaField As String
        
        Private gtinField As String
        
        Private idProductoField As String
        
        Private marcaField As String
        
        Private modeloField As String
        
        Private observacionField As String
        
        Private ultimoLoteGtinField As String
        
        Private unidadesField As String
        
        Private vigenciaDdeAnmatField As String
        
        Private vigenciaDdeGtinField As String
        
        Private vigenciaHtaAnmatField As String
        
        Private vigenciaHtaGtinField As String
        
        Private dCondicionTrazabilidadField As String
        
        Private dNombreGenericoField As String
        
        Private dSoporteTrazabilidadField As String
        
        ''' <summary>
        ''' Order runs from 0 to 15 in declaration order. A new member must take a number that keeps
        ''' the sequence the service expects.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property certificadoAnmat() As String
            Get
                Return Me.certificadoAnmatField
            End Get
            Set
                Me.certificadoAnmatField = value
                Me.RaisePropertyChanged("certificadoAnmat")
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other strings here, dioptria is Nothing unless the reply contained the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property dioptria() As String
            Get
                Return Me.dioptriaField
            End Get
            Set
                Me.dioptriaField = value
                Me.RaisePropertyChanged("dioptria")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property gtin() As String
            Get
                Return Me.gtinField
            End Get
            Set
                Me.gtinField = value
                Me.RaisePropertyChanged("gtin")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property idProducto() As String
            Get
                Return Me.idProductoField
            End Get
            Set
                Me.idProductoField = value
                Me.RaisePropertyChanged("idProducto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property marca() As String
            Get
                Return Me.marcaField
            End Get
            Set
                Me.marcaField = value
                Me.RaisePropertyChanged("marca")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property modelo() As String
            Get
                Return Me.modeloField
            End Get
            Set
                Me.modeloField = value
                Me.RaisePropertyChanged("modelo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
                Me.RaisePropertyChanged("observacion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property ultimoLoteGtin() As String
            Get
                Return Me.ultimoLoteGtinField
            End Get
            Set
                Me.ultimoLoteGtinField = value
                Me.RaisePropertyChanged("ultimoLoteGtin")
            End Set
        End Property
        
        ''' <summary>
        ''' unidades is text, not a number, so arithmetic on it requires conversion by the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property unidades() As String
            Get
                Return Me.unidadesField
            End Get
            Set
                Me.unidadesField = value
                Me.RaisePropertyChanged("unidades")
            End Set
        End Property
        
        ''' <summary>
        ''' The vigencia properties come as two pairs of start and end strings. The class does not
        ''' compare them or enforce any order between them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property vigenciaDdeAnmat() As String
            Get
                Return Me.vigenciaDdeAnmatField
            End Get
            Set
                Me.vigenciaDdeAnmatField = value
                Me.RaisePropertyChanged("vigenciaDdeAnmat")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property vigenciaDdeGtin() As String
            Get
                Return Me.vigenciaDdeGtinField
            End Get
            Set
                Me.vigenciaDdeGtinField = value
                Me.RaisePropertyChanged("vigenciaDdeGtin")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property vigenciaHtaAnmat() As String
            Get
                Return Me.vigenciaHtaAnmatField
            End Get
            Set
                Me.vigenciaHtaAnmatField = value
                Me.RaisePropertyChanged("vigenciaHtaAnmat")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property vigenciaHtaGtin() As String
            Get
                Return Me.vigenciaHtaGtinField
            End Get
            Set
                Me.vigenciaHtaGtinField = value
                Me.RaisePropertyChanged("vigenciaHtaGtin")
            End Set
        End Property
        
        ''' <summary>
        ''' The properties beginning with d continue the Order sequence at 13, 14 and 15 after the
        ''' vigencia ones.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property dCondicionTrazabilidad() As String
            Get
                Return Me.dCondicionTrazabilidadField
            End Get
            Set
                Me.dCondicionTrazabilidadField = value
                Me.RaisePropertyChanged("dCondicionTrazabilidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property dNombreGenerico() As String
            Get
                Return Me.dNombreGenericoField
            End Get
            Set
                Me.dNombreGenericoField = value
                Me.RaisePropertyChanged("dNombreGenerico")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property dSoporteTrazabilidad() As String
            Get
                Return Me.dSoporteTrazabilidadField
            End Get
            Set
                Me.dSoporteTrazabilidadField = value
                Me.RaisePropertyChanged("dSoporteTrazabilidad")
            End Set
        End Property
        
        ''' <summary>
        ''' Same notification pattern as transaccionDTO; each class declares its own event and
        ''' raiser.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Does nothing when no handler is attached.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One page of catalogue results, holding the page count, an error flag, the error list and the
    ''' products. cantPaginas and hay_error are value types with Specified flags, so after
    ''' deserializing, a False flag means the element was absent and the value is only the type's
    ''' default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class catalogoGTINResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' erroresWSField and lstProductosField stay Nothing when the reply has no matching
        ''' elements, so callers must test for Nothing before looping.
        ''' </summary>
        Private erroresWSField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        Private lstProductosField() As productoDTO
        
        ''' <summary>
        ''' cantPaginas reads 0 when the element was missing; check cantPaginasSpecified to tell
        ''' that apart from a real zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML, and XmlSerializer sets it True while reading
        ''' only if cantPaginas appeared.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantPaginasSpecified() As Boolean
            Get
                Return Me.cantPaginasFieldSpecified
            End Get
            Set
                Me.cantPaginasFieldSpecified = value
                Me.RaisePropertyChanged("cantPaginasSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array writes each item as its own repeated erroresWS element, with no
        ''' wrapping element. IsNullable lets a Nothing item be written as a nil element instead of
        ''' being skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("erroresWS", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property erroresWS() As webServiceError()
            Get
                Return Me.erroresWSField
            End Get
            Set
                Me.erroresWSField = value
                Me.RaisePropertyChanged("erroresWS")
            End Set
        End Property
        
        ''' <summary>
        ''' hay_error reads False both when the reply said False and when it omitted the element.
        ''' Only hay_errorSpecified distinguishes the two cases.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hay_error() As Boolean
            Get
                Return Me.hay_errorField
            End Get
            Set
                Me.hay_errorField = value
                Me.RaisePropertyChanged("hay_error")
            End Set
        End Property
        
        ''' <summary>
        ''' When serializing this class, hay_error is written only if this flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hay_errorSpecified() As Boolean
            Get
                Return Me.hay_errorFieldSpecified
            End Get
            Set
                Me.hay_errorFieldSpecified = value
                Me.RaisePropertyChanged("hay_errorSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened like erroresWS: each product becomes its own lstProductos element. A reply
        ''' with no products leaves the property as Nothing rather than an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("lstProductos", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property lstProductos() As productoDTO()
            Get
                Return Me.lstProductosField
            End Get
            Set
                Me.lstProductosField = value
                Me.RaisePropertyChanged("lstProductos")
            End Set
        End Property
        
        ''' <summary>
        ''' Each data class declares its own PropertyChanged event; none of them share a base class
        ''' beyond Object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by every setter above with the literal property name. Renaming a property
        ''' requires changing that string to match.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
