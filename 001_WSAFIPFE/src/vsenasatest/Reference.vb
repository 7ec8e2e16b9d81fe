' Defines three data classes that XmlSerializer maps to and from XML elements in the namespace
' given on each class's XmlType attribute: a transaction record whose dates are text, a short
' confirmation record, and a fuller transaction record with typed dates and extra String members.
' Each class keeps one private backing field per property. Each setter stores the value and then
' raises PropertyChanged through the class's own RaisePropertyChanged helper. Optional value-type
' members are paired with an XmlIgnore'd Specified flag, which decides whether the element is
' written and records whether it was read. The classes share no state, and the only order a caller
' must keep is to set a value's Specified flag before serializing if that value should be sent.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace vsenasatest
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class transaccionSenasaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the transaction values for XmlSerializer, which writes the properties below as
        ''' unqualified child elements in their Order sequence. The three date-like members
        ''' f_elaboracion, f_operacion and f_vto are Strings, so their text goes out exactly as set
        ''' and the caller must produce any date format itself. String members start as Nothing and
        ''' are left out of the XML while Nothing, since no element attribute here sets IsNullable.
        ''' </summary>
        Private apellidoNombresField As String
        
        Private cod_productoField As String
        
        Private cuitField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' Boolean here, but transaccionSenasa declares en_transporte as a String, so a value
        ''' copied between the two classes needs an explicit conversion to or from text.
        ''' </summary>
        Private en_transporteField As Boolean
        
        ''' <summary>
        ''' Starts False, so a new object writes no en_transporte element at all, even though the
        ''' Boolean beside it also reads False; the two meanings only separate once this flag is
        ''' set.
        ''' </summary>
        Private en_transporteFieldSpecified As Boolean
        
        Private f_elaboracionField As String
        
        Private f_operacionField As String
        
        Private f_vtoField As String
        
        Private gln_destinoField As String
        
        Private gln_origenField As String
        
        ''' <summary>
        ''' A Long defaults to 0, which on its own cannot show whether 0 was meant;
        ''' id_eventoFieldSpecified carries that distinction for serialization.
        ''' </summary>
        Private id_eventoField As Long
        
        Private id_eventoFieldSpecified As Boolean
        
        Private id_motivo_destruccionField As Long
        
        Private id_motivo_destruccionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Numeric in this class while transaccionSenasa holds localidad and provincia as Strings;
        ''' reading XML whose localidad element is not a whole number makes the serializer throw
        ''' instead of storing the text.
        ''' </summary>
        Private localidadField As Long
        
        Private localidadFieldSpecified As Boolean
        
        Private motivo_devolucionField As String
        
        Private n_caeField As String
        
        Private n_caiField As String
        
        ''' <summary>
        ''' Decimal keeps fractional quantities such as 0.1 exact; the serializer formats it with
        ''' invariant culture, so 2.5 is written as 2.5 whatever the machine's decimal separator is.
        ''' </summary>
        Private n_cantidadField As Decimal
        
        Private n_cantidadFieldSpecified As Boolean
        
        Private n_loteField As String
        
        Private n_manifiestoField As String
        
        Private n_postalField As String
        
        Private n_remitoField As String
        
        Private n_serieField As String
        
        Private n_vale_compraField As String
        
        ''' <summary>
        ''' Like every Long, Decimal and Boolean field in this class, numero has a partner flag; the
        ''' String fields need none because Nothing already means absent.
        ''' </summary>
        Private numeroField As Long
        
        Private numeroFieldSpecified As Boolean
        
        Private observacionesField As String
        
        Private provinciaField As Long
        
        Private provinciaFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidoNombres() As String
            Get
                Return Me.apellidoNombresField
            End Get
            Set
                ' The value is stored before the notification, so a PropertyChanged handler that
                ' reads apellidoNombres back already sees the new text.
                Me.apellidoNombresField = value
                ' No comparison with the old value is made, so assigning the same text again still
                ' raises PropertyChanged; the same holds for every setter in this document.
                Me.RaisePropertyChanged("apellidoNombres")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cod_producto() As String
            Get
                Return Me.cod_productoField
            End Get
            Set
                ' Order values decide element sequence: with Order 0 and 1, apellidoNombres is
                ' always written before cod_producto, and swapping the numbers would swap the
                ' elements in the output.
                Me.cod_productoField = value
                Me.RaisePropertyChanged("cod_producto")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                ' The literal passed to RaisePropertyChanged must match the property name;
                ' renaming cuit without updating the string would keep notifying under the old
                ' name and bindings would stop refreshing.
                Me.cuitField = value
                Me.RaisePropertyChanged("cuit")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property en_transporte() As Boolean
            Get
                Return Me.en_transporteField
            End Get
            Set
                ' Assigning en_transporte alone does not put it in the XML: en_transporte = True
                ' with en_transporteSpecified still False produces no element, so both must be set
                ' to send True.
                Me.en_transporteField = value
                Me.RaisePropertyChanged("en_transporte")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property en_transporteSpecified() As Boolean
            Get
                ' XmlSerializer finds this flag by naming convention, the value property's name
                ' plus Specified; it reads the flag when writing, and sets it to True while
                ' reading when an en_transporte element is present.
                Return Me.en_transporteFieldSpecified
            End Get
            Set
                Me.en_transporteFieldSpecified = value
                ' The flag change raises its own notification under en_transporteSpecified, so
                ' setting value and flag together fires two PropertyChanged events.
                Me.RaisePropertyChanged("en_transporteSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property f_elaboracion() As String
            Get
                Return Me.f_elaboracionField
            End Get
            Set
                ' Any String is written unchanged, including an empty one, which produces an empty
                ' f_elaboracion element; only Nothing omits it.
                Me.f_elaboracionField = value
                Me.RaisePropertyChanged("f_elaboracion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property f_operacion() As String
            Get
                Return Me.f_operacionField
            End Get
            Set
                ' f_operacion is also a String in confirmacionTransaccionSenasaDTO, while
                ' transaccionSenasa types it as Date, so copying it into transaccionSenasa
                ' requires parsing the text into a Date first.
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property f_vto() As String
            Get
                Return Me.f_vtoField
            End Get
            Set
                Me.f_vtoField = value
                Me.RaisePropertyChanged("f_vto")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property gln_destino() As String
            Get
                Return Me.gln_destinoField
            End Get
            Set
                ' gln_destino and gln_origen are stored as given; the class applies no format rule
                ' to them, and whatever text is set is written.
                Me.gln_destinoField = value
                Me.RaisePropertyChanged("gln_destino")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property id_evento() As Long
            Get
                Return Me.id_eventoField
            End Get
            Set
                ' Worked case: a fresh object holds id_evento 0 with its flag False and writes
                ' nothing; after id_evento = 0 and id_eventoSpecified = True the output contains
                ' an id_evento element with text 0.
                Me.id_eventoField = value
                Me.RaisePropertyChanged("id_evento")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_eventoSpecified() As Boolean
            Get
                ' After reading XML this is True only if an id_evento element was present, which
                ' lets callers tell a missing value from a real 0.
                Return Me.id_eventoFieldSpecified
            End Get
            Set
                Me.id_eventoFieldSpecified = value
                Me.RaisePropertyChanged("id_eventoSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property id_motivo_destruccion() As Long
            Get
                Return Me.id_motivo_destruccionField
            End Get
            Set
                ' Same pairing rule as id_evento: the Long is written only while
                ' id_motivo_destruccionSpecified is True, so its default 0 is not sent unless the
                ' flag is set.
                Me.id_motivo_destruccionField = value
                Me.RaisePropertyChanged("id_motivo_destruccion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_motivo_destruccionSpecified() As Boolean
            Get
                Return Me.id_motivo_destruccionFieldSpecified
            End Get
            Set
                Me.id_motivo_destruccionFieldSpecified = value
                Me.RaisePropertyChanged("id_motivo_destruccionSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property localidad() As Long
            Get
                Return Me.localidadField
            End Get
            Set
                ' Setting localidad and provincia leaves their flags untouched; a caller filling
                ' these must also set localidadSpecified and provinciaSpecified, or both numbers
                ' are dropped from the output.
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property localidadSpecified() As Boolean
            Get
                Return Me.localidadFieldSpecified
            End Get
            Set
                Me.localidadFieldSpecified = value
                Me.RaisePropertyChanged("localidadSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property motivo_devolucion() As String
            Get
                Return Me.motivo_devolucionField
            End Get
            Set
                Me.motivo_devolucionField = value
                Me.RaisePropertyChanged("motivo_devolucion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property n_cae() As String
            Get
                Return Me.n_caeField
            End Get
            Set
                Me.n_caeField = value
                Me.RaisePropertyChanged("n_cae")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property n_cai() As String
            Get
                Return Me.n_caiField
            End Get
            Set
                Me.n_caiField = value
                Me.RaisePropertyChanged("n_cai")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property n_cantidad() As Decimal
            Get
                Return Me.n_cantidadField
            End Get
            Set
                ' A quantity of 0 is a legal Decimal, so only n_cantidadSpecified shows whether 0
                ' should be sent; leaving the flag False omits the element entirely.
                Me.n_cantidadField = value
                Me.RaisePropertyChanged("n_cantidad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property n_cantidadSpecified() As Boolean
            Get
                Return Me.n_cantidadFieldSpecified
            End Get
            Set
                Me.n_cantidadFieldSpecified = value
                Me.RaisePropertyChanged("n_cantidadSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property n_lote() As String
            Get
                Return Me.n_loteField
            End Get
            Set
                ' Orders 17 to 22 place the String members n_lote through n_vale_compra in one
                ' consecutive run; each is omitted while Nothing.
                Me.n_loteField = value
                Me.RaisePropertyChanged("n_lote")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property n_manifiesto() As String
            Get
                Return Me.n_manifiestoField
            End Get
            Set
                Me.n_manifiestoField = value
                Me.RaisePropertyChanged("n_manifiesto")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property n_postal() As String
            Get
                Return Me.n_postalField
            End Get
            Set
                Me.n_postalField = value
                Me.RaisePropertyChanged("n_postal")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property n_remito() As String
            Get
                Return Me.n_remitoField
            End Get
            Set
                Me.n_remitoField = value
                Me.RaisePropertyChanged("n_remito")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property n_serie() As String
            Get
                Return Me.n_serieField
            End Get
            Set
                Me.n_serieField = value
                Me.RaisePropertyChanged("n_serie")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property n_vale_compra() As String
            Get
                Return Me.n_vale_compraField
            End Get
            Set
                Me.n_vale_compraField = value
                Me.RaisePropertyChanged("n_vale_compra")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property numero() As Long
            Get
                Return Me.numeroField
            End Get
            Set
                ' numero comes right after n_vale_compra with Order 23 and is sent only when
                ' numeroSpecified is True.
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
                Me.RaisePropertyChanged("observaciones")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property provincia() As Long
            Get
                Return Me.provinciaField
            End Get
            Set
                ' Order 25 is the last position. Once any member uses Order, XmlSerializer
                ' requires it on every serialized member, so a new property here needs its own
                ' Order, for example 26, or creating the serializer for this type fails.
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property provinciaSpecified() As Boolean
            Get
                ' XmlIgnore members such as this flag fall outside that Order rule, since they
                ' never become elements.
                Return Me.provinciaFieldSpecified
            End Get
            Set
                Me.provinciaFieldSpecified = value
                Me.RaisePropertyChanged("provinciaSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' VB keeps the handler list of this event in a field named PropertyChangedEvent, which
        ''' RaisePropertyChanged reads directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared notification path for every setter above; being Protected, it can also be called
        ''' from a derived class for members added there.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first so that a handler removed on another thread
            ' between the check and the call cannot leave Nothing to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Not binds more loosely than Is in VB, so this reads as Not (propertyChanged Is
            ' Nothing); with no handlers attached the method does nothing.
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run synchronously on the setter's thread; if one throws, the exception
                ' leaves the property setter after the backing field has already changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class confirmacionTransaccionSenasaDTO
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Carries one text date, one quantity and one Long; f_operacion is a String as in
        ''' transaccionSenasaDTO, and both numeric members are optional through their Specified
        ''' flags.
        ''' </summary>
        Private f_operacionField As String
        
        Private n_cantidadField As Decimal
        
        Private n_cantidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to 0 and, like n_cantidadField, is written only while its partner flag is True.
        ''' </summary>
        Private p_ids_transacField As Long
        
        Private p_ids_transacFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property f_operacion() As String
            Get
                Return Me.f_operacionField
            End Get
            Set
                ' Nothing omits f_operacion; it has no flag because a String can already be
                ' absent.
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property n_cantidad() As Decimal
            Get
                Return Me.n_cantidadField
            End Get
            Set
                ' Worked case: n_cantidad = 3 with n_cantidadSpecified False writes at most
                ' f_operacion; setting the flag True adds an n_cantidad element with text 3
                ' between f_operacion and p_ids_transac, per Orders 0 to 2.
                Me.n_cantidadField = value
                Me.RaisePropertyChanged("n_cantidad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property n_cantidadSpecified() As Boolean
            Get
                ' True after reading XML that contained n_cantidad; when False the Decimal still
                ' holds 0 and does not represent a received quantity.
                Return Me.n_cantidadFieldSpecified
            End Get
            Set
                Me.n_cantidadFieldSpecified = value
                Me.RaisePropertyChanged("n_cantidadSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property p_ids_transac() As Long
            Get
                Return Me.p_ids_transacField
            End Get
            Set
                ' Setting the value raises p_ids_transac and setting the flag raises
                ' p_ids_transacSpecified, so a caller that sets both gets two notifications.
                Me.p_ids_transacField = value
                Me.RaisePropertyChanged("p_ids_transac")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property p_ids_transacSpecified() As Boolean
            Get
                ' Lets a reader of deserialized data tell an absent p_ids_transac from one sent as
                ' 0.
                Return Me.p_ids_transacFieldSpecified
            End Get
            Set
                Me.p_ids_transacFieldSpecified = value
                Me.RaisePropertyChanged("p_ids_transacSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Each of the three classes declares its own PropertyChanged event; subscribing on one
        ''' object receives nothing from the others.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' This class has its own copy of the helper, identical to the others; changing one copy
        ''' does not change how the other classes notify.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The event arguments carry only the property name; handlers read the current
                ' value back from the sender.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSenasa.inssjp.com/")>  _
    Public Class transaccionSenasa
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Fuller transaction shape: the d_ members are additional Strings, the four f_ dates are
        ''' typed Date values with Specified flags, and en_transporte, localidad and provincia are
        ''' Strings rather than the Boolean and Long used in transaccionSenasaDTO. Element order
        ''' runs from apellidoNombres at 0 to provincia at 35.
        ''' </summary>
        Private apellidoNombresField As String
        
        ''' <summary>
        ''' Named cantidad here but n_cantidad in the other two classes; with no ElementName given,
        ''' the element takes the property name, so the two do not map to the same XML element.
        ''' </summary>
        Private cantidadField As Decimal
        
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
        
        ''' <summary>
        ''' String rather than Boolean, so reading accepts any text in the en_transporte element
        ''' without conversion, and there is no flag: Nothing means absent.
        ''' </summary>
        Private en_transporteField As String
        
        ''' <summary>
        ''' Date values map to xs:dateTime by default, so both date and time are written, and the
        ''' DateTime Kind controls the suffix: Utc ends in Z, Local gets the machine's UTC offset,
        ''' Unspecified gets neither.
        ''' </summary>
        Private f_elaboracionField As Date
        
        ''' <summary>
        ''' A Date defaults to Date.MinValue; while this flag stays False that default is not
        ''' written as if it were a real date.
        ''' </summary>
        Private f_elaboracionFieldSpecified As Boolean
        
        Private f_operacionField As Date
        
        Private f_operacionFieldSpecified As Boolean
        
        Private f_transaccionField As Date
        
        Private f_transaccionFieldSpecified As Boolean
        
        Private f_vencimientoField As Date
        
        Private f_vencimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' id_transaccionField and id_transaccion_globalField are separate optional Longs, each
        ''' with its own flag; setting one flag leaves the other False.
        ''' </summary>
        Private id_transaccionField As Long
        
        Private id_transaccionFieldSpecified As Boolean
        
        Private id_transaccion_globalField As Long
        
        Private id_transaccion_globalFieldSpecified As Boolean
        
        Private id_unidadField As String
        
        ''' <summary>
        ''' localidad and provincia are Strings here, so they have no Specified flag and any text in
        ''' those elements is accepted on reading.
        ''' </summary>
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
        ''' numero is the only Long in this class besides the id_transaccion pair, and it follows
        ''' the same flag rule.
        ''' </summary>
        Private numeroField As Long
        
        Private numeroFieldSpecified As Boolean
        
        Private observacionesField As String
        
        Private provinciaField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property apellidoNombres() As String
            Get
                Return Me.apellidoNombresField
            End Get
            Set
                Me.apellidoNombresField = value
                Me.RaisePropertyChanged("apellidoNombres")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                ' cantidad needs cantidadSpecified True to be written; with the flag False a
                ' quantity that was set is left out of the XML without any error.
                Me.cantidadField = value
                Me.RaisePropertyChanged("cantidad")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                Me.cantidadFieldSpecified = value
                Me.RaisePropertyChanged("cantidadSpecified")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property d_agente_destino() As String
            Get
                Return Me.d_agente_destinoField
            End Get
            Set
                ' Orders 4 through 13 keep the d_ members in one run, with d_agente_destino first
                ' and d_unidad last, between cuit and direccion.
                Me.d_agente_destinoField = value
                Me.RaisePropertyChanged("d_agente_destino")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property en_transporte() As String
            Get
                Return Me.en_transporteField
            End Get
            Set
                ' Any String can be assigned, so the text written is whatever the caller sets; a
                ' Boolean from transaccionSenasaDTO has to be converted to text first.
                Me.en_transporteField = value
                Me.RaisePropertyChanged("en_transporte")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property f_elaboracion() As Date
            Get
                Return Me.f_elaboracionField
            End Get
            Set
                ' Assigning the Date leaves f_elaboracionSpecified unchanged; both must be set for
                ' the element to be written.
                Me.f_elaboracionField = value
                Me.RaisePropertyChanged("f_elaboracion")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property f_elaboracionSpecified() As Boolean
            Get
                ' On reading, True means the XML held an f_elaboracion element; when False the
                ' Date field keeps Date.MinValue.
                Return Me.f_elaboracionFieldSpecified
            End Get
            Set
                Me.f_elaboracionFieldSpecified = value
                Me.RaisePropertyChanged("f_elaboracionSpecified")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property f_operacion() As Date
            Get
                Return Me.f_operacionField
            End Get
            Set
                ' Worked case: a Utc-kind value is written with a trailing Z and a Local-kind
                ' value with an offset, so the same instant can produce different text depending
                ' on how the Date was created.
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property f_transaccion() As Date
            Get
                Return Me.f_transaccionField
            End Get
            Set
                ' f_transaccion follows the same pairing as the other dates: it is written only
                ' while f_transaccionSpecified is True.
                Me.f_transaccionField = value
                Me.RaisePropertyChanged("f_transaccion")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
        Public Property f_vencimiento() As Date
            Get
                Return Me.f_vencimientoField
            End Get
            Set
                ' f_vencimiento is the last of the four typed dates, at Order 19, directly before
                ' id_transaccion.
                Me.f_vencimientoField = value
                Me.RaisePropertyChanged("f_vencimiento")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property id_transaccion_global() As Long
            Get
                Return Me.id_transaccion_globalField
            End Get
            Set
                ' Order 21 places id_transaccion_global right after id_transaccion; its flag is
                ' independent of id_transaccionSpecified.
                Me.id_transaccion_globalField = value
                Me.RaisePropertyChanged("id_transaccion_global")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                ' localidad has no Specified partner here; Nothing leaves it out, and an empty
                ' string writes an empty element.
                Me.localidadField = value
                Me.RaisePropertyChanged("localidad")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property n_cae() As String
            Get
                Return Me.n_caeField
            End Get
            Set
                ' n_cae and n_cai are plain Strings written at Orders 25 and 26; the class applies
                ' no format rule to them.
                Me.n_caeField = value
                Me.RaisePropertyChanged("n_cae")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=33)>  _
        Public Property numero() As Long
            Get
                Return Me.numeroField
            End Get
            Set
                ' Sent only while numeroSpecified is True; after reading, numeroSpecified False
                ' means the element was absent and the Long is still 0.
                Me.numeroField = value
                Me.RaisePropertyChanged("numero")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=34)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                ' Characters such as < and & in observaciones are escaped by the serializer when
                ' written and restored when read.
                Me.observacionesField = value
                Me.RaisePropertyChanged("observaciones")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=35)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                ' Order 35 ends this class's sequence; a member added after it needs Order 36 or
                ' higher, since every serialized member must carry an Order once any does.
                Me.provinciaField = value
                Me.RaisePropertyChanged("provincia")
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attached here receive the literal name each setter passes, such as
        ''' f_elaboracionSpecified for the flag.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called once per assignment, so setting all 44 properties of an object with a handler
        ''' attached raises 44 events; during deserialization the serializer assigns through the
        ''' setters too, but a new object has no handlers yet.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same local copy as in the other classes, so the Nothing test and the call use one
            ' delegate.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The sender is Me, so a handler shared across several objects can tell which one
                ' changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
