' Defines the data shapes of responses from a remote XML service; none of the classes has logic of
' its own. Each class exposes public properties over private backing fields, so XmlSerializer
' fills them when a response is read and reads them when one is written. Result classes are built
' from smaller item types: code-and-description pairs with numeric or text codes, remito rows,
' state history entries and country entries. Most result classes also carry two error lists, one
' with numeric codes and one with text codes. Child elements are written in property declaration
' order and without a namespace prefix, while each type is bound to the service namespace, so
' renaming or reordering a property changes the XML.
Namespace raAFIPTest

    ''' <summary>
    ''' Class attributes repeated on every type here: Serializable lets field-based serializers copy
    ''' the private backing fields, so renaming a backing field affects that kind of stored data
    ''' even when the XML names stay the same; DebuggerStepThrough makes the debugger step over the
    ''' trivial accessors. XmlSerializer needs the implicit public parameterless constructor, so
    ''' adding a constructor with parameters to any class here also requires declaring one without
    ''' parameters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class DummyResponseType

        ''' <summary>
        ''' Stays Nothing when the response has no dummyReturn element, so callers must check it
        ''' before reading the three strings inside.
        ''' </summary>
        Private dummyReturnField As DummyReturnType

        ''' <summary>
        ''' Unqualified form means the child element is matched and written with no namespace,
        ''' although the enclosing type belongs to the service namespace. Changing Form changes
        ''' which element name the serializer matches, and a non-matching element leaves the
        ''' property Nothing.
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

    ''' <summary>
    ''' Holds three independent strings that are neither checked nor parsed, so whatever text the
    ''' response carries, including none, passes straight through.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class DummyReturnType

        ''' <summary>
        ''' Each string is Nothing when its element is absent. On write, a Nothing value is left out
        ''' instead of being sent empty, because these element mappings are not nullable.
        ''' </summary>
        Private appserverField As String

        Private authserverField As String

        Private dbserverField As String

        ''' <summary>
        ''' Elements are written in the order appserver, authserver, dbserver; moving a property
        ''' declaration moves its element in the output.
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
    ''' Lookup result whose list entries carry text codes, unlike
    ''' ConsultarCodigoDescripcionReturnType, whose entries carry Long codes. The class must match
    ''' the response: a non-numeric code read into the Long variant makes deserialization throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarCodigoDescripcionReturnType2

        ''' <summary>
        ''' Array fields stay Nothing until they are assigned or read from a response that contains
        ''' the wrapper element. An empty wrapper element gives a zero-length array instead, so
        ''' callers must test for Nothing and for Length zero separately. Assigning an array stores
        ''' the reference, so later changes to the caller's array show through this property.
        ''' </summary>
        Private arrayCodigoDescripcionField() As CodigoDescripcionStringType

        ''' <summary>
        ''' Format errors keep text codes while arrayErrores uses Long codes, so the two error lists
        ''' cannot share an item type.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        ''' <summary>
        ''' XmlArray with XmlArrayItem produce a wrapper element named after the property, holding
        ''' one codigoDescripcionString element per entry. For example, two entries are written as
        ''' an arrayCodigoDescripcion element with two codigoDescripcionString children. IsNullable
        ''' false means a Nothing entry is never written as an xsi:nil element.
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
        ''' Uses the same item element name as arrayCodigoDescripcion, so only the wrapper element
        ''' name tells the two lists apart when reading.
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
        ''' Items here are codigoDescripcion elements with Long codes. In this class arrayErrores is
        ''' declared after arrayErroresFormato, so it is written after it.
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

    ''' <summary>
    ''' Code-and-description pair kept as text on both sides, so codes containing letters or leading
    ''' zeros survive a round trip unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class CodigoDescripcionStringType

        ''' <summary>
        ''' A code such as 007 stays 007 here; read into the Long-based CodigoDescripcionType, the
        ''' same text would become 7.
        ''' </summary>
        Private codigoField As String

        Private descripcionField As String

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
        ''' A Nothing description is omitted on write, while an empty string is written as an empty
        ''' element; readers therefore see these two cases differently.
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

    ''' <summary>
    ''' Numeric-code pair. Because codigo is a Long value type, it can never be Nothing and reads as
    ''' 0 when the element is missing, which is indistinguishable from a real code 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class CodigoDescripcionType

        ''' <summary>
        ''' Accepts any 64-bit integer. Text that is not an integer, or that exceeds that range,
        ''' makes the serializer throw while reading the whole response, not only this item.
        ''' </summary>
        Private codigoField As Long

        Private descripcionField As String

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
    ''' One entry of a state history list, read from the historialAcciones items of
    ''' ConsultarEstadosRemitoReturnType.arrayEstadosRemito.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class HistorialRemitoType

        ''' <summary>
        ''' Date is a value type, so a missing fecha element leaves the default Date value rather
        ''' than Nothing.
        ''' </summary>
        Private fechaField As Date

        Private estadoField As String

        Private activoField As SiNoSimpleType

        ''' <summary>
        ''' DataType date maps fecha to the schema date type, so only the calendar day is written
        ''' and read. For example, a value of 14:30 on some day is sent as that day alone, and reads
        ''' back as midnight of it.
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property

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

    ''' <summary>
    ''' Holds a state history list plus the two error lists. Nothing in the class ties the three
    ''' together, so any of them may be present, empty or Nothing in a given response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarEstadosRemitoReturnType

        ''' <summary>
        ''' Order of declaration gives the element order: history list first, then format errors,
        ''' then numeric errors.
        ''' </summary>
        Private arrayEstadosRemitoField() As HistorialRemitoType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        ''' <summary>
        ''' Items are read and written as historialAcciones elements, not under the class name. If
        ''' the item name here no longer matched the response, the wrapper would still be read but
        ''' the array would come back empty.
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
        ''' Numeric-code errors use codigoDescripcion items and text-code format errors use
        ''' codigoDescripcionString items. This pairing of item names holds in every result class
        ''' here.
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

    ''' <summary>
    ''' One row of ConsultarRemitosReturnType.arrayRemitos, read from remito elements. Most members
    ''' are value types that read as zero when their element is missing; only the two CUIT members
    ''' have a way to signal absence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoItemReturnType

        ''' <summary>
        ''' codigoRemito has no Specified flag, so it is written on every serialization. A response
        ''' without it yields 0.
        ''' </summary>
        Private codigoRemitoField As Long

        Private estadoRemitoField As String

        ''' <summary>
        ''' Integer is narrower than the Long used by the other numeric members. A puntoEmision
        ''' value above 2147483647 in a response fails deserialization.
        ''' </summary>
        Private puntoEmisionField As Integer

        Private cuitReceptorField As Long

        ''' <summary>
        ''' XmlSerializer pairs this flag with cuitReceptor through the Specified name suffix. The
        ''' flag is set True when the element is read, and when it is False on write the
        ''' cuitReceptor element is left out entirely.
        ''' </summary>
        Private cuitReceptorFieldSpecified As Boolean

        Private cuitTitularMercaderiaField As Long

        ''' <summary>
        ''' Same Specified convention, making cuitTitularMercaderia an optional element while
        ''' codigoRemito, puntoEmision and idTipoComprobante are written on every serialization.
        ''' </summary>
        Private cuitTitularMercaderiaFieldSpecified As Boolean

        Private idTipoComprobanteField As Long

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
        ''' Read this only together with cuitReceptorSpecified: 0 with the flag False means the
        ''' response had no receptor element, while 0 with the flag True means the element was
        ''' present and held 0.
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
        ''' XmlIgnore keeps the flag itself out of the XML. Setting cuitReceptor does not set this
        ''' flag, so a value assigned in code is not written until the flag is also set True.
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
        ''' Example: setting cuitTitularMercaderia to 20 while leaving this flag False writes no
        ''' cuitTitularMercaderia element at all, and the receiving side sees the value as absent.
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
        ''' Written last, after both optional CUIT elements, because declaration order sets element
        ''' order.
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

    ''' <summary>
    ''' Remito query result that carries a resultado, the two error lists, the rows and three paging
    ''' counters. The counters are plain values that nothing here checks against the row count or
    ''' against each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarRemitosReturnType

        Private resultadoField As ResultadoSimpleType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        Private arrayRemitosField() As RemitoItemReturnType

        ''' <summary>
        ''' numeroPagina and maxPaginas are Short, limited to 32767; a larger value in a response
        ''' makes deserialization throw. maxRegistros is a Long and holds far larger totals.
        ''' </summary>
        Private numeroPaginaField As Short

        Private maxPaginasField As Short

        Private maxRegistrosField As Long

        ''' <summary>
        ''' resultado is declared first, so it comes ahead of the error lists and rows in element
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
        ''' Here numeric-code errors are declared before format errors. Other classes use both
        ''' orders; for example, ConsultarEstadosRemitoReturnType puts format errors first. Keep
        ''' each class's own order, because the serializer writes elements as declared.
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
        ''' Rows arrive as remito elements. A page with no rows gives a zero-length array only if
        ''' the wrapper element is present; otherwise the property stays Nothing.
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
        ''' numeroPagina, maxPaginas and maxRegistros are value types without Specified flags, so
        ''' each reads as 0 when its element is absent.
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

    ''' <summary>
    ''' Result with no data payload: a resultado and the two error lists. The lists are the only
    ''' place in this class where details beyond resultado can arrive.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConvalidarEmisorReturnType

        Private resultadoField As ResultadoSimpleType

        ''' <summary>
        ''' Declared before arrayErroresFormato, as in ConsultarRemitosReturnType, so numeric errors
        ''' are written first.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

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
    End Class

    ''' <summary>
    ''' Carries one remito code, a convalida value and free text. Unlike the result classes it has
    ''' no error lists, and none of its members is an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConvalidaRechazoReceptorType

        ''' <summary>
        ''' Long value type without a Specified flag: written on every serialization, and read as 0
        ''' when missing.
        ''' </summary>
        Private codigoRemitoField As Long

        Private convalidaField As SiNoSimpleType

        ''' <summary>
        ''' A Nothing observaciones is left out on write, while an empty string is written as an
        ''' empty element. Receivers can therefore tell "no observations" from "blank observations".
        ''' </summary>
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property convalida() As SiNoSimpleType
            Get
                Return Me.convalidaField
            End Get
            Set
                Me.convalidaField = value
            End Set
        End Property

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

    ''' <summary>
    ''' Type list with text codes. It reuses codigoDescripcionString items, so its main list has the
    ''' same item shape and name as arrayErroresFormato.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarTiposEstadoReturnType

        Private arrayTiposEstadoField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        ''' <summary>
        ''' Only the wrapper name arrayTiposEstado separates this list from the format errors, which
        ''' share the same item element name.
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
    ''' List with Long codes, built from codigoDescripcion items just like the numeric error list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarPuntosEmisionReturnType

        Private arrayPuntosEmisionField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        ''' <summary>
        ''' Codes here are Long, while RemitoItemReturnType.puntoEmision is Integer. Copying a code
        ''' above 2147483647 into a remito row with CInt raises an OverflowException.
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
    ''' Entry with two independent Long identifiers, codigo and cuit, plus two text members. Entries
    ''' are read from pais items in ConsultarPaisesReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class PaisType

        ''' <summary>
        ''' Neither codigo nor cuit has a Specified companion, so both read as 0 when absent and are
        ''' written even when never set.
        ''' </summary>
        Private codigoField As Long

        Private cuitField As Long

        Private nombreField As String

        ''' <summary>
        ''' tipoSujeto is plain text with no checking, so any value the response carries is kept as
        ''' is.
        ''' </summary>
        Private tipoSujetoField As String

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

    ''' <summary>
    ''' Wraps a list of PaisType entries with the usual two error lists; numeric errors come before
    ''' format errors here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarPaisesReturnType

        Private arrayPaisesField() As PaisType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        ''' <summary>
        ''' Items use the element name pais. A missing wrapper leaves this property Nothing rather
        ''' than giving an empty array.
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
    ''' List with Long codes under the wrapper arrayDomicilios. Its shape matches
    ''' ConsultarTiposComprobanteReturnType except for the wrapper name, so the two classes cannot
    ''' read each other's responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarCodigosDomicilioReturnType

        Private arrayDomiciliosField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        ''' <summary>
        ''' Item elements are named codigoDescripcion, the same as in the numeric error list that
        ''' follows; only the wrapper names separate the two lists.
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
    ''' Long-code counterpart of ConsultarCodigoDescripcionReturnType2, with the same three
    ''' properties in the same order: the main list, then format errors, then numeric errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarCodigoDescripcionReturnType

        Private arrayCodigoDescripcionField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        Private arrayErroresField() As CodigoDescripcionType

        ''' <summary>
        ''' The item name here is codigoDescripcion. A response using codigoDescripcionString items
        ''' under this wrapper would read back as an empty array.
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

    ''' <summary>
    ''' List with Long codes under the wrapper arrayTiposComprobante, followed by numeric errors and
    ''' then format errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarTiposComprobanteReturnType

        Private arrayTiposComprobanteField() As CodigoDescripcionType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        ''' <summary>
        ''' Codes here and RemitoItemReturnType.idTipoComprobante are both Long, so comparing an
        ''' entry's codigo with a row's type needs no conversion.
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
        ''' Format errors come last in this class, after the numeric errors, matching the order of
        ''' the other list classes that put their main array first.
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
