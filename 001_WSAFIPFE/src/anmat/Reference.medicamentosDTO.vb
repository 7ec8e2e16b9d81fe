' Defines the XML shapes and one wrapped SOAP message pair for exchanging medication records,
' stock listings, transaction confirmations and results with a web service under the namespace set
' in each XmlType. Every property setter stores its value and then raises PropertyChanged with the
' property's own name, so listeners see the new value immediately. System.Xml.Serialization writes
' and reads elements in the sequence fixed by each Order value, unqualified under the type's
' namespace. Each Long or Boolean member is paired with an XmlIgnore'd ...Specified flag that
' decides whether its element is written at all. sendMedicamentosFraccion and
' sendMedicamentosFraccionResponse are System.ServiceModel message contracts that wrap one request
' and its webServiceResult reply.
Namespace anmat
    
    ''' <summary>
    ''' Flat record of 33 serialized elements, Order 0 through 32. Only id_motivo_devolucion,
    ''' id_motivo_reposicion and id_programa are Long; every other member is a String. No numeric,
    ''' date or length checks happen in this class, so whatever text a caller assigns is sent as is.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class medicamentosDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' String backing fields start as Nothing. A String left Nothing is not written to the XML,
        ''' because none of these elements is marked IsNullable, so unset members simply drop out of
        ''' the message.
        ''' </summary>
        Private apellidoField As String
        
        Private cuit_destinoField As String
        
        Private cuit_origenField As String
        
        Private deptoField As String
        
        Private direccionField As String
        
        Private f_eventoField As String
        
        Private fecha_nacimientoField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        Private gtinField As String
        
        Private h_eventoField As String
        
        Private id_eventoField As String
        
        ''' <summary>
        ''' A Long defaults to 0, which cannot be told apart from a deliberately sent zero. The
        ''' paired Specified field below is what records whether a value is really present.
        ''' </summary>
        Private id_motivo_devolucionField As Long
        
        ''' <summary>
        ''' Starts False, so the element for id_motivo_devolucion is omitted until someone sets the
        ''' public Specified property to True.
        ''' </summary>
        Private id_motivo_devolucionFieldSpecified As Boolean
        
        Private id_motivo_reposicionField As Long
        
        Private id_motivo_reposicionFieldSpecified As Boolean
        
        Private id_obra_socialField As String
        
        Private id_programaField As Long
        
        Private id_programaFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private loteField As String
        
        Private n_documentoField As String
        
        Private n_facturaField As String
        
        Private n_postalField As String
        
        Private n_remitoField As String
        
        Private nombresField As String
        
        Private nro_asociadoField As String
        
        Private numeroField As String
        
        Private numero_serialField As String
        
        Private otro_motivo_devolucionField As String
        
        Private pisoField As String
        
        Private provinciaField As String
        
        Private sexoField As String
        
        Private telefonoField As String
        
        Private tipo_documentoField As String
        
        Private vencimientoField As String
        
        ''' <summary>
        ''' Order fixes this element's position in the XML sequence: apellido is written first and
        ''' vencimiento, at Order 32, last. Changing any Order value changes the element layout the
        ''' receiving service must accept.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set
                Me.apellidoField = value
                ' Raised only after the field is updated, so a handler that reads apellido sees
                ' the new value. No equality check is made, so assigning the same value again
                ' still fires the event.
                Me.RaisePropertyChanged("apellido")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cuit_destino() As String
            Get
                Return Me.cuit_destinoField
            End Get
            Set
                Me.cuit_destinoField = value
                Me.RaisePropertyChanged("cuit_destino")
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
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
        ''' f_evento, h_evento, fecha_nacimiento and vencimiento are plain strings at Orders 5, 10,
        ''' 6 and 32. The caller is responsible for their text format, because nothing in this class
        ''' parses or checks them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property f_evento() As String
            Get
                Return Me.f_eventoField
            End Get
            Set
                Me.f_eventoField = value
                Me.RaisePropertyChanged("f_evento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property fecha_nacimiento() As String
            Get
                Return Me.fecha_nacimientoField
            End Get
            Set
                Me.fecha_nacimientoField = value
                Me.RaisePropertyChanged("fecha_nacimiento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property gln_destino() As String
            Get
                Return Me.gln_destinoField
            End Get
            Set
                Me.gln_destinoField = value
                Me.RaisePropertyChanged("gln_destino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property gln_origen() As String
            Get
                Return Me.gln_origenField
            End Get
            Set
                Me.gln_origenField = value
                Me.RaisePropertyChanged("gln_origen")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property gtin() As String
            Get
                Return Me.gtinField
            End Get
            Set
                Me.gtinField = value
                Me.RaisePropertyChanged("gtin")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property h_evento() As String
            Get
                Return Me.h_eventoField
            End Get
            Set
                Me.h_eventoField = value
                Me.RaisePropertyChanged("h_evento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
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
        ''' Assigning this property does not touch id_motivo_devolucionSpecified. For example,
        ''' setting it to 5 while the flag stays False sends no id_motivo_devolucion element at all,
        ''' so callers must set both.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property id_motivo_devolucion() As Long
            Get
                Return Me.id_motivo_devolucionField
            End Get
            Set
                Me.id_motivo_devolucionField = value
                Me.RaisePropertyChanged("id_motivo_devolucion")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself. The serializer reads it to decide
        ''' whether to write id_motivo_devolucion, and sets it to True when reading a document that
        ''' contains that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_devolucionSpecified() As Boolean
            Get
                Return Me.id_motivo_devolucionFieldSpecified
            End Get
            Set
                Me.id_motivo_devolucionFieldSpecified = value
                ' Raises its own notification under the flag's name, separate from the one raised
                ' by id_motivo_devolucion, so listeners see two events when a caller sets both.
                Me.RaisePropertyChanged("id_motivo_devolucionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same Long-plus-flag pattern as id_motivo_devolucion. The value is emitted
        ''' only while id_motivo_reposicionSpecified is True, at Order 13.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property id_motivo_reposicion() As Long
            Get
                Return Me.id_motivo_reposicionField
            End Get
            Set
                Me.id_motivo_reposicionField = value
                Me.RaisePropertyChanged("id_motivo_reposicion")
            End Set
        End Property
        
        ''' <summary>
        ''' Omitting this flag while id_motivo_reposicion holds a nonzero value silently drops that
        ''' value from the outgoing XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_reposicionSpecified() As Boolean
            Get
                Return Me.id_motivo_reposicionFieldSpecified
            End Get
            Set
                Me.id_motivo_reposicionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_reposicionSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property id_obra_social() As String
            Get
                Return Me.id_obra_socialField
            End Get
            Set
                Me.id_obra_socialField = value
                Me.RaisePropertyChanged("id_obra_social")
            End Set
        End Property
        
        ''' <summary>
        ''' id_programa is the third and last optional Long in this record. It appears at Order 15
        ''' only when id_programaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property id_programa() As Long
            Get
                Return Me.id_programaField
            End Get
            Set
                Me.id_programaField = value
                Me.RaisePropertyChanged("id_programa")
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to False, like the other two flags in this class, so a freshly constructed
        ''' medicamentosDTO carries none of its three Long elements.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_programaSpecified() As Boolean
            Get
                Return Me.id_programaFieldSpecified
            End Get
            Set
                Me.id_programaFieldSpecified = value
                Me.RaisePropertyChanged("id_programaSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property
        
        ''' <summary>
        ''' n_documento and tipo_documento sit far apart in the sequence, at Orders 18 and 31. Each
        ''' is independent text, and nothing here requires one when the other is set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property n_documento() As String
            Get
                Return Me.n_documentoField
            End Get
            Set
                Me.n_documentoField = value
                Me.RaisePropertyChanged("n_documento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property n_factura() As String
            Get
                Return Me.n_facturaField
            End Get
            Set
                Me.n_facturaField = value
                Me.RaisePropertyChanged("n_factura")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property n_postal() As String
            Get
                Return Me.n_postalField
            End Get
            Set
                Me.n_postalField = value
                Me.RaisePropertyChanged("n_postal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property n_remito() As String
            Get
                Return Me.n_remitoField
            End Get
            Set
                Me.n_remitoField = value
                Me.RaisePropertyChanged("n_remito")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property nombres() As String
            Get
                Return Me.nombresField
            End Get
            Set
                Me.nombresField = value
                Me.RaisePropertyChanged("nombres")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property nro_asociado() As String
            Get
                Return Me.nro_asociadoField
            End Get
            Set
                Me.nro_asociadoField = value
                Me.RaisePropertyChanged("nro_asociado")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property numero() As String
            Get
                Return Me.numeroField
            End Get
            Set
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property numero_serial() As String
            Get
                Return Me.numero_serialField
            End Get
            Set
                Me.numero_serialField = value
                Me.RaisePropertyChanged("numero_serial")
            End Set
        End Property
        
        ''' <summary>
        ''' This free-text element at Order 26 is independent of the Long id_motivo_devolucion at
        ''' Order 12. Both, either or neither may be sent, since no rule in this class links them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property otro_motivo_devolucion() As String
            Get
                Return Me.otro_motivo_devolucionField
            End Get
            Set
                Me.otro_motivo_devolucionField = value
                Me.RaisePropertyChanged("otro_motivo_devolucion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property piso() As String
            Get
                Return Me.pisoField
            End Get
            Set
                Me.pisoField = value
                Me.RaisePropertyChanged("piso")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property sexo() As String
            Get
                Return Me.sexoField
            End Get
            Set
                Me.sexoField = value
                Me.RaisePropertyChanged("sexo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property telefono() As String
            Get
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
                Me.RaisePropertyChanged("telefono")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property tipo_documento() As String
            Get
                Return Me.tipo_documentoField
            End Get
            Set
                Me.tipo_documentoField = value
                Me.RaisePropertyChanged("tipo_documento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property vencimiento() As String
            Get
                Return Me.vencimientoField
            End Get
            Set
                Me.vencimientoField = value
                Me.RaisePropertyChanged("vencimiento")
            End Set
        End Property
        
        ''' <summary>
        ''' VB's RaiseEvent does nothing when no handler is attached, so setting properties on an
        ''' object with no subscribers raises no error.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds a new PropertyChangedEventArgs on each call. The name passed must match the
        ''' property name exactly, or listeners that filter by name will miss the change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Paged result that carries transaccionPlainWS items alongside an errores list. It does not
    ''' derive from webServiceResult, so its outcome flag is hay_error rather than resultado, and it
    ''' has no codigoTransaccion. Its elements read in the order cantPaginas, errores, hay_error,
    ''' list.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class transaccionesNoConfirmadasWSResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Meaningful only when cantPaginasSpecified is True. A response without this element
        ''' leaves the field at 0 and the flag at False.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        Private erroresField() As webServiceError
        
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        Private listField() As transaccionPlainWS
        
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
        ''' A named XmlElement on an array means no wrapper element: each webServiceError becomes
        ''' its own repeated errores element, placed between cantPaginas and hay_error.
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
        ''' A False value here may mean only that the element was absent. Check hay_errorSpecified
        ''' to tell an explicit False apart from a missing element.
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
        ''' Like errores, each item is written as a repeated list element with no enclosing wrapper,
        ''' placed last in the sequence at Order 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property list() As transaccionPlainWS()
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries two elements: f_operacion as text and p_ids_transac as a single Long. Each object
    ''' therefore holds exactly one p_ids_transac value.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class confirmacionTransaccionDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private f_operacionField As String
        
        Private p_ids_transacField As Long
        
        Private p_ids_transacFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property f_operacion() As String
            Get
                Return Me.f_operacionField
            End Get
            Set
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only while p_ids_transacSpecified is True. Setting this property alone leaves the
        ''' flag False, so the element would be missing from the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property p_ids_transac() As Long
            Get
                Return Me.p_ids_transacField
            End Get
            Set
                Me.p_ids_transacField = value
                Me.RaisePropertyChanged("p_ids_transac")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property p_ids_transacSpecified() As Boolean
            Get
                Return Me.p_ids_transacFieldSpecified
            End Get
            Set
                Me.p_ids_transacFieldSpecified = value
                Me.RaisePropertyChanged("p_ids_transacSpecified")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Item type for consultaStockWSResult.list, with eight serialized elements. p_unidades is the
    ''' only value-type member, so it is the only one with a Specified companion.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultaStockMedicamentoWS
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private formaField As String
        
        Private glnField As String
        
        Private gtinField As String
        
        Private loteField As String
        
        Private nombreField As String
        
        Private p_unidadesField As Long
        
        Private p_unidadesFieldSpecified As Boolean
        
        Private presentacionField As String
        
        Private serieField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property forma() As String
            Get
                Return Me.formaField
            End Get
            Set
                Me.formaField = value
                Me.RaisePropertyChanged("forma")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property gln() As String
            Get
                Return Me.glnField
            End Get
            Set
                Me.glnField = value
                Me.RaisePropertyChanged("gln")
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
        Public Property lote() As String
            Get
                Return Me.loteField
            End Get
            Set
                Me.loteField = value
                Me.RaisePropertyChanged("lote")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
                Me.RaisePropertyChanged("nombre")
            End Set
        End Property
        
        ''' <summary>
        ''' As with the other Long members in this file, a 0 read here is trustworthy only when
        ''' p_unidadesSpecified is True. Otherwise the element was absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property p_unidades() As Long
            Get
                Return Me.p_unidadesField
            End Get
            Set
                Me.p_unidadesField = value
                Me.RaisePropertyChanged("p_unidades")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property p_unidadesSpecified() As Boolean
            Get
                Return Me.p_unidadesFieldSpecified
            End Get
            Set
                Me.p_unidadesFieldSpecified = value
                Me.RaisePropertyChanged("p_unidadesSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property presentacion() As String
            Get
                Return Me.presentacionField
            End Get
            Set
                Me.presentacionField = value
                Me.RaisePropertyChanged("presentacion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property serie() As String
            Get
                Return Me.serieField
            End Get
            Set
                Me.serieField = value
                Me.RaisePropertyChanged("serie")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Base result type. The two XmlInclude attributes let the serializer accept
    ''' consultaStockWSResult and webServiceConfirmResult wherever webServiceResult is declared,
    ''' marked by xsi:type. Without them, serializing a subclass instance through a base-typed
    ''' member throws InvalidOperationException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(consultaStockWSResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(webServiceConfirmResult)),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class webServiceResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Plain text with no format check. It stays Nothing when the response omits it.
        ''' </summary>
        Private codigoTransaccionField As String
        
        Private erroresField() As webServiceError
        
        Private resultadoField As Boolean
        
        Private resultadoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property codigoTransaccion() As String
            Get
                Return Me.codigoTransaccionField
            End Get
            Set
                Me.codigoTransaccionField = value
                Me.RaisePropertyChanged("codigoTransaccion")
            End Set
        End Property
        
        ''' <summary>
        ''' The array is written as repeated errores elements with no wrapper, placed between
        ''' codigoTransaccion and resultado.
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
        ''' Read resultadoSpecified before trusting a False here, since an absent element also
        ''' leaves this field at its False default.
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
        ''' Declared only in this base class. Both subclasses raise it through the inherited
        ''' RaisePropertyChanged, so one subscription on a subclass instance covers base and derived
        ''' properties alike.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Derives from webServiceResult. The serializer writes the base elements codigoTransaccion,
    ''' errores and resultado first, then this class's own cantPaginas and list, which is why Order
    ''' restarts at 0 here. It repeats cantPaginas and list independently of
    ''' transaccionesNoConfirmadasWSResult, because the two share no base.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultaStockWSResult
        Inherits webServiceResult
        
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        Private listField() As consultaStockMedicamentoWS
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                Me.cantPaginasField = value
                ' Calls the Protected method inherited from webServiceResult, so the notification
                ' comes through the base class's PropertyChanged event.
                Me.RaisePropertyChanged("cantPaginas")
            End Set
        End Property
        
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
        ''' Holds consultaStockMedicamentoWS items as repeated list elements written after all
        ''' base-class elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property list() As consultaStockMedicamentoWS()
            Get
                Return Me.listField
            End Get
            Set
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds one text element, id_transac_asociada, after the inherited codigoTransaccion, errores
    ''' and resultado elements. It has no Specified flag because String needs none.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class webServiceConfirmResult
        Inherits webServiceResult
        
        Private id_transac_asociadaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property id_transac_asociada() As String
            Get
                Return Me.id_transac_asociadaField
            End Get
            Set
                Me.id_transac_asociadaField = value
                Me.RaisePropertyChanged("id_transac_asociada")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request message contract. IsWrapped puts the body inside a single sendMedicamentosFraccion
    ''' element that holds arg0 items, then arg1, then arg2, in MessageBodyMember Order. The members
    ''' are public fields, not properties, so changing them raises no notifications.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendMedicamentosFraccion", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendMedicamentosFraccion
        
        ''' <summary>
        ''' XmlElement("arg0") on an array writes each medicamentosDTOFraccion as its own repeated
        ''' arg0 element, with no enclosing wrapper, at the start of the body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0() As medicamentosDTOFraccion
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' Leaves all three members Nothing. A parameterless constructor lets the serialization
        ''' infrastructure create the object before filling its fields.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the references exactly as given, without copying or checking them. Changes made
        ''' to the caller's array before the message is sent therefore appear in the message.
        ''' </summary>
        Public Sub New(ByVal arg0() As medicamentosDTOFraccion, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply contract wrapped in a sendMedicamentosFraccionResponse element with one body member.
    ''' It pairs with the sendMedicamentosFraccion request above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendMedicamentosFraccionResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendMedicamentosFraccionResponse
        
        ''' <summary>
        ''' Brackets are needed because Return is a VB keyword. The member is declared as the base
        ''' webServiceResult, so a reply marked with a subclass xsi:type deserializes into that
        ''' subclass, which callers can detect with TypeOf.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result reference as is. Passing Nothing leaves the reply with no result
        ''' object.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
End Namespace
