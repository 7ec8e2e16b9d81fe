Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIPTest
    
    ''' <summary>
    ''' The attributes decide how the type is handled. XmlType puts the type's element in the
    ''' service namespace, and Serializable lets runtime serialization copy the private fields.
    ''' DebuggerStepThrough makes the debugger skip the property bodies, and DesignerCategory "code"
    ''' keeps the designer from opening the class. Each property only wraps its private field, so
    ''' the XML holds exactly what the fields hold.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class RemitoNoCategImporteType
        
        ''' <summary>
        ''' Outgoing delivery note with the members of RemitoNoCategType plus importeCot. A value
        ''' field followed by a FieldSpecified flag is written only while that flag is True. Setting
        ''' categoriaEmisor to 3 and leaving categoriaEmisorSpecified False sends no categoriaEmisor
        ''' element at all. tipoMovimiento has no flag, so it is always written, with the enum's
        ''' default value if it was never set.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' Properties are serialized in declaration order, so moving a property moves its element
        ''' in the request. The XmlIgnore Specified properties take no place in that order and never
        ''' appear in the XML.
        ''' </summary>
        Private categoriaEmisorField As Short
        
        ''' <summary>
        ''' Assigning categoriaEmisor does not change this flag, because the setters only store the
        ''' value. Set categoriaEmisorSpecified = True as well or the value stays out of the
        ''' request. The same pairing holds for every FieldSpecified below.
        ''' </summary>
        Private categoriaEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' An Integer, so any value from -2147483648 to 2147483647 fits. It is written only while
        ''' puntoEmisionFieldSpecified is True, so leaving the flag False keeps an unset 0 out of
        ''' the request.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        ''' <summary>
        ''' The serializer links this flag to puntoEmision only through the property name
        ''' puntoEmisionSpecified. If that property were renamed, the link would be lost and
        ''' puntoEmision would be written on every call, a 0 included.
        ''' </summary>
        Private puntoEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' The serializer writes a Long as a plain decimal number with no padding or separators.
        ''' Any leading zeros in the source number are lost once it is stored here.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        ''' <summary>
        ''' The flag also matters on input. When the serializer reads a cuitTitularMercaderia
        ''' element, it sets this to True, and that is the only way to tell a received 0 from a
        ''' missing element.
        ''' </summary>
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        ''' <summary>
        ''' cuitDepositario has its own flag, apart from cuitTitularMercaderia's. Either one can be
        ''' sent without the other, and raising one flag leaves the other as it was.
        ''' </summary>
        Private cuitDepositarioField As Long
        
        ''' <summary>
        ''' While this is False, the request has no cuitDepositario element, whatever number
        ''' cuitDepositarioField holds.
        ''' </summary>
        Private cuitDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Any number assigned while codDomOrigenFieldSpecified is False stays in memory but does
        ''' not reach the XML. Once the flag is raised, that number is written.
        ''' </summary>
        Private codDomOrigenField As Integer
        
        ''' <summary>
        ''' When a message of this type is read, the serializer sets this to True only if
        ''' codDomOrigen was present.
        ''' </summary>
        Private codDomOrigenFieldSpecified As Boolean
        
        ''' <summary>
        ''' The serializer writes an enum value as the XML name declared on TipoReceptorSimpleType,
        ''' not as its number. The element text therefore follows that enum's member names or
        ''' XmlEnum attributes.
        ''' </summary>
        Private tipoReceptorField As TipoReceptorSimpleType
        
        ''' <summary>
        ''' A value-type enum can't be Nothing, so this flag is the only way to leave tipoReceptor
        ''' out. Without it raised, the element is omitted even after a member has been assigned.
        ''' </summary>
        Private tipoReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Short holds -32768 to 32767. Visual Basic checks integer overflow by default, so
        ''' assigning 40000 through a conversion raises OverflowException rather than storing a
        ''' wrapped number.
        ''' </summary>
        Private categoriaReceptorField As Short
        
        ''' <summary>
        ''' This flag is separate from categoriaEmisorFieldSpecified, so the receptor and emitter
        ''' categories are each sent or left out on their own.
        ''' </summary>
        Private categoriaReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' documentoReceptor has no Specified flag, so it is always sent. If it is never assigned,
        ''' the request carries 0.
        ''' </summary>
        Private documentoReceptorField As Long
        
        ''' <summary>
        ''' String members have no Specified flag, and a value of Nothing leaves the element out of
        ''' the request.
        ''' </summary>
        Private denomReceptorField As String
        
        ''' <summary>
        ''' An empty string and Nothing differ here. "" writes an empty domDestinoCalle element,
        ''' while Nothing writes no element at all.
        ''' </summary>
        Private domDestinoCalleField As String
        
        ''' <summary>
        ''' domDestinoNumero is a String, not a number, so its text goes out exactly as assigned. No
        ''' numeric formatting or range check is applied.
        ''' </summary>
        Private domDestinoNumeroField As String
        
        ''' <summary>
        ''' The text is sent unchanged. On output the serializer escapes markup characters such as
        ''' &lt; and &amp;, so they need no manual encoding.
        ''' </summary>
        Private domDestinoCpField As String
        
        ''' <summary>
        ''' Like the other destination strings, domDestinoLoc reaches the request only when it is
        ''' not Nothing.
        ''' </summary>
        Private domDestinoLocField As String
        
        ''' <summary>
        ''' domDestinoIdPcia has no flag, so it is always written, as 0 if unset.
        ''' </summary>
        Private domDestinoIdPciaField As Integer
        
        ''' <summary>
        ''' viaje is a reference, so Nothing leaves the whole trip element out.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' This is written as an arrayMercaderias wrapper holding one mercaderia element per item,
        ''' in array order. Nothing leaves the wrapper out. Because IsNullable is False, Nothing
        ''' entries inside the array are skipped rather than written as nil elements.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' codRemRedestinado is sent only while codRemRedestinadoSpecified is True; leave the flag
        ''' False to omit it.
        ''' </summary>
        Private codRemRedestinadoField As Long
        
        ''' <summary>
        ''' On reading, the serializer sets this to True when a codRemRedestinado element is
        ''' present, which separates a received 0 from an absent value.
        ''' </summary>
        Private codRemRedestinadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' importeCot is the only member this type adds over RemitoNoCategType, and Nothing omits
        ''' it.
        ''' </summary>
        Private importeCotField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoMovimiento() As TipoMovimientoSimpleType
            Get
                ' Each getter in this class returns the stored field without computing anything. A
                ' value read back is exactly what was last assigned or deserialized.
                Return Me.tipoMovimientoField
            End Get
            Set
                ' No check happens in these setters, so whatever is assigned, including an
                ' out-of-range enum value, is what gets serialized.
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaEmisor() As Short
            Get
                ' This returns the raw Short even while categoriaEmisorSpecified is False. Callers
                ' have to check the flag to know whether the value will be sent, or was received.
                Return Me.categoriaEmisorField
            End Get
            Set
                Me.categoriaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaEmisorSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. The serializer still reads it to
                ' decide whether to write categoriaEmisor.
                Return Me.categoriaEmisorFieldSpecified
            End Get
            Set
                ' Setting this to True while categoriaEmisor is still 0 sends a categoriaEmisor
                ' element holding 0, not an omitted one.
                Me.categoriaEmisorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                ' After deserialization, this is 0 both when the reply held 0 and when it had no
                ' puntoEmision. Only puntoEmisionSpecified tells the two apart.
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoEmisionSpecified() As Boolean
            Get
                Return Me.puntoEmisionFieldSpecified
            End Get
            Set
                ' Clearing the flag after a value was set drops puntoEmision from the next request
                ' but keeps the stored number. Raising the flag again sends that old number.
                Me.puntoEmisionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularMercaderia() As Long
            Get
                Return Me.cuitTitularMercaderiaField
            End Get
            Set
                ' The setter accepts any Long, negative numbers and zero included, and stores it
                ' as it is.
                Me.cuitTitularMercaderiaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularMercaderiaSpecified() As Boolean
            Get
                Return Me.cuitTitularMercaderiaFieldSpecified
            End Get
            Set
                ' Sending cuitTitularMercaderia takes two steps, the value and then this flag set
                ' to True. Their order does not matter, since neither setter reads the other
                ' field.
                Me.cuitTitularMercaderiaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositario() As Long
            Get
                Return Me.cuitDepositarioField
            End Get
            Set
                ' Assigning here has no effect on the request until cuitDepositarioSpecified is
                ' also True.
                Me.cuitDepositarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set
                ' The stored number keeps whatever was last assigned, even while
                ' codDomOrigenSpecified is False.
                Me.codDomOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set
                ' The flag setter changes only the flag. codDomOrigen keeps its number whichever
                ' way the flag is set.
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoReceptor() As TipoReceptorSimpleType
            Get
                ' An enum field that was never assigned returns the enum's zero value. Whether
                ' that value matches a declared member depends on TipoReceptorSimpleType.
                Return Me.tipoReceptorField
            End Get
            Set
                Me.tipoReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoReceptorSpecified() As Boolean
            Get
                Return Me.tipoReceptorFieldSpecified
            End Get
            Set
                Me.tipoReceptorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaReceptor() As Short
            Get
                Return Me.categoriaReceptorField
            End Get
            Set
                ' Shares the Short range of categoriaEmisor. A categoriaReceptor read from a reply
                ' with a number beyond 32767 fails to deserialize.
                Me.categoriaReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaReceptorSpecified() As Boolean
            Get
                ' True after reading only if categoriaReceptor appeared in the message. A new
                ' instance starts with False, like every Boolean field.
                Return Me.categoriaReceptorFieldSpecified
            End Get
            Set
                Me.categoriaReceptorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property documentoReceptor() As Long
            Get
                ' This returns 0 for an instance whose documentoReceptor was never set, and that 0
                ' is what the next serialization writes.
                Return Me.documentoReceptorField
            End Get
            Set
                Me.documentoReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denomReceptor() As String
            Get
                Return Me.denomReceptorField
            End Get
            Set
                ' Assigning Nothing here removes denomReceptor from the next request, while
                ' assigning "" keeps an empty element.
                Me.denomReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCalle() As String
            Get
                Return Me.domDestinoCalleField
            End Get
            Set
                ' No trimming or length check happens here. Spaces around the street text are
                ' stored and, as far as this class goes, sent as given.
                Me.domDestinoCalleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoNumero() As String
            Get
                Return Me.domDestinoNumeroField
            End Get
            Set
                Me.domDestinoNumeroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCp() As String
            Get
                Return Me.domDestinoCpField
            End Get
            Set
                ' The postal code is kept as text, so a code with leading zeros or letters keeps
                ' its exact characters.
                Me.domDestinoCpField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoLoc() As String
            Get
                Return Me.domDestinoLocField
            End Get
            Set
                Me.domDestinoLocField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoIdPcia() As Integer
            Get
                Return Me.domDestinoIdPciaField
            End Get
            Set
                ' domDestinoIdPcia accepts any Integer. The serializer writes it as a plain
                ' decimal number.
                Me.domDestinoIdPciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set
                ' Assigning Nothing removes the viaje element from the next request. Any other
                ' value is written inside a viaje element.
                Me.viajeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                ' This returns the array itself, not a copy. An item replaced through the returned
                ' array changes what this object serializes next.
                Return Me.arrayMercaderiasField
            End Get
            Set
                ' The caller's array reference is stored as it is. An empty array, unlike Nothing,
                ' produces an empty arrayMercaderias wrapper with no mercaderia children.
                Me.arrayMercaderiasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinado() As Long
            Get
                Return Me.codRemRedestinadoField
            End Get
            Set
                ' Any Long is stored. Without codRemRedestinadoSpecified set to True, it stays out
                ' of the request.
                Me.codRemRedestinadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinadoSpecified() As Boolean
            Get
                ' After a message is read, this flag shows whether codRemRedestinado was actually
                ' present.
                Return Me.codRemRedestinadoFieldSpecified
            End Get
            Set
                Me.codRemRedestinadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCot() As String
            Get
                ' On reading, an absent importeCot element leaves this Nothing, while an empty
                ' element gives an empty string.
                Return Me.importeCotField
            End Get
            Set
                ' importeCot is a String, so the amount goes out as the exact text assigned. No
                ' decimal separator or rounding is applied, and the caller's string decides how
                ' the number looks.
                Me.importeCotField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class ConsultarProvinciasReturnType
        
        ''' <summary>
        ''' arrayProvincias and arrayErroresFormato both read their items from
        ''' codigoDescripcionString elements, while arrayErrores reads codigoDescripcion elements.
        ''' Renaming an XmlArrayItem name means those items are no longer read. When a wrapper
        ''' element is absent, its array stays Nothing, so check each one before looping.
        ''' </summary>
        Private arrayProvinciasField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Shares its item type and item element name with arrayProvincias. Only the wrapper
        ''' element name, arrayErroresFormato, tells the serializer which of the two arrays an item
        ''' goes into.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Its items are codigoDescripcion elements, a different item name and type from the two
        ''' string-based arrays. The item element name decides which error list an entry lands in.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayProvincias() As CodigoDescripcionStringType()
            Get
                ' The array built while reading has one entry for each codigoDescripcionString
                ' item inside arrayProvincias, in document order.
                Return Me.arrayProvinciasField
            End Get
            Set
                ' Arrays can't grow in place, so the serializer needs this setter to hand over the
                ' finished array when it reads a reply.
                Me.arrayProvinciasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                ' A wrapper that is present but empty gives a zero-length array rather than
                ' Nothing, so a loop over it simply runs no times.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Test IsNot Nothing before looping. A present but empty arrayErrores gives a
                ' zero-length array, while a missing one leaves Nothing.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class RemitoNoCategType
        
        ''' <summary>
        ''' This has the same layout and flag rules as RemitoNoCategImporteType, without importeCot.
        ''' Every element uses Form Unqualified, so child elements carry no namespace prefix; only
        ''' the type itself is bound to the service namespace given in XmlTypeAttribute. Changing
        ''' Form on a property stops that element from matching.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' As in the Importe variant, this Short is sent as 0 if categoriaEmisorSpecified is raised
        ''' without a number being assigned.
        ''' </summary>
        Private categoriaEmisorField As Short
        
        ''' <summary>
        ''' A new instance starts with every Boolean field False, so a freshly built
        ''' RemitoNoCategType sends none of the flagged elements until their flags are raised.
        ''' </summary>
        Private categoriaEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' This Integer is written only under puntoEmisionFieldSpecified. The field starts at 0.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private puntoEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as a 64-bit Long. Copying it into an Integer variable elsewhere would overflow for
        ''' values above 2147483647.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        Private cuitDepositarioField As Long
        
        ''' <summary>
        ''' The flags in this type work only through their property names, cuitDepositarioSpecified
        ''' and so on, not through the private field names.
        ''' </summary>
        Private cuitDepositarioFieldSpecified As Boolean
        
        Private codDomOrigenField As Integer
        
        Private codDomOrigenFieldSpecified As Boolean
        
        ''' <summary>
        ''' The enum is written by its XML name when tipoReceptorFieldSpecified is True. A number
        ''' that matches no member can't be written as a name.
        ''' </summary>
        Private tipoReceptorField As TipoReceptorSimpleType
        
        Private tipoReceptorFieldSpecified As Boolean
        
        Private categoriaReceptorField As Short
        
        Private categoriaReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' There is no Specified flag, so this is always sent, as 0 when unset.
        ''' </summary>
        Private documentoReceptorField As Long
        
        ''' <summary>
        ''' Nothing leaves denomReceptor out of the message, while an empty string writes an empty
        ''' element.
        ''' </summary>
        Private denomReceptorField As String
        
        Private domDestinoCalleField As String
        
        Private domDestinoNumeroField As String
        
        Private domDestinoCpField As String
        
        Private domDestinoLocField As String
        
        ''' <summary>
        ''' domDestinoIdPcia is an Integer without a flag, so every serialization writes it.
        ''' </summary>
        Private domDestinoIdPciaField As Integer
        
        ''' <summary>
        ''' Nothing leaves the viaje element out. An assigned object is written inside a viaje
        ''' element.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Nothing omits the arrayMercaderias wrapper, and Nothing items inside the array are
        ''' skipped because IsNullable is False.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' This is omitted unless codRemRedestinadoSpecified is True.
        ''' </summary>
        Private codRemRedestinadoField As Long
        
        ''' <summary>
        ''' This flag is set to True by the serializer when codRemRedestinado is read from a
        ''' message.
        ''' </summary>
        Private codRemRedestinadoFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoMovimiento() As TipoMovimientoSimpleType
            Get
                ' tipoMovimiento has no flag and is an enum, so it is written on every
                ' serialization as the XML name of whatever member the field holds.
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaEmisor() As Short
            Get
                ' This returns the stored Short whether or not categoriaEmisorSpecified is True.
                Return Me.categoriaEmisorField
            End Get
            Set
                Me.categoriaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaEmisorSpecified() As Boolean
            Get
                Return Me.categoriaEmisorFieldSpecified
            End Get
            Set
                ' Setting the flag alone does not assign categoriaEmisor. The number last stored,
                ' or 0, is what gets written.
                Me.categoriaEmisorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoEmisionSpecified() As Boolean
            Get
                Return Me.puntoEmisionFieldSpecified
            End Get
            Set
                ' Clearing this flag removes puntoEmision from the next message but leaves the
                ' stored number in place.
                Me.puntoEmisionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularMercaderia() As Long
            Get
                Return Me.cuitTitularMercaderiaField
            End Get
            Set
                Me.cuitTitularMercaderiaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularMercaderiaSpecified() As Boolean
            Get
                Return Me.cuitTitularMercaderiaFieldSpecified
            End Get
            Set
                ' The value and this flag are independent setters, so they can be assigned in
                ' either order before serializing.
                Me.cuitTitularMercaderiaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositario() As Long
            Get
                Return Me.cuitDepositarioField
            End Get
            Set
                Me.cuitDepositarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set
                Me.codDomOrigenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set
                ' After a read, True means codDomOrigen came in the message and False means
                ' codDomOrigen holds only its default 0.
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoReceptor() As TipoReceptorSimpleType
            Get
                Return Me.tipoReceptorField
            End Get
            Set
                Me.tipoReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoReceptorSpecified() As Boolean
            Get
                Return Me.tipoReceptorFieldSpecified
            End Get
            Set
                ' While this is False, tipoReceptor is not written, even if an enum member was
                ' assigned.
                Me.tipoReceptorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaReceptor() As Short
            Get
                Return Me.categoriaReceptorField
            End Get
            Set
                Me.categoriaReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaReceptorSpecified() As Boolean
            Get
                Return Me.categoriaReceptorFieldSpecified
            End Get
            Set
                Me.categoriaReceptorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property documentoReceptor() As Long
            Get
                ' The number returned is what the next request will carry, since documentoReceptor
                ' has no flag to suppress it.
                Return Me.documentoReceptorField
            End Get
            Set
                Me.documentoReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denomReceptor() As String
            Get
                Return Me.denomReceptorField
            End Get
            Set
                Me.denomReceptorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCalle() As String
            Get
                Return Me.domDestinoCalleField
            End Get
            Set
                ' No trimming or validation takes place. The street text is stored as given.
                Me.domDestinoCalleField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoNumero() As String
            Get
                Return Me.domDestinoNumeroField
            End Get
            Set
                Me.domDestinoNumeroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCp() As String
            Get
                Return Me.domDestinoCpField
            End Get
            Set
                ' Kept as text, so a postal code with leading zeros keeps them.
                Me.domDestinoCpField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoLoc() As String
            Get
                Return Me.domDestinoLocField
            End Get
            Set
                Me.domDestinoLocField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoIdPcia() As Integer
            Get
                Return Me.domDestinoIdPciaField
            End Get
            Set
                ' Any Integer is stored, and there is no flag to keep it out of a request.
                Me.domDestinoIdPciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set
                Me.viajeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                ' This returns the stored array reference, so edits to its items are seen by the
                ' next serialization of this object.
                Return Me.arrayMercaderiasField
            End Get
            Set
                ' An empty array writes an empty arrayMercaderias wrapper, while Nothing writes
                ' none. Choose according to which form the receiver expects.
                Me.arrayMercaderiasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinado() As Long
            Get
                Return Me.codRemRedestinadoField
            End Get
            Set
                Me.codRemRedestinadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinadoSpecified() As Boolean
            Get
                Return Me.codRemRedestinadoFieldSpecified
            End Get
            Set
                ' Raise this only after codRemRedestinado holds the intended number, or a 0 goes
                ' out.
                Me.codRemRedestinadoFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class InfoEstadoRemitoType
        
        ''' <summary>
        ''' estado is read as the text the reply sent, and stays Nothing when that element is
        ''' missing.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' fecha is typed xsd:date, so only the calendar day is read. The time part is always
        ''' midnight, and an absent element leaves Date's default value.
        ''' </summary>
        Private fechaField As Date
        
        ''' <summary>
        ''' cuitUsuario has no flag, so a missing element reads as 0.
        ''' </summary>
        Private cuitUsuarioField As Long
        
        ''' <summary>
        ''' descUsuario stays Nothing when the reply has no such element, so check before calling
        ''' string methods on it.
        ''' </summary>
        Private descUsuarioField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fecha() As Date
            Get
                ' The time part is midnight, so compare this against another value's Date portion.
                ' Compared with DateTime.Now, a fecha of the current day counts as earlier.
                Return Me.fechaField
            End Get
            Set
                ' On output, only the date part of an assigned value is written, in yyyy-MM-dd
                ' form. Any time component is dropped.
                Me.fechaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitUsuario() As Long
            Get
                ' This is 0 both for a reply that held 0 and for one without cuitUsuario, because
                ' there is no flag to tell them apart.
                Return Me.cuitUsuarioField
            End Get
            Set
                Me.cuitUsuarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descUsuario() As String
            Get
                Return Me.descUsuarioField
            End Get
            Set
                Me.descUsuarioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class ConsultarEstadosRemitoReturnType
        
        ''' <summary>
        ''' codRemitoSpecified tells whether the response carried codRemito. When it is False,
        ''' codRemito is 0 and identifies nothing.
        ''' </summary>
        Private codRemitoField As Long
        
        Private codRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Status entries and the two error lists each stay Nothing when their wrapper is absent.
        ''' Errors can arrive in either list, with different item types, so both need checking.
        ''' </summary>
        Private arrayEstadosField() As InfoEstadoRemitoType
        
        ''' <summary>
        ''' Entries come from codigoDescripcion elements inside arrayErrores.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Entries come from codigoDescripcionString elements inside arrayErroresFormato. A reply
        ''' can fill this list, arrayErrores, or both.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemitoSpecified() As Boolean
            Get
                Return Me.codRemitoFieldSpecified
            End Get
            Set
                Me.codRemitoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("estados", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayEstados() As InfoEstadoRemitoType()
            Get
                ' Each estados element inside arrayEstados becomes one InfoEstadoRemitoType, in
                ' the order it appears in the reply.
                Return Me.arrayEstadosField
            End Get
            Set
                ' The serializer needs this setter because it builds the whole array first and
                ' only then stores it.
                Me.arrayEstadosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' A present but empty arrayErrores wrapper gives a zero-length array, which
                ' differs from Nothing.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class RemitoConsultaType
        
        ''' <summary>
        ''' These four members have no flags, so after reading they hold 0 whenever the response
        ''' lacked the element.
        ''' </summary>
        Private cuitEmisorField As Long
        
        ''' <summary>
        ''' The name matches ConsultarEstadosRemitoReturnType.codRemito, but here there is no
        ''' Specified flag, so a 0 can't be told apart from a missing element.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' An Integer with no flag, read as 0 when absent.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        ''' <summary>
        ''' A Short, so a reply with tipoComprobante above 32767 makes reading fail for the whole
        ''' response.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' nroRemito, idReq and fechaOper carry Specified flags, and each is filled by the response
        ''' only when its flag is True. Otherwise 0 or Date's default value stands where the element
        ''' was missing.
        ''' </summary>
        Private nroRemitoField As Long
        
        ''' <summary>
        ''' The serializer sets this to True only when the reply contains nroRemito.
        ''' </summary>
        Private nroRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' idReq is read only when present, and idReqFieldSpecified records that.
        ''' </summary>
        Private idReqField As Long
        
        Private idReqFieldSpecified As Boolean
        
        ''' <summary>
        ''' estadoActual is plain text, and Nothing when absent.
        ''' </summary>
        Private estadoActualField As String
        
        ''' <summary>
        ''' fechaOper is an xsd:date, so it carries no time of day.
        ''' </summary>
        Private fechaOperField As Date
        
        ''' <summary>
        ''' This is False when the reply had no fechaOper, and fechaOper then holds no real date.
        ''' </summary>
        Private fechaOperFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitEmisor() As Long
            Get
                ' Returns 0 if the reply lacked cuitEmisor.
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRemito() As Long
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroRemitoSpecified() As Boolean
            Get
                ' Test this before using nroRemito, since a missing nroRemito and a received 0
                ' both read as 0.
                Return Me.nroRemitoFieldSpecified
            End Get
            Set
                Me.nroRemitoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idReq() As Long
            Get
                Return Me.idReqField
            End Get
            Set
                Me.idReqField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqSpecified() As Boolean
            Get
                ' This is True only for entries whose reply carried idReq.
                Return Me.idReqFieldSpecified
            End Get
            Set
                Me.idReqFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoActual() As String
            Get
                Return Me.estadoActualField
            End Get
            Set
                Me.estadoActualField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaOper() As Date
            Get
                Return Me.fechaOperField
            End Get
            Set
                ' When this type is written rather than read, only the date part is emitted, and
                ' only while fechaOperSpecified is True.
                Me.fechaOperField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaOperSpecified() As Boolean
            Get
                Return Me.fechaOperFieldSpecified
            End Get
            Set
                Me.fechaOperFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class ConsultarRemitosReturnType
        
        ''' <summary>
        ''' This holds one page of search results. nroPagina and hayMas mean something only when
        ''' their Specified flags are True. A response without them leaves 0 and the enum default,
        ''' and neither should be read as a real page number or answer.
        ''' </summary>
        Private arrayRemitosField() As RemitoConsultaType
        
        ''' <summary>
        ''' nroPagina is a Short, so it can hold pages up to 32767 only. A larger number in the
        ''' response makes deserialization fail instead of wrapping.
        ''' </summary>
        Private nroPaginaField As Short
        
        ''' <summary>
        ''' The serializer sets this to True when the reply includes nroPagina.
        ''' </summary>
        Private nroPaginaFieldSpecified As Boolean
        
        ''' <summary>
        ''' hayMas is an enum read by its XML name. Text in the reply that matches no member of
        ''' SiNoSimpleType makes deserialization fail.
        ''' </summary>
        Private hayMasField As SiNoSimpleType
        
        ''' <summary>
        ''' The serializer sets this to True only when hayMas is in the reply.
        ''' </summary>
        Private hayMasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Both error arrays stay Nothing when absent from the response.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Entries come from codigoDescripcionString items inside arrayErroresFormato.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("remitosConsulta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayRemitos() As RemitoConsultaType()
            Get
                ' One RemitoConsultaType is built for each remitosConsulta element, in reply
                ' order, and the array is Nothing when arrayRemitos is missing.
                Return Me.arrayRemitosField
            End Get
            Set
                Me.arrayRemitosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPagina() As Short
            Get
                ' This returns 0 when the reply had no nroPagina. Check nroPaginaSpecified first.
                Return Me.nroPaginaField
            End Get
            Set
                Me.nroPaginaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPaginaSpecified() As Boolean
            Get
                Return Me.nroPaginaFieldSpecified
            End Get
            Set
                Me.nroPaginaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property hayMas() As SiNoSimpleType
            Get
                ' Without hayMasSpecified set to True, this holds only the enum's default member.
                Return Me.hayMasField
            End Get
            Set
                Me.hayMasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hayMasSpecified() As Boolean
            Get
                Return Me.hayMasFieldSpecified
            End Get
            Set
                Me.hayMasFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' A present but empty wrapper gives a zero-length array rather than Nothing.
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class RangoFechasType
        
        ''' <summary>
        ''' Both ends are typed xsd:date and have no Specified flags, so both are always written. An
        ''' unset end goes out as Date's minimum value. Time of day is dropped, so a value at 14:30
        ''' is sent as that day alone, and a range meant to end late in the day still ends on that
        ''' day.
        ''' </summary>
        Private fechaDesdeField As Date
        
        ''' <summary>
        ''' No check ensures that fechaHasta is not before fechaDesde. Both ends are sent exactly as
        ''' assigned, so a reversed range reaches the service as is.
        ''' </summary>
        Private fechaHastaField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaDesde() As Date
            Get
                ' The getter returns the full Date, including any time that was assigned. Only
                ' serialization drops the time part.
                Return Me.fechaDesdeField
            End Get
            Set
                ' Assigning a value with a time of day is allowed. The time is lost only when the
                ' range is written as XML.
                Me.fechaDesdeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaHasta() As Date
            Get
                ' An unset fechaHasta is written as Date's minimum value, so setting only
                ' fechaDesde still sends an end date.
                Return Me.fechaHastaField
            End Get
            Set
                ' For a range that ends on a given day, the date alone is enough, since the time
                ' of day isn't sent.
                Me.fechaHastaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class ConsultarGruposCarneReturnType
        
        ''' <summary>
        ''' Unlike the other responses, this type has no arrayErrores, only arrayErroresFormato. Any
        ''' other element in the reply is ignored when read rather than raising an error.
        ''' </summary>
        Private arrayGruposCarneField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' This uses the same item element name as arrayGruposCarne. Only the wrapper element name
        ''' decides which array an item fills.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayGruposCarne() As CodigoDescripcionStringType()
            Get
                ' One CodigoDescripcionStringType is built for each codigoDescripcionString item
                ' inside arrayGruposCarne, and the array is Nothing when the wrapper is missing.
                Return Me.arrayGruposCarneField
            End Get
            Set
                ' The serializer needs this setter to store the array it builds while reading.
                Me.arrayGruposCarneField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                ' A present but empty wrapper gives a zero-length array rather than Nothing, so
                ' test both before reporting that there are no errors.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                ' This stores the array reference it is given, with no copy.
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
End Namespace
