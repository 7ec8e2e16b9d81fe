' Defines the XML data shapes and WCF message contracts for two SOAP operations: one submits a
' batch of transactions and one queries transactions through seventeen positional arguments. The
' request classes saveTransacciones and getTransaccionesWs hold public fields that are written as
' children of a wrapper element named after the operation. The response classes hold a single
' [return] value: a webServiceResult for the save, or a transaccionesWsResult whose transacciones
' array carries transaccionSdrnPlain rows. The three data classes keep each value in a private
' backing field, and every setter raises PropertyChanged with the property's own name after
' storing it. Value-type members the schema may omit are paired with an XmlIgnore'd ...Specified
' flag, which the XmlSerializer checks before writing and sets when reading, so callers must set
' that flag along with the value.
Namespace sPamiTest

    ''' <summary>
    ''' One transaction row as carried in transaccionesWsResult.transacciones. Serializable also
    ''' allows runtime serialization besides XML, and DebuggerStepThrough makes the debugger step
    ''' over these accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class transaccionSdrnPlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' A new instance starts at 0, so a zero here cannot be told apart from a missing element
        ''' except through cantidadFieldSpecified.
        ''' </summary>
        Private cantidadField As Decimal

        ''' <summary>
        ''' Backing store for cantidadSpecified. The cantidad setter never touches it, so the value
        ''' and its flag have to be assigned separately.
        ''' </summary>
        Private cantidadFieldSpecified As Boolean

        ''' <summary>
        ''' String members carry no Specified flag. A Nothing value is simply left out of the XML,
        ''' and an absent element leaves the field Nothing after reading.
        ''' </summary>
        Private control_duplicidadField As String

        Private d_agente_destinoField As String

        Private d_agente_informadorField As String

        Private d_agente_origenField As String

        Private d_estado_transaccionField As String

        Private d_eventoField As String

        Private d_productoField As String

        Private d_tipo_documentoField As String

        Private d_tipo_documento_operacionField As String

        Private d_tipo_documento_operacion_abField As String

        Private d_tipo_transaccionField As String

        Private d_unidadField As String

        Private d_unidad_abField As String

        Private djaiField As String

        Private doc_despacho_plazaField As String

        Private doc_permiso_embarqueField As String

        ''' <summary>
        ''' Stored as plain String, so the serializer keeps whatever text arrives and performs no
        ''' parsing or format checking on it.
        ''' </summary>
        Private f_operacionField As String

        Private f_transaccionField As String

        Private gtinField As String

        ''' <summary>
        ''' Each id_ Long field has a FieldSpecified partner; a value such as 7 stored here is not
        ''' written unless the partner is True.
        ''' </summary>
        Private id_estado_transaccionField As Long

        Private id_estado_transaccionFieldSpecified As Boolean

        Private id_eventoField As Long

        Private id_eventoFieldSpecified As Boolean

        Private id_tipo_documentoField As Long

        Private id_tipo_documentoFieldSpecified As Boolean

        Private id_tipo_transaccionField As Long

        Private id_tipo_transaccionFieldSpecified As Boolean

        Private id_transaccion_globalField As Long

        Private id_transaccion_globalFieldSpecified As Boolean

        ''' <summary>
        ''' False is both the default and a legitimate value, so only
        ''' m_calidad_analiticaFieldSpecified tells "sent as false" apart from "not sent".
        ''' </summary>
        Private m_calidad_analiticaField As Boolean

        Private m_calidad_analiticaFieldSpecified As Boolean

        Private n_cert_rnpqField As String

        Private n_documentoField As String

        Private n_documento_operacionField As String

        Private n_loteField As String

        Private n_serieField As String

        Private rnpq_destinoField As String

        Private rnpq_origenField As String

        ''' <summary>
        ''' Order:=0 makes this the first child element, and the serializer writes children in
        ''' ascending Order. As a worked case, setting cantidad = 12.5 alone leaves
        ''' cantidadSpecified False and no cantidad element is written; set cantidadSpecified = True
        ''' as well.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
                ' The field is assigned before the event fires, so a handler that reads cantidad
                ' sees the new value. The event fires even when the value did not change.
                Me.RaisePropertyChanged("cantidad")
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with cantidad
        ''' purely by the &lt;member&gt;Specified name pattern, so renaming either property breaks
        ''' the pairing and cantidad would then always be written. On reading, the flag becomes True
        ''' when a cantidad element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                Me.cantidadFieldSpecified = value
                ' Changing the flag raises its own notification, separate from the one for
                ' cantidad.
                Me.RaisePropertyChanged("cantidadSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Every serialized member in this class carries an Order, and XmlSerializer rejects a type
        ''' where only some members do, so any new element needs an Order value as well.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=1)>  _
        Public Property control_duplicidad() As String
            Get
                Return Me.control_duplicidadField
            End Get
            Set
                Me.control_duplicidadField = value
                Me.RaisePropertyChanged("control_duplicidad")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property d_agente_destino() As String
            Get
                Return Me.d_agente_destinoField
            End Get
            Set
                Me.d_agente_destinoField = value
                Me.RaisePropertyChanged("d_agente_destino")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=3)>  _
        Public Property d_agente_informador() As String
            Get
                Return Me.d_agente_informadorField
            End Get
            Set
                Me.d_agente_informadorField = value
                Me.RaisePropertyChanged("d_agente_informador")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=4)>  _
        Public Property d_agente_origen() As String
            Get
                Return Me.d_agente_origenField
            End Get
            Set
                Me.d_agente_origenField = value
                Me.RaisePropertyChanged("d_agente_origen")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=5)>  _
        Public Property d_estado_transaccion() As String
            Get
                Return Me.d_estado_transaccionField
            End Get
            Set
                Me.d_estado_transaccionField = value
                Me.RaisePropertyChanged("d_estado_transaccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=6)>  _
        Public Property d_evento() As String
            Get
                Return Me.d_eventoField
            End Get
            Set
                Me.d_eventoField = value
                Me.RaisePropertyChanged("d_evento")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=7)>  _
        Public Property d_producto() As String
            Get
                Return Me.d_productoField
            End Get
            Set
                Me.d_productoField = value
                Me.RaisePropertyChanged("d_producto")
            End Set
        End Property

        ''' <summary>
        ''' Order 8 here, 9 for d_tipo_documento_operacion and 10 for its _ab variant; these numbers
        ''' fix the on-wire sequence, not the property names.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=8)>  _
        Public Property d_tipo_documento() As String
            Get
                Return Me.d_tipo_documentoField
            End Get
            Set
                Me.d_tipo_documentoField = value
                Me.RaisePropertyChanged("d_tipo_documento")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=9)>  _
        Public Property d_tipo_documento_operacion() As String
            Get
                Return Me.d_tipo_documento_operacionField
            End Get
            Set
                Me.d_tipo_documento_operacionField = value
                Me.RaisePropertyChanged("d_tipo_documento_operacion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=10)>  _
        Public Property d_tipo_documento_operacion_ab() As String
            Get
                Return Me.d_tipo_documento_operacion_abField
            End Get
            Set
                Me.d_tipo_documento_operacion_abField = value
                Me.RaisePropertyChanged("d_tipo_documento_operacion_ab")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=11)>  _
        Public Property d_tipo_transaccion() As String
            Get
                Return Me.d_tipo_transaccionField
            End Get
            Set
                Me.d_tipo_transaccionField = value
                Me.RaisePropertyChanged("d_tipo_transaccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=12)>  _
        Public Property d_unidad() As String
            Get
                Return Me.d_unidadField
            End Get
            Set
                Me.d_unidadField = value
                Me.RaisePropertyChanged("d_unidad")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=13)>  _
        Public Property d_unidad_ab() As String
            Get
                Return Me.d_unidad_abField
            End Get
            Set
                Me.d_unidad_abField = value
                Me.RaisePropertyChanged("d_unidad_ab")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=14)>  _
        Public Property djai() As String
            Get
                Return Me.djaiField
            End Get
            Set
                Me.djaiField = value
                Me.RaisePropertyChanged("djai")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=15)>  _
        Public Property doc_despacho_plaza() As String
            Get
                Return Me.doc_despacho_plazaField
            End Get
            Set
                Me.doc_despacho_plazaField = value
                Me.RaisePropertyChanged("doc_despacho_plaza")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=16)>  _
        Public Property doc_permiso_embarque() As String
            Get
                Return Me.doc_permiso_embarqueField
            End Get
            Set
                Me.doc_permiso_embarqueField = value
                Me.RaisePropertyChanged("doc_permiso_embarque")
            End Set
        End Property

        ''' <summary>
        ''' Text as received; no date or number conversion happens in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=17)>  _
        Public Property f_operacion() As String
            Get
                Return Me.f_operacionField
            End Get
            Set
                Me.f_operacionField = value
                Me.RaisePropertyChanged("f_operacion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=18)>  _
        Public Property f_transaccion() As String
            Get
                Return Me.f_transaccionField
            End Get
            Set
                Me.f_transaccionField = value
                Me.RaisePropertyChanged("f_transaccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=19)>  _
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
        ''' Long defaults to 0, so reading a row that lacks this element gives 0 with
        ''' id_estado_transaccionSpecified False. Check the flag before treating 0 as an id.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=20)>  _
        Public Property id_estado_transaccion() As Long
            Get
                Return Me.id_estado_transaccionField
            End Get
            Set
                Me.id_estado_transaccionField = value
                Me.RaisePropertyChanged("id_estado_transaccion")
            End Set
        End Property

        ''' <summary>
        ''' Set to True by the serializer when the id_estado_transaccion element is read; callers
        ''' building a row must set it themselves.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_estado_transaccionSpecified() As Boolean
            Get
                Return Me.id_estado_transaccionFieldSpecified
            End Get
            Set
                Me.id_estado_transaccionFieldSpecified = value
                Me.RaisePropertyChanged("id_estado_transaccionSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Assigning id_evento = 3 while id_eventoSpecified stays False produces no element.
        ''' Assigning both writes it at position 21, after id_estado_transaccion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=21)>  _
        Public Property id_evento() As Long
            Get
                Return Me.id_eventoField
            End Get
            Set
                Me.id_eventoField = value
                Me.RaisePropertyChanged("id_evento")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_eventoSpecified() As Boolean
            Get
                Return Me.id_eventoFieldSpecified
            End Get
            Set
                Me.id_eventoFieldSpecified = value
                Me.RaisePropertyChanged("id_eventoSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Same value-plus-flag rule as the other id_ members, at Order 22.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=22)>  _
        Public Property id_tipo_documento() As Long
            Get
                Return Me.id_tipo_documentoField
            End Get
            Set
                Me.id_tipo_documentoField = value
                Me.RaisePropertyChanged("id_tipo_documento")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_tipo_documentoSpecified() As Boolean
            Get
                Return Me.id_tipo_documentoFieldSpecified
            End Get
            Set
                Me.id_tipo_documentoFieldSpecified = value
                Me.RaisePropertyChanged("id_tipo_documentoSpecified")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=23)>  _
        Public Property id_tipo_transaccion() As Long
            Get
                Return Me.id_tipo_transaccionField
            End Get
            Set
                Me.id_tipo_transaccionField = value
                Me.RaisePropertyChanged("id_tipo_transaccion")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property id_tipo_transaccionSpecified() As Boolean
            Get
                Return Me.id_tipo_transaccionFieldSpecified
            End Get
            Set
                Me.id_tipo_transaccionFieldSpecified = value
                Me.RaisePropertyChanged("id_tipo_transaccionSpecified")
            End Set
        End Property

        ''' <summary>
        ''' Holds the full 64-bit Long range; it is omitted unless id_transaccion_globalSpecified is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=24)>  _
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
        ''' When a response contains this element with value false, reading sets
        ''' m_calidad_analiticaSpecified True and leaves the value False. A missing element leaves
        ''' both False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=25)>  _
        Public Property m_calidad_analitica() As Boolean
            Get
                Return Me.m_calidad_analiticaField
            End Get
            Set
                Me.m_calidad_analiticaField = value
                Me.RaisePropertyChanged("m_calidad_analitica")
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property m_calidad_analiticaSpecified() As Boolean
            Get
                Return Me.m_calidad_analiticaFieldSpecified
            End Get
            Set
                Me.m_calidad_analiticaFieldSpecified = value
                Me.RaisePropertyChanged("m_calidad_analiticaSpecified")
            End Set
        End Property

        ''' <summary>
        ''' A Nothing string here omits the element entirely rather than sending an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=26)>  _
        Public Property n_cert_rnpq() As String
            Get
                Return Me.n_cert_rnpqField
            End Get
            Set
                Me.n_cert_rnpqField = value
                Me.RaisePropertyChanged("n_cert_rnpq")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=27)>  _
        Public Property n_documento() As String
            Get
                Return Me.n_documentoField
            End Get
            Set
                Me.n_documentoField = value
                Me.RaisePropertyChanged("n_documento")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=28)>  _
        Public Property n_documento_operacion() As String
            Get
                Return Me.n_documento_operacionField
            End Get
            Set
                Me.n_documento_operacionField = value
                Me.RaisePropertyChanged("n_documento_operacion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=29)>  _
        Public Property n_lote() As String
            Get
                Return Me.n_loteField
            End Get
            Set
                Me.n_loteField = value
                Me.RaisePropertyChanged("n_lote")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=30)>  _
        Public Property n_serie() As String
            Get
                Return Me.n_serieField
            End Get
            Set
                Me.n_serieField = value
                Me.RaisePropertyChanged("n_serie")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=31)>  _
        Public Property rnpq_destino() As String
            Get
                Return Me.rnpq_destinoField
            End Get
            Set
                Me.rnpq_destinoField = value
                Me.RaisePropertyChanged("rnpq_destino")
            End Set
        End Property

        ''' <summary>
        ''' Order 32 is the last element of the row; a new member appended to the sequence would
        ''' take the next number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=32)>  _
        Public Property rnpq_origen() As String
            Get
                Return Me.rnpq_origenField
            End Get
            Set
                Me.rnpq_origenField = value
                Me.RaisePropertyChanged("rnpq_origen")
            End Set
        End Property

        ''' <summary>
        ''' A VB RaiseEvent with no attached handler does nothing, so the setters work whether or
        ''' not anyone subscribes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each setter passes a string literal equal to its property name, and binding consumers
        ''' match on that text. Renaming a property without updating its literal leaves observers
        ''' listening for a name that never arrives.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Response payload of the query operation: a page count, an error flag, an error list and the
    ''' rows, written and read in Order 0 to 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class transaccionesWsResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Stays 0 by default; it means something only when cantPaginasFieldSpecified is True.
        ''' </summary>
        Private cantPaginasField As Long

        Private cantPaginasFieldSpecified As Boolean

        ''' <summary>
        ''' Nothing on a fresh instance, so code that iterates it must check for Nothing first.
        ''' </summary>
        Private erroresField() As webServiceError

        ''' <summary>
        ''' Defaults to False, which looks the same as "no error" even when the element was absent.
        ''' </summary>
        Private hayErrorField As Boolean

        Private hayErrorFieldSpecified As Boolean

        ''' <summary>
        ''' Nothing until assigned or filled from a response; each element holds one row.
        ''' </summary>
        Private transaccionesField() As transaccionSdrnPlain

        ''' <summary>
        ''' A Long with a Specified partner. For example, a response with no cantPaginas element
        ''' leaves 0 and cantPaginasSpecified False.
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
        ''' XmlElement rather than XmlArray, so each error is written as its own repeated errores
        ''' sibling with no enclosing wrapper element. IsNullable:=true writes a Nothing entry
        ''' inside the array as an element marked xsi:nil instead of skipping it. A Nothing array
        ''' writes no errores elements at all.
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
        ''' Read hayErrorSpecified before trusting this: a missing element and an explicit false
        ''' both leave hayError False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=2)>  _
        Public Property hayError() As Boolean
            Get
                Return Me.hayErrorField
            End Get
            Set
                Me.hayErrorField = value
                Me.RaisePropertyChanged("hayError")
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore, and tied to hayError by its name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hayErrorSpecified() As Boolean
            Get
                Return Me.hayErrorFieldSpecified
            End Get
            Set
                Me.hayErrorFieldSpecified = value
                Me.RaisePropertyChanged("hayErrorSpecified")
            End Set
        End Property

        ''' <summary>
        ''' The rows arrive as repeated transacciones sibling elements, so three such elements in a
        ''' response give an array of length 3. A nil-marked element yields a Nothing entry in the
        ''' array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("transacciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true, Order:=3)>  _
        Public Property transacciones() As transaccionSdrnPlain()
            Get
                Return Me.transaccionesField
            End Get
            Set
                Me.transaccionesField = value
                Me.RaisePropertyChanged("transacciones")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same name-based notification helper as in transaccionSdrnPlain; subclasses can call it
        ''' because it is Protected.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Result of the save operation, carried in saveTransaccionesResponse.[return]: a string code,
    ''' an error list and a Boolean outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class webServiceResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' A Nothing value omits the element, and an absent element reads back as Nothing.
        ''' </summary>
        Private codigoTransaccionField As String

        Private erroresField() As webServiceError

        ''' <summary>
        ''' Holds False both by default and when the service answers false; resultadoFieldSpecified
        ''' separates those cases.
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
        ''' The same repeated, nil-allowing layout as transaccionesWsResult.errores, at Order 1 in
        ''' this type.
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
        ''' Order 2 puts this after errores on the wire. When resultadoSpecified is False, False
        ''' here means the element was missing, not that the operation failed.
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
        ''' Set True by the serializer when a resultado element is read; the resultado setter never
        ''' changes it.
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

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each call creates a new PropertyChangedEventArgs for the given name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Request message for the save operation. IsWrapped makes the SOAP body hold one
    ''' saveTransacciones element in the given namespace, with arg0, arg1 and arg2 as its children
    ''' in Order 0, 1, 2. EditorBrowsable Advanced hides the type from default IntelliSense
    ''' listings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransacciones", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    Public Class saveTransacciones

        ''' <summary>
        ''' An array with XmlElement, so each transaccionDTO item becomes a separate arg0 element
        ''' directly under the wrapper. An array of 4 gives four arg0 siblings, while Nothing or an
        ''' empty array writes none.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0() As transaccionDTO

        ''' <summary>
        ''' A positional string argument; a Nothing value leaves its element out of the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String

        ''' <summary>
        ''' Follows arg1 in Order; swapping the two at a call site still compiles, because both are
        ''' String.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String

        ''' <summary>
        ''' Lets the message be created empty and then filled field by field.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the references as given. The array is not copied, so changes to its items made
        ''' before sending are what goes out.
        ''' </summary>
        Public Sub New(ByVal arg0() As transaccionDTO, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class

    ''' <summary>
    ''' Response wrapper for the save operation; its single body member is named return.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransaccionesResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    Public Class saveTransaccionesResponse

        ''' <summary>
        ''' Bracketed because Return is a VB keyword; the XML element is still named return.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Keeps the given result as is; a Nothing argument leaves the response without a return
        ''' value.
        ''' </summary>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class

    ''' <summary>
    ''' Request message for the query operation: seventeen body members arg0 to arg16, written in
    ''' Order 0 to 16 inside a getTransaccionesWs wrapper element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWs", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesWs

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0 As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String

        ''' <summary>
        ''' The Long and Boolean arguments (arg2, arg7, arg8 and arg13 to arg16) have no Specified
        ''' partner, so they are always written, as 0 or false when unset. Only the String arguments
        ''' can be left out, by passing Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg3 As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg4 As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg5 As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg6 As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg7 As Long

        ''' <summary>
        ''' The only Boolean argument; it is sent as false unless set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg8 As Boolean

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg9 As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg10 As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg11 As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg12 As String

        ''' <summary>
        ''' arg13 to arg16 are consecutive Long members at Order 13 to 16; a default instance sends
        ''' 0 for each.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg13 As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg14 As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg15 As Long

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=16),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg16 As Long

        ''' <summary>
        ''' Leaves every String field Nothing, which omits it, and every numeric field at 0, which
        ''' is still written.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' The parameters map one to one onto the same-named fields in the same order. Because
        ''' twelve of them are String, passing two strings in swapped positions compiles fine but
        ''' sends each value in the other's element.
        ''' </summary>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As Long, ByVal arg8 As Boolean, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As Long, ByVal arg14 As Long, ByVal arg15 As Long, ByVal arg16 As Long)
            MyBase.New
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
            Me.arg3 = arg3
            Me.arg4 = arg4
            Me.arg5 = arg5
            Me.arg6 = arg6
            Me.arg7 = arg7
            Me.arg8 = arg8
            Me.arg9 = arg9
            Me.arg10 = arg10
            Me.arg11 = arg11
            Me.arg12 = arg12
            Me.arg13 = arg13
            Me.arg14 = arg14
            Me.arg15 = arg15
            Me.arg16 = arg16
        End Sub
    End Class

    ''' <summary>
    ''' Response wrapper for the query operation; its [return] holds the paged result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWsResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=true)>  _
    Public Class getTransaccionesWsResponse

        ''' <summary>
        ''' Stays Nothing when the response carries no return element, so callers should check it
        ''' before reading cantPaginas or transacciones.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As transaccionesWsResult

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the result reference without copying it.
        ''' </summary>
        Public Sub New(ByVal [return] As transaccionesWsResult)
            MyBase.New
            Me.[return] = [return]
        End Sub
    End Class
End Namespace
