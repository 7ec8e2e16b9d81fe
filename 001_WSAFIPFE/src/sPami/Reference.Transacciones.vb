' Defines the XML shapes used to talk to a SOAP transactions service: flat records for one
' transaction, a paged query result and a save result, plus the request and response messages for
' the save and query operations. Requests go out as saveTransacciones or getTransaccionesWs. Their
' fields become child elements of one wrapper element, in the sequence set by Order. Replies come
' back as saveTransaccionesResponse holding a webServiceResult, or as getTransaccionesWsResponse
' holding a transaccionesWsResult with an array of transaccionSdrnPlain. The three record classes
' raise PropertyChanged from every setter, and optional value-type elements depend on paired
' Specified flags that must be set together with the value.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace sPami
    
    ''' <summary>
    ''' One transaction record, used as the element type of transaccionesWsResult.transacciones,
    ''' with 33 child elements in Order 0 to 32. String members are left out of the XML when
    ''' Nothing. Decimal, Long and Boolean members are written only when their Specified flag is
    ''' True, so a record built in code sends only the strings that were assigned and the numbers
    ''' whose flag was set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class transaccionSdrnPlain
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for cantidad. XmlSerializer writes and reads it through XmlConvert with
        ''' invariant formatting, so 12.5 always goes out as 12.5, never 12,5, whatever the thread
        ''' culture.
        ''' </summary>
        Private cantidadField As Decimal
        
        ''' <summary>
        ''' Starts False, so a freshly built record omits cantidad until this is set through
        ''' cantidadSpecified.
        ''' </summary>
        Private cantidadFieldSpecified As Boolean
        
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
        
        Private f_operacionField As String
        
        Private f_transaccionField As String
        
        Private gtinField As String
        
        ''' <summary>
        ''' Long is 64-bit and maps to xs:long; a received number outside that range makes
        ''' deserialization throw instead of being truncated.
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
        ''' Order:=0 makes this the first child element. Once any member of a type carries Order,
        ''' XmlSerializer requires Order on every serialized member, or creating the serializer for
        ''' the type fails. Unqualified writes the child element name with no namespace prefix,
        ''' while the type itself lives in the service namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, Order:=0)>  _
        Public Property cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
                ' The field is stored before the notification, so handlers that read cantidad back
                ' already see the new value.
                Me.RaisePropertyChanged("cantidad")
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer pairs it with cantidad by the
        ''' Specified suffix: it writes cantidad only when the flag is True and sets the flag True
        ''' when it reads a cantidad element. Example: cantidad = 12.5 with cantidadSpecified left
        ''' False sends no cantidad element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                Me.cantidadFieldSpecified = value
                ' The flag raises its own notification under its own name, so a binding to
                ' cantidad does not refresh when only this flag changes.
                Me.RaisePropertyChanged("cantidadSpecified")
            End Set
        End Property
        
        ''' <summary>
        ''' Strings have no Specified partner. A Nothing value is omitted from the XML, while an
        ''' empty string is written as an empty element, so the service receives the two cases
        ''' differently.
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
        
        ''' <summary>
        ''' Orders 2 through 13 hold the d_ strings in this fixed sequence. Inserting a member
        ''' between them means renumbering every later Order so the sequence stays unique and
        ''' increasing.
        ''' </summary>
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
        ''' Held as String, not Date, so the text is kept exactly as received. No culture or format
        ''' conversion happens in this class, and any parsing is left to the caller.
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
        
        ''' <summary>
        ''' Kept as String, so any leading zeros in the received text survive; a numeric type would
        ''' drop them.
        ''' </summary>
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
        ''' When the element is missing from a reply, this stays False and id_estado_transaccion
        ''' keeps 0. Test this flag before treating 0 as a real value.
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
        ''' The same pair rule holds for id_evento, id_tipo_documento, id_tipo_transaccion and
        ''' id_transaccion_global. When a record is reused, setting the Long back to 0 does not
        ''' clear its flag, so the element would still go out as 0. Set the matching Specified
        ''' property to False to leave it out.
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
        ''' Boolean elements are written as lowercase true or false. On read, xs:boolean rules also
        ''' accept 1 and 0.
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
        
        ''' <summary>
        ''' Without this flag, an explicit false and a missing element both read as False. The flag
        ''' is the only way to tell them apart.
        ''' </summary>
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
        ''' Order:=32 is the last position, so a member appended to this type takes Order:=33.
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
        ''' VB backs this event with a hidden PropertyChangedEvent delegate field, which
        ''' RaisePropertyChanged reads directly. That delegate holds every subscriber, so a record
        ''' keeps its listeners reachable for as long as the record itself is reachable.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter passes its own property name as a literal. Renaming a property without
        ''' changing that string leaves bindings listening for the old name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed on another thread
            ' between the test and the call cannot turn the call into a null invocation.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers, a setter just stores its value and no event args are allocated.
            If (Not (handler) Is Nothing) Then
                ' The sender is Me and the args carry only the name, not the old or new value, so
                ' listeners must read the property back. The event fires on every assignment, even
                ' when the value is unchanged.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class transaccionesWsResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Query reply: cantPaginas, the errores list, the hayError flag and the transacciones
        ''' array, in that element order. Like the other records, it uses Specified flags for its
        ''' value-type members.
        ''' </summary>
        Private cantPaginasField As Long
        
        Private cantPaginasFieldSpecified As Boolean
        
        Private erroresField() As webServiceError
        
        Private hayErrorField As Boolean
        
        Private hayErrorFieldSpecified As Boolean
        
        Private transaccionesField() As transaccionSdrnPlain
        
        ''' <summary>
        ''' When the element is absent, this reads 0 and cantPaginasSpecified stays False.
        ''' Converting it with CInt throws OverflowException for values above 2147483647.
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
        ''' The XmlElement name makes this list unwrapped: each error is its own errores element
        ''' directly under the result, with no container element. IsNullable:=true makes a Nothing
        ''' item inside the array go out as an errores element marked xsi:nil instead of being
        ''' skipped.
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
        ''' This class does not derive hayError from errores. Each is read from its own element, so
        ''' check hayErrorSpecified and hayError separately from the array.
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
        ''' Same unwrapped layout as errores, and Order:=3 places the transaction elements after
        ''' hayError. A new instance built in code starts with Nothing here, so loops over
        ''' transacciones need a Nothing check.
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
        ''' Same copy-then-invoke pattern as in transaccionSdrnPlain. Each object has its own event,
        ''' so a subscriber to a transaccionesWsResult hears nothing when a record inside
        ''' transacciones changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/")>  _
    Public Class webServiceResult
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Save reply: a codigoTransaccion string, the errores list and the resultado flag.
        ''' codigoTransaccion has no Specified partner, so a missing element simply leaves Nothing.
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
        ''' Uses the same webServiceError element type as transaccionesWsResult.errores, so one
        ''' error-handling routine can take either array.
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
        ''' resultado reads False both for an explicit false and for a missing element.
        ''' resultadoSpecified, which the reader sets True only when the element exists, separates
        ''' an unknown outcome from an explicit false.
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
        ''' During deserialization XmlSerializer assigns values through these setters. The object is
        ''' brand new at that point and has no subscribers, so no events fire while a reply is read.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransacciones", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.co"& _ 
        "m/", IsWrapped:=true)>  _
    Public Class saveTransacciones
        
        ''' <summary>
        ''' Save request: IsWrapped puts arg0, arg1 and arg2 inside one saveTransacciones element,
        ''' in Order 0 to 2. The wrapper namespace is split across two lines with &amp;, but it
        ''' joins into the same string as the member namespaces. Because arg0 is an array with an
        ''' XmlElement name, each transaccionDTO becomes a repeated arg0 element with no container,
        ''' and both a Nothing array and an empty one send no arg0 element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute("arg0", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg0() As transaccionDTO
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg1 As String
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public arg2 As String
        
        '''<remarks/>
        Public Sub New()
            ' The parameterless constructor lets the serializer create an empty message before it
            ' fills the fields.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal arg0() As transaccionDTO, ByVal arg1 As String, ByVal arg2 As String)
            MyBase.New
            ' Arrays are reference types, so the message keeps the caller's array rather than a
            ' copy, and later edits to that array change what is sent.
            Me.arg0 = arg0
            Me.arg1 = arg1
            Me.arg2 = arg2
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="saveTransaccionesResponse", WrapperNamespace:="http://business.WebServiceSDRN.inss"& _ 
        "jp.com/", IsWrapped:=true)>  _
    Public Class saveTransaccionesResponse
        
        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public [return] As webServiceResult
        
        '''<remarks/>
        Public Sub New()
            ' The reply element is named return, which is a VB keyword, so the field is written in
            ' brackets. The element name comes from the field name without the brackets.
            MyBase.New
        End Sub
        
        '''<remarks/>
        Public Sub New(ByVal [return] As webServiceResult)
            MyBase.New
            ' Stores the result by reference, with no copy or validation.
            Me.[return] = [return]
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWs", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.co"& _
                                                  "m/", IsWrapped:=true)>
    Public Class getTransaccionesWs

        ''' <summary>
        ''' Query request made of seventeen positional body parts, arg0 to arg16. The element names
        ''' carry no meaning, so the caller must put each value in the slot the service expects. The
        ''' six Long parts and the Boolean arg8 have no Specified partner and are always written, 0
        ''' or False included. String parts that are Nothing are left out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg0 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=1),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg1 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=2),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg2 As Long

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=3),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg3 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=4),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg4 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=5),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg5 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=6),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg6 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=7),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg7 As Long

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=8),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg8 As Boolean

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=9),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg9 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=10),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg10 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=11),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg11 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=12),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg12 As String

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=13),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg13 As Long

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=14),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg14 As Long

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=15),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg15 As Long

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=16),
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public arg16 As Long

        '''<remarks/>
        Public Sub New()
            ' The empty constructor leaves every String as Nothing, every Long as 0 and arg8 as
            ' False, and all of these except the Nothing strings would still be sent.
            MyBase.New()
        End Sub

        '''<remarks/>
        Public Sub New(ByVal arg0 As String, ByVal arg1 As String, ByVal arg2 As Long, ByVal arg3 As String, ByVal arg4 As String, ByVal arg5 As String, ByVal arg6 As String, ByVal arg7 As Long, ByVal arg8 As Boolean, ByVal arg9 As String, ByVal arg10 As String, ByVal arg11 As String, ByVal arg12 As String, ByVal arg13 As Long, ByVal arg14 As Long, ByVal arg15 As Long, ByVal arg16 As Long)
            ' Parameters follow the same order as the Order values, so a positional call lines up
            ' with the body element sequence. For example, the third argument becomes arg2, the
            ' first Long part.
            MyBase.New()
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),
     System.ServiceModel.MessageContractAttribute(WrapperName:="getTransaccionesWsResponse", WrapperNamespace:="http://business.WebServiceSDRN.inssjp.com/", IsWrapped:=True)>
    Public Class getTransaccionesWsResponse

        '''<remarks/>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://business.WebServiceSDRN.inssjp.com/", Order:=0), _
         System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public [return] As transaccionesWsResult

        '''<remarks/>
        Public Sub New()
            ' Query response: the return element holds a transaccionesWsResult, and the wrapper
            ' uses the same service namespace as the request.
            MyBase.New
        End Sub

        '''<remarks/>
        Public Sub New(ByVal [return] As transaccionesWsResult)
            MyBase.New
            ' Keeps the given result object as is. When the response is built with the empty
            ' constructor, [return] stays Nothing.
            Me.[return] = [return]
        End Sub
    End Class
    
End Namespace
