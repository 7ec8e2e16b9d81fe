' Types of the wsfecred test client in Reference.vb that Reference.vb does not hold. The service and
' its XML are the same as those of afipFEC, whose generated types (Reference.ReturnTypes.vb,
' Reference.ComprobanteType.vb) these repeat for this client's own namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipTestFEC
    
    ''' <summary>
    ''' Declares the XML-serializable reply and data types of the FECredService XML namespace for
    ''' the afipTestFEC client: plain property bags that XmlSerializer fills from the service's
    ''' replies and can write back out. Every type is bound to that namespace, while every member
    ''' element is written unqualified, so child element names carry no namespace at all. Most reply
    ''' types hold a payload followed by arrays of CodigoDescripcionType and
    ''' CodigoDescripcionStringType for observations, errors and format errors. The payload may be a
    ''' dummy server status, an obligation answer, a state history, a list of ids, codes or
    ''' accounts, or a single record. Optional value-type members pair with an XmlIgnore'd Specified
    ''' flag that the serializer links to them by name. Two Item properties typed Object carry an
    ''' XML choice whose element name follows the runtime type of the stored value, and no member
    ''' does more than store and return its field, so the order of property sets never matters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class DummyResponseType
        Inherits Object
        
        ''' <summary>
        ''' Holds the nested dummyReturn element. It stays Nothing when the reply carries no such
        ''' element, and a Nothing value is left out of written XML entirely because the element
        ''' attribute does not set IsNullable.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dummyReturn() As DummyReturnType
            Get
                Return Me.dummyReturnField
            End Get
            Set
                Me.dummyReturnField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the three status strings of the dummy reply. The attribute block above repeats on
    ''' each type: Serializable allows runtime serialization of the fields, DebuggerStepThrough
    ''' makes the debugger step over the accessors, and DesignerCategory code keeps the file in the
    ''' code view. Each member is a plain String, so the element text is copied without parsing. An
    ''' empty element yields an empty string, while a missing element leaves the property Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class DummyReturnType
        Inherits Object
        
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        ''' <summary>
        ''' The element name comes from the property name because the attribute gives none. Renaming
        ''' the property therefore changes the XML and stops it from matching the reply, and the
        ''' same holds for authserver and dbserver below.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply telling whether the caller is obligado and from which montoDesde, plus observation,
    ''' error and format-error lists. Both scalar answers are optional, so each is meaningful only
    ''' when its Specified flag is True. A value type cannot be Nothing, so an absent element would
    ''' otherwise read as the type's default and look like a real answer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarMontoObligadoRecepcionReturnType
        Inherits Object
        
        ''' <summary>
        ''' Backing store for obligado. Read it together with obligadoFieldSpecified: an absent
        ''' element leaves it at the enum's default value, which on its own cannot be told apart
        ''' from a real answer of that value.
        ''' </summary>
        Private obligadoField As SiNoSimpleType
        
        ''' <summary>
        ''' Presence flag for obligado. XmlSerializer sets it to True when it reads the element, and
        ''' on writing it emits obligado only while the flag is True.
        ''' </summary>
        Private obligadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal amount kept exactly as parsed from the XML, with no rounding or scaling applied
        ''' here. Zero is its default, so zero alone does not prove the element was sent; check
        ''' montoDesdeFieldSpecified for that.
        ''' </summary>
        Private montoDesdeField As Decimal
        
        Private montoDesdeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Observation list. Nothing means the arrayObservacion wrapper element was absent, while
        ''' an empty wrapper gives a zero-length array, so test for both before indexing.
        ''' </summary>
        Private arrayObservacionField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Error list with the same shape as the observations. The two lists are told apart only by
        ''' their wrapper element name, since both use codigoDescripcion items.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format-error list whose items carry string codes (CodigoDescripcionStringType) rather
        ''' than the Short codes of the other two lists.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Written only when obligadoSpecified is True. The serializer finds that flag by the
        ''' naming convention of property name plus Specified, so renaming either side silently
        ''' breaks the link, and obligado would then always be written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property obligado() As SiNoSimpleType
            Get
                Return Me.obligadoField
            End Get
            Set
                Me.obligadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself; it only steers whether obligado is
        ''' written and records whether it was read. Setting obligado does not set this flag, so
        ''' code that builds the object for writing must set both.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property obligadoSpecified() As Boolean
            Get
                Return Me.obligadoFieldSpecified
            End Get
            Set
                Me.obligadoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as xs:decimal with culture-invariant formatting, so the decimal separator in
        ''' the XML is always a point, whatever the current culture.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property montoDesde() As Decimal
            Get
                Return Me.montoDesdeField
            End Get
            Set
                Me.montoDesdeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pairing as obligadoSpecified: montoDesde reaches the XML only while this flag is
        ''' True, and a read sets it to True only when montoDesde was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property montoDesdeSpecified() As Boolean
            Get
                Return Me.montoDesdeFieldSpecified
            End Get
            Set
                Me.montoDesdeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray makes arrayObservacion a wrapper element, and XmlArrayItem names each child
        ''' codigoDescripcion. IsNullable False on the items means a Nothing entry in the array is
        ''' skipped when writing rather than sent as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservacion() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionField
            End Get
            Set
                Me.arrayObservacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shares the codigoDescripcion item name with arrayObservacion. Only the enclosing
        ''' arrayErrores element decides which list an entry lands in.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
        ''' Items are named codigoDescripcionString and typed CodigoDescripcionStringType. A wrapper
        ''' holding codigoDescripcion items instead would be read as an array without those entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
    ''' Numeric code and text pair used across the replies for observations, errors, catalog entries
    ''' and the ConsultarCtaCteReturnType evento. The code is a Short, so a code outside -32768 to
    ''' 32767, or a non-numeric code in the XML, makes the read of the whole reply fail with an
    ''' exception.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class CodigoDescripcionType
        Inherits Object
        
        ''' <summary>
        ''' Parsed as xs:short. It has no Specified flag, so it is always written, as 0 when never
        ''' set.
        ''' </summary>
        Private codigoField As Short
        
        Private descripcionField As String
        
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
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Variant of CodigoDescripcionType whose code is kept as a String, used only by the
    ''' arrayErroresFormato lists. Any code text survives unparsed, so these entries cannot fail on
    ''' range the way a Short code can.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class CodigoDescripcionStringType
        Inherits Object
        
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' As a String this code is omitted from written XML when Nothing. Comparing codes needs
        ''' string equality, not numeric comparison: "07" and "7" are different values here.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply for a state history query. idCtaCte echoes which item was asked about,
    ''' arrayHistorialEstados lists its states, and the two error arrays report problems. None of
    ''' the four members is required by this class, so any of them may be Nothing when its element
    ''' is absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class consultarHistorialEstadosCtaCteReturnType
        Inherits Object
        
        ''' <summary>
        ''' Holds an IdCtaCteType whose Item is either a Long or an IdComprobanteType, so inspect
        ''' its runtime type before casting.
        ''' </summary>
        Private idCtaCteField As IdCtaCteType
        
        ''' <summary>
        ''' States are kept in the order they appear in the XML; no sorting by fechaHoraEstado
        ''' happens here.
        ''' </summary>
        Private arrayHistorialEstadosField() As EstadoCtaCteType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idCtaCte() As IdCtaCteType
            Get
                Return Me.idCtaCteField
            End Get
            Set
                Me.idCtaCteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each history entry is an estadoHistorico element inside the arrayHistorialEstados
        ''' wrapper, and each becomes an EstadoCtaCteType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("estadoHistorico", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayHistorialEstados() As EstadoCtaCteType()
            Get
                Return Me.arrayHistorialEstadosField
            End Get
            Set
                Me.arrayHistorialEstadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
    ''' Choice holder that identifies its target either by a codCtaCte number or by an idFactura
    ''' composite id. There is a single Item slot, so at most one of the two alternatives is
    ''' present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class IdCtaCteType
        Inherits Object
        
        ''' <summary>
        ''' Typed Object so one slot can hold either alternative. Reading it needs a TypeOf check,
        ''' or a cast matching what was stored.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The two XmlElement attributes map by runtime type: a Long is written as codCtaCte and an
        ''' IdComprobanteType as idFactura, and reading picks the type from the element name. Any
        ''' other type has no mapping and makes serialization throw: assigning 5 (an Integer)
        ''' instead of 5L fails when the object is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("codCtaCte", GetType(Long), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("idFactura", GetType(IdComprobanteType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Composite key made of CUITEmisor, codTipoCmp, ptoVta and nroCmp. All four are value types
    ''' without Specified flags, so each is always written, and a part never set goes out as 0
    ''' rather than being omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class IdComprobanteType
        Inherits Object
        
        Private cUITEmisorField As Long
        
        ''' <summary>
        ''' A Short, so a codTipoCmp above 32767 in the XML fails the read, while the Long parts
        ''' beside it accept far larger numbers.
        ''' </summary>
        Private codTipoCmpField As Short
        
        Private ptoVtaField As Integer
        
        Private nroCmpField As Long
        
        ''' <summary>
        ''' The element name is CUITEmisor in upper case, taken from the property. ComprobanteType
        ''' writes cuitEmisor instead, and XML names are case sensitive, so the two are distinct
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CUITEmisor() As Long
            Get
                Return Me.cUITEmisorField
            End Get
            Set
                Me.cUITEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoCmp() As Short
            Get
                Return Me.codTipoCmpField
            End Get
            Set
                Me.codTipoCmpField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element is ptoVta with a capital V here, while ComprobanteType writes ptovta. Keep
        ''' each spelling when editing: a mismatched name is ignored on read and leaves the value at
        ''' 0, with no error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long, so numbers up to 9223372036854775807 parse. A fractional value or non-digits in
        ''' the XML abort the read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCmp() As Long
            Get
                Return Me.nroCmpField
            End Get
            Set
                Me.nroCmpField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the history returned by consultarHistorialEstadosCtaCteReturnType: an estado
    ''' value paired with fechaHoraEstado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class EstadoCtaCteType
        Inherits Object
        
        Private estadoField As EstadoCtaCteSimpleType
        
        ''' <summary>
        ''' No DataType is given, so this member is read and written as xs:dateTime with its time of
        ''' day, unlike the DataType date members elsewhere, which keep only the day. It has no
        ''' Specified flag, so an unset value goes out as the minimum Date value.
        ''' </summary>
        Private fechaHoraEstadoField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As EstadoCtaCteSimpleType
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHoraEstado() As Date
            Get
                Return Me.fechaHoraEstadoField
            End Get
            Set
                Me.fechaHoraEstadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the history reply above, but keyed by an IdComprobanteType and listing
    ''' EstadoCmpType entries. The two history reply types are not interchangeable, even though both
    ''' use estadoHistorico items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarHistorialEstadosComprobanteReturnType
        Inherits Object
        
        ''' <summary>
        ''' Echo of the queried document id; Nothing when the reply has no idComprobante element.
        ''' </summary>
        Private idComprobanteField As IdComprobanteType
        
        Private arrayHistorialEstadosField() As EstadoCmpType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idComprobante() As IdComprobanteType
            Get
                Return Me.idComprobanteField
            End Get
            Set
                Me.idComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Here estadoHistorico items become EstadoCmpType, whereas the other history reply maps
        ''' the same item name to EstadoCtaCteType. The property type alone decides which type is
        ''' created.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("estadoHistorico", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayHistorialEstados() As EstadoCmpType()
            Get
                Return Me.arrayHistorialEstadosField
            End Get
            Set
                Me.arrayHistorialEstadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
    ''' State entry for a document, used both in the history lists and as ComprobanteType.estado.
    ''' fechaHoraEstado is an xs:dateTime, so the time of day is kept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class EstadoCmpType
        Inherits Object
        
        Private estadoField As EstadoCmpSimpleType
        
        Private fechaHoraEstadoField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As EstadoCmpSimpleType
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHoraEstado() As Date
            Get
                Return Me.fechaHoraEstadoField
            End Get
            Set
                Me.fechaHoraEstadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply holding a list of IdComprobanteType ids plus the error and format-error arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ObtenerRemitosReturnType
        Inherits Object
        
        ''' <summary>
        ''' Ids are kept in the order of the XML. The array is Nothing when the arrayIdsRemitos
        ''' wrapper is absent.
        ''' </summary>
        Private arrayIdsRemitosField() As IdComprobanteType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Items are named idsComprobantes rather than after the property. The wrapper is
        ''' arrayIdsRemitos, and each child inside it is idsComprobantes.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("idsComprobantes", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayIdsRemitos() As IdComprobanteType()
            Get
                Return Me.arrayIdsRemitosField
            End Get
            Set
                Me.arrayIdsRemitosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
    ''' Catalog reply: a list of code and description pairs plus format errors only. Unlike most
    ''' replies it has no arrayErrores member, so an arrayErrores element in the reply is ignored on
    ''' read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarCodigoDescripcionReturnType
        Inherits Object
        
        Private arrayCodigoDescripcionField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Entries use the same codigoDescripcion item and type as the error lists elsewhere, so
        ''' catalog codes are held to the Short range too.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigoDescripcion() As CodigoDescripcionType()
            Get
                Return Me.arrayCodigoDescripcionField
            End Get
            Set
                Me.arrayCodigoDescripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
    ''' One entry of ConsultarTiposRetencionesReturnType: codigoJurisdiccion,
    ''' descripcionJurisdiccion and porcentajeRetencion. The two numeric members lack Specified
    ''' flags, so they are always written, as 0 when unset, while a Nothing description is left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class TipoRetencionType
        Inherits Object
        
        Private codigoJurisdiccionField As Short
        
        Private descripcionJurisdiccionField As String
        
        ''' <summary>
        ''' Stored exactly as the XML decimal parses. Nothing here scales it, so 21 stays 21 and
        ''' 0.21 stays 0.21.
        ''' </summary>
        Private porcentajeRetencionField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoJurisdiccion() As Short
            Get
                Return Me.codigoJurisdiccionField
            End Get
            Set
                Me.codigoJurisdiccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionJurisdiccion() As String
            Get
                Return Me.descripcionJurisdiccionField
            End Get
            Set
                Me.descripcionJurisdiccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeRetencion() As Decimal
            Get
                Return Me.porcentajeRetencionField
            End Get
            Set
                Me.porcentajeRetencionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply listing TipoRetencionType entries plus format errors. Like
    ''' ConsultarCodigoDescripcionReturnType, it has no arrayErrores member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarTiposRetencionesReturnType
        Inherits Object
        
        Private arrayTiposRetencionesField() As TipoRetencionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Each child is a tipoRetencion element within the arrayTiposRetenciones wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("tipoRetencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposRetenciones() As TipoRetencionType()
            Get
                Return Me.arrayTiposRetencionesField
            End Get
            Set
                Me.arrayTiposRetencionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
    ''' Counterpart of ConsultarMontoObligadoRecepcionReturnType whose answer is respuesta with a
    ''' desde date, instead of obligado with an amount. Both scalars use Specified flags, so check
    ''' the flags before trusting the values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class consultarObligadoRecepcionReturnType
        Inherits Object
        
        Private respuestaField As SiNoSimpleType
        
        Private respuestaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Read from an xs:date, so after a read its time of day is midnight.
        ''' </summary>
        Private desdeField As Date
        
        ''' <summary>
        ''' True only when desde was present in the reply. A missing desde leaves the minimum Date
        ''' value in desdeField.
        ''' </summary>
        Private desdeFieldSpecified As Boolean
        
        Private arrayObservacionField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property respuesta() As SiNoSimpleType
            Get
                Return Me.respuestaField
            End Get
            Set
                Me.respuestaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property respuestaSpecified() As Boolean
            Get
                Return Me.respuestaFieldSpecified
            End Get
            Set
                Me.respuestaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date formats the value as year, month and day only, so a Date carrying a time
        ''' of day loses that time when written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property desde() As Date
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property desdeSpecified() As Boolean
            Get
                Return Me.desdeFieldSpecified
            End Get
            Set
                Me.desdeFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservacion() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionField
            End Get
            Set
                Me.arrayObservacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
    ''' Reply listing CuentaEnAgenteType entries along with observation, error and format-error
    ''' arrays. The four arrays are independent members, so this class lets several of them be
    ''' filled at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarCuentasEnAgtDptoCltvReturnType
        Inherits Object
        
        Private arrayCuentasEnAgenteField() As CuentaEnAgenteType
        
        Private arrayObservacionField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Each entry is a cuentaEnAgente element inside the arrayCuentasEnAgente wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("cuentaEnAgente", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCuentasEnAgente() As CuentaEnAgenteType()
            Get
                Return Me.arrayCuentasEnAgenteField
            End Get
            Set
                Me.arrayCuentasEnAgenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservacion() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionField
            End Get
            Set
                Me.arrayObservacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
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
    ''' One account entry: cuitAgente as a number, razonSocialAgente, idCuenta and denominacion as
    ''' text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class CuentaEnAgenteType
        Inherits Object
        
        ''' <summary>
        ''' A Long with no Specified flag, so it is always written and reads as 0 when the element
        ''' is missing.
        ''' </summary>
        Private cuitAgenteField As Long
        
        Private razonSocialAgenteField As String
        
        ''' <summary>
        ''' Held as text rather than a number, so leading zeros and non-digit characters arrive
        ''' unchanged: an id of 0012 stays "0012" instead of becoming 12.
        ''' </summary>
        Private idCuentaField As String
        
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
    ''' Pairs an IdComprobanteType with an InfoAgtDptoCltvType. Each is a reference and is omitted
    ''' from written XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class FacturaInformadaAgtDptoCltvType
        Inherits Object
        
        Private idFacturaField As IdComprobanteType
        
        Private infoAgtDptoCltvField As InfoAgtDptoCltvType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idFactura() As IdComprobanteType
            Get
                Return Me.idFacturaField
            End Get
            Set
                Me.idFacturaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property infoAgtDptoCltv() As InfoAgtDptoCltvType
            Get
                Return Me.infoAgtDptoCltvField
            End Get
            Set
                Me.infoAgtDptoCltvField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Full document record: the identity members cuitEmisor, codTipoCmp, ptovta and nroCmp, then
    ''' razon social, authorization, dates, amounts, currency, a linked id, reference, subtotal,
    ''' tribute and item lists, free text, state, acceptance and transfer data. It omits Inherits
    ''' Object, which changes nothing, since every class derives from Object. Optional members pair
    ''' with Specified flags, and value-type members without a flag are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ComprobanteType

        ''' <summary>
        ''' Written as cuitEmisor in lower case, unlike CUITEmisor in IdComprobanteType. Only the
        ''' property name shapes the XML; the field casing does not.
        ''' </summary>
        Private cuitEmisorField As Long

        Private razonSocialEmiField As String

        Private codTipoCmpField As Short

        Private ptovtaField As Integer

        Private nroCmpField As Long

        Private cuitReceptorField As Long

        Private razonSocialRecepField As String

        Private tipoCodAutoField As TipoCodAutorizacionType

        ''' <summary>
        ''' A Long with no Specified flag, so a record without a code still writes codAutorizacion
        ''' as 0.
        ''' </summary>
        Private codAutorizacionField As Long

        ''' <summary>
        ''' fechaEmision has no Specified flag, so unlike the three dates after it, it is always
        ''' written, as the minimum Date value if never set.
        ''' </summary>
        Private fechaEmisionField As Date

        ''' <summary>
        ''' fechaPuestaDispo, fechaVenPago and fechaVenAcep each pair with a Specified flag, and
        ''' their values count only when that flag is True.
        ''' </summary>
        Private fechaPuestaDispoField As Date

        Private fechaPuestaDispoFieldSpecified As Boolean

        Private fechaVenPagoField As Date

        Private fechaVenPagoFieldSpecified As Boolean

        Private fechaVenAcepField As Date

        Private fechaVenAcepFieldSpecified As Boolean

        ''' <summary>
        ''' Decimal total held as parsed. Nothing here checks it against arraySubtotalesIVA,
        ''' arrayOtrosTributos or arrayItems, so a mismatch passes through untouched.
        ''' </summary>
        Private importeTotalField As Decimal

        Private codMonedaField As String

        ''' <summary>
        ''' Paired with codMoneda, but this class converts nothing with it: importeTotal 100 with
        ''' cotizacionMoneda 2 still reads 100.
        ''' </summary>
        Private cotizacionMonedaField As Decimal

        Private cBUEmisorField As String

        Private aliasEmisorField As String

        ''' <summary>
        ''' esAnulacion and esPostAceptacion are optional SiNoSimpleType values; read each only
        ''' after checking its Specified flag.
        ''' </summary>
        Private esAnulacionField As SiNoSimpleType

        Private esAnulacionFieldSpecified As Boolean

        Private esPostAceptacionField As SiNoSimpleType

        Private esPostAceptacionFieldSpecified As Boolean

        ''' <summary>
        ''' Id of a linked document. Nothing leaves the idComprobanteAsociado element out of written
        ''' XML.
        ''' </summary>
        Private idComprobanteAsociadoField As IdComprobanteType

        ''' <summary>
        ''' List of texto strings. A Nothing entry is skipped when written, because IsNullable is
        ''' False.
        ''' </summary>
        Private referenciasComercialesField() As String

        Private arraySubtotalesIVAField() As SubtotalIVAType

        Private arrayOtrosTributosField() As OtroTributoType

        Private arrayItemsField() As ItemType

        Private datosGeneralesField As String

        Private datosComercialesField As String

        Private leyendaComercialField As String

        ''' <summary>
        ''' codCtaCte is always written, as 0 when unset, because a Long cannot be Nothing and this
        ''' member has no Specified flag.
        ''' </summary>
        Private codCtaCteField As Long

        ''' <summary>
        ''' A single current state, not a history list, of the same EstadoCmpType used by the
        ''' history entries.
        ''' </summary>
        Private estadoField As EstadoCmpType

        ''' <summary>
        ''' tipoAcep and fechaHoraAcep are optional and flagged. With the flag False they are
        ''' neither written nor meaningful after a read.
        ''' </summary>
        Private tipoAcepField As TipoAceptacionSimpleType

        Private tipoAcepFieldSpecified As Boolean

        Private fechaHoraAcepField As Date

        Private fechaHoraAcepFieldSpecified As Boolean

        Private arrayMotivosRechazoField() As MotivoRechazoType

        Private opcionTransferenciaField As OpcionTransferenciaSimpleType

        Private opcionTransferenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Holds an InfoTransferenciaType whose Item is one of two alternatives.
        ''' </summary>
        Private infoTransferenciaField As InfoTransferenciaType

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
        Public Property codTipoCmp() As Short
            Get
                Return Me.codTipoCmpField
            End Get
            Set
                Me.codTipoCmpField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as ptovta with a lower-case v, unlike ptoVta in IdComprobanteType. XML matching
        ''' is case sensitive, so keep the spelling.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptovta() As Integer
            Get
                Return Me.ptovtaField
            End Get
            Set
                Me.ptovtaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCmp() As Long
            Get
                Return Me.nroCmpField
            End Get
            Set
                Me.nroCmpField = value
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
        Public Property tipoCodAuto() As TipoCodAutorizacionType
            Get
                Return Me.tipoCodAutoField
            End Get
            Set
                Me.tipoCodAutoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codAutorizacion() As Long
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType date writes the day only, so any time of day set on fechaEmision is lost.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaPuestaDispo() As Date
            Get
                Return Me.fechaPuestaDispoField
            End Get
            Set
                Me.fechaPuestaDispoField = value
            End Set
        End Property

        ''' <summary>
        ''' Set this to True together with fechaPuestaDispo when building an object to write;
        ''' otherwise the date is silently left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaPuestaDispoSpecified() As Boolean
            Get
                Return Me.fechaPuestaDispoFieldSpecified
            End Get
            Set
                Me.fechaPuestaDispoFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVenPago() As Date
            Get
                Return Me.fechaVenPagoField
            End Get
            Set
                Me.fechaVenPagoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVenPagoSpecified() As Boolean
            Get
                Return Me.fechaVenPagoFieldSpecified
            End Get
            Set
                Me.fechaVenPagoFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVenAcep() As Date
            Get
                Return Me.fechaVenAcepField
            End Get
            Set
                Me.fechaVenAcepField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVenAcepSpecified() As Boolean
            Get
                Return Me.fechaVenAcepFieldSpecified
            End Get
            Set
                Me.fechaVenAcepFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Decimals keep the scale they were parsed with, so 10.50 read from XML is written back as
        ''' 10.50, not 10.5.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotal() As Decimal
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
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
        Public Property cotizacionMoneda() As Decimal
            Get
                Return Me.cotizacionMonedaField
            End Get
            Set
                Me.cotizacionMonedaField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name is CBUEmisor with upper-case letters, taken from the property; the
        ''' lower-case field name has no effect on the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CBUEmisor() As String
            Get
                Return Me.cBUEmisorField
            End Get
            Set
                Me.cBUEmisorField = value
            End Set
        End Property

        ''' <summary>
        ''' AliasEmisor likewise begins with a capital A in the XML, unlike its field.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property AliasEmisor() As String
            Get
                Return Me.aliasEmisorField
            End Get
            Set
                Me.aliasEmisorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esAnulacion() As SiNoSimpleType
            Get
                Return Me.esAnulacionField
            End Get
            Set
                Me.esAnulacionField = value
            End Set
        End Property

        ''' <summary>
        ''' As with the other Specified flags, XmlIgnore hides this one from the XML, and the
        ''' serializer reads and writes it by the naming convention.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esAnulacionSpecified() As Boolean
            Get
                Return Me.esAnulacionFieldSpecified
            End Get
            Set
                Me.esAnulacionFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esPostAceptacion() As SiNoSimpleType
            Get
                Return Me.esPostAceptacionField
            End Get
            Set
                Me.esPostAceptacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esPostAceptacionSpecified() As Boolean
            Get
                Return Me.esPostAceptacionFieldSpecified
            End Get
            Set
                Me.esPostAceptacionFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idComprobanteAsociado() As IdComprobanteType
            Get
                Return Me.idComprobanteAsociadoField
            End Get
            Set
                Me.idComprobanteAsociadoField = value
            End Set
        End Property

        ''' <summary>
        ''' The referenciasComerciales wrapper holds texto elements, each read as a plain string.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("texto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property referenciasComerciales() As String()
            Get
                Return Me.referenciasComercialesField
            End Get
            Set
                Me.referenciasComercialesField = value
            End Set
        End Property

        ''' <summary>
        ''' subtotalIVA items become SubtotalIVAType entries, kept in the order received.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("subtotalIVA", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arraySubtotalesIVA() As SubtotalIVAType()
            Get
                Return Me.arraySubtotalesIVAField
            End Get
            Set
                Me.arraySubtotalesIVAField = value
            End Set
        End Property

        ''' <summary>
        ''' otroTributo items become OtroTributoType entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("otroTributo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayOtrosTributos() As OtroTributoType()
            Get
                Return Me.arrayOtrosTributosField
            End Get
            Set
                Me.arrayOtrosTributosField = value
            End Set
        End Property

        ''' <summary>
        ''' Items are named item in lower case, and each becomes an ItemType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("item", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayItems() As ItemType()
            Get
                Return Me.arrayItemsField
            End Get
            Set
                Me.arrayItemsField = value
            End Set
        End Property

        ''' <summary>
        ''' datosGenerales, datosComerciales and leyendaComercial are free strings, omitted from
        ''' written XML when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosGenerales() As String
            Get
                Return Me.datosGeneralesField
            End Get
            Set
                Me.datosGeneralesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosComerciales() As String
            Get
                Return Me.datosComercialesField
            End Get
            Set
                Me.datosComercialesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property leyendaComercial() As String
            Get
                Return Me.leyendaComercialField
            End Get
            Set
                Me.leyendaComercialField = value
            End Set
        End Property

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
        ''' Nothing when the reply has no estado element; otherwise its own estado and
        ''' fechaHoraEstado come from the nested element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As EstadoCmpType
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoAcep() As TipoAceptacionSimpleType
            Get
                Return Me.tipoAcepField
            End Get
            Set
                Me.tipoAcepField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoAcepSpecified() As Boolean
            Get
                Return Me.tipoAcepFieldSpecified
            End Get
            Set
                Me.tipoAcepFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' No DataType, so fechaHoraAcep is an xs:dateTime and keeps its time of day, unlike the
        ''' date-only members above.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHoraAcep() As Date
            Get
                Return Me.fechaHoraAcepField
            End Get
            Set
                Me.fechaHoraAcepField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be True for fechaHoraAcep to be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaHoraAcepSpecified() As Boolean
            Get
                Return Me.fechaHoraAcepFieldSpecified
            End Get
            Set
                Me.fechaHoraAcepFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' motivoRechazo items become MotivoRechazoType entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("motivoRechazo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMotivosRechazo() As MotivoRechazoType()
            Get
                Return Me.arrayMotivosRechazoField
            End Get
            Set
                Me.arrayMotivosRechazoField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while opcionTransferenciaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property opcionTransferencia() As OpcionTransferenciaSimpleType
            Get
                Return Me.opcionTransferenciaField
            End Get
            Set
                Me.opcionTransferenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property opcionTransferenciaSpecified() As Boolean
            Get
                Return Me.opcionTransferenciaFieldSpecified
            End Get
            Set
                Me.opcionTransferenciaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing omits infoTransferencia. When it is set, its Item decides whether
        ''' infoAgtDptoCltv or infoSCA is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property infoTransferencia() As InfoTransferenciaType
            Get
                Return Me.infoTransferenciaField
            End Get
            Set
                Me.infoTransferenciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of arraySubtotalesIVA: a Short codigo, a baseImponible and an importe. Nothing
    ''' here derives importe from baseImponible; baseImponible 100 and importe 21 are stored as
    ''' given, with no check that they agree.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class SubtotalIVAType

        Private codigoField As Short

        Private baseImponibleField As Decimal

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
        Public Property baseImponible() As Decimal
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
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
    ''' One entry of arrayOtrosTributos: codigo, detalle text, baseImponible and importe. As in
    ''' SubtotalIVAType, the amounts are stored without cross-checking.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class OtroTributoType

        Private codigoField As Short

        Private detalleField As String

        Private baseImponibleField As Decimal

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

        ''' <summary>
        ''' detalle is omitted from written XML when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalle() As String
            Get
                Return Me.detalleField
            End Get
            Set
                Me.detalleField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseImponible() As Decimal
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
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
    ''' One entry of arrayMotivosRechazo: a Short codMotivo with its descMotivo and justificacion
    ''' texts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class MotivoRechazoType

        Private codMotivoField As Short

        Private descMotivoField As String

        Private justificacionField As String

        ''' <summary>
        ''' Always written, as 0 when unset. A codMotivo beyond the Short range in the XML fails the
        ''' read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codMotivo() As Short
            Get
                Return Me.codMotivoField
            End Get
            Set
                Me.codMotivoField = value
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
        Public Property justificacion() As String
            Get
                Return Me.justificacionField
            End Get
            Set
                Me.justificacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Choice holder used by ComprobanteType.infoTransferencia. Its single Item holds either an
    ''' InfoAgtDptoCltvType or an InfoSCAType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class InfoTransferenciaType

        ''' <summary>
        ''' Typed Object so one slot holds either alternative; test with TypeOf before casting.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The element name follows the runtime type: an InfoAgtDptoCltvType writes infoAgtDptoCltv
        ''' and an InfoSCAType writes infoSCA. Reading chooses the type from the element name, and
        ''' any other type throws when serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("infoAgtDptoCltv", GetType(InfoAgtDptoCltvType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("infoSCA", GetType(InfoSCAType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' fechaAceptacionFactura and informaCBUReceptor are always written, CBUReceptor is omitted
    ''' when Nothing, and CBUValidada and fechaLecturaSCA are optional with Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class InfoSCAType

        ''' <summary>
        ''' DataType date keeps only the day part of this value.
        ''' </summary>
        Private fechaAceptacionFacturaField As Date

        ''' <summary>
        ''' No Specified flag, so it is always written, at its default value when never set.
        ''' </summary>
        Private informaCBUReceptorField As SiNoSimpleType

        Private cBUReceptorField As String

        Private cBUValidadaField As SiNoSimpleType

        Private cBUValidadaFieldSpecified As Boolean

        ''' <summary>
        ''' Unlike fechaAceptacionFactura, this member has no DataType, so it is an xs:dateTime and
        ''' keeps the time of day.
        ''' </summary>
        Private fechaLecturaSCAField As Date

        Private fechaLecturaSCAFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaAceptacionFactura() As Date
            Get
                Return Me.fechaAceptacionFacturaField
            End Get
            Set
                Me.fechaAceptacionFacturaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property informaCBUReceptor() As SiNoSimpleType
            Get
                Return Me.informaCBUReceptorField
            End Get
            Set
                Me.informaCBUReceptorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CBUReceptor() As String
            Get
                Return Me.cBUReceptorField
            End Get
            Set
                Me.cBUReceptorField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when CBUValidadaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CBUValidada() As SiNoSimpleType
            Get
                Return Me.cBUValidadaField
            End Get
            Set
                Me.cBUValidadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CBUValidadaSpecified() As Boolean
            Get
                Return Me.cBUValidadaFieldSpecified
            End Get
            Set
                Me.cBUValidadaFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaLecturaSCA() As Date
            Get
                Return Me.fechaLecturaSCAField
            End Get
            Set
                Me.fechaLecturaSCAField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaLecturaSCASpecified() As Boolean
            Get
                Return Me.fechaLecturaSCAFieldSpecified
            End Get
            Set
                Me.fechaLecturaSCAFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply for a single ctaCte query: the ctaCte, an evento, and observation, error and
    ''' format-error lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarCtaCteReturnType

        ''' <summary>
        ''' Holds the CuentaCorrienteType payload; Nothing when the reply has no ctaCte element.
        ''' </summary>
        Private ctaCteField As CuentaCorrienteType

        ''' <summary>
        ''' evento is one CodigoDescripcionType, not a list, so its codigo is a Short, like the
        ''' error codes.
        ''' </summary>
        Private eventoField As CodigoDescripcionType

        Private arrayObservacionesField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctaCte() As CuentaCorrienteType
            Get
                Return Me.ctaCteField
            End Get
            Set
                Me.ctaCteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property

        ''' <summary>
        ''' The wrapper here is arrayObservaciones, plural, while the other replies use
        ''' arrayObservacion. The XML name comes from the property, so the two spellings are not
        ''' interchangeable.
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
        ''' The same format-error list as in the other replies, with codigoDescripcionString items.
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
    
End Namespace
