' Defines the data and message classes exchanged with a SOAP web service: one base response type
' with a subclass, and a request/response message pair for each operation. Each request class is a
' wrapped message contract whose public fields become ordered, unqualified child elements of a
' wrapper element named after the operation. Each response class holds a single return element,
' typed as webServiceResponse, its subclass medicoResponse, or another result type. Callers fill a
' request through its full constructor, or through the parameterless one plus field assignments,
' and read the outcome from the matching response's [return] field. Property setters on the
' response types raise PropertyChanged, so bound views see changes made during deserialization or
' by code.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace panmatTest
    
    ''' <summary>
    ''' Common result shape for the operations: a transaction code, a list of errors and a success
    ''' flag. XmlInclude registers medicoResponse, so XmlSerializer can read or write a
    ''' medicoResponse wherever this type is declared, marking it with xsi:type. Serializable allows
    ''' binary serialization of the backing fields. DebuggerStepThrough makes the debugger step over
    ''' these accessors instead of into them.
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
        ''' Backing store for codigoTransaccion; stays Nothing until set, and a Nothing value is
        ''' left out of the XML.
        ''' </summary>
        Private codigoTransaccionField As String
        
        ''' <summary>
        ''' Backing store for errores; Nothing and an empty array both produce no errores elements.
        ''' </summary>
        Private erroresField() As webServiceError
        
        ''' <summary>
        ''' Backing store for resultado; a Boolean defaults to False, so it cannot tell "not
        ''' received" from "false" without the Specified flag below.
        ''' </summary>
        Private resultadoField As Boolean
        
        ''' <summary>
        ''' Companion flag that XmlSerializer matches to resultado by the "Specified" naming
        ''' pattern: when it is False, resultado is not written, and on reading it is set True only
        ''' if a resultado element arrived.
        ''' </summary>
        Private resultadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Order values fix the element sequence codigoTransaccion, errores, resultado; once any
        ''' member sets Order, every serialized member of the type must set it. Unqualified means
        ''' the child element is written without the type's namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigoTransaccion() As String
            Get
                Return Me.codigoTransaccionField
            End Get
            Set
                ' The setter has no equality check, so it raises PropertyChanged even when the new
                ' value equals the old one.
                Me.codigoTransaccionField = value
                Me.RaisePropertyChanged("codigoTransaccion")
            End Set
        End Property
        
        ''' <summary>
        ''' The explicit name with an array type writes each error as its own repeated errores
        ''' element, with no container element around them. IsNullable lets a null entry appear as
        ''' an element marked xsi:nil instead of being dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                ' Returns the stored array itself, so a caller that changes its items changes this
                ' response's errors without any PropertyChanged notice.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        ''' <summary>
        ''' Example: if resultado is set to True but resultadoSpecified stays False, XmlSerializer
        ''' writes no resultado element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property resultado() As Boolean
            Get
                Return Me.resultadoField
            End Get
            Set
                ' Setting resultado does not touch resultadoSpecified; code that builds a response
                ' by hand must set both for the flag to reach the XML.
                Me.resultadoField = value
                Me.RaisePropertyChanged("resultado")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; XmlSerializer still reads and writes it
        ''' through the Specified naming pattern.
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
        ''' Standard INotifyPropertyChanged event; Visual Basic stores its handlers in a hidden
        ''' field named PropertyChangedEvent, which RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As _
            System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that medicoResponse can notify through the same event; every property
        ''' setter in both classes calls it after storing its value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the delegate to a local first, so a handler removed on another thread between
            ' the check and the call cannot leave a Nothing to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and nothing is raised; setting a
            ' property is then just a field store.
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is Me and the argument carries the property name as a string, so a
                ' renamed property must have its string renamed too or listeners will watch the
                ' wrong name.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Response to getMedico: everything in webServiceResponse plus one medico element. It also
    ''' maps to its own XML type in the same namespace, so XmlSerializer can tell it apart from the
    ''' base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.webservice.inssjp.com/")>  _
    Public Class medicoResponse
        Inherits webServiceResponse
        
        ''' <summary>
        ''' Holds the returned medicoDTO; it is Nothing when the response has no medico element.
        ''' </summary>
        Private medicoField As medicoDTO
        
        ''' <summary>
        ''' Order restarts at 0 here because ordering applies per type. XmlSerializer writes the
        ''' inherited codigoTransaccion, errores and resultado elements first and then medico.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property medico() As medicoDTO
            Get
                Return Me.medicoField
            End Get
            Set
                Me.medicoField = value
                ' Uses the inherited protected RaisePropertyChanged, so listeners attached to the
                ' base event also hear about medico changes.
                Me.RaisePropertyChanged("medico")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request message for the informarProducto operation. IsWrapped places the three body members
    ''' inside one informarProducto element in the given namespace. EditorBrowsable Advanced hides
    ''' the class from default IntelliSense lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="informarProducto", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class informarProducto
        
        ''' <summary>
        ''' Because the element name is given on an array field, each transaccionDTO becomes its own
        ''' sibling transacciones element. For example, three items produce three transacciones
        ''' elements, and an empty array or Nothing sends none.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("transacciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public transacciones() As transaccionDTO
        
        ''' <summary>
        ''' Credentials travel inside the body of each request rather than in headers. Here they
        ''' come after the transactions, at Order 1 and 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String
        
        ''' <summary>
        ''' The parameterless constructor lets the message framework create the object before
        ''' filling its fields; it leaves every field at its default.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns each argument to the field of the same name. The array reference is kept, not
        ''' copied, so later edits to it by the caller change what gets sent.
        ''' </summary>
        Public Sub New(ByVal transacciones() As transaccionDTO, ByVal usuario As String, ByVal password As String)
            MyBase.New
            Me.transacciones = transacciones
            Me.usuario = usuario
            Me.password = password
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to informarProducto, wrapped in an informarProductoResponse element. Its only payload
    ''' is the common webServiceResponse.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="informarProductoResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class informarProductoResponse
        
        ''' <summary>
        ''' Brackets let the Visual Basic keyword Return serve as the field name, so the wire
        ''' element is named return.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As webServiceResponse)
            MyBase.New
            ' Me.[return] names the field, while the bare [return] names the parameter that hides
            ' it.
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for getTransaccionesWS, carrying credentials and 21 filter and paging values, 23
    ''' body members in all with Order 0 to 22. String filters left Nothing are omitted from the
    ''' XML. Long filters have no Specified companion, so they are always written, and an unset one
    ''' goes out as 0.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWS", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getTransaccionesWS
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idTransaccion As Long
        
        ''' <summary>
        ''' The three GLN parameters are separate strings sent as given, with no length or
        ''' check-digit validation here.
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
        
        ''' <summary>
        ''' gtin, lote and serie are plain strings passed through unchanged; any formatting rules
        ''' are enforced only by the remote side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public gtin As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public lote As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public serie As String
        
        ''' <summary>
        ''' Like the other Long fields, idEvento cannot be omitted from the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idEvento As Long
        
        ''' <summary>
        ''' All the date range bounds are strings, so this class applies no date type or format;
        ''' each value goes out exactly as the caller wrote it.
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
        
        ''' <summary>
        ''' idProvincia and idEstadoTransaccion are numeric codes sent as raw Long values and are
        ''' not checked against any list here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=18),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idProvincia As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=19),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idEstadoTransaccion As Long
        
        ''' <summary>
        ''' pagina and offset are the paging inputs. Both are always sent, defaulting to 0 when not
        ''' assigned.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=20),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public pagina As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=21),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public offset As Long
        
        ''' <summary>
        ''' orderBy is a free-form string passed through unchanged.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=22),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public orderBy As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The parameters follow the same order as the Order values, 0 to 22. Many neighbouring
        ''' parameters share a type (for example fechaOperacionDesde and fechaOperacionHasta), so a
        ''' swapped positional argument compiles without error and is sent in the wrong element.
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
    ''' Reply to getTransaccionesWS. It wraps a single transaccionesResponse element, whose content
    ''' is defined elsewhere.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWSResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
    ''' Request for getCatalogoElectronicoByGLN: credentials, then gln, cuit and descripcion
    ''' filters, then idProvincia, idTipoAgente and paging, nine members with Order 0 to 8.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLN", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getCatalogoElectronicoByGLN
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String
        
        ''' <summary>
        ''' In this request gln comes before cuit, at Order 2. The GTIN catalogue request places
        ''' gtin first and gln second.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public gln As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public cuit As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public descripcion As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idProvincia As Long
        
        ''' <summary>
        ''' idTipoAgente, like the other Long members, is sent even when left at 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public idTipoAgente As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public pagina As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public offset As Long
        
        ''' <summary>
        ''' Parameterless constructor used when the message framework creates the object; every
        ''' string starts as Nothing and every Long as 0.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Positional arguments map directly to the Order sequence; idProvincia, idTipoAgente,
        ''' pagina and offset are four adjacent Long values that are easy to swap.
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
    ''' Reply to getCatalogoElectronicoByGLN, carrying one catalogoGLNResponse element named return.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGLNResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getCatalogoElectronicoByGLNResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As catalogoGLNResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As catalogoGLNResponse)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for sendCancelacTransacc. Unlike the query requests, it puts the transaction number
    ''' first at Order 0 and the credentials after it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransacc", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class sendCancelacTransacc
        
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
        ''' The argument order, transaction then usuario then password, mirrors the element order.
        ''' </summary>
        Public Sub New(ByVal transaccion As Long, ByVal usuario As String, ByVal password As String)
            MyBase.New
            Me.transaccion = transaccion
            Me.usuario = usuario
            Me.password = password
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to sendCancelacTransacc. It uses the plain webServiceResponse, so the caller reads
    ''' codigoTransaccion, errores and resultado.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class sendCancelacTransaccResponse
        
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
    ''' Request for getMedico: only credentials and a cuit string, with Order 0 to 2.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getMedico", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
        ''' All three parameters are strings, so passing them in the wrong order is not caught at
        ''' compile time.
        ''' </summary>
        Public Sub New(ByVal usuario As String, ByVal password As String, ByVal cuit As String)
            MyBase.New
            Me.usuario = usuario
            Me.password = password
            Me.cuit = cuit
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to getMedico. The return field is typed as medicoResponse, so callers reach the medico
    ''' data through [return].medico next to the inherited result fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getMedicoResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
    ''' Request for sendCancelacTransaccParcial: the same leading transaction number and credentials
    ''' as sendCancelacTransacc, followed by gtin and serie at Order 3 and 4.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccParcial", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class sendCancelacTransaccParcial
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public transaccion As Long
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public usuario As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public password As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public gtin As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public serie As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Argument order is transaccion, usuario, password, gtin, serie, matching the Order values
        ''' one to one.
        ''' </summary>
        Public Sub New(ByVal transaccion As Long, ByVal usuario As String, ByVal password As String, ByVal gtin As String, ByVal serie As String)
            MyBase.New
            Me.transaccion = transaccion
            Me.usuario = usuario
            Me.password = password
            Me.gtin = gtin
            Me.serie = serie
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to sendCancelacTransaccParcial, using the same plain webServiceResponse as the full
    ''' cancellation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendCancelacTransaccParcialResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
    ''' Request for getCatalogoElectronicoByGTIN: credentials, then gtin, gln, marca, modelo,
    ''' idNombreGenerico and cuit filters, then paging, ten members with Order 0 to 9.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTIN", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
        ''' idNombreGenerico is the only numeric filter in this request, apart from paging, and is
        ''' always written, even when left at 0.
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
        ''' Here gtin comes before gln, the reverse of the position gln takes in
        ''' getCatalogoElectronicoByGLN. Code that copies arguments between the two calls must
        ''' respect each constructor's own order.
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
    ''' Reply to getCatalogoElectronicoByGTIN, wrapped in a getCatalogoElectronicoByGTINResponse
    ''' element. As with every response here, the wrapper name is the request name plus Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getCatalogoElectronicoByGTINResponse", WrapperNamespace:="http://business.webservice.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class getCatalogoElectronicoByGTINResponse
        
        ''' <summary>
        ''' Holds the catalogoGTINResponse from the reply; it stays Nothing if the reply has no
        ''' return element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.webservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As catalogoGTINResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal [return] As catalogoGTINResponse)
            MyBase.New
            ' Stores the given reference as is; passing Nothing leaves the response without a
            ' result.
            Me.[return] = [return]
        End Sub
    End Class
    
End Namespace
