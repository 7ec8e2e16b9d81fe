' Defines the data and message shapes exchanged with a SOAP web service. Request wrappers carry
' credentials and filter values, and response wrappers carry a single return element. A caller
' fills a request through its full constructor, and the service stack serializes its public
' fields, in their Order, inside one wrapper element. The reply is read back into a response
' wrapper whose return member is webServiceResponse, its subtype medicoResponse, or another
' response type. The shared base class keeps the transaction code, the error list and the result
' flag, and raises PropertyChanged on every property set. Nothing here validates or converts the
' values it carries.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace panmat

    ''' <summary>
    ''' XmlInclude lets XmlSerializer accept a medicoResponse wherever this base type is declared,
    ''' marking it in the XML with an xsi:type attribute. Without it, reading or writing a
    ''' medicoResponse through a webServiceResponse-typed member would fail at serialization time.
    ''' Any new subtype needs its own XmlInclude entry here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(medicoResponse))>  _
    Public Class webServiceResponse
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing store for codigoTransaccion. It is written only through the property setter, so
        ''' every change also raises PropertyChanged.
        ''' </summary>
        Private codigoTransaccionField As String

        ''' <summary>
        ''' Backing array for errores. It stays Nothing when the reply carries no errores elements,
        ''' so callers must check for Nothing before iterating.
        ''' </summary>
        Private erroresField() As webServiceError

        Private resultadoField As Boolean

        ''' <summary>
        ''' Holds the XmlSerializer presence flag for resultado. It is separate from resultadoField,
        ''' so a False result and an absent result can be told apart.
        ''' </summary>
        Private resultadoFieldSpecified As Boolean

        ''' <summary>
        ''' The Order values 0, 1 and 2 fix the element sequence codigoTransaccion, errores,
        ''' resultado. XmlSerializer requires either every serialized member of a class to have an
        ''' Order or none of them to have one, so any new member must also get an Order value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigoTransaccion() As String
            Get
                Return Me.codigoTransaccionField
            End Get
            Set
                Me.codigoTransaccionField = value
                ' The event is raised after the assignment, so a handler that reads the property
                ' sees the new value. The name passed is a literal string, so renaming the
                ' property without also changing this string leaves listeners watching a stale
                ' name.
                Me.RaisePropertyChanged("codigoTransaccion")
            End Set
        End Property

        ''' <summary>
        ''' The name "errores" is used for each array item, so the errors appear as repeated sibling
        ''' elements with no wrapper around them. IsNullable makes a Nothing item serialize as an
        ''' element marked xsi:nil rather than being skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property

        ''' <summary>
        ''' Because Boolean is a value type, resultado reads False both when the service answered
        ''' false and when the element was missing. Use resultadoSpecified to tell these two cases
        ''' apart.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property resultado() As Boolean
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
                Me.RaisePropertyChanged("resultado")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. By the XmlSerializer naming convention, a
        ''' Boolean property named resultadoSpecified decides whether resultado is written, and it
        ''' is set to True when resultado is present on read. For example, a reply without a
        ''' resultado element leaves resultado False and resultadoSpecified False, while an explicit
        ''' false sets resultadoSpecified to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultadoSpecified() As Boolean
            Get
                Return Me.resultadoFieldSpecified
            End Get
            Set
                Me.resultadoFieldSpecified = value
                Me.RaisePropertyChanged("resultadoSpecified")
            End Set
        End Property

        ''' <summary>
        ''' This event is the only notification channel for the class. Subclasses reach it through
        ''' RaisePropertyChanged, because Visual Basic does not allow a derived class to raise an
        ''' inherited event directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' This routine is Protected so that medicoResponse and other subclasses can announce
        ''' changes to their own properties through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached. The event also fires when a
            ' setter assigns the value the property already holds, because no setter here compares
            ' the old and new values.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' This subtype adds a single medico element to the base result. When XmlSerializer writes it,
    ''' the base members come first, so medico follows codigoTransaccion, errores and resultado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class medicoResponse
        Inherits WSAFIPFE.panmat.webServiceResponse

        Private medicoField As medicoDTO

        ''' <summary>
        ''' Order starts again at 0 here because it ranks members only within this class. The
        ''' inherited base members are still written before medico.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property medico() As medicoDTO
            Get
                Return Me.medicoField
            End Get
            Set
                Me.medicoField = value
                ' The change is raised through the base class helper. Listeners on a
                ' medicoResponse therefore receive base and derived property names from the same
                ' PropertyChanged event.
                Me.RaisePropertyChanged("medico")
            End Set
        End Property
    End Class

    ''' <summary>
    ''' IsWrapped makes the message body a single informarProducto element in the given namespace.
    ''' Its children are the Order-ranked fields below. This class carries the outgoing side of the
    ''' informarProducto exchange, and informarProductoResponse carries the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="informarProducto", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class informarProducto

        ''' <summary>
        ''' Each transaccionDTO is written as its own sibling "transacciones" element, with no
        ''' enclosing list element. A Nothing array produces no transacciones elements at all.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("transacciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public transacciones() As transaccionDTO

        ''' <summary>
        ''' usuario and password sit in the message body next to the data, not in a header. Every
        ''' request class here that includes them puts both credentials in its body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String

        ''' <summary>
        ''' The serialization stack needs this parameterless constructor to build an instance before
        ''' filling its fields.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The parameters follow the body Order: transacciones, usuario, then password. Keep them
        ''' aligned if members are ever reordered.
        ''' </summary>
        Public Sub New(ByVal transacciones() As transaccionDTO, ByVal usuario As String, ByVal password As String)
            MyBase.New
            ' Arrays are reference types, so the caller's array itself is stored here. Changes the
            ' caller makes to its elements before the message is sent show up in the request.
            Me.transacciones = transacciones
            Me.usuario = usuario
            Me.password = password
        End Sub
    End Class

    ''' <summary>
    ''' This wrapper holds the informarProducto reply. Its only child element is named "return" and
    ''' is read as a plain webServiceResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="informarProductoResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class informarProductoResponse

        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Return. The XML element name is still
        ''' "return".
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResponse

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal [return] As webServiceResponse)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class

    ''' <summary>
    ''' This request carries 23 body members, ranked by Order from 0 to 22, inside one
    ''' getTransaccionesWS wrapper element. Besides the credentials, these members are filter and
    ''' paging values for a transaction query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWS", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesWS

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String

        ''' <summary>
        ''' Long is a value type, so idTransaccion is always serialized. When the caller never
        ''' assigns it, the request carries 0, and the field offers no way to leave it out. The same
        ''' holds for idEvento, idProvincia, idEstadoTransaccion, pagina and offset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idTransaccion As Long

        ''' <summary>
        ''' The String filters behave differently from the Long ones. A Nothing string is left out
        ''' of the message, while an empty string is sent as an empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public glnAgenteOrigen As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public glnAgenteDestino As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public glnAgenteInformador As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public gtin As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public lote As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public serie As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idEvento As Long

        ''' <summary>
        ''' The date bounds are plain strings. Nothing here enforces a date format, so the caller
        ''' must supply text in the form the service expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public fechaOperacionDesde As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public fechaOperacionHasta As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public fechaTransaccionDesde As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public fechaTransaccionHasta As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public fechaVencimientoDesde As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public fechaVencimientoHasta As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=16),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public remito As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=17),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public factura As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=18),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idProvincia As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=19),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idEstadoTransaccion As Long

        ''' <summary>
        ''' pagina and offset are passed through unchanged as the paging pair. Nothing here checks
        ''' that they are positive or consistent with each other.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=20),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public pagina As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=21),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public offset As Long

        ''' <summary>
        ''' orderBy is sent as free text with no check against a list of allowed values.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=22),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public orderBy As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The 23 parameters appear in the same sequence as the Order values. Because many
        ''' neighboring parameters share a type, swapping two String or two Long arguments still
        ''' compiles but sends values in the wrong fields.
        ''' </summary>
        Public Sub New(ByVal usuario As String, ByVal password As String, ByVal idTransaccion As Long, ByVal glnAgenteOrigen As String, ByVal glnAgenteDestino As String, ByVal glnAgenteInformador As String, ByVal gtin As String, ByVal lote As String, ByVal serie As String, ByVal idEvento As Long, ByVal fechaOperacionDesde As String, ByVal fechaOperacionHasta As String, ByVal fechaTransaccionDesde As String, ByVal fechaTransaccionHasta As String, ByVal fechaVencimientoDesde As String, ByVal fechaVencimientoHasta As String, ByVal remito As String, ByVal factura As String, ByVal idProvincia As Long, ByVal idEstadoTransaccion As Long, ByVal pagina As Long, ByVal offset As Long, ByVal orderBy As String)
            MyBase.New
            Me.usuario = usuario
            Me.password = password
            Me.idTransaccion = idTransaccion
            Me.glnAgenteOrigen = glnAgenteOrigen
            Me.glnAgenteDestino = glnAgenteDestino
            Me.glnAgenteInformador = glnAgenteInformador
            Me.gtin = gtin
            Me.lote = lote
            Me.serie = serie
            Me.idEvento = idEvento
            Me.fechaOperacionDesde = fechaOperacionDesde
            Me.fechaOperacionHasta = fechaOperacionHasta
            Me.fechaTransaccionDesde = fechaTransaccionDesde
            Me.fechaTransaccionHasta = fechaTransaccionHasta
            Me.fechaVencimientoDesde = fechaVencimientoDesde
            Me.fechaVencimientoHasta = fechaVencimientoHasta
            Me.remito = remito
            Me.factura = factura
            Me.idProvincia = idProvincia
            Me.idEstadoTransaccion = idEstadoTransaccion
            Me.pagina = pagina
            Me.offset = offset
            Me.orderBy = orderBy
        End Sub
    End Class

    ''' <summary>
    ''' This wrapper holds the getTransaccionesWS reply. Its "return" element is read as a
    ''' transaccionesResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWSResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesWSResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As transaccionesResponse

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal [return] As transaccionesResponse)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class

    ''' <summary>
    ''' This request carries nine body members for a catalog lookup: credentials, then gln, cuit and
    ''' descripcion as String filters, then idProvincia and idTipoAgente, then the paging pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLN", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGLN

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public gln As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public cuit As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public descripcion As String

        ''' <summary>
        ''' Like every Long member here, idProvincia and idTipoAgente are sent as 0 when unset. The
        ''' string filters, by contrast, are omitted when they are Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idProvincia As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idTipoAgente As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public pagina As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public offset As Long

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Parameter order matches body Order: usuario, password, gln, cuit, descripcion,
        ''' idProvincia, idTipoAgente, pagina, offset.
        ''' </summary>
        Public Sub New(ByVal usuario As String, ByVal password As String, ByVal gln As String, ByVal cuit As String, ByVal descripcion As String, ByVal idProvincia As Long, ByVal idTipoAgente As Long, ByVal pagina As Long, ByVal offset As Long)
            MyBase.New
            Me.usuario = usuario
            Me.password = password
            Me.gln = gln
            Me.cuit = cuit
            Me.descripcion = descripcion
            Me.idProvincia = idProvincia
            Me.idTipoAgente = idTipoAgente
            Me.pagina = pagina
            Me.offset = offset
        End Sub
    End Class

    ''' <summary>
    ''' Unlike most requests here, this one puts its data member, transaccion, at Order 0, ahead of
    ''' the credentials. Positional calls to its constructor must follow that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransacc", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendCancelacTransacc

        ''' <summary>
        ''' transaccion is a Long, so it is always present in the message and carries 0 when the
        ''' caller never sets it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public transaccion As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The parameters are transaccion, usuario, password, matching the body Order.
        ''' </summary>
        Public Sub New(ByVal transaccion As Long, ByVal usuario As String, ByVal password As String)
            MyBase.New
            Me.transaccion = transaccion
            Me.usuario = usuario
            Me.password = password
        End Sub
    End Class

    ''' <summary>
    ''' This request is a credentials-plus-cuit lookup. Its reply comes back in getMedicoResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getMedico", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getMedico

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public cuit As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The parameters follow body Order: usuario, password, cuit.
        ''' </summary>
        Public Sub New(ByVal usuario As String, ByVal password As String, ByVal cuit As String)
            MyBase.New
            Me.usuario = usuario
            Me.password = password
            Me.cuit = cuit
        End Sub
    End Class

    ''' <summary>
    ''' Because [return] is typed as medicoResponse, the reply gives access to both the medico
    ''' element and the inherited codigoTransaccion, errores and resultado values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getMedicoResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getMedicoResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As medicoResponse

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal [return] As medicoResponse)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class

    ''' <summary>
    ''' This wrapper holds the partial-cancellation reply. Its "return" element is read as a plain
    ''' webServiceResponse, so only the transaction code, errors and result flag are available.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccParcialResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendCancelacTransaccParcialResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResponse

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal [return] As webServiceResponse)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class

    ''' <summary>
    ''' This request carries ten body members for a catalog lookup: credentials, then gtin, gln,
    ''' marca and modelo as strings, then idNombreGenerico, cuit and the paging pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTIN", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGTIN

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public gtin As String

        ''' <summary>
        ''' In this class gln comes after gtin, while getCatalogoElectronicoByGLN has no gtin and
        ''' puts gln first after the credentials. Each class's member order is defined separately.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public gln As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public marca As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public modelo As String

        ''' <summary>
        ''' idNombreGenerico is a Long and is therefore always sent, as 0 when left unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idNombreGenerico As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public cuit As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public pagina As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public offset As Long

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The constructor arguments follow body Order exactly, including cuit placed after
        ''' idNombreGenerico. Several adjacent String parameters can be swapped without a compile
        ''' error.
        ''' </summary>
        Public Sub New(ByVal usuario As String, ByVal password As String, ByVal gtin As String, ByVal gln As String, ByVal marca As String, ByVal modelo As String, ByVal idNombreGenerico As Long, ByVal cuit As String, ByVal pagina As Long, ByVal offset As Long)
            MyBase.New
            Me.usuario = usuario
            Me.password = password
            Me.gtin = gtin
            Me.gln = gln
            Me.marca = marca
            Me.modelo = modelo
            Me.idNombreGenerico = idNombreGenerico
            Me.cuit = cuit
            Me.pagina = pagina
            Me.offset = offset
        End Sub
    End Class

    ''' <summary>
    ''' This wrapper holds the getCatalogoElectronicoByGTIN reply. Its "return" element is read as a
    ''' catalogoGTINResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTINResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class getCatalogoElectronicoByGTINResponse

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As catalogoGTINResponse

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal [return] As catalogoGTINResponse)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
End Namespace
