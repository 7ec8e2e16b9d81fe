' Defines the data shapes exchanged with a web service whose schema namespace is set on every
' type: a flat medication event record, paged result containers, a confirmation record, a stock
' query row, a base result with two richer subclasses, and the wrapper messages for the
' sendMedicamentosFraccion call and its reply. XmlSerializer maps each public property to an
' unqualified child element, in the sequence its Order attribute gives. The WCF message contracts
' at the end wrap the request array and two strings into one body element, and unwrap a
' webServiceResult from the reply. Each optional value-type element is paired with a Boolean
' Specified flag that decides whether it goes on the wire. Every setter raises PropertyChanged so
' bound views can refresh.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace anmatTest
    
    ''' <summary>
    ''' A flat record of 33 serialized elements, written in Order 0 through 32, which follows the
    ''' alphabetical order of the property names. Three Long values can be left out through their
    ''' Specified flags. Serializable allows runtime serialization, DebuggerStepThrough makes the
    ''' debugger step over the trivial accessors, and XmlType places the type in the service's
    ''' schema namespace. If you change an Order value, the element moves on the wire, and a
    ''' receiver that expects a fixed sequence would then reject the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/")>  _
    Public Class medicamentosDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Each backing field is read and written directly by its property, with no validation. A
        ''' string left as Nothing has its element omitted by XmlSerializer rather than sent empty,
        ''' because none of these string elements is marked nullable.
        ''' </summary>
        Private apellidoField As String
        
        Private cuit_destinoField As String
        
        Private cuit_origenField As String
        
        Private deptoField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' Kept as a string, so no date format is checked or applied here. Whatever text the caller
        ''' assigns is sent verbatim, and the receiver alone decides whether it parses.
        ''' </summary>
        Private f_eventoField As String
        
        Private fecha_nacimientoField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        Private gtinField As String
        
        ''' <summary>
        ''' Also a plain string. The time text is not tied to f_eventoField in any way, so the
        ''' caller must keep the two consistent.
        ''' </summary>
        Private h_eventoField As String
        
        Private id_eventoField As String
        
        ''' <summary>
        ''' A Long defaults to 0, and 0 on its own cannot tell the receiver whether a value was
        ''' meant. That is why the flag on the next field decides whether this element is written at
        ''' all.
        ''' </summary>
        Private id_motivo_devolucionField As Long
        
        ''' <summary>
        ''' Paired with id_motivo_devolucionField through the naming pattern that XmlSerializer
        ''' recognizes (property name plus "Specified"). When it is False, the element is skipped on
        ''' output, and when the element is absent on input it stays False.
        ''' </summary>
        Private id_motivo_devolucionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same pattern as the returns reason field: a Long whose presence on the wire depends on
        ''' the flag that follows.
        ''' </summary>
        Private id_motivo_reposicionField As Long
        
        Private id_motivo_reposicionFieldSpecified As Boolean
        
        Private id_obra_socialField As String
        
        ''' <summary>
        ''' Another optional Long, sent only when id_programaFieldSpecified is True.
        ''' </summary>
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
        
        ''' <summary>
        ''' A string like the other date-like fields, sent unparsed as the last element (Order 32).
        ''' </summary>
        Private vencimientoField As String
        
        ''' <summary>
        ''' Order 0 makes this the first child element. Unqualified form means the element name
        ''' carries no namespace prefix, even though the enclosing type is namespaced; every
        ''' property in this file uses the same form.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set
                Me.apellidoField = value
                ' Raised on every assignment, even when the new value equals the old one.
                ' XmlSerializer fills objects through these setters, so listeners also see one
                ' notification per element while a reply is being read.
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
        ''' The event date element at Order 5. Together with h_evento at Order 10 it describes when
        ''' the event happened, though nothing here links the two.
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
        ''' Setting this property does not touch id_motivo_devolucionSpecified. For example,
        ''' assigning 3 while the flag stays False sends no element at all, so the receiver sees the
        ''' reason as missing rather than as 3.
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
        ''' XmlIgnore keeps the flag itself off the wire. The serializer still reads it to decide
        ''' whether to emit id_motivo_devolucion, and sets it to True when that element appears in
        ''' incoming XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_devolucionSpecified() As Boolean
            Get
                Return Me.id_motivo_devolucionFieldSpecified
            End Get
            Set
                Me.id_motivo_devolucionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_devolucionSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Order 13 continues right after the previous Long. The Specified properties take no Order
        ''' because they are never serialized.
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
        ''' Must be set to True alongside id_motivo_reposicion, or the assigned value is silently
        ''' dropped from the request.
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
        ''' Order 15. Like the other optional Longs, a value of 0 with the flag set is sent as 0,
        ''' while the flag left False sends nothing.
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
        ''' Controls the id_programa element exactly as the other two Specified flags in this class
        ''' control theirs.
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
        
        ''' <summary>
        ''' A plain string. No length or character rule is enforced before it is serialized.
        ''' </summary>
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
        ''' Only a string holder. Nothing here ties it to id_motivo_devolucion or requires one when
        ''' the other is set.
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
        
        ''' <summary>
        ''' Last element of the record. Any new property needs Order 33 or later, because
        ''' XmlSerializer requires Order on all members of a class once any member has it.
        ''' </summary>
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
        ''' The INotifyPropertyChanged event that all the setters above feed into.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds a fresh PropertyChangedEventArgs carrying the property name as a literal string.
        ''' RaiseEvent does nothing when no handler is attached, so plain serialization runs without
        ''' listeners. Renaming a property without renaming its literal would notify under the old
        ''' name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A paged result container that stands alone rather than deriving from webServiceResult. It
    ''' therefore declares its own errores array, error flag and change-notification plumbing, and
    ''' it cannot be used where a webServiceResult is expected. Elements are written in Order 0
    ''' through 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/")>  _
    Public Class transaccionesNoConfirmadasWSResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Page count as a Long. Read cantPaginasSpecified to tell a reported 0 from an element
        ''' that never arrived.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the error entries. It stays Nothing unless errors are assigned or read from XML.
        ''' </summary>
        Private erroresField() As webServiceError
        
        ''' <summary>
        ''' A Boolean plus its own Specified flag, so three states exist: True, False, and absent. A
        ''' False value is only meaningful when hay_errorFieldSpecified is True.
        ''' </summary>
        Private hay_errorField As Boolean
        
        Private hay_errorFieldSpecified As Boolean
        
        ''' <summary>
        ''' The page of items, typed as transaccionPlainWS.
        ''' </summary>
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
        ''' The explicit element name "errores" on an array property flattens the array: each entry
        ''' becomes its own repeated "errores" sibling, with no wrapper element. IsNullable True
        ''' makes a Nothing entry appear as an element marked xsi:nil.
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
        ''' Reading this without checking hay_errorSpecified treats a missing element as False, the
        ''' Boolean default.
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
        ''' Flattened the same way as errores: each item is a repeated "list" element at Order 3,
        ''' after hay_error.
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
        
        ''' <summary>
        ''' Same notification helper as in medicamentosDTO, duplicated because this class shares no
        ''' base with it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A two-element record, a text value and one optional Long. The Long reaches the wire only
    ''' when its Specified flag is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/")>  _
    Public Class confirmacionTransaccionDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A string at Order 0, sent exactly as assigned, with no format applied here.
        ''' </summary>
        Private f_operacionField As String
        
        ''' <summary>
        ''' A single Long, so one instance carries one value. Sending several values means sending
        ''' several instances.
        ''' </summary>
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
        ''' For example, setting p_ids_transac to 42 without setting p_ids_transacSpecified to True
        ''' emits only f_operacion, and the number is lost.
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
    ''' One row of a stock query reply. It holds seven strings and one optional Long count, in Order
    ''' 0 through 7. Instances arrive inside the list array of consultaStockWSResult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/")>  _
    Public Class consultaStockMedicamentoWS
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private formaField As String
        
        Private glnField As String
        
        Private gtinField As String
        
        Private loteField As String
        
        Private nombreField As String
        
        ''' <summary>
        ''' The unit count. When reading a row, p_unidadesFieldSpecified distinguishes a real 0 from
        ''' an element the reply did not include.
        ''' </summary>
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
        ''' Order 5 sits between nombre and presentacion. The Long is filled from XML only when the
        ''' element is present, and then the paired flag is also set to True.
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
        
        ''' <summary>
        ''' Read this flag before trusting p_unidades in a received row.
        ''' </summary>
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
    ''' The base reply type. The XmlInclude attributes register the two subclasses, so XmlSerializer
    ''' can create the derived type named by an xsi:type attribute when a member declared as
    ''' webServiceResult holds or receives one. A new subclass would also need an XmlInclude here,
    ''' or the serializer will fail on it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(consultaStockWSResult)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(webServiceConfirmResult))>  _
    Public Class webServiceResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A string echoed back in replies. It is empty or Nothing when the element is absent.
        ''' </summary>
        Private codigoTransaccionField As String
        
        ''' <summary>
        ''' Shared by both subclasses, which add their own elements after the base elements.
        ''' </summary>
        Private erroresField() As webServiceError
        
        ''' <summary>
        ''' Outcome flag with the usual three states. Only resultadoFieldSpecified tells an explicit
        ''' False from a missing element.
        ''' </summary>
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
        ''' Flattened repeated "errores" elements, with nil entries allowed, at Order 1 between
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
        ''' Check resultadoSpecified first, because an absent element reads as False here.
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so the two subclasses, which declare no event of their own, can raise
        ''' notifications through this base event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Adds paging and a typed item list to the base reply. XmlSerializer writes the inherited
    ''' elements first and then these, which is why Order restarts at 0 in this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/")>  _
    Public Class consultaStockWSResult
        Inherits webServiceResult
        
        ''' <summary>
        ''' Page count for the stock query, paired with its own Specified flag just like the
        ''' separate transaction container.
        ''' </summary>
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
                ' Calls the inherited helper, so subscribers to the base PropertyChanged event
                ' receive these names too.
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
        ''' Each consultaStockMedicamentoWS item becomes a repeated "list" element after the base
        ''' elements, and nil items are allowed.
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
    ''' A reply variant that adds one string element after the three base elements. A caller that
    ''' receives a webServiceResult can test for this type with TypeOf.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.mywebservice.inssjp.com/")>  _
    Public Class webServiceConfirmResult
        Inherits webServiceResult
        
        ''' <summary>
        ''' A plain string, so no empty or Nothing check is applied before sending or after
        ''' receiving.
        ''' </summary>
        Private id_transac_asociadaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property id_transac_asociada() As String
            Get
                Return Me.id_transac_asociadaField
            End Get
            Set
                ' Uses the base class helper. The notification goes out through the single event
                ' declared on webServiceResult.
                Me.id_transac_asociadaField = value
                Me.RaisePropertyChanged("id_transac_asociada")
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request message for the sendMedicamentosFraccion operation. IsWrapped makes WCF enclose the
    ''' three body members in one element with that name, in the service namespace, and write them
    ''' as arg0, arg1 and arg2 in body Order 0 to 2. EditorBrowsable Advanced hides the type from
    ''' default member lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendMedicamentosFraccion", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendMedicamentosFraccion
        
        ''' <summary>
        ''' An array body member. The XmlElement name flattens it into one "arg0" element per
        ''' medicamentosDTOFraccion item, with no wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0)>  _
        Public arg0() As medicamentosDTOFraccion
        
        ''' <summary>
        ''' A plain string body member at Order 1, sent as an unqualified element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=1)>  _
        Public arg1 As String
        
        ''' <summary>
        ''' The second string body member at Order 2. No relation between arg1 and arg2 is checked
        ''' here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=2)>  _
        Public arg2 As String
        
        ''' <summary>
        ''' Serializers and the message contract machinery need a parameterless constructor to
        ''' create the object before filling its members.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the array reference as given, since arrays are reference types. Changes the
        ''' caller makes to the array's items after construction but before the call is sent will
        ''' still go out.
        ''' </summary>
        Public Sub New(ByVal arg0() As medicamentosDTOFraccion, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply message for the same operation. IsWrapped means WCF expects a
    ''' sendMedicamentosFraccionResponse element and reads its single child into [return]. The
    ''' brackets are required because return is a Visual Basic keyword.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="sendMedicamentosFraccionResponse", WrapperNamespace:="http://business.mywebservice.inssjp.com/", IsWrapped:=true)>  _
    Public Class sendMedicamentosFraccionResponse
        
        ''' <summary>
        ''' Declared as the base type, but because of the XmlInclude list on webServiceResult the
        ''' object may be a consultaStockWSResult or a webServiceConfirmResult. Test with TypeOf
        ''' before casting to reach the extra members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.mywebservice.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        ''' <summary>
        ''' Lets the message machinery create an empty reply object before it fills [return] from
        ''' the XML.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given result reference directly, so the wrapper and the caller share the same
        ''' object.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
End Namespace
