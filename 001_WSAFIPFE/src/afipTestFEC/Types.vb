Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
' Types of the wsfecred test client in Reference.vb (namespace http://ar.gob.afip.wsfecred/FECredService/)
' that Types.ReturnTypes.vb does not hold, written as those of afipFEC/Types.vb, and the completion
' delegates and event arguments of the client's asynchronous calls.

Namespace afipTestFEC
    
    ''' <summary>
    ''' Holds the three values sent to identify a request. XmlSerializer writes them as child
    ''' elements token, sign and cuitRepresentada, in that order, inside an element whose type is in
    ''' the service namespace. SerializableAttribute only matters to runtime serializers such as
    ''' binary ones; XmlSerializer works from the XML attributes. DebuggerStepThroughAttribute makes
    ''' the debugger step over the accessors, so set breakpoints inside them to stop there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class AuthRequestType
        
        ''' <summary>
        ''' Nothing until assigned. For a string element with default settings, XmlSerializer leaves
        ''' out an element whose value is Nothing rather than writing it empty, so an unset token
        ''' simply disappears from the request.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' Follows the same rule as tokenField: Nothing means no sign element is written, while an
        ''' empty string still produces an empty element.
        ''' </summary>
        Private signField As String
        
        ''' <summary>
        ''' Long is a value type and has no Specified companion here, so this element is written in
        ''' every serialization, as 0 if nothing was assigned. Long holds up to 19 digits, and
        ''' negative values are accepted because nothing here checks the value.
        ''' </summary>
        Private cuitRepresentadaField As Long
        
        ''' <summary>
        ''' Form Unqualified writes the child element with no namespace, even though the enclosing
        ''' type is in the service namespace. Changing Form, or renaming the property without an
        ''' ElementName, changes the XML this class produces and reads.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                ' The setter stores the string as given and does not check it. Assigning "" keeps
                ' an empty element in the output, unlike Nothing, which drops the element.
                Me.tokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read back as a Long. A value in the XML that is outside Long's range, or not numeric,
        ''' makes deserialization of the whole message fail instead of being truncated.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRepresentada() As Long
            Get
                Return Me.cuitRepresentadaField
            End Get
            Set
                ' Only stores the value. Any normalization of the number has to happen before it
                ' is assigned.
                Me.cuitRepresentadaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Groups two Date values with a TipoFechaSimpleType selector. All three are value types
    ''' without Specified flags, so every serialization writes all three elements, including
    ''' defaults that were never set. Nothing in the class relates desde to hasta or checks their
    ''' order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class FiltroFechaType
        
        ''' <summary>
        ''' Defaults to Date.MinValue. Because there is no desdeSpecified flag, an unset value is
        ''' still serialized, as the first day of year 1.
        ''' </summary>
        Private desdeField As Date
        
        ''' <summary>
        ''' Set independently of desdeField. A value earlier than desdeField is stored and sent as
        ''' is.
        ''' </summary>
        Private hastaField As Date
        
        ''' <summary>
        ''' An unset enum field holds 0, which is TipoFechaSimpleType.Emision, the first member.
        ''' That value is serialized unless it is overwritten.
        ''' </summary>
        Private tipoField As TipoFechaSimpleType
        
        ''' <summary>
        ''' DataType "date" makes XmlSerializer write only the calendar date in yyyy-MM-dd form. The
        ''' time of day and the DateTimeKind are dropped, so a value carrying 15:30 goes out with
        ''' the time discarded.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property desde() As Date
            Get
                ' Returns whatever was stored, including any time part. Only the serialized form
                ' loses the time.
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same date-only mapping as desde. On deserialization the parsed Date has its time at
        ''' midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property hasta() As Date
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An enum element is written as the text of the member name, for example PuestaDispo.
        ''' Incoming text that matches no member makes deserialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As TipoFechaSimpleType
            Get
                Return Me.tipoField
            End Get
            Set
                ' No validation. An Integer cast to this enum outside 0–5 is stored, but
                ' XmlSerializer rejects it when it writes the object.
                Me.tipoField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Members get numeric values 0 to 5 in declaration order. XmlSerializer maps them by name, so
    ''' reordering members changes only their numbers, while renaming one changes the XML text it
    ''' produces and accepts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum TipoFechaSimpleType
        
        ''' <summary>
        ''' Value 0, so it is the value of any field of this type that was never assigned, such as
        ''' FiltroFechaType.tipo.
        ''' </summary>
        Emision
        
        ''' <summary>
        ''' Value 1. The XML text is exactly the member name, with the same case.
        ''' </summary>
        PuestaDispo
        
        ''' <summary>
        ''' Value 2. As with every member, the name and not the number appears on the wire.
        ''' </summary>
        VenPago
        
        ''' <summary>
        ''' Value 3.
        ''' </summary>
        VenAcep
        
        ''' <summary>
        ''' Value 4. Its text Acep is distinct from VenAcep, and name matching is case-sensitive and
        ''' exact.
        ''' </summary>
        Acep
        
        ''' <summary>
        ''' Value 5, the last member. Serializing any number above 5 cast to this enum fails,
        ''' because XmlSerializer only writes defined names.
        ''' </summary>
        InfoAgDptoCltv
        
    End Enum
    
    ''' <summary>
    ''' Two members, S with value 0 and N with value 1, written as the letters themselves. Used by
    ''' ConfirmarNotaDCType.acepta and by hayMas in ConsultarCtasCtesReturnType and
    ''' ConsultarCmpReturnType. An unset field of this type reads as S.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum SiNoSimpleType
        
        ''' <summary>
        ''' Value 0 and so the default. A new ConfirmarNotaDCType whose acepta is never set
        ''' serializes acepta as S.
        ''' </summary>
        S
        
        ''' <summary>
        ''' Value 1. Text other than S or N in the XML fails deserialization.
        ''' </summary>
        N
        
    End Enum
    
    ''' <summary>
    ''' Two members, Emisor with value 0 and Receptor with value 1, serialized by name. An unset
    ''' variable of this type holds Emisor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum RolSimpleType
        
        ''' <summary>
        ''' Value 0 and the default of the enum.
        ''' </summary>
        Emisor
        
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        Receptor
        
    End Enum
    
    ''' <summary>
    ''' Members SCA with value 0 and ADC with value 1. Their XML text is the upper-case name
    ''' exactly, and lower-case input does not match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum OpcionTransferenciaSimpleType
        
        ''' <summary>
        ''' Value 0, so it is what an unset field of this type holds.
        ''' </summary>
        SCA
        
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        ADC
        
    End Enum
    
    ''' <summary>
    ''' Five members numbered 0 to 4 in declaration order and mapped to XML by name. The enum is
    ''' separate from EstadoCmpSimpleType even though both declare InformadaAgDpto.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum EstadoCtaCteSimpleType
        
        ''' <summary>
        ''' Value 0 and the default.
        ''' </summary>
        Modificable
        
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        Aceptada
        
        ''' <summary>
        ''' Value 2.
        ''' </summary>
        Rechazada
        
        ''' <summary>
        ''' Value 3 here but 4 in EstadoCmpSimpleType. With Option Strict Off a CType between the
        ''' two enums goes by number, so this member becomes EstadoCmpSimpleType.Rechazado (3), not
        ''' InformadaAgDpto. Convert by name if one must be mapped to the other.
        ''' </summary>
        InformadaAgDpto
        
        ''' <summary>
        ''' Value 4, the last member. Serializing a higher number cast to this enum fails.
        ''' </summary>
        CanceladaTotal
        
    End Enum
    
    ''' <summary>
    ''' Five members numbered 0 to 4 and serialized by name. Its numbering differs from
    ''' EstadoCtaCteSimpleType for the member they share.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum EstadoCmpSimpleType
        
        ''' <summary>
        ''' Value 0 and so the default of an unset field of this type.
        ''' </summary>
        PendienteRecepcion
        
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        Recepcionado
        
        ''' <summary>
        ''' Value 2.
        ''' </summary>
        Aceptado
        
        ''' <summary>
        ''' Value 3. This is the number EstadoCtaCteSimpleType uses for InformadaAgDpto.
        ''' </summary>
        Rechazado
        
        ''' <summary>
        ''' Value 4 here against 3 in EstadoCtaCteSimpleType. Numeric conversion between the two
        ''' enums lands on different members.
        ''' </summary>
        InformadaAgDpto
        
    End Enum
    
    ''' <summary>
    ''' Members TOT with value 0 and PAR with value 1, written as those upper-case names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum TipoCancelacionSimpleType
        
        ''' <summary>
        ''' Value 0 and the default.
        ''' </summary>
        TOT
        
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        PAR
        
    End Enum
    
    ''' <summary>
    ''' Members Expresa with value 0 and Tacita with value 1. The XML text is the name exactly,
    ''' without accents, so input spelled any other way is rejected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum TipoAceptacionSimpleType
        
        ''' <summary>
        ''' Value 0 and the default.
        ''' </summary>
        Expresa
        
        ''' <summary>
        ''' Value 1.
        ''' </summary>
        Tacita
        
    End Enum
    
    ''' <summary>
    ''' Members E with value 0 and A with value 1, serialized as those single letters. An unset
    ''' variable of this type holds E.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Enum TipoCodAutorizacionType
        
        E
        
        A
        
    End Enum
    
    ''' <summary>
    ''' Holds one line of detail. orden, codigoCondicionIVA and importeItem are value types with no
    ''' Specified flag and are always written. The six members that have a Specified companion are
    ''' written only when that flag is True. String members are left out when Nothing. Setting a
    ''' value does not set its flag: with cantidad = 3 and cantidadSpecified still False, no
    ''' cantidad element appears. Nothing here computes importeItem or importeIVA from the other
    ''' amounts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ItemType
        
        ''' <summary>
        ''' Always serialized, as 0 if never set. Nothing here checks that orden values are unique
        ''' or sequential across items.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' Written only while unidadesMtxFieldSpecified is True. Otherwise its value, even if
        ''' assigned, is ignored by XmlSerializer.
        ''' </summary>
        Private unidadesMtxField As Integer
        
        ''' <summary>
        ''' Companion flag that XmlSerializer reads by the unidadesMtxSpecified naming convention.
        ''' It starts False, and deserialization sets it True when the element is present.
        ''' </summary>
        Private unidadesMtxFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing means the element is omitted. The value is kept as text, so leading zeros are
        ''' preserved.
        ''' </summary>
        Private codigoMtxField As String
        
        ''' <summary>
        ''' A string, written when not Nothing.
        ''' </summary>
        Private codigoField As String
        
        ''' <summary>
        ''' A string with no length check here.
        ''' </summary>
        Private descripcionField As String
        
        ''' <summary>
        ''' A string, so any code format is stored and sent as given.
        ''' </summary>
        Private codNomMercosurField As String
        
        ''' <summary>
        ''' Decimal, written with invariant culture formatting, so the separator is always a period
        ''' whatever the thread culture. It is sent only when cantidadFieldSpecified is True.
        ''' </summary>
        Private cantidadField As Decimal
        
        ''' <summary>
        ''' Must be set True alongside cantidad for the quantity to be sent. Reads as True after
        ''' deserializing an item that contains cantidad.
        ''' </summary>
        Private cantidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Short, which limits the value to -32768..32767. An incoming number outside that range
        ''' fails deserialization. It is emitted only when its flag is set.
        ''' </summary>
        Private codigoUnidadMedidaField As Short
        
        ''' <summary>
        ''' Decides whether codigoUnidadMedida is written, and records on read whether it was
        ''' present.
        ''' </summary>
        Private codigoUnidadMedidaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal and optional through precioUnitarioFieldSpecified. Unlike
        ''' codigoCondicionIVAField, a zero here can be left out.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        ''' <summary>
        ''' Starts False, so a price that is assigned without also setting this flag is dropped from
        ''' the output.
        ''' </summary>
        Private precioUnitarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Decimal. Nothing here subtracts it from any other amount.
        ''' </summary>
        Private importeBonificacionField As Decimal
        
        ''' <summary>
        ''' Controls whether importeBonificacion is emitted.
        ''' </summary>
        Private importeBonificacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Short with no Specified flag, so it is always sent, as 0 when never assigned.
        ''' </summary>
        Private codigoCondicionIVAField As Short
        
        ''' <summary>
        ''' Optional Decimal. Its value is not derived from codigoCondicionIVAField or from any
        ''' price in this class.
        ''' </summary>
        Private importeIVAField As Decimal
        
        ''' <summary>
        ''' Controls whether importeIVA is emitted, and is set on read when the element is present.
        ''' </summary>
        Private importeIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always serialized. It is stored as given and never computed from cantidad and
        ''' precioUnitario here; 3 × 10.50 = 31.50 only if the caller assigns 31.50.
        ''' </summary>
        Private importeItemField As Decimal
        
        ''' <summary>
        ''' All elements of this type are unqualified. Their order follows the property declaration
        ''' order, so moving a property here changes the element order in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When unidadesMtxSpecified is False this property still returns its stored value,
        ''' typically 0. Read the flag to tell an absent element from a real zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadesMtx() As Integer
            Get
                Return Me.unidadesMtxField
            End Get
            Set
                Me.unidadesMtxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag from becoming an element of its own. XmlSerializer pairs it
        ''' with unidadesMtx by name, so renaming either property breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unidadesMtxSpecified() As Boolean
            Get
                Return Me.unidadesMtxFieldSpecified
            End Get
            Set
                Me.unidadesMtxFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value leaves the codigoMtx element out entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoMtx() As String
            Get
                Return Me.codigoMtxField
            End Get
            Set
                Me.codigoMtxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written when not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written when not Nothing, with characters escaped as XML requires.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written when not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codNomMercosur() As String
            Get
                Return Me.codNomMercosurField
            End Get
            Set
                Me.codNomMercosurField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored Decimal whatever the state of cantidadSpecified, so 0 may mean either
        ''' "absent" or "zero".
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified convention as unidadesMtxSpecified: it gates output and records presence
        ''' on input.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                Me.cantidadFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assignment is limited to Short's range at compile or conversion time. With Option Strict
        ''' Off an Integer above 32767 assigned here raises an overflow at run time.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoUnidadMedida() As Short
            Get
                Return Me.codigoUnidadMedidaField
            End Get
            Set
                Me.codigoUnidadMedidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates codigoUnidadMedida.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoUnidadMedidaSpecified() As Boolean
            Get
                Return Me.codigoUnidadMedidaFieldSpecified
            End Get
            Set
                Me.codigoUnidadMedidaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Invariant formatting applies, so a value of 10.5 is written as 10.5 in any culture.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioUnitario() As Decimal
            Get
                Return Me.precioUnitarioField
            End Get
            Set
                Me.precioUnitarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates precioUnitario.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioUnitarioSpecified() As Boolean
            Get
                Return Me.precioUnitarioFieldSpecified
            End Get
            Set
                Me.precioUnitarioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional amount, emitted only with importeBonificacionSpecified set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeBonificacion() As Decimal
            Get
                Return Me.importeBonificacionField
            End Get
            Set
                Me.importeBonificacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates importeBonificacion.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeBonificacionSpecified() As Boolean
            Get
                Return Me.importeBonificacionFieldSpecified
            End Get
            Set
                Me.importeBonificacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always emitted. There is no flag to suppress it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoCondicionIVA() As Short
            Get
                Return Me.codigoCondicionIVAField
            End Get
            Set
                Me.codigoCondicionIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional amount paired with importeIVASpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVA() As Decimal
            Get
                Return Me.importeIVAField
            End Get
            Set
                Me.importeIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates importeIVA.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIVASpecified() As Boolean
            Get
                Return Me.importeIVAFieldSpecified
            End Get
            Set
                Me.importeIVAFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last element of an item in the XML, because it is declared last.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeItem() As Decimal
            Get
                Return Me.importeItemField
            End Get
            Set
                Me.importeItemField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Pairs a reference to a document with a two-valued answer. idNota is omitted when Nothing.
    ''' acepta is always written, so a new instance with only idNota set still sends acepta as S,
    ''' the enum default.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConfirmarNotaDCType
        
        ''' <summary>
        ''' How this serializes depends on IdComprobanteType's own members. When it is Nothing the
        ''' element is left out.
        ''' </summary>
        Private idNotaField As IdComprobanteType
        
        ''' <summary>
        ''' No Specified flag, so the answer is sent in every case. Assign it explicitly to avoid
        ''' sending the default S by accident.
        ''' </summary>
        Private aceptaField As SiNoSimpleType
        
        ''' <summary>
        ''' Unqualified element named idNota.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idNota() As IdComprobanteType
            Get
                Return Me.idNotaField
            End Get
            Set
                Me.idNotaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as the text S or N.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property acepta() As SiNoSimpleType
            Get
                Return Me.aceptaField
            End Get
            Set
                Me.aceptaField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Describes one entry of the arrayRetenciones list in CuentaCorrienteType. codTipo and importe
    ''' are always written and descMotivo only when not Nothing. porcentaje is sent only with
    ''' porcentajeSpecified True. Nothing checks that importe agrees with porcentaje.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class RetencionType
        
        ''' <summary>
        ''' Short, always written, 0 by default.
        ''' </summary>
        Private codTipoField As Short
        
        ''' <summary>
        ''' A string, omitted when Nothing.
        ''' </summary>
        Private descMotivoField As String
        
        ''' <summary>
        ''' Always written. There is no flag to leave it out.
        ''' </summary>
        Private importeField As Decimal
        
        ''' <summary>
        ''' Optional Decimal. It is not used to compute importeField here.
        ''' </summary>
        Private porcentajeField As Decimal
        
        ''' <summary>
        ''' Starts False, so an assigned porcentaje is not sent until this is set True.
        ''' </summary>
        Private porcentajeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unqualified element codTipo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipo() As Short
            Get
                Return Me.codTipoField
            End Get
            Set
                Me.codTipoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descMotivo() As String
            Get
                Return Me.descMotivoField
            End Get
            Set
                Me.descMotivoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored value even when porcentajeSpecified is False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentaje() As Decimal
            Get
                Return Me.porcentajeField
            End Get
            Set
                Me.porcentajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this out of the XML. XmlSerializer finds it by the porcentaje +
        ''' Specified name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeSpecified() As Boolean
            Get
                Return Me.porcentajeFieldSpecified
            End Get
            Set
                Me.porcentajeFieldSpecified = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' One entry of the arrayAjustesOperacion list in CuentaCorrienteType. Both members are value
    ''' types without flags, so both are always written, and a zero importe is sent as 0 rather than
    ''' omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class AjusteOperacionType
        
        ''' <summary>
        ''' Short, 0 when unset.
        ''' </summary>
        Private codigoField As Short
        
        ''' <summary>
        ''' Decimal with invariant formatting. A negative amount is stored and written with a
        ''' leading minus sign.
        ''' </summary>
        Private importeField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Four members, written as cuitAgente, razonSocialAgente, idCuenta and denominacion.
    ''' CuentaComitenteType declares the same four elements under a different XML type name. The XML
    ''' content matches, but the two .NET classes cannot be assigned to each other, and values must
    ''' be copied member by member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class InfoAgtDptoCltvType
        
        ''' <summary>
        ''' Long, always written, 0 if unset.
        ''' </summary>
        Private cuitAgenteField As Long
        
        ''' <summary>
        ''' A string, omitted when Nothing.
        ''' </summary>
        Private razonSocialAgenteField As String
        
        ''' <summary>
        ''' Kept as text, so leading zeros and letters survive.
        ''' </summary>
        Private idCuentaField As String
        
        ''' <summary>
        ''' A string, omitted when Nothing.
        ''' </summary>
        Private denominacionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAgente() As Long
            Get
                Return Me.cuitAgenteField
            End Get
            Set
                Me.cuitAgenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialAgente() As String
            Get
                Return Me.razonSocialAgenteField
            End Get
            Set
                Me.razonSocialAgenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idCuenta() As String
            Get
                Return Me.idCuentaField
            End Get
            Set
                Me.idCuentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denominacion() As String
            Get
                Return Me.denominacionField
            End Get
            Set
                Me.denominacionField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' One entry in the arrayInfosCtaCte list of ConsultarCtasCtesReturnType. The Long and Decimal
    ''' members are always written. The string members are skipped when Nothing. idFacturaCredito
    ''' and estadoCtaCte follow the rules of their own types. The class stores amounts as received
    ''' and derives none of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class InfoCtaCteType
        
        ''' <summary>
        ''' Long, 0 when absent from the XML, because it has no Specified flag to tell absence from
        ''' zero.
        ''' </summary>
        Private codCtaCteField As Long
        
        ''' <summary>
        ''' Nothing when the element was not in the received XML.
        ''' </summary>
        Private idFacturaCreditoField As IdComprobanteType
        
        ''' <summary>
        ''' Long with no range check.
        ''' </summary>
        Private cuitEmisorField As Long
        
        ''' <summary>
        ''' A string, Nothing when absent.
        ''' </summary>
        Private razonSocialEmiField As String
        
        ''' <summary>
        ''' Long with no range check.
        ''' </summary>
        Private cuitReceptorField As Long
        
        ''' <summary>
        ''' A string, Nothing when absent.
        ''' </summary>
        Private razonSocialRecepField As String
        
        ''' <summary>
        ''' Stored independently of saldoField. Nothing here checks that the saldo does not exceed
        ''' this total.
        ''' </summary>
        Private importeTotalFCField As Decimal
        
        ''' <summary>
        ''' Kept as received and never recomputed from other fields.
        ''' </summary>
        Private saldoField As Decimal
        
        ''' <summary>
        ''' Kept as a string, so the code is not validated here.
        ''' </summary>
        Private codMonedaField As String
        
        ''' <summary>
        ''' Decimal. Nothing here multiplies other amounts by this value.
        ''' </summary>
        Private cotizacionMonedaUltField As Decimal
        
        ''' <summary>
        ''' Declared with EstadoCtaCteType, not EstadoCtaCteSimpleType, so the two cannot be swapped
        ''' without a conversion.
        ''' </summary>
        Private estadoCtaCteField As EstadoCtaCteType
        
        ''' <summary>
        ''' Unqualified element codCtaCte. The first in element order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCtaCte() As Long
            Get
                Return Me.codCtaCteField
            End Get
            Set
                Me.codCtaCteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized through IdComprobanteType's own XML mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idFacturaCredito() As IdComprobanteType
            Get
                Return Me.idFacturaCreditoField
            End Get
            Set
                Me.idFacturaCreditoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialEmi() As String
            Get
                Return Me.razonSocialEmiField
            End Get
            Set
                Me.razonSocialEmiField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialRecep() As String
            Get
                Return Me.razonSocialRecepField
            End Get
            Set
                Me.razonSocialRecepField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotalFC() As Decimal
            Get
                Return Me.importeTotalFCField
            End Get
            Set
                Me.importeTotalFCField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property saldo() As Decimal
            Get
                Return Me.saldoField
            End Get
            Set
                Me.saldoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codMoneda() As String
            Get
                Return Me.codMonedaField
            End Get
            Set
                Me.codMonedaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cotizacionMonedaUlt() As Decimal
            Get
                Return Me.cotizacionMonedaUltField
            End Get
            Set
                Me.cotizacionMonedaUltField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last element, so any new member declared after it would be written after
        ''' estadoCtaCte.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoCtaCte() As EstadoCtaCteType
            Get
                Return Me.estadoCtaCteField
            End Get
            Set
                Me.estadoCtaCteField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Holds one document, optional lists and a set of amounts. Each of the four lists is written
    ''' as a wrapper element named after its property with one child per entry, and is omitted when
    ''' the array is Nothing. Only saldoAceptado is optional among the value types. After
    ''' deserialization a missing list stays Nothing, so code reading it must test for Nothing
    ''' before looping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class CuentaCorrienteType
        
        ''' <summary>
        ''' Long, always written.
        ''' </summary>
        Private codCtaCteField As Long
        
        ''' <summary>
        ''' A single document. It is omitted when Nothing.
        ''' </summary>
        Private facturaField As ComprobanteType
        
        ''' <summary>
        ''' Each entry becomes a comprobante child of an arrayNotasDCAsociadas wrapper. An empty
        ''' array still writes the wrapper, while Nothing writes nothing.
        ''' </summary>
        Private arrayNotasDCAsociadasField As ComprobanteType()
        
        ''' <summary>
        ''' Items are written as codigoDescripcion elements.
        ''' </summary>
        Private arrayFormasCancelacionField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Items are RetencionType objects written as retencion elements. Each item's own
        ''' porcentajeSpecified still governs its porcentaje.
        ''' </summary>
        Private arrayRetencionesField As RetencionType()
        
        ''' <summary>
        ''' Items are AjusteOperacionType objects written as ajuste elements.
        ''' </summary>
        Private arrayAjustesOperacionField As AjusteOperacionType()
        
        ''' <summary>
        ''' Kept as given. It is not summed from the lists above.
        ''' </summary>
        Private importeTotalFCField As Decimal
        
        ''' <summary>
        ''' Not computed here from importeTotalFCField or from any adjustment.
        ''' </summary>
        Private saldoField As Decimal
        
        ''' <summary>
        ''' Optional. It is sent or accepted as present only together with
        ''' saldoAceptadoFieldSpecified.
        ''' </summary>
        Private saldoAceptadoField As Decimal
        
        ''' <summary>
        ''' False by default. A response without saldoAceptado leaves it False and saldoAceptado at
        ''' 0.
        ''' </summary>
        Private saldoAceptadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Text, omitted when Nothing.
        ''' </summary>
        Private codMonedaField As String
        
        ''' <summary>
        ''' Decimal, always written.
        ''' </summary>
        Private cotizacionMonedaUltField As Decimal
        
        ''' <summary>
        ''' Uses EstadoCtaCteType like InfoCtaCteType does.
        ''' </summary>
        Private estadoCtaCteField As EstadoCtaCteType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCtaCte() As Long
            Get
                Return Me.codCtaCteField
            End Get
            Set
                Me.codCtaCteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property factura() As ComprobanteType
            Get
                Return Me.facturaField
            End Get
            Set
                Me.facturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable false on the item means an array slot holding Nothing is skipped, not written
        ''' as a nil element, so the element count in the XML can be lower than the array length.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("comprobante", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayNotasDCAsociadas() As ComprobanteType()
            Get
                Return Me.arrayNotasDCAsociadasField
            End Get
            Set
                Me.arrayNotasDCAsociadasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The item element name codigoDescripcion is the same one used by the error and
        ''' observation lists elsewhere. The wrapper name tells them apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayFormasCancelacion() As CodigoDescripcionType()
            Get
                Return Me.arrayFormasCancelacionField
            End Get
            Set
                Me.arrayFormasCancelacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper arrayRetenciones, with retencion items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayRetenciones() As RetencionType()
            Get
                Return Me.arrayRetencionesField
            End Get
            Set
                Me.arrayRetencionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper arrayAjustesOperacion, with ajuste items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("ajuste", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayAjustesOperacion() As AjusteOperacionType()
            Get
                Return Me.arrayAjustesOperacionField
            End Get
            Set
                Me.arrayAjustesOperacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotalFC() As Decimal
            Get
                Return Me.importeTotalFCField
            End Get
            Set
                Me.importeTotalFCField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property saldo() As Decimal
            Get
                Return Me.saldoField
            End Get
            Set
                Me.saldoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check saldoAceptadoSpecified before trusting this value, since 0 can mean "absent".
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property saldoAceptado() As Decimal
            Get
                Return Me.saldoAceptadoField
            End Get
            Set
                Me.saldoAceptadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired by name with saldoAceptado and excluded from the XML itself.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property saldoAceptadoSpecified() As Boolean
            Get
                Return Me.saldoAceptadoFieldSpecified
            End Get
            Set
                Me.saldoAceptadoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codMoneda() As String
            Get
                Return Me.codMonedaField
            End Get
            Set
                Me.codMonedaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cotizacionMonedaUlt() As Decimal
            Get
                Return Me.cotizacionMonedaUltField
            End Get
            Set
                Me.cotizacionMonedaUltField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoCtaCte() As EstadoCtaCteType
            Get
                Return Me.estadoCtaCteField
            End Get
            Set
                Me.estadoCtaCteField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Holds the outcome of an operation: an identifier, a state and three lists. Each list is
    ''' Nothing when its wrapper is absent from the response, so a caller should test arrayErrores
    ''' and arrayErroresFormato for Nothing before treating the result as successful. The same type
    ''' is the Result of four different completion argument classes further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class OperacionFECredReturnType
        
        ''' <summary>
        ''' Nothing when the response carries no idCtaCte.
        ''' </summary>
        Private idCtaCteField As IdCtaCteType
        
        ''' <summary>
        ''' Mapped through EstadoCtaCteType.
        ''' </summary>
        Private estadoCtaCteField As EstadoCtaCteType
        
        ''' <summary>
        ''' Item element codigoDescripcion, inside the arrayObservaciones wrapper.
        ''' </summary>
        Private arrayObservacionesField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Same item type and element name as arrayObservacionesField. Only the wrapper name
        ''' arrayErrores separates them in the XML.
        ''' </summary>
        Private arrayErroresField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Uses CodigoDescripcionStringType, whose items are written as codigoDescripcionString, a
        ''' different item type from the other two lists.
        ''' </summary>
        Private arrayErroresFormatoField As CodigoDescripcionStringType()
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idCtaCte() As IdCtaCteType
            Get
                Return Me.idCtaCteField
            End Get
            Set
                Me.idCtaCteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoCtaCte() As EstadoCtaCteType
            Get
                Return Me.estadoCtaCteField
            End Get
            Set
                Me.estadoCtaCteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A response with an empty arrayObservaciones wrapper yields an empty array. With no
        ''' wrapper the property stays Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Distinguishing Nothing from an empty array matters when testing for errors: check both.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The item name differs from the other lists, so entries cannot be moved between this and
        ''' arrayErrores without conversion.
        ''' </summary>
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
    
    ''' <summary>
    ''' Same three-list layout as OperacionFECredReturnType, but the identifier is an
    ''' IdComprobanteType and there is no state member. Lists are Nothing when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class RechazarNotaDCReturnType
        
        ''' <summary>
        ''' Nothing when the response has no idComprobante element.
        ''' </summary>
        Private idComprobanteField As IdComprobanteType
        
        ''' <summary>
        ''' Items codigoDescripcion under the arrayObservaciones wrapper.
        ''' </summary>
        Private arrayObservacionesField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Items codigoDescripcion under the arrayErrores wrapper.
        ''' </summary>
        Private arrayErroresField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Items codigoDescripcionString under the arrayErroresFormato wrapper.
        ''' </summary>
        Private arrayErroresFormatoField As CodigoDescripcionStringType()
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idComprobante() As IdComprobanteType
            Get
                Return Me.idComprobanteField
            End Get
            Set
                Me.idComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Has a list of results plus the two error lists. Unlike the other return types in this file,
    ''' it declares no observations list. Every list is Nothing when its wrapper is missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarFacturasAgtDptoCltvReturnType
        
        ''' <summary>
        ''' Each entry is a facturaInformada element mapped to FacturaInformadaAgtDptoCltvType.
        ''' </summary>
        Private arrayFacturasAgtDptoCltvField As FacturaInformadaAgtDptoCltvType()
        
        ''' <summary>
        ''' Nothing or empty when there are no errors. Test both.
        ''' </summary>
        Private arrayErroresField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Items use the codigoDescripcionString element name.
        ''' </summary>
        Private arrayErroresFormatoField As CodigoDescripcionStringType()
        
        ''' <summary>
        ''' The wrapper is named arrayFacturasAgtDptoCltv after the property, so renaming the
        ''' property changes the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("facturaInformada", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayFacturasAgtDptoCltv() As FacturaInformadaAgtDptoCltvType()
            Get
                Return Me.arrayFacturasAgtDptoCltvField
            End Get
            Set
                Me.arrayFacturasAgtDptoCltvField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Returns one page of InfoCtaCteType entries. nroPagina and hayMas each carry a Specified
    ''' flag, so a response that omits them leaves nroPagina at 0, hayMas at S and both flags False.
    ''' Read the flags before using either value to drive further page requests.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarCtasCtesReturnType
        
        ''' <summary>
        ''' Short, limited to 32767. Higher page numbers in the XML fail deserialization.
        ''' </summary>
        Private nroPaginaField As Short
        
        ''' <summary>
        ''' True only when nroPagina was present in the XML, or when it is set before serializing.
        ''' </summary>
        Private nroPaginaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds S when absent, because S is value 0 of SiNoSimpleType. Only hayMasFieldSpecified
        ''' tells that apart from an explicit S.
        ''' </summary>
        Private hayMasField As SiNoSimpleType
        
        ''' <summary>
        ''' Set True by XmlSerializer when hayMas is read.
        ''' </summary>
        Private hayMasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Items are infoCtaCte elements. Nothing when the wrapper is absent, for example on a
        ''' response that carries only errors.
        ''' </summary>
        Private arrayInfosCtaCteField As InfoCtaCteType()
        
        ''' <summary>
        ''' Observations, codigoDescripcion items.
        ''' </summary>
        Private arrayObservacionesField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Errors, codigoDescripcion items under a different wrapper.
        ''' </summary>
        Private arrayErroresField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Format errors, codigoDescripcionString items.
        ''' </summary>
        Private arrayErroresFormatoField As CodigoDescripcionStringType()
        
        ''' <summary>
        ''' Returns 0 when the element was absent. Pair it with nroPaginaSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPagina() As Short
            Get
                Return Me.nroPaginaField
            End Get
            Set
                Me.nroPaginaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps it out of the XML. It is matched to nroPagina by name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPaginaSpecified() As Boolean
            Get
                Return Me.nroPaginaFieldSpecified
            End Get
            Set
                Me.nroPaginaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stored enum even when hayMasSpecified is False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property hayMas() As SiNoSimpleType
            Get
                Return Me.hayMasField
            End Get
            Set
                Me.hayMasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates hayMas on output and records its presence on input.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hayMasSpecified() As Boolean
            Get
                Return Me.hayMasFieldSpecified
            End Get
            Set
                Me.hayMasFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper arrayInfosCtaCte. Nothing items are skipped because IsNullable is false.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("infoCtaCte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayInfosCtaCte() As InfoCtaCteType()
            Get
                Return Me.arrayInfosCtaCteField
            End Get
            Set
                Me.arrayInfosCtaCteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Same paging layout as ConsultarCtasCtesReturnType, but the entries are ComprobanteType
    ''' objects in a comprobante-item list. The same flag rules apply: with nroPaginaSpecified
    ''' False, a nroPagina of 0 is a default, not a page.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarCmpReturnType
        
        ''' <summary>
        ''' Short page number, valid only when nroPaginaFieldSpecified is True.
        ''' </summary>
        Private nroPaginaField As Short
        
        ''' <summary>
        ''' False unless nroPagina was read or explicitly marked.
        ''' </summary>
        Private nroPaginaFieldSpecified As Boolean
        
        ''' <summary>
        ''' S by default when unset.
        ''' </summary>
        Private hayMasField As SiNoSimpleType
        
        ''' <summary>
        ''' Records whether hayMas was present.
        ''' </summary>
        Private hayMasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Items are comprobante elements. Nothing when absent.
        ''' </summary>
        Private arrayComprobantesField As ComprobanteType()
        
        ''' <summary>
        ''' Observations list, item codigoDescripcion.
        ''' </summary>
        Private arrayObservacionesField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Errors list, item codigoDescripcion.
        ''' </summary>
        Private arrayErroresField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Format errors list, item codigoDescripcionString.
        ''' </summary>
        Private arrayErroresFormatoField As CodigoDescripcionStringType()
        
        ''' <summary>
        ''' Pair with nroPaginaSpecified when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPagina() As Short
            Get
                Return Me.nroPaginaField
            End Get
            Set
                Me.nroPaginaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPaginaSpecified() As Boolean
            Get
                Return Me.nroPaginaFieldSpecified
            End Get
            Set
                Me.nroPaginaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pair with hayMasSpecified when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property hayMas() As SiNoSimpleType
            Get
                Return Me.hayMasField
            End Get
            Set
                Me.hayMasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hayMasSpecified() As Boolean
            Get
                Return Me.hayMasFieldSpecified
            End Get
            Set
                Me.hayMasFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same item element name, comprobante, as CuentaCorrienteType.arrayNotasDCAsociadas.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("comprobante", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayComprobantes() As ComprobanteType()
            Get
                Return Me.arrayComprobantesField
            End Get
            Set
                Me.arrayComprobantesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Has the same members and element names as InfoAgtDptoCltvType, but a separate XML type name
    ''' and .NET type. Each is used only where it is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class CuentaComitenteType
        
        ''' <summary>
        ''' Long, always written.
        ''' </summary>
        Private cuitAgenteField As Long
        
        ''' <summary>
        ''' A string, omitted when Nothing.
        ''' </summary>
        Private razonSocialAgenteField As String
        
        ''' <summary>
        ''' Text, omitted when Nothing.
        ''' </summary>
        Private idCuentaField As String
        
        ''' <summary>
        ''' Text, omitted when Nothing.
        ''' </summary>
        Private denominacionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAgente() As Long
            Get
                Return Me.cuitAgenteField
            End Get
            Set
                Me.cuitAgenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialAgente() As String
            Get
                Return Me.razonSocialAgenteField
            End Get
            Set
                Me.razonSocialAgenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idCuenta() As String
            Get
                Return Me.idCuentaField
            End Get
            Set
                Me.idCuentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denominacion() As String
            Get
                Return Me.denominacionField
            End Get
            Set
                Me.denominacionField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Holds a list of CuentaComitenteType plus observation and error lists. The observations
    ''' property is singular here, arrayObservacion, and that spelling is the XML wrapper name it
    ''' reads and writes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarCuentasComitenteReturnType
        
        ''' <summary>
        ''' Items are cuentaComitente elements. Nothing when absent.
        ''' </summary>
        Private arrayCuentasComitenteField As CuentaComitenteType()
        
        ''' <summary>
        ''' Wrapper arrayObservacion, singular, unlike the arrayObservaciones of the other return
        ''' types. Changing the name breaks the mapping unless an ElementName keeps the old one.
        ''' </summary>
        Private arrayObservacionField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Errors, codigoDescripcion items.
        ''' </summary>
        Private arrayErroresField As CodigoDescripcionType()
        
        ''' <summary>
        ''' Format errors, codigoDescripcionString items.
        ''' </summary>
        Private arrayErroresFormatoField As CodigoDescripcionStringType()
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("cuentaComitente", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCuentasComitente() As CuentaComitenteType()
            Get
                Return Me.arrayCuentasComitenteField
            End Get
            Set
                Me.arrayCuentasComitenteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A response that uses the plural wrapper name would not fill this property and would
        ''' leave it Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservacion() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionField
            End Get
            Set
                Me.arrayObservacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Handler shape for a completion event: the sender plus an argument object whose Result
    ''' property throws instead of returning when the call failed or was cancelled. Each delegate
    ''' here is tied to exactly one argument class of matching name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' Its argument class returns a ConsultarCmpReturnType. The operation name and the return type
    ''' name differ.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarComprobantesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarComprobantesCompletedEventArgs)
    
    ''' <summary>
    ''' Result is a RechazarNotaDCReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub rechazarNotaDCCompletedEventHandler(ByVal sender As Object, ByVal e As rechazarNotaDCCompletedEventArgs)
    
    ''' <summary>
    ''' Result is a ConsultarCtasCtesReturnType, a paged list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCtasCtesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCtasCtesCompletedEventArgs)
    
    ''' <summary>
    ''' Result is a ConsultarCtaCteReturnType, a different type from the plural operation above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCtaCteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCtaCteCompletedEventArgs)
    
    ''' <summary>
    ''' One of four handlers whose Result is OperacionFECredReturnType, together with aceptarFECred,
    ''' rechazarFECred and informarFacturaAgtDptoCltv. A handler written for one can be adapted to
    ''' the others by swapping the argument class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub informarCancelacionTotalFECredCompletedEventHandler(ByVal sender As Object, ByVal e As informarCancelacionTotalFECredCompletedEventArgs)
    
    ''' <summary>
    ''' Result is OperacionFECredReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub aceptarFECredCompletedEventHandler(ByVal sender As Object, ByVal e As aceptarFECredCompletedEventArgs)
    
    ''' <summary>
    ''' Result is OperacionFECredReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub rechazarFECredCompletedEventHandler(ByVal sender As Object, ByVal e As rechazarFECredCompletedEventArgs)
    
    ''' <summary>
    ''' Result is OperacionFECredReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub informarFacturaAgtDptoCltvCompletedEventHandler(ByVal sender As Object, ByVal e As informarFacturaAgtDptoCltvCompletedEventArgs)
    
    ''' <summary>
    ''' Result is ConsultarFacturasAgtDptoCltvReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarFacturasAgtDptoCltvCompletedEventHandler(ByVal sender As Object, ByVal e As consultarFacturasAgtDptoCltvCompletedEventArgs)
    
    ''' <summary>
    ''' Result is ConsultarCuentasComitenteReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCuentasComitenteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCuentasComitenteCompletedEventArgs)
    
    ''' <summary>
    ''' Result is consultarObligadoRecepcionReturnType, whose name starts with a lower-case letter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarObligadoRecepcionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarObligadoRecepcionCompletedEventArgs)
    
    ''' <summary>
    ''' Result is ConsultarTiposRetencionesReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposRetencionesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposRetencionesCompletedEventArgs)
    
    ''' <summary>
    ''' One of three handlers whose Result is ConsultarCodigoDescripcionReturnType, along with
    ''' consultarTiposFormasCancelacion and consultarTiposAjustesOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposMotivosRechazoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposMotivosRechazoCompletedEventArgs)
    
    ''' <summary>
    ''' Result is ConsultarCodigoDescripcionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposFormasCancelacionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposFormasCancelacionCompletedEventArgs)
    
    ''' <summary>
    ''' Result is ObtenerRemitosReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub obtenerRemitosCompletedEventHandler(ByVal sender As Object, ByVal e As obtenerRemitosCompletedEventArgs)
    
    ''' <summary>
    ''' Result is ConsultarHistorialEstadosComprobanteReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarHistorialEstadosComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarHistorialEstadosComprobanteCompletedEventArgs)
    
    ''' <summary>
    ''' Result is consultarHistorialEstadosCtaCteReturnType, with a lower-case first letter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarHistorialEstadosCtaCteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarHistorialEstadosCtaCteCompletedEventArgs)
    
    ''' <summary>
    ''' Result is ConsultarCodigoDescripcionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposAjustesOperacionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposAjustesOperacionCompletedEventArgs)
    
    ''' <summary>
    ''' Result is ConsultarMontoObligadoRecepcionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarMontoObligadoRecepcionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarMontoObligadoRecepcionCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of one asynchronous call. The base AsyncCompletedEventArgs holds Error,
    ''' Cancelled and UserState, and this class adds the raw result array. Every completion class
    ''' below repeats this pattern and differs only in the type Result casts to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array passed in is kept by reference, since VB arrays are reference types. Only
        ''' element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class exposes these as Error, Cancelled and UserState. UserState is the
            ' token supplied when the call was started, and lets a handler tell overlapping calls
            ' apart.
            MyBase.New(exception, cancelled, userState)
            ' Stored without checks. A Nothing or empty array only causes a failure later, when
            ' Result is read on a successful call.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result is the point where a failed call surfaces. Check Error or Cancelled first
        ''' to avoid the exception.
        ''' </summary>
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' Throws TargetInvocationException with Error as its inner exception when Error is
                ' set, or InvalidOperationException when Cancelled is True. Otherwise it returns
                ' and the cast below runs.
                Me.RaiseExceptionIfNecessary
                ' CType to a class returns Nothing when element 0 is Nothing and throws
                ' InvalidCastException when it holds another type.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for consultarComprobantes. The payload comes back as a
    ''' ConsultarCmpReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarComprobantesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Assembly-internal constructor, same as in the other completion classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' After a successful call, check hayMasSpecified on the returned object before reading
        ''' hayMas for further pages.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCmpReturnType
            Get
                ' Throws here for a failed or cancelled call instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCmpReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a RechazarNotaDCReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rechazarNotaDCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A successful transport can still return a result with a non-empty arrayErrores. This
        ''' property does not inspect it.
        ''' </summary>
        Public ReadOnly Property Result() As RechazarNotaDCReturnType
            Get
                ' Raises on Error or Cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RechazarNotaDCReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a paged ConsultarCtasCtesReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCtasCtesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The returned object's nroPaginaSpecified and hayMasSpecified flags decide whether its
        ''' paging values are real.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCtasCtesReturnType
            Get
                ' Raises on Error or Cancelled.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCtasCtesReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is a ConsultarCtaCteReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCtaCteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Casts element 0. Any other type there raises InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCtaCteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCtaCteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' First of four completion classes that return OperacionFECredReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class informarCancelacionTotalFECredCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Inspect arrayErrores and arrayErroresFormato on the returned object, since both are
        ''' Nothing when no errors were sent.
        ''' </summary>
        Public ReadOnly Property Result() As OperacionFECredReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionFECredReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Second class returning OperacionFECredReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class aceptarFECredCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same result type and same checks as informarCancelacionTotalFECred.
        ''' </summary>
        Public ReadOnly Property Result() As OperacionFECredReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionFECredReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Third class returning OperacionFECredReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class rechazarFECredCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The cast goes to OperacionFECredReturnType.
        ''' </summary>
        Public ReadOnly Property Result() As OperacionFECredReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionFECredReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Fourth class returning OperacionFECredReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class informarFacturaAgtDptoCltvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same result handling as the other three operation completions.
        ''' </summary>
        Public ReadOnly Property Result() As OperacionFECredReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionFECredReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is ConsultarFacturasAgtDptoCltvReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarFacturasAgtDptoCltvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The returned object has no observations list, only results and errors.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarFacturasAgtDptoCltvReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarFacturasAgtDptoCltvReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is ConsultarCuentasComitenteReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCuentasComitenteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Observations on the returned object are under arrayObservacion, singular.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCuentasComitenteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCuentasComitenteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result type name begins with a lower-case letter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarObligadoRecepcionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Casts element 0 to consultarObligadoRecepcionReturnType.
        ''' </summary>
        Public ReadOnly Property Result() As consultarObligadoRecepcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarObligadoRecepcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is ConsultarTiposRetencionesReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposRetencionesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Raises for failed or cancelled calls, otherwise casts element 0.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarTiposRetencionesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposRetencionesReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' One of three completion classes that share ConsultarCodigoDescripcionReturnType as Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposMotivosRechazoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The result type is the same as for consultarTiposFormasCancelacion and
        ''' consultarTiposAjustesOperacion, so one handler body can serve all three.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Second class sharing ConsultarCodigoDescripcionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposFormasCancelacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same cast as the other code-list completions.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is ObtenerRemitosReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class obtenerRemitosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Raises first, then casts element 0.
        ''' </summary>
        Public ReadOnly Property Result() As ObtenerRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ObtenerRemitosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is ConsultarHistorialEstadosComprobanteReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarHistorialEstadosComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Casts element 0 after the error check.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarHistorialEstadosComprobanteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarHistorialEstadosComprobanteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result type name starts with a lower-case letter,
    ''' consultarHistorialEstadosCtaCteReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarHistorialEstadosCtaCteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Casts element 0 after the error check.
        ''' </summary>
        Public ReadOnly Property Result() As consultarHistorialEstadosCtaCteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarHistorialEstadosCtaCteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Third class sharing ConsultarCodigoDescripcionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposAjustesOperacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same result type as the motivos and formas completions.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose Result is ConsultarMontoObligadoRecepcionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarMontoObligadoRecepcionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Raises on Error or Cancelled, then returns element 0 cast to
        ''' ConsultarMontoObligadoRecepcionReturnType, or Nothing if that element is Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarMontoObligadoRecepcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarMontoObligadoRecepcionReturnType)
            End Get
        End Property
    End Class
    
End Namespace
