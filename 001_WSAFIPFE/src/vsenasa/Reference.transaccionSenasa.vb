' Defines the XML shapes exchanged with a remote web service. They cover a transaction record with
' many optional fields, an error entry, and a result envelope holding errors and a pass/fail flag.
' Two subtypes of that envelope add a transaction list and a page count, and a request/response
' pair handles saving transactions. Each data class keeps every value in a private field behind a
' property whose setter writes the field and then raises PropertyChanged through one protected
' helper. XmlSerializer reads and writes these properties in their declared Order, and value-typed
' members travel only when their paired Specified flag is True. The saveTransacciones message
' sends an array plus two strings, and saveTransaccionesResponse returns a webServiceResult that,
' through the XmlInclude list, may arrive as either subtype.
Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization


Namespace vsenasa
    
    ''' <summary>
    ''' A transaction record as it appears inside a result list. The XmlType namespace fixes the
    ''' type's schema namespace, while Form Unqualified on each member writes child elements without
    ''' a namespace. Both must match what the service sends; the serializer skips elements it does
    ''' not recognise, so a mismatch silently leaves properties at their defaults. Elements are
    ''' written in Order 0 through 35, and the Specified properties never appear as elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class transaccionSenasa
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Setters never assign these backing fields on their own, so code that writes a field
        ''' directly bypasses PropertyChanged; go through the property when listeners must hear
        ''' about the change.
        ''' </summary>
        Private apellidoNombresField As String
        
        ''' <summary>
        ''' A Decimal cannot be Nothing, so 0 here cannot tell a missing element from a real zero;
        ''' the flag below records which case applies.
        ''' </summary>
        Private cantidadField As Decimal
        
        ''' <summary>
        ''' Set to True by the serializer when a cantidad element was read; when writing, cantidad
        ''' is emitted only while this is True.
        ''' </summary>
        Private cantidadFieldSpecified As Boolean
        
        Private cod_productoField As String
        
        Private cuitField As String
        
        Private d_agente_destinoField As String
        
        Private d_agente_informadorField As String
        
        Private d_agente_origenField As String
        
        Private d_envaseField As String
        
        Private d_estado_transaccionField As String
        
        Private d_eventoField As String
        
        Private d_motivo_destruccionField As String
        
        Private d_productoField As String
        
        Private d_tipo_transaccionField As String
        
        Private d_unidadField As String
        
        Private direccionField As String
        
        Private en_transporteField As String
        
        ''' <summary>
        ''' An unset Date holds Date.MinValue, which would otherwise be written as a real date; the
        ''' paired flag below decides whether the element exists.
        ''' </summary>
        Private f_elaboracionField As Date
        
        Private f_elaboracionFieldSpecified As Boolean
        
        Private f_operacionField As Date
        
        Private f_operacionFieldSpecified As Boolean
        
        Private f_transaccionField As Date
        
        Private f_transaccionFieldSpecified As Boolean
        
        Private f_vencimientoField As Date
        
        Private f_vencimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to 0; with the flag below False, that 0 means no id was sent rather than an id
        ''' of zero.
        ''' </summary>
        Private id_transaccionField As Long
        
        Private id_transaccionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Tracked separately from id_transaccionField with its own flag, so a record can carry
        ''' either id, both or neither.
        ''' </summary>
        Private id_transaccion_globalField As Long
        
        Private id_transaccion_globalFieldSpecified As Boolean
        
        Private id_unidadField As String
        
        Private localidadField As String
        
        Private motivo_devolucionField As String
        
        Private n_caeField As String
        
        Private n_caiField As String
        
        Private n_loteField As String
        
        Private n_manifiestoField As String
        
        Private n_postalField As String
        
        Private n_remitoField As String
        
        Private n_serieField As String
        
        Private n_vale_compraField As String
        
        ''' <summary>
        ''' Another Long with a paired flag; the same rule applies: the value counts only when
        ''' numeroFieldSpecified is True.
        ''' </summary>
        Private numeroField As Long
        
        Private numeroFieldSpecified As Boolean
        
        Private observacionesField As String
        
        Private provinciaField As String
        
        ''' <summary>
        ''' Raised by every setter in this class, including the Specified flags. Setting cantidad
        ''' and then cantidadSpecified therefore produces two notifications.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Order gives the position in the XML sequence. The serializer requires Order on every
        ''' serialized member of a type once any member has it, so a new property needs one too.
        ''' Inserting it mid-sequence shifts the element order the service receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidoNombres() As String
            Get
                Return Me.apellidoNombresField
            End Get
            Set
                ' The field is written before the event fires, so handlers that read the property
                ' see the new value. No equality check is made, so assigning the same value still
                ' notifies.
                Me.apellidoNombresField = value
                ' The property name is passed as a literal; renaming the property without changing
                ' this text makes listeners watch a name that no longer exists.
                Me.RaisePropertyChanged("apellidoNombres")
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal maps to xs:decimal, so the value is kept exactly rather than rounded as a
        ''' floating-point type would be.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                ' Assigning cantidad does not touch cantidadSpecified. When building a record to
                ' send, also set the flag to True, or the value is dropped; for example, cantidad
                ' = 5 with the flag still False writes no cantidad element at all.
                Me.cantidadField = value
                Me.RaisePropertyChanged("cantidad")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer pairs it with cantidad purely by
        ''' the name pattern member plus Specified, so renaming either half silently breaks the
        ''' pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                ' Setting this to False after a read suppresses cantidad on the next write even
                ' though the Decimal still holds the old value.
                Me.cantidadFieldSpecified = value
                Me.RaisePropertyChanged("cantidadSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Strings need no Specified flag because Nothing already means absent. With IsNullable
        ''' left False, Nothing writes no element, while an empty string writes an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property cod_producto() As String
            Get
                Return Me.cod_productoField
            End Get
            Set
                Me.cod_productoField = value
                Me.RaisePropertyChanged("cod_producto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
        ''' <summary>
        ''' The d_ properties from Order 4 to 13 are plain strings whose text is stored exactly as
        ''' received, with no parsing or checking.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property d_agente_destino() As String
            Get
                Return Me.d_agente_destinoField
            End Get
            Set
                Me.d_agente_destinoField = value
                Me.RaisePropertyChanged("d_agente_destino")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property d_agente_informador() As String
            Get
                Return Me.d_agente_informadorField
            End Get
            Set
                Me.d_agente_informadorField = value
                Me.RaisePropertyChanged("d_agente_informador")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property d_agente_origen() As String
            Get
                Return Me.d_agente_origenField
            End Get
            Set
                Me.d_agente_origenField = value
                Me.RaisePropertyChanged("d_agente_origen")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property d_envase() As String
            Get
                Return Me.d_envaseField
            End Get
            Set
                Me.d_envaseField = value
                Me.RaisePropertyChanged("d_envase")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property d_estado_transaccion() As String
            Get
                Return Me.d_estado_transaccionField
            End Get
            Set
                Me.d_estado_transaccionField = value
                Me.RaisePropertyChanged("d_estado_transaccion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property d_evento() As String
            Get
                Return Me.d_eventoField
            End Get
            Set
                Me.d_eventoField = value
                Me.RaisePropertyChanged("d_evento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property d_motivo_destruccion() As String
            Get
                Return Me.d_motivo_destruccionField
            End Get
            Set
                Me.d_motivo_destruccionField = value
                Me.RaisePropertyChanged("d_motivo_destruccion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property d_producto() As String
            Get
                Return Me.d_productoField
            End Get
            Set
                Me.d_productoField = value
                Me.RaisePropertyChanged("d_producto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property d_tipo_transaccion() As String
            Get
                Return Me.d_tipo_transaccionField
            End Get
            Set
                Me.d_tipo_transaccionField = value
                Me.RaisePropertyChanged("d_tipo_transaccion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property d_unidad() As String
            Get
                Return Me.d_unidadField
            End Get
            Set
                Me.d_unidadField = value
                Me.RaisePropertyChanged("d_unidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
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
        ''' Typed as String, not Boolean, so whatever text the service sends is kept as is;
        ''' interpreting it is left to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property en_transporte() As String
            Get
                Return Me.en_transporteField
            End Get
            Set
                Me.en_transporteField = value
                Me.RaisePropertyChanged("en_transporte")
            End Set
        End Property
        
        ''' <summary>
        ''' No DataType is given, so the serializer uses xs:dateTime for this value, which includes
        ''' the time of day and, depending on the value's Kind, a time-zone offset.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property f_elaboracion() As Date
            Get
                Return Me.f_elaboracionField
            End Get
            Set
                ' As with cantidad, this assignment leaves f_elaboracionSpecified unchanged, so a
                ' new value is not sent until the flag is also set True.
                Me.f_elaboracionField = value
                Me.RaisePropertyChanged("f_elaboracion")
            End Set
        End Property
        
        ''' <summary>
        ''' Ignored by the XML layer itself and matched to f_elaboracion by name; it is True after a
        ''' read only if that element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_elaboracionSpecified() As Boolean
            Get
                Return Me.f_elaboracionFieldSpecified
            End Get
            Set
                Me.f_elaboracionFieldSpecified = value
                Me.RaisePropertyChanged("f_elaboracionSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property f_operacion() As Date
            Get
                Return Me.f_operacionField
            End Get
            Set
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_operacionSpecified() As Boolean
            Get
                Return Me.f_operacionFieldSpecified
            End Get
            Set
                Me.f_operacionFieldSpecified = value
                Me.RaisePropertyChanged("f_operacionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Each of the four Date properties from Order 16 to 19 has its own flag, so a record can
        ''' carry any subset of them independently.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property f_transaccion() As Date
            Get
                Return Me.f_transaccionField
            End Get
            Set
                Me.f_transaccionField = value
                Me.RaisePropertyChanged("f_transaccion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_transaccionSpecified() As Boolean
            Get
                Return Me.f_transaccionFieldSpecified
            End Get
            Set
                Me.f_transaccionFieldSpecified = value
                Me.RaisePropertyChanged("f_transaccionSpecified")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property f_vencimiento() As Date
            Get
                Return Me.f_vencimientoField
            End Get
            Set
                Me.f_vencimientoField = value
                Me.RaisePropertyChanged("f_vencimiento")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_vencimientoSpecified() As Boolean
            Get
                Return Me.f_vencimientoFieldSpecified
            End Get
            Set
                Me.f_vencimientoFieldSpecified = value
                Me.RaisePropertyChanged("f_vencimientoSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' xs:long maps to Long, so the full 64-bit range fits. Text outside that range, or
        ''' non-numeric text, makes the read throw instead of storing a partial value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property id_transaccion() As Long
            Get
                Return Me.id_transaccionField
            End Get
            Set
                Me.id_transaccionField = value
                Me.RaisePropertyChanged("id_transaccion")
            End Set
        End Property
        
        ''' <summary>
        ''' Only this flag says whether id_transaccion was sent. Checking for a non-zero id instead
        ''' would treat a real id of 0 as missing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_transaccionSpecified() As Boolean
            Get
                Return Me.id_transaccionFieldSpecified
            End Get
            Set
                Me.id_transaccionFieldSpecified = value
                Me.RaisePropertyChanged("id_transaccionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' A second, independent id with its own flag; being present in one does not imply anything
        ''' about the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property id_transaccion_global() As Long
            Get
                Return Me.id_transaccion_globalField
            End Get
            Set
                Me.id_transaccion_globalField = value
                Me.RaisePropertyChanged("id_transaccion_global")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_transaccion_globalSpecified() As Boolean
            Get
                Return Me.id_transaccion_globalFieldSpecified
            End Get
            Set
                Me.id_transaccion_globalFieldSpecified = value
                Me.RaisePropertyChanged("id_transaccion_globalSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the numeric ids above, this one is a String, so it keeps its exact text, such as
        ''' leading zeros, and needs no Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property id_unidad() As String
            Get
                Return Me.id_unidadField
            End Get
            Set
                Me.id_unidadField = value
                Me.RaisePropertyChanged("id_unidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property motivo_devolucion() As String
            Get
                Return Me.motivo_devolucionField
            End Get
            Set
                Me.motivo_devolucionField = value
                Me.RaisePropertyChanged("motivo_devolucion")
            End Set
        End Property
        
        ''' <summary>
        ''' The n_ properties from Order 25 to 32 are strings, so values that look numeric keep
        ''' their exact text through a round trip, for example a leading 0 is not lost.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property n_cae() As String
            Get
                Return Me.n_caeField
            End Get
            Set
                Me.n_caeField = value
                Me.RaisePropertyChanged("n_cae")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property n_cai() As String
            Get
                Return Me.n_caiField
            End Get
            Set
                Me.n_caiField = value
                Me.RaisePropertyChanged("n_cai")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property n_lote() As String
            Get
                Return Me.n_loteField
            End Get
            Set
                Me.n_loteField = value
                Me.RaisePropertyChanged("n_lote")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property n_manifiesto() As String
            Get
                Return Me.n_manifiestoField
            End Get
            Set
                Me.n_manifiestoField = value
                Me.RaisePropertyChanged("n_manifiesto")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property n_postal() As String
            Get
                Return Me.n_postalField
            End Get
            Set
                Me.n_postalField = value
                Me.RaisePropertyChanged("n_postal")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property n_remito() As String
            Get
                Return Me.n_remitoField
            End Get
            Set
                Me.n_remitoField = value
                Me.RaisePropertyChanged("n_remito")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property n_serie() As String
            Get
                Return Me.n_serieField
            End Get
            Set
                Me.n_serieField = value
                Me.RaisePropertyChanged("n_serie")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property n_vale_compra() As String
            Get
                Return Me.n_vale_compraField
            End Get
            Set
                Me.n_vale_compraField = value
                Me.RaisePropertyChanged("n_vale_compra")
            End Set
        End Property
        
        ''' <summary>
        ''' numero is a Long with a paired flag at Order 33; reading a record without it leaves 0
        ''' here and numeroSpecified False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)>  _
        Public Property numero() As Long
            Get
                Return Me.numeroField
            End Get
            Set
                ' Setting numero alone does not make it travel; numeroSpecified must also be True
                ' when sending.
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroSpecified() As Boolean
            Get
                Return Me.numeroFieldSpecified
            End Get
            Set
                Me.numeroFieldSpecified = value
                Me.RaisePropertyChanged("numeroSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' A free-text string; Nothing omits the element, while an empty string sends an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=34)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
                Me.RaisePropertyChanged("observaciones")
            End Set
        End Property
        
        ''' <summary>
        ''' The last element in the sequence at Order 35; a member added after it must take a higher
        ''' Order to keep the existing sequence unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=35)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        ''' <summary>
        ''' Shared by every setter. It is Protected because a derived class cannot raise this event
        ''' directly, and subclasses elsewhere in this namespace rely on that through their own base
        ''' helper.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Handlers run synchronously on the thread that made the assignment, in the order they
            ' were attached; an exception thrown by a handler propagates out of the property
            ' setter.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' One error entry reported by the service: two strings, neither with a Specified flag, since
    ''' Nothing marks absence. Instances are carried in webServiceResult.errores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class webServiceError
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private c_errorField As String
        
        Private d_errorField As String
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' c_error comes first at Order 0 and d_error follows at Order 1; swapping the Order values
        ''' would change the element sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property c_error() As String
            Get
                Return Me.c_errorField
            End Get
            Set
                Me.c_errorField = value
                Me.RaisePropertyChanged("c_error")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property d_error() As String
            Get
                Return Me.d_errorField
            End Get
            Set
                Me.d_errorField = value
                Me.RaisePropertyChanged("d_error")
            End Set
        End Property
        
        ''' <summary>
        ''' Each class declares its own PropertyChanged event and helper, so subscribing to an error
        ''' entry is separate from subscribing to the result that holds it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Base envelope for service answers. The XmlInclude entries register both result subtypes, so
    ''' a member declared as webServiceResult, such as saveTransaccionesResponse.return, can hold
    ''' either one. The serializer then writes and reads an xsi:type marker instead of rejecting an
    ''' unknown derived type. A new subclass must be listed here as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaPaginadoWS)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaWS))>  _
    Public Class webServiceResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private codigoTransaccionField As String
        
        ''' <summary>
        ''' Holds the array reference handed to the setter. Only replacing the whole array goes
        ''' through the setter and raises a notification.
        ''' </summary>
        Private erroresField() As webServiceError
        
        Private resultadoField As Boolean
        
        ''' <summary>
        ''' Needed because resultado is a Boolean: without it, an answer lacking a resultado element
        ''' would be indistinguishable from one reporting False.
        ''' </summary>
        Private resultadoFieldSpecified As Boolean
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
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
        ''' XmlElement on an array writes one errores element per entry directly inside the parent,
        ''' with no wrapper. IsNullable True turns a Nothing entry into an element marked xsi:nil
        ''' instead of skipping it, so readers may get Nothing items back. A Nothing array writes no
        ''' errores elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("errores", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=1)>  _
        Public Property errores() As webServiceError()
            Get
                Return Me.erroresField
            End Get
            Set
                ' The array is stored by reference and not copied. Changing its elements
                ' afterwards alters this result without raising PropertyChanged.
                Me.erroresField = value
                Me.RaisePropertyChanged("errores")
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to False, the same value an answer without a resultado element produces; check
        ''' resultadoSpecified before treating False as a reported failure.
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
        ''' Protected so resultadoTransaccionSenasaWS and its subclass can raise this class's event
        ''' for their own properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds a list of transactions to the envelope. The serializer writes base-class members first,
    ''' so the sequence is codigoTransaccion, errores, resultado and then list; Order:=0 here counts
    ''' only within this class. The XmlInclude for the paged subtype lets a member declared as this
    ''' class carry a paged result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(resultadoTransaccionSenasaPaginadoWS))>  _
    Public Class resultadoTransaccionSenasaWS
        Inherits webServiceResult
        
        Private listField() As transaccionSenasa
        
        ''' <summary>
        ''' Like errores, written as repeated list elements without a wrapper. A Nothing entry
        ''' becomes an xsi:nil element, so code walking the array should expect Nothing items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("list", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=0)>  _
        Public Property list() As transaccionSenasa()
            Get
                Return Me.listField
            End Get
            Set
                ' Raised through the inherited helper, so subscribers to this object's
                ' PropertyChanged hear "list" alongside the base properties.
                Me.listField = value
                Me.RaisePropertyChanged("list")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds a page count on top of the list. Its cantPaginas element follows all inherited
    ''' elements, ending the sequence after list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class resultadoTransaccionSenasaPaginadoWS
        Inherits resultadoTransaccionSenasaWS
        
        Private cantPaginasField As Long
        
        ''' <summary>
        ''' False means the page count was not sent. cantPaginas then reads 0, which should not be
        ''' taken as an empty result.
        ''' </summary>
        Private cantPaginasFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantPaginas() As Long
            Get
                Return Me.cantPaginasField
            End Get
            Set
                ' Nothing in the class ties cantPaginas to the length of list; it stores whatever
                ' count arrives, and a caller paging through results must decide for itself when
                ' to stop.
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
    End Class
    
    ''' <summary>
    ''' Request message for the save operation. IsWrapped True places arg0, arg1 and arg2 inside a
    ''' single saveTransacciones element in the given namespace, in body Order 0 to 2.
    ''' EditorBrowsable Advanced hides the class from default IntelliSense lists.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransacciones", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class saveTransacciones
        
        ''' <summary>
        ''' Writes one arg0 element per array item, with no wrapper. An empty or Nothing array
        ''' writes none, so the wrapped body then begins directly with arg1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0)>  _
        Public arg0() As transaccionSenasaDTO
        
        ''' <summary>
        ''' A plain string part at body Order 1; a Nothing value is left out of the body.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=1)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' The final body part at Order 2, handled the same way as arg1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=2)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' The parameterless constructor lets the serializer create the message first and then fill
        ''' its fields when reading one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given references unchanged, with no copy and no null check. Changes a caller
        ''' makes to the array before the message is sent are therefore included.
        ''' </summary>
        Public Sub New(ByVal arg0() As transaccionSenasaDTO, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Response message for the save operation, wrapped in a saveTransaccionesResponse element that
    ''' holds a single body part.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransaccionesResponse", WrapperNamespace:="http://business.WebServiceSenasa.inssjp.com/", IsWrapped:=true),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Public Class saveTransaccionesResponse
        
        ''' <summary>
        ''' Declared as webServiceResult, but through the base class's XmlInclude list it may hold
        ''' resultadoTransaccionSenasaWS or its paged subclass; test its runtime type before reading
        ''' list or cantPaginas.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/", Order:=0)>  _
        Public [return] As webServiceResult
        
        ''' <summary>
        ''' Lets the serializer build an empty response and then set return from the incoming body.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The brackets are needed because return is a VB keyword. After Me. the name is
        ''' unambiguous, so the assignment below can omit them.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.return = [return]
        End Sub
    End Class
End Namespace
