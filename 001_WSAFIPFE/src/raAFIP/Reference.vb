' Holds the data classes for replies and records exchanged with a SOAP service; XmlSerializer maps
' each class to XML through attributes, since no class contains logic of its own. Each class keeps
' private backing fields behind public properties, and each property's XmlElement or XmlArray
' attribute fixes the element name and shape on the wire. Every Consultar…ReturnType class and
' ConvalidarEmisorReturnType carries two error lists beside its payload: arrayErrores with numeric
' codes and arrayErroresFormato with string codes. Callers should inspect both lists before
' trusting the payload. The serializer creates and fills instances when reading a reply and reads
' the properties back when writing.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace raAFIP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class DummyResponseType
        
        ''' <summary>
        ''' Holds the nested reply object, or Nothing when the dummyReturn element is absent from
        ''' the XML, so callers must test it before reading any server field.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        ''' <summary>
        ''' Unqualified form means the child element is written and matched without the type's
        ''' namespace prefix. Because no ElementName is given, the property name itself becomes the
        ''' element name, so renaming the property breaks the mapping.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class DummyReturnType
        
        ''' <summary>
        ''' Each of the three server fields is a free-text String taken from the reply as sent. None
        ''' is parsed or checked here, and each stays Nothing if its element is missing.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        ''' <summary>
        ''' The element name comes from the property name. The serializer writes these three
        ''' elements in declaration order, so reordering the properties changes the XML that is
        ''' produced.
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
        
        ''' <summary>
        ''' Reading this property never calls the service; it only returns what the last
        ''' deserialization stored.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarCodigoDescripcionReturnType2
        
        ''' <summary>
        ''' Payload list whose items carry String codes, unlike the Long-coded payload of
        ''' ConsultarCodigoDescripcionReturnType. Code that consumes both classes must therefore not
        ''' assume numeric codes here.
        ''' </summary>
        Private arrayCodigoDescripcionField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' String-coded error entries, which the serializer fills from codigoDescripcionString
        ''' items inside the arrayErroresFormato wrapper.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Numeric-coded error entries. A reply can fill this list, the format-error list, or both,
        ''' so each must be checked separately.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' XmlArray makes the property a wrapper element, and XmlArrayItem names each child.
        ''' IsNullable false means a Nothing entry is left out instead of being written as a nil
        ''' element. When the wrapper is absent, the property stays Nothing, so iterate only after a
        ''' null test.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigoDescripcion() As CodigoDescripcionStringType()
            Get
                Return Me.arrayCodigoDescripcionField
            End Get
            Set
                Me.arrayCodigoDescripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same item name as the payload list but a different wrapper name. The wrapper
        ''' element is therefore what keeps the two lists apart during deserialization.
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
        
        ''' <summary>
        ''' The item name here is codigoDescripcion, not codigoDescripcionString, matching the
        ''' Long-coded CodigoDescripcionType; swapping the item names would leave items unmatched.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class CodigoDescripcionStringType
        
        ''' <summary>
        ''' Keeps the code as text, so leading zeros or non-digit codes survive a round trip, unlike
        ''' the Long codigo of CodigoDescripcionType.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Shared as the item type of every string-coded list in this namespace, so changing its
        ''' element names affects all of those lists at once.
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
        ''' Free text returned by the service. It is Nothing when absent and is not trimmed or
        ''' checked.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class CodigoDescripcionType
        
        ''' <summary>
        ''' A Long is a value type, so a missing codigo element reads as 0; that value cannot be
        ''' told apart from a real code of 0.
        ''' </summary>
        Private codigoField As Long
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Numeric element parsed as xs:long. Text that is not a whole number makes deserialization
        ''' of the whole reply throw instead of yielding a partial object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Long
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired description text. The serializer does not check that it matches the code.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class HistorialRemitoType
        
        ''' <summary>
        ''' Date is a value type, so an absent fecha element leaves the default Date value rather
        ''' than Nothing.
        ''' </summary>
        Private fechaField As Date
        
        Private estadoField As String
        
        ''' <summary>
        ''' Typed as SiNoSimpleType, so only values that type accepts can be read or written here.
        ''' </summary>
        Private activoField As SiNoSimpleType
        
        ''' <summary>
        ''' DataType date maps the value to xs:date, so only the calendar day is written. A value
        ''' with a 14:30 time part is serialized as the day alone and reads back with a midnight
        ''' time, so time-of-day must never be stored here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Estado is a free String here and is not tied to the codes listed by
        ''' ConsultarTiposEstadoReturnType; any matching between them is left to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Element name activo comes from the property name, and its text must be a value that
        ''' SiNoSimpleType maps, or reading fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property activo() As SiNoSimpleType
            Get
                Return Me.activoField
            End Get
            Set
                Me.activoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarEstadosRemitoReturnType
        
        ''' <summary>
        ''' Each entry is one HistorialRemitoType. The serializer keeps the order in which the items
        ''' appear in the XML and does not sort them by fecha.
        ''' </summary>
        Private arrayEstadosRemitoField() As HistorialRemitoType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' The item element name historialAcciones differs from the property name, so the attribute
        ''' alone ties the XML items to this list.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("historialAcciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayEstadosRemito() As HistorialRemitoType()
            Get
                Return Me.arrayEstadosRemitoField
            End Get
            Set
                Me.arrayEstadosRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors use string codes and the codigoDescripcionString item name, the same way
        ''' as in the other reply classes.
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
        
        ''' <summary>
        ''' Business errors use Long codes. An empty or missing list here does not by itself mean
        ''' the payload list is filled.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class RemitoItemReturnType
        
        ''' <summary>
        ''' Long value type, so an absent element reads as 0.
        ''' </summary>
        Private codigoRemitoField As Long
        
        ''' <summary>
        ''' Status comes back as text, not as one of the enum-like types used elsewhere, so
        ''' comparisons depend on the exact string the service sends.
        ''' </summary>
        Private estadoRemitoField As String
        
        ''' <summary>
        ''' Integer, not Long, so a value beyond the Int32 range makes reading fail.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        ''' <summary>
        ''' The matching cuitReceptorFieldSpecified flag records whether the element was present,
        ''' since a Long cannot be Nothing.
        ''' </summary>
        Private cuitReceptorField As Long
        
        ''' <summary>
        ''' XmlSerializer pairs this flag with cuitReceptor by the Specified suffix of the public
        ''' property. On reading, it becomes True only when the element exists; on writing, the
        ''' element is omitted while it is False.
        ''' </summary>
        Private cuitReceptorFieldSpecified As Boolean
        
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        Private idTipoComprobanteField As Long
        
        ''' <summary>
        ''' Like the other Long properties in this class, it has no Specified partner, so it is
        ''' always written and reads as 0 when missing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoRemito() As Long
            Get
                Return Me.codigoRemitoField
            End Get
            Set
                Me.codigoRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoRemito() As String
            Get
                Return Me.estadoRemitoField
            End Get
            Set
                Me.estadoRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional element. A value set here is not serialized unless cuitReceptorSpecified is
        ''' also True; for example, setting 20 with the flag left False writes no cuitReceptor
        ''' element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, but the serializer still reads and sets
        ''' it through the naming convention. Renaming this property or cuitReceptor breaks that
        ''' link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitReceptorSpecified() As Boolean
            Get
                Return Me.cuitReceptorFieldSpecified
            End Get
            Set
                Me.cuitReceptorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional in the same way as cuitReceptor. When cuitTitularMercaderiaSpecified is False,
        ''' this holds 0 and should not be treated as a real value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularMercaderia() As Long
            Get
                Return Me.cuitTitularMercaderiaField
            End Get
            Set
                Me.cuitTitularMercaderiaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for cuitTitularMercaderia, hidden from the XML by XmlIgnore. It must be
        ''' set to True alongside any value meant to be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularMercaderiaSpecified() As Boolean
            Get
                Return Me.cuitTitularMercaderiaFieldSpecified
            End Get
            Set
                Me.cuitTitularMercaderiaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required Long with no presence flag, so it is written even when 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idTipoComprobante() As Long
            Get
                Return Me.idTipoComprobanteField
            End Get
            Set
                Me.idTipoComprobanteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarRemitosReturnType
        
        ''' <summary>
        ''' Overall outcome of the query, kept separate from the error lists. A caller should read
        ''' both rather than infer one from the other.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' In this class the Long-coded errors are declared before the format errors. The
        ''' serializer writes in that order, which differs from
        ''' ConsultarCodigoDescripcionReturnType.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' One page of results, not the full set; numeroPagina and maxPaginas describe where this
        ''' page sits.
        ''' </summary>
        Private arrayRemitosField() As RemitoItemReturnType
        
        ''' <summary>
        ''' Short holds page numbers only up to 32767, and a larger value in the XML makes reading
        ''' fail.
        ''' </summary>
        Private numeroPaginaField As Short
        
        ''' <summary>
        ''' Page count reported by the service, also limited to the Short range. When numeroPagina
        ''' equals maxPaginas, for example both 3, the last page has been received.
        ''' </summary>
        Private maxPaginasField As Short
        
        ''' <summary>
        ''' Record total kept as a Long, so it can exceed what the Short page fields could hold.
        ''' </summary>
        Private maxRegistrosField As Long
        
        ''' <summary>
        ''' Element name resultado comes from the property, and its text must be a value
        ''' ResultadoSimpleType accepts.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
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
        
        ''' <summary>
        ''' Items are named remito in the XML and each is read into a RemitoItemReturnType,
        ''' including that type's optional CUIT flags.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("remito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayRemitos() As RemitoItemReturnType()
            Get
                Return Me.arrayRemitosField
            End Get
            Set
                Me.arrayRemitosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Value type, so a missing element reads as 0 rather than Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroPagina() As Short
            Get
                Return Me.numeroPaginaField
            End Get
            Set
                Me.numeroPaginaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property maxPaginas() As Short
            Get
                Return Me.maxPaginasField
            End Get
            Set
                Me.maxPaginasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property maxRegistros() As Long
            Get
                Return Me.maxRegistrosField
            End Get
            Set
                Me.maxRegistrosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConvalidarEmisorReturnType
        
        ''' <summary>
        ''' Outcome of the issuer check. As in ConsultarRemitosReturnType, it sits alongside error
        ''' lists that may still carry entries.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Written first, before both error lists, because the serializer follows declaration
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long-coded errors; a Nothing list means the wrapper element was absent.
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
        ''' String-coded format errors, following the same wrapper and item rules as in the other
        ''' reply classes.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConvalidaRechazoReceptorType
        
        ''' <summary>
        ''' Identifies the remito being confirmed or rejected. As a Long, it is always written, and
        ''' an unset instance sends 0.
        ''' </summary>
        Private codigoRemitoField As Long
        
        ''' <summary>
        ''' Yes/no choice held as SiNoSimpleType. Its default value is whatever that type's default
        ''' is, so set it explicitly before sending.
        ''' </summary>
        Private convalidaField As SiNoSimpleType
        
        Private observacionesField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoRemito() As Long
            Get
                Return Me.codigoRemitoField
            End Get
            Set
                Me.codigoRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as the convalida element. Only values SiNoSimpleType can serialize are allowed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property convalida() As SiNoSimpleType
            Get
                Return Me.convalidaField
            End Get
            Set
                Me.convalidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional free text. When it is Nothing, XmlSerializer omits the element instead of
        ''' writing an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarTiposEstadoReturnType
        
        ''' <summary>
        ''' Status codes come back string-coded, so they share the codigoDescripcionString item type
        ''' with the format errors.
        ''' </summary>
        Private arrayTiposEstadoField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' The payload and the format-error list use the same item name; only the wrapper element
        ''' names arrayTiposEstado and arrayErroresFormato keep them apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposEstado() As CodigoDescripcionStringType()
            Get
                Return Me.arrayTiposEstadoField
            End Get
            Set
                Me.arrayTiposEstadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long-coded errors, declared here before the format errors, which fixes the order in
        ''' which they are written.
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
        ''' Format errors as string-coded pairs. Nothing means no wrapper element was present.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarPuntosEmisionReturnType
        
        ''' <summary>
        ''' The payload uses the same Long-coded CodigoDescripcionType and item name as
        ''' arrayErrores, so the wrapper name is the only thing that separates data from errors.
        ''' </summary>
        Private arrayPuntosEmisionField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Each item's codigo arrives as a Long. A caller that needs it as the Integer puntoEmision
        ''' of RemitoItemReturnType must narrow it, and values above the Int32 range would overflow.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayPuntosEmision() As CodigoDescripcionType()
            Get
                Return Me.arrayPuntosEmisionField
            End Get
            Set
                Me.arrayPuntosEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Business errors. Check this list before treating an empty payload as "no issue points".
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
        ''' String-coded format errors, with the same wrapper and item rules as elsewhere.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class PaisType
        
        ''' <summary>
        ''' Long code, so an absent element reads as 0.
        ''' </summary>
        Private codigoField As Long
        
        ''' <summary>
        ''' Stored as a Long so that an eleven-digit identifier fits without overflow; an Integer
        ''' tops out at ten digits.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' Text fields in this class are left as Nothing when their elements are missing, so guard
        ''' them before string operations.
        ''' </summary>
        Private nombreField As String
        
        Private tipoSujetoField As String
        
        ''' <summary>
        ''' Elements are written in declaration order: codigo, cuit, nombre, tipoSujeto.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Long
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free-text subject type with no enumeration behind it here; comparisons rely on the exact
        ''' string sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoSujeto() As String
            Get
                Return Me.tipoSujetoField
            End Get
            Set
                Me.tipoSujetoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarPaisesReturnType
        
        ''' <summary>
        ''' Items named pais, each read into a PaisType, including its cuit and tipoSujeto fields.
        ''' </summary>
        Private arrayPaisesField() As PaisType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' The item name pais differs from the property name, so only this attribute ties the XML
        ''' items to the array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("pais", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayPaises() As PaisType()
            Get
                Return Me.arrayPaisesField
            End Get
            Set
                Me.arrayPaisesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long-coded errors, the same as in every other reply class.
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
        ''' String-coded format errors.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarCodigosDomicilioReturnType
        
        ''' <summary>
        ''' Address codes come back as Long-coded pairs, sharing the item name codigoDescripcion
        ''' with the error list.
        ''' </summary>
        Private arrayDomiciliosField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Wrapper arrayDomicilios holds codigoDescripcion items, and the wrapper name alone keeps
        ''' them apart from arrayErrores.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDomicilios() As CodigoDescripcionType()
            Get
                Return Me.arrayDomiciliosField
            End Get
            Set
                Me.arrayDomiciliosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Business errors from the service. A missing list stays Nothing, not empty.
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
        ''' String-coded format errors.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarCodigoDescripcionReturnType
        
        ''' <summary>
        ''' Long-coded counterpart of ConsultarCodigoDescripcionReturnType2, whose payload holds
        ''' String codes; the two classes are not interchangeable when deserializing.
        ''' </summary>
        Private arrayCodigoDescripcionField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Declared before arrayErrores here, the reverse of most reply classes, so the serializer
        ''' writes the format errors first.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Items are codigoDescripcion elements with numeric codes. A non-numeric code in the reply
        ''' makes deserialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigoDescripcion() As CodigoDescripcionType()
            Get
                Return Me.arrayCodigoDescripcionField
            End Get
            Set
                Me.arrayCodigoDescripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The format-error wrapper with string-coded items.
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
        
        ''' <summary>
        ''' Because it shares the item name with arrayCodigoDescripcion, only the wrapper element
        ''' decides whether an entry counts as data or as an error.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Partial Public Class ConsultarTiposComprobanteReturnType
        
        ''' <summary>
        ''' Receipt type codes as Long pairs. They can be matched against
        ''' RemitoItemReturnType.idTipoComprobante, which is also a Long.
        ''' </summary>
        Private arrayTiposComprobanteField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Wrapper arrayTiposComprobante with codigoDescripcion items. Nothing means the element
        ''' was absent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposComprobante() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposComprobanteField
            End Get
            Set
                Me.arrayTiposComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long-coded business errors, written after the payload.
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
        ''' String-coded format errors, written last because of declaration order.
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
