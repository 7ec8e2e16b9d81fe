Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace anmat
    
    ''' <summary>
    ''' Event record for a serial-numbered medicine movement. Every field is text except three Long
    ''' codes, so dates, times, serials and tax ids are sent exactly as the caller formats them,
    ''' with no parsing or validation here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.Serializable()>  _
    Public Class medicamentosDTODHSerie
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Like every String field in these records, this one starts as Nothing. XmlSerializer
        ''' writes no element for a Nothing string, so a record that never sets apellido sends no
        ''' apellido element at all.
        ''' </summary>
        Private apellidoField As String
        
        ''' <summary>
        ''' Both tax ids are plain text. Leading zeros, dashes or spaces go out exactly as stored,
        ''' and nothing in this class checks their length or content.
        ''' </summary>
        Private cuit_destinoField As String
        
        Private cuit_origenField As String
        
        ''' <summary>
        ''' depto, piso, numero, direccion, localidad, provincia and n_postal are separate strings.
        ''' The class never assembles them into one address, and each one is omitted independently
        ''' when left as Nothing.
        ''' </summary>
        Private deptoField As String
        
        Private desde_numero_serialField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' f_evento and h_evento hold the event date and time as two unrelated strings. Nothing
        ''' here combines or compares them, so a date without a time is sent as given.
        ''' </summary>
        Private f_eventoField As String
        
        Private fecha_nacimientoField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        ''' <summary>
        ''' Because gtin is a string rather than a number, leading zeros in the value survive
        ''' serialization. A Long would drop them.
        ''' </summary>
        Private gtinField As String
        
        Private h_eventoField As String
        
        Private hasta_numero_serialField As String
        
        ''' <summary>
        ''' Unlike the three Long codes below, id_evento is text, so it needs no Specified flag.
        ''' Leaving it as Nothing is enough to keep it out of the XML.
        ''' </summary>
        Private id_eventoField As String
        
        ''' <summary>
        ''' A Long cannot be Nothing, so this value is paired with the flag below. An unset code
        ''' reads as 0, and the flag is what tells "not sent" apart from a real 0.
        ''' </summary>
        Private id_motivo_devolucionField As Long
        
        ''' <summary>
        ''' Defaults to False, so a new record omits id_motivo_devolucion from the XML until the
        ''' flag is set.
        ''' </summary>
        Private id_motivo_devolucionFieldSpecified As Boolean
        
        ''' <summary>
        ''' This works like the id_motivo_devolucion pair. The value reads 0 until assigned, and it
        ''' is written only while the matching flag is True.
        ''' </summary>
        Private id_motivo_reposicionField As Long
        
        ''' <summary>
        ''' A Boolean defaults to False, so a fresh record never sends id_motivo_reposicion until
        ''' this flag is set.
        ''' </summary>
        Private id_motivo_reposicionFieldSpecified As Boolean
        
        ''' <summary>
        ''' id_obra_social is text, so "not sent" is expressed by Nothing rather than by a flag.
        ''' </summary>
        Private id_obra_socialField As String
        
        ''' <summary>
        ''' This is the third Long code with its own flag. All three flags are independent, so any
        ''' combination of the three codes can be sent.
        ''' </summary>
        Private id_programaField As Long
        
        ''' <summary>
        ''' Defaults to False like the other two flags, so id_programa is left out of a new record.
        ''' </summary>
        Private id_programaFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private loteField As String
        
        ''' <summary>
        ''' n_documento and tipo_documento sit at Orders 20 and 32. The Order numbers follow
        ''' alphabetical member order rather than meaning, so related fields can be far apart on the
        ''' wire.
        ''' </summary>
        Private n_documentoField As String
        
        Private n_facturaField As String
        
        Private n_postalField As String
        
        Private n_remitoField As String
        
        Private nombresField As String
        
        Private nro_asociadoField As String
        
        Private numeroField As String
        
        ''' <summary>
        ''' This free text travels alongside the numeric id_motivo_devolucion, but the class does
        ''' not link the two. Either one can be sent without the other.
        ''' </summary>
        Private otro_motivo_devolucionField As String
        
        Private pisoField As String
        
        Private provinciaField As String
        
        ''' <summary>
        ''' sexo accepts any string. No fixed set of codes is enforced here.
        ''' </summary>
        Private sexoField As String
        
        Private telefonoField As String
        
        Private tipo_documentoField As String
        
        ''' <summary>
        ''' vencimiento carries the highest Order, 33, so its element is written last in this
        ''' record.
        ''' </summary>
        Private vencimientoField As String
        
        ''' <summary>
        ''' XmlSerializer writes elements in ascending Order, from 0 here to 33 on vencimiento.
        ''' Renumbering or inserting a member changes the element sequence on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellido() As String
            Get
                ' The getter returns the stored reference unchanged. There is no trimming or
                ' default substitution, so a field that was never set comes back as Nothing.
                Return Me.apellidoField
            End Get
            Set
                ' The value is stored even if it equals the current one, and the event below fires
                ' on every assignment, so bound forms refresh on each set.
                Me.apellidoField = value
                ' The event fires after the field has been written. A handler that reads apellido
                ' inside its callback therefore already sees the new value.
                Me.RaisePropertyChanged("apellido")
            End Set
        End Property
        
        ''' <summary>
        ''' Form Unqualified writes the element as a bare local name with no namespace. Only the
        ''' type itself carries the namespace given in XmlType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cuit_destino() As String
            Get
                Return Me.cuit_destinoField
            End Get
            Set
                Me.cuit_destinoField = value
                ' The string passed here is a literal. Renaming the property without changing this
                ' text leaves bindings listening for a name that is no longer raised.
                Me.RaisePropertyChanged("cuit_destino")
            End Set
        End Property
        
        ''' <summary>
        ''' Alphabetical ordering puts cuit_origen at 2, right after cuit_destino at 1. On the wire
        ''' the destination id therefore comes before the origin id.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property cuit_origen() As String
            Get
                Return Me.cuit_origenField
            End Get
            Set
                Me.cuit_origenField = value
                Me.RaisePropertyChanged("cuit_origen")
            End Set
        End Property
        
        ''' <summary>
        ''' Every property in this class has an Order. If a new public property is added without
        ''' one, XmlSerializer refuses to build a serializer for the type because the sequencing is
        ''' inconsistent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property depto() As String
            Get
                Return Me.deptoField
            End Get
            Set
                Me.deptoField = value
                Me.RaisePropertyChanged("depto")
            End Set
        End Property
        
        ''' <summary>
        ''' The serial range travels as two strings. Nothing here checks that both ends are set or
        ''' that desde comes before hasta.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property desde_numero_serial() As String
            Get
                ' Serial numbers are kept as text, so a value like "0001" keeps its zeros and is
                ' never compared numerically with hasta_numero_serial.
                Return Me.desde_numero_serialField
            End Get
            Set
                Me.desde_numero_serialField = value
                Me.RaisePropertyChanged("desde_numero_serial")
            End Set
        End Property
        
        ''' <summary>
        ''' direccion here is a different property from agentePlain.direccion, even though they
        ''' share a name. It sits at Order 5 in this type and at 3 in that one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
                Me.RaisePropertyChanged("direccion")
            End Set
        End Property
        
        ''' <summary>
        ''' Date and time go out as separate text elements, in whatever format the caller supplies.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property f_evento() As String
            Get
                ' The getter hands back the caller's original text, so the value sent is exactly
                ' what was assigned, including any surrounding spaces.
                Return Me.f_eventoField
            End Get
            Set
                Me.f_eventoField = value
                Me.RaisePropertyChanged("f_evento")
            End Set
        End Property
        
        ''' <summary>
        ''' fecha_nacimiento is opaque text like the event date. No format check and no age
        ''' calculation happen here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property fecha_nacimiento() As String
            Get
                Return Me.fecha_nacimientoField
            End Get
            Set
                Me.fecha_nacimientoField = value
                Me.RaisePropertyChanged("fecha_nacimiento")
            End Set
        End Property
        
        ''' <summary>
        ''' gln_destino and gln_origen follow the same alphabetical rule as the tax ids. The
        ''' destination is at 8 and the origin at 9.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property gln_destino() As String
            Get
                Return Me.gln_destinoField
            End Get
            Set
                Me.gln_destinoField = value
                Me.RaisePropertyChanged("gln_destino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property gln_origen() As String
            Get
                Return Me.gln_origenField
            End Get
            Set
                Me.gln_origenField = value
                Me.RaisePropertyChanged("gln_origen")
            End Set
        End Property
        
        ''' <summary>
        ''' gtin at Order 10 falls between the two gln elements and h_evento, so date and time are
        ''' separated on the wire by the three location and product codes.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property h_evento() As String
            Get
                ' The getter returns whatever time text was stored. It is never checked against
                ' f_evento.
                Return Me.h_eventoField
            End Get
            Set
                Me.h_eventoField = value
                Me.RaisePropertyChanged("h_evento")
            End Set
        End Property
        
        ''' <summary>
        ''' hasta_numero_serial at Order 12 sits seven elements after desde_numero_serial at Order
        ''' 4, since Orders 5 to 11 come between them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property hasta_numero_serial() As String
            Get
                Return Me.hasta_numero_serialField
            End Get
            Set
                Me.hasta_numero_serialField = value
                Me.RaisePropertyChanged("hasta_numero_serial")
            End Set
        End Property
        
        ''' <summary>
        ''' id_evento at 13 comes just before the three optional Long codes at 14, 15 and 17, with
        ''' id_obra_social at 16 among them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property id_evento() As String
            Get
                Return Me.id_eventoField
            End Get
            Set
                Me.id_eventoField = value
                Me.RaisePropertyChanged("id_evento")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer writes this element only while id_motivo_devolucionSpecified is True.
        ''' Setting this property does not set that flag, so a value assigned alone is silently
        ''' dropped from the request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property id_motivo_devolucion() As Long
            Get
                ' The getter returns 0 both when the code was never assigned and when 0 was
                ' assigned on purpose. Only id_motivo_devolucionSpecified tells the two apart.
                Return Me.id_motivo_devolucionField
            End Get
            Set
                Me.id_motivo_devolucionField = value
                ' To send the value, a caller also assigns True to id_motivo_devolucionSpecified.
                ' The two assignments can come in either order, because the serializer reads both
                ' only when the record is written.
                Me.RaisePropertyChanged("id_motivo_devolucion")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. XmlSerializer finds it only by the
        ''' "&lt;member&gt;Specified" naming convention, so renaming either side breaks the link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_devolucionSpecified() As Boolean
            Get
                ' When a response is read, XmlSerializer sets this flag to True for each element
                ' it finds. After deserialization, a False flag therefore means the element was
                ' absent from the XML.
                Return Me.id_motivo_devolucionFieldSpecified
            End Get
            Set
                ' The flag raises a change event of its own. A form bound only to
                ' id_motivo_devolucion gets no notice when just the flag changes.
                Me.id_motivo_devolucionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_devolucionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as id_motivo_devolucion: the value is sent only while
        ''' id_motivo_reposicionSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property id_motivo_reposicion() As Long
            Get
                ' As with the other Long codes, this getter cannot signal absence. A 0 here means
                ' nothing until the Specified flag is checked.
                Return Me.id_motivo_reposicionField
            End Get
            Set
                Me.id_motivo_reposicionField = value
                ' This raises only "id_motivo_reposicion". The companion flag's event is raised
                ' separately, and only when the flag itself is assigned.
                Me.RaisePropertyChanged("id_motivo_reposicion")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore is required here. Without it the serializer would treat this public Boolean as
        ''' one more element without an Order, and building the serializer would fail.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_reposicionSpecified() As Boolean
            Get
                Return Me.id_motivo_reposicionFieldSpecified
            End Get
            Set
                ' Clearing this flag after a value was set drops the element from the next
                ' request, but the stored Long is kept. Setting the flag to True again sends that
                ' old value.
                Me.id_motivo_reposicionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_reposicionSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property id_obra_social() As String
            Get
                ' The getter returns Nothing until assigned, so code that builds a request must
                ' treat a Nothing id_obra_social as "left out", not as an error.
                Return Me.id_obra_socialField
            End Get
            Set
                Me.id_obra_socialField = value
                Me.RaisePropertyChanged("id_obra_social")
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as id_motivo_devolucion: the value is sent only while id_programaSpecified is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property id_programa() As Long
            Get
                ' Example: after id_programa = 5 alone, no id_programa element is written. Once
                ' id_programaSpecified = True is also set, the element is written with 5.
                Return Me.id_programaField
            End Get
            Set
                Me.id_programaField = value
                Me.RaisePropertyChanged("id_programa")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_programaSpecified() As Boolean
            Get
                Return Me.id_programaFieldSpecified
            End Get
            Set
                ' Assigning False here while id_programa holds a value leaves that value readable
                ' through the getter, even though it is no longer sent.
                Me.id_programaFieldSpecified = value
                Me.RaisePropertyChanged("id_programaSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' localidad at 18 sits between id_programa at 17 and lote at 19. Inserting a new member
        ''' among these means renumbering every Order after it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        ''' <summary>
        ''' lote and vencimiento are free text. Neither is parsed, so any formatting agreement with
        ''' the receiving side has to be kept by the code that fills them in.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property n_documento() As String
            Get
                Return Me.n_documentoField
            End Get
            Set
                ' Identity numbers are text, so separators or leading zeros are kept exactly as
                ' given.
                Me.n_documentoField = value
                Me.RaisePropertyChanged("n_documento")
            End Set
        End Property
        
        ''' <summary>
        ''' n_factura at 21 and n_remito at 23 are independent strings with n_postal between them at
        ''' 22. A record can send both, either, or neither.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property n_factura() As String
            Get
                Return Me.n_facturaField
            End Get
            Set
                Me.n_facturaField = value
                Me.RaisePropertyChanged("n_factura")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property n_postal() As String
            Get
                Return Me.n_postalField
            End Get
            Set
                Me.n_postalField = value
                Me.RaisePropertyChanged("n_postal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property n_remito() As String
            Get
                Return Me.n_remitoField
            End Get
            Set
                Me.n_remitoField = value
                Me.RaisePropertyChanged("n_remito")
            End Set
        End Property
        
        ''' <summary>
        ''' nombres at 24 and apellido at 0 sit at opposite ends of the element sequence, even
        ''' though they are parts of the same name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property nombres() As String
            Get
                Return Me.nombresField
            End Get
            Set
                Me.nombresField = value
                Me.RaisePropertyChanged("nombres")
            End Set
        End Property
        
        ''' <summary>
        ''' nro_asociado is text, so its value is sent verbatim, with no padding or numeric
        ''' conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property nro_asociado() As String
            Get
                Return Me.nro_asociadoField
            End Get
            Set
                Me.nro_asociadoField = value
                Me.RaisePropertyChanged("nro_asociado")
            End Set
        End Property
        
        ''' <summary>
        ''' numero at 26 is separate from direccion at 5. A street number placed inside direccion
        ''' would not also appear here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property otro_motivo_devolucion() As String
            Get
                ' otro_motivo_devolucion comes back unchanged, and it is unaffected by whether
                ' id_motivo_devolucionSpecified is set.
                Return Me.otro_motivo_devolucionField
            End Get
            Set
                Me.otro_motivo_devolucionField = value
                Me.RaisePropertyChanged("otro_motivo_devolucion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property
        
        ''' <summary>
        ''' provincia is a free-text name here, whereas agentePlain carries both id_provincia and
        ''' nombre_provincia.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property sexo() As String
            Get
                Return Me.sexoField
            End Get
            Set
                Me.sexoField = value
                Me.RaisePropertyChanged("sexo")
            End Set
        End Property
        
        ''' <summary>
        ''' Because telefono is a string, a leading plus sign, spaces or dashes are sent exactly as
        ''' stored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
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
        ''' tipo_documento accepts any text. No list of allowed document types is checked in this
        ''' class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property tipo_documento() As String
            Get
                Return Me.tipo_documentoField
            End Get
            Set
                Me.tipo_documentoField = value
                Me.RaisePropertyChanged("tipo_documento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)>  _
        Public Property vencimiento() As String
            Get
                ' vencimiento is returned as stored, with no date conversion, so comparing
                ' expiries means parsing this text elsewhere.
                Return Me.vencimientoField
            End Get
            Set
                Me.vencimientoField = value
                ' This is the last property of the record. Adding a new element after it means
                ' using Order 34.
                Me.RaisePropertyChanged("vencimiento")
            End Set
        End Property
        
        ''' <summary>
        ''' Raised after each property assignment with the property's own name. A handler must not
        ''' assume the value actually changed.
        ''' </summary>
        Public Event PropertyChanged As  _
            System.ComponentModel.PropertyChangedEventHandler Implements  _
            System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The name passed must match the property name exactly. A mismatch leaves bindings on that
        ''' property without updates and raises no error.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so records built during
            ' deserialization and not yet bound raise no error.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A registered supply-chain agent. Every member is a string, ids included, so there are no
    ''' Specified flags, and any field left as Nothing is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.Serializable()>  _
    Public Class agentePlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Every agentePlain field starts as Nothing, so a fresh instance serializes as an element
        ''' with no children at all.
        ''' </summary>
        Private codigo_postalField As String
        
        ''' <summary>
        ''' cuit is text, so leading zeros and separators are kept exactly as assigned.
        ''' </summary>
        Private cuitField As String
        
        Private departamentoField As String
        
        Private direccionField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' entre_calle_1 and entre_calle_2 are two independent strings. Either can be sent alone,
        ''' and their order on the wire is fixed at 5 then 6.
        ''' </summary>
        Private entre_calle_1Field As String
        
        Private entre_calle_2Field As String
        
        Private fecha_altaField As String
        
        Private fecha_bajaField As String
        
        Private fecha_ult_modificacionField As String
        
        ''' <summary>
        ''' gln and gln_principal are separate strings. Nothing here requires them to differ or
        ''' match.
        ''' </summary>
        Private glnField As String
        
        Private gln_principalField As String
        
        ''' <summary>
        ''' id_localidad and nombre_localidad travel together, but the class does not keep the id
        ''' and the name consistent with each other.
        ''' </summary>
        Private id_localidadField As String
        
        Private id_provinciaField As String
        
        ''' <summary>
        ''' id_tipo_agente and nombre_tipo_agente follow the same pattern as localidad and
        ''' provincia: both an id and a display name are carried as separate text.
        ''' </summary>
        Private id_tipo_agenteField As String
        
        Private nombre_localidadField As String
        
        Private nombre_provinciaField As String
        
        Private nombre_tipo_agenteField As String
        
        Private numeroField As String
        
        Private pisoField As String
        
        ''' <summary>
        ''' razon_social and razon_social_principal are independent strings, paired in the same way
        ''' as gln and gln_principal.
        ''' </summary>
        Private razon_socialField As String
        
        Private razon_social_principalField As String
        
        Private telefonoField As String
        
        ''' <summary>
        ''' Order runs from 0 to 22 in alphabetical member order. Adding a member means placing it
        ''' in the sequence and renumbering those after it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigo_postal() As String
            Get
                ' Since no member has a Specified flag, the only way to tell "absent" from
                ' "present" here is Nothing versus a non-Nothing string.
                Return Me.codigo_postalField
            End Get
            Set
                Me.codigo_postalField = value
                Me.RaisePropertyChanged("codigo_postal")
            End Set
        End Property
        
        ''' <summary>
        ''' cuit at 1 follows codigo_postal at 0 only because of alphabetical order. Changing either
        ''' Order changes the element sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property departamento() As String
            Get
                Return Me.departamentoField
            End Get
            Set
                Me.departamentoField = value
                Me.RaisePropertyChanged("departamento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
                Me.RaisePropertyChanged("direccion")
            End Set
        End Property
        
        ''' <summary>
        ''' email is not validated. Any text, including a malformed address, is stored and sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("email")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property entre_calle_1() As String
            Get
                Return Me.entre_calle_1Field
            End Get
            Set
                Me.entre_calle_1Field = value
                Me.RaisePropertyChanged("entre_calle_1")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property entre_calle_2() As String
            Get
                Return Me.entre_calle_2Field
            End Get
            Set
                Me.entre_calle_2Field = value
                Me.RaisePropertyChanged("entre_calle_2")
            End Set
        End Property
        
        ''' <summary>
        ''' The three dates are opaque text. An empty fecha_baja and one that was never sent are
        ''' told apart only by Nothing versus "".
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property fecha_alta() As String
            Get
                Return Me.fecha_altaField
            End Get
            Set
                Me.fecha_altaField = value
                Me.RaisePropertyChanged("fecha_alta")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property fecha_baja() As String
            Get
                Return Me.fecha_bajaField
            End Get
            Set
                Me.fecha_bajaField = value
                Me.RaisePropertyChanged("fecha_baja")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property fecha_ult_modificacion() As String
            Get
                Return Me.fecha_ult_modificacionField
            End Get
            Set
                Me.fecha_ult_modificacionField = value
                Me.RaisePropertyChanged("fecha_ult_modificacion")
            End Set
        End Property
        
        ''' <summary>
        ''' gln at 10 and gln_principal at 11 are adjacent because their names sort next to each
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property gln() As String
            Get
                Return Me.glnField
            End Get
            Set
                Me.glnField = value
                Me.RaisePropertyChanged("gln")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property gln_principal() As String
            Get
                Return Me.gln_principalField
            End Get
            Set
                Me.gln_principalField = value
                Me.RaisePropertyChanged("gln_principal")
            End Set
        End Property
        
        ''' <summary>
        ''' Ids kept as text are compared as text, so "7" and "07" are different values even though
        ''' they look like the same number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property id_localidad() As String
            Get
                Return Me.id_localidadField
            End Get
            Set
                Me.id_localidadField = value
                Me.RaisePropertyChanged("id_localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property id_provincia() As String
            Get
                Return Me.id_provinciaField
            End Get
            Set
                Me.id_provinciaField = value
                Me.RaisePropertyChanged("id_provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property id_tipo_agente() As String
            Get
                Return Me.id_tipo_agenteField
            End Get
            Set
                Me.id_tipo_agenteField = value
                Me.RaisePropertyChanged("id_tipo_agente")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property nombre_localidad() As String
            Get
                Return Me.nombre_localidadField
            End Get
            Set
                Me.nombre_localidadField = value
                Me.RaisePropertyChanged("nombre_localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property nombre_provincia() As String
            Get
                Return Me.nombre_provinciaField
            End Get
            Set
                Me.nombre_provinciaField = value
                Me.RaisePropertyChanged("nombre_provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property nombre_tipo_agente() As String
            Get
                Return Me.nombre_tipo_agenteField
            End Get
            Set
                Me.nombre_tipo_agenteField = value
                Me.RaisePropertyChanged("nombre_tipo_agente")
            End Set
        End Property
        
        ''' <summary>
        ''' numero here is separate from medicamentosDTODHSerie.numero. It sits at Order 18 in this
        ''' type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property razon_social() As String
            Get
                Return Me.razon_socialField
            End Get
            Set
                Me.razon_socialField = value
                Me.RaisePropertyChanged("razon_social")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property razon_social_principal() As String
            Get
                Return Me.razon_social_principalField
            End Get
            Set
                Me.razon_social_principalField = value
                Me.RaisePropertyChanged("razon_social_principal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property telefono() As String
            Get
                Return Me.telefonoField
            End Get
            Set
                ' This is the last field in agentePlain. A new member would take Order 23.
                Me.telefonoField = value
                Me.RaisePropertyChanged("telefono")
            End Set
        End Property
        
        ''' <summary>
        ''' With no handler attached, the event has no subscribers. Handlers that are attached run
        ''' in the order they were added.
        ''' </summary>
        Public Event PropertyChanged As  _
            System.ComponentModel.PropertyChangedEventHandler Implements  _
            System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Behaves the same as the other records: one event per assignment, named after the
        ''' property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built on every call, even when no handler is
            ' listening.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One active ingredient of a medicine. It is serialized as each "monodroga" item inside
    ''' medicamentoPlain.monodrogas.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.Serializable()>  _
    Public Class monodrogaPlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Both fields are strings, so a monodrogaPlain with neither set still writes an empty
        ''' monodroga item inside the array wrapper.
        ''' </summary>
        Private _c_monodrogaField As String
        
        Private _d_monodrogaField As String
        
        ''' <summary>
        ''' Element names follow the property names exactly, leading underscore included. Renaming a
        ''' property renames the XML element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property _c_monodroga() As String
            Get
                ' The getter returns the stored text unchanged, and the leading underscore in the
                ' name is kept in the element written for it.
                Return Me._c_monodrogaField
            End Get
            Set
                Me._c_monodrogaField = value
                Me.RaisePropertyChanged("_c_monodroga")
            End Set
        End Property
        
        ''' <summary>
        ''' _d_monodroga at 1 always follows _c_monodroga at 0 inside each item.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property _d_monodroga() As String
            Get
                Return Me._d_monodrogaField
            End Get
            Set
                Me._d_monodrogaField = value
                Me.RaisePropertyChanged("_d_monodroga")
            End Set
        End Property
        
        ''' <summary>
        ''' Each item raises its own events. A handler on the containing medicamentoPlain does not
        ''' hear about edits to an item's fields.
        ''' </summary>
        Public Event PropertyChanged As  _
            System.ComponentModel.PropertyChangedEventHandler Implements  _
            System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' As in the other records, the event carries only the property name, not the old or
            ' new value.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Medicine master record. Scalar fields are text, and the ingredients are held as an array of
    ''' monodrogaPlain.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.Serializable()>  _
    Public Class medicamentoPlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' medicamentoPlain strings default to Nothing and are left out of the XML until assigned,
        ''' like those in the other records.
        ''' </summary>
        Private descripcionField As String
        
        ''' <summary>
        ''' disposicion_trazabilidad is opaque text, stored and sent without interpretation.
        ''' </summary>
        Private disposicion_trazabilidadField As String
        
        ''' <summary>
        ''' These three dates mirror the ones in agentePlain. They are text only, and nothing checks
        ''' that fecha_baja comes after fecha_alta.
        ''' </summary>
        Private fecha_altaField As String
        
        Private fecha_bajaField As String
        
        Private fecha_ult_modificacionField As String
        
        Private formaField As String
        
        ''' <summary>
        ''' gln and gtin are sent as plain strings at Orders 6 and 7, directly before the monodrogas
        ''' wrapper.
        ''' </summary>
        Private glnField As String
        
        Private gtinField As String
        
        ''' <summary>
        ''' Holds whatever array reference is assigned, not a copy. Changing an element or item in
        ''' place raises no change event for monodrogas.
        ''' </summary>
        Private monodrogasField() As monodrogaPlain
        
        ''' <summary>
        ''' presentacion and unidades are text, so a count in unidades is never summed, validated or
        ''' converted to a number here.
        ''' </summary>
        Private presentacionField As String
        
        Private unidadesField As String
        
        ''' <summary>
        ''' Orders run 0 to 10, with the array at 8 taking one slot like any other member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
                Me.RaisePropertyChanged("descripcion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property disposicion_trazabilidad() As String
            Get
                Return Me.disposicion_trazabilidadField
            End Get
            Set
                Me.disposicion_trazabilidadField = value
                Me.RaisePropertyChanged("disposicion_trazabilidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property fecha_alta() As String
            Get
                Return Me.fecha_altaField
            End Get
            Set
                Me.fecha_altaField = value
                Me.RaisePropertyChanged("fecha_alta")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property fecha_baja() As String
            Get
                Return Me.fecha_bajaField
            End Get
            Set
                Me.fecha_bajaField = value
                Me.RaisePropertyChanged("fecha_baja")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property fecha_ult_modificacion() As String
            Get
                Return Me.fecha_ult_modificacionField
            End Get
            Set
                Me.fecha_ult_modificacionField = value
                Me.RaisePropertyChanged("fecha_ult_modificacion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property forma() As String
            Get
                Return Me.formaField
            End Get
            Set
                Me.formaField = value
                Me.RaisePropertyChanged("forma")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property gln() As String
            Get
                Return Me.glnField
            End Get
            Set
                Me.glnField = value
                Me.RaisePropertyChanged("gln")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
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
        ''' XmlArray writes a "monodrogas" wrapper element with one "monodroga" child per item, in
        ''' array order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("monodroga", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property monodrogas() As monodrogaPlain()
            Get
                ' The getter returns the same array the record holds. A caller that writes
                ' monodrogas(0) = x changes this record directly, and no event fires.
                Return Me.monodrogasField
            End Get
            Set
                ' Only replacing the whole array fires the event. Code that edits items needs to
                ' assign the array again for bound forms to see the change.
                Me.monodrogasField = value
                ' A Nothing array omits the monodrogas wrapper, and a zero-length array writes an
                ' empty wrapper. An array of two items writes the wrapper with two monodroga
                ' children.
                Me.RaisePropertyChanged("monodrogas")
            End Set
        End Property
        
        ''' <summary>
        ''' Order continues after the array at 9, because the array counts as one member in the
        ''' sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property presentacion() As String
            Get
                ' presentacion at 9 is written after the whole monodrogas wrapper, not between its
                ' items.
                Return Me.presentacionField
            End Get
            Set
                Me.presentacionField = value
                Me.RaisePropertyChanged("presentacion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property unidades() As String
            Get
                ' unidades has the highest Order, 10, so it is written last in this record.
                Return Me.unidadesField
            End Get
            Set
                Me.unidadesField = value
                Me.RaisePropertyChanged("unidades")
            End Set
        End Property
        
        ''' <summary>
        ''' This is the same event shape as in the other records, and it is raised once per property
        ''' assignment, including each whole-array assignment to monodrogas.
        ''' </summary>
        Public Event PropertyChanged As  _
            System.ComponentModel.PropertyChangedEventHandler Implements  _
            System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same contract as the other records: the name passed must equal the property name, or
        ''' bound controls miss the update.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Because RaisePropertyChanged is Protected, a derived class can raise notifications
            ' for members it adds, using the same name-matching rule.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
