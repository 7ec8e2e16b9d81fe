' Holds the data classes that XmlSerializer fills from the SOAP responses of the service whose
' namespace every XmlTypeAttribute here names, and that it can also write back out. Each class is
' a plain set of private fields behind public properties, and the attributes alone decide the XML
' shape. Child elements are unqualified, and each list sits inside a wrapper element with one
' named element per item. Optional value-type elements carry an XmlIgnore'd Specified flag, and
' IdCtaCteType holds one of two element choices in an Object. Every Consultar, consultar or
' Obtener class carries arrayErroresFormato and most also carry arrayErrores, so callers read the
' data and the error arrays of one instance together. Nothing here validates or converts values,
' so a mismatch between the XML and these names or types surfaces as a default value, as Nothing
' or as a deserialization exception.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipFEC
    
    ''' <summary>
    ''' Wraps a single dummyReturn element of DummyReturnType. The attributes here and on every
    ''' class below mark the class serializable, let the debugger step over its accessors, open it
    ''' in code view rather than a designer, and bind its XML type to the service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class DummyResponseType
        Inherits Object
        
        ''' <summary>
        ''' Stays Nothing when the response has no dummyReturn element, so check it before reading
        ''' any of the three server strings.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        ''' <summary>
        ''' Form Unqualified means the child element is written and matched without a namespace,
        ''' even though the enclosing type is namespaced. A qualified element arriving in its place
        ''' is not matched and leaves the property at its default.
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
    ''' Three free-text strings, one per element: appserver, authserver and dbserver. No format is
    ''' applied, and any element absent from the response leaves its property Nothing.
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
        ''' The XmlElementAttribute gives no name, so the element name is the property name.
        ''' Renaming appserver, authserver or dbserver changes which XML element fills it.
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
    ''' Combines two optional scalar elements, each tracked by its own Specified flag, with three
    ''' code-description lists for observations, errors and format errors. A caller should read the
    ''' scalars only after checking their flags and the error lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarMontoObligadoRecepcionReturnType
        Inherits Object
        
        Private obligadoField As SiNoSimpleType
        
        ''' <summary>
        ''' XmlSerializer sets this to True when it reads an obligado element. While it is False the
        ''' obligado value is only a default, not data, and on writing the element is left out.
        ''' </summary>
        Private obligadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal cannot be Nothing, so without montoDesdeSpecified a missing montoDesde and a
        ''' sent 0 would both read back as 0D.
        ''' </summary>
        Private montoDesdeField As Decimal
        
        Private montoDesdeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each array stays Nothing when its wrapper element is absent and becomes a zero-length
        ''' array when the wrapper is present but empty, so test for Nothing before reading Length.
        ''' </summary>
        Private arrayObservacionField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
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
        ''' XmlIgnoreAttribute keeps the flag itself out of the XML, while XmlSerializer still pairs
        ''' it with obligado through the member-plus-Specified naming pattern.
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
        ''' When building an instance to serialize, set this to True along with montoDesde, or the
        ''' amount is silently omitted from the output.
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
        ''' XmlArray plus XmlArrayItem produce a wrapper named arrayObservacion holding one
        ''' codigoDescripcion element per entry. For example, two observations give one
        ''' arrayObservacion with two codigoDescripcion children, each with codigo and descripcion.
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
        ''' Uses the same item name codigoDescripcion as arrayObservacion, so only the wrapper name
        ''' tells errors from observations and the property names must keep matching the XML.
        ''' IsNullable False means a Nothing entry in the array is skipped on writing rather than
        ''' emitted as a nil element.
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
        ''' Format errors use CodigoDescripcionStringType, whose codigo is a string, so codes that
        ''' are not small integers can still be carried here.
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
    ''' A numeric code paired with a text. It is reused for observation, error and lookup lists
    ''' across the return types, so a change here affects all of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class CodigoDescripcionType
        Inherits Object
        
        ''' <summary>
        ''' Short limits codigo to the range -32768 through 32767. A non-numeric or out-of-range
        ''' code in the XML makes the whole response fail to deserialize instead of just this entry.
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
        
        ''' <summary>
        ''' Nothing when the descripcion element is absent. An empty element gives an empty string,
        ''' so callers must treat both cases.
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
    ''' Same shape as CodigoDescripcionType but with a string code, so any code text passes through
    ''' unchanged. For example, "007" stays "007", whereas a Short would read it as 7.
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
        ''' No numeric parsing is done, so comparing codes means comparing strings exactly,
        ''' including case and leading zeros.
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
    ''' Pairs an IdCtaCteType identifier with a list of EstadoCtaCteType states, plus business and
    ''' format errors. XmlTypeAttribute gives no TypeName, so the lower-case class name is the XML
    ''' type name, and renaming the class would change it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class consultarHistorialEstadosCtaCteReturnType
        Inherits Object
        
        ''' <summary>
        ''' Can carry either of two identifier forms; see the Item property of IdCtaCteType for how
        ''' the form is chosen.
        ''' </summary>
        Private idCtaCteField As IdCtaCteType
        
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
        ''' Each entry is an estadoHistorico element. The array keeps the order in which the
        ''' elements appear in the response, and nothing here sorts it by fechaHoraEstado.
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
        
        ''' <summary>
        ''' Uses the same element names as the errors of the other return types, so one routine
        ''' reading CodigoDescripcionType arrays can handle all of them.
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
    ''' Models an XML choice in which exactly one of codCtaCte or idFactura is held in the Object
    ''' property Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class IdCtaCteType
        Inherits Object
        
        ''' <summary>
        ''' Only a Long or an IdComprobanteType can be serialized from this field. It is Nothing
        ''' when neither element arrived.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' XmlSerializer picks the element name from the runtime type of Item. Item = 42L writes
        ''' codCtaCte with 42, an IdComprobanteType writes idFactura with its four children, and an
        ''' Integer or any other type makes serialization throw. Readers must test TypeOf Item Is
        ''' Long or TypeOf Item Is IdComprobanteType before casting.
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
    ''' Identifies one document by four numbers. It is reused as idFactura, idComprobante and each
    ''' idsComprobantes entry, so a change here alters all of those elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class IdComprobanteType
        Inherits Object
        
        ''' <summary>
        ''' All four members are value types without Specified flags. They are therefore always
        ''' written, as 0 when unset, and a missing element reads back as 0.
        ''' </summary>
        Private cUITEmisorField As Long
        
        Private codTipoCmpField As Short
        
        Private ptoVtaField As Integer
        
        Private nroCmpField As Long
        
        ''' <summary>
        ''' The element is named CUITEmisor, taken from the property name, while the field uses a
        ''' different casing; only the property name matters to the XML.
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
        
        ''' <summary>
        ''' codTipoCmp is a Short, ptoVta an Integer and nroCmp a Long. A value outside its type's
        ''' range in the XML fails deserialization rather than being truncated.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoCmp() As Short
            Get
                Return Me.codTipoCmpField
            End Get
            Set
                Me.codTipoCmpField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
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
    End Class
    
    ''' <summary>
    ''' One history entry: a state of EstadoCtaCteSimpleType and its timestamp.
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
        ''' Without a DataType, the Date is read and written as an XML dateTime and keeps the time
        ''' of day. This differs from desde in consultarObligadoRecepcionReturnType, which keeps
        ''' only the date.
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
    ''' Same layout as consultarHistorialEstadosCtaCteReturnType, but keyed by a plain
    ''' IdComprobanteType and listing EstadoCmpType entries. Both lists use the item name
    ''' estadoHistorico, so the entry type is fixed by which class is deserialized, not by the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarHistorialEstadosComprobanteReturnType
        Inherits Object
        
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
        ''' As in the other history class, entries arrive in document order, and an empty wrapper
        ''' yields a zero-length array rather than Nothing.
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
    ''' History entry for a document: an EstadoCmpSimpleType state plus a dateTime timestamp that
    ''' keeps the time of day.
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
    ''' Returns a list of document identifiers, each in an idsComprobantes element, with business
    ''' and format errors but no observations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ObtenerRemitosReturnType
        Inherits Object
        
        Private arrayIdsRemitosField() As IdComprobanteType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Although the property is arrayIdsRemitos, each item element is named idsComprobantes.
        ''' Both names must match the response exactly, or the entries are not picked up.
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
    ''' Lookup result with only a code-description list and format errors. Unlike most query results
    ''' it has no arrayErrores, so callers can check only arrayCodigoDescripcion and
    ''' arrayErroresFormato.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class ConsultarCodigoDescripcionReturnType
        Inherits Object
        
        ''' <summary>
        ''' Items reuse CodigoDescripcionType, so each lookup code must fit in a Short for the
        ''' response to deserialize.
        ''' </summary>
        Private arrayCodigoDescripcionField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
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
    ''' One tipoRetencion item: a Short jurisdiction code, its description text and a Decimal
    ''' percentage.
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
        ''' Decimal holds the sent digits without the binary rounding a Double would add. The value
        ''' is kept as the service sends it, with no scaling applied here.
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
    ''' Like ConsultarCodigoDescripcionReturnType, it has only a data list and format errors. Its
    ''' items are tipoRetencion elements.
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
    ''' Follows ConsultarMontoObligadoRecepcionReturnType, but with respuesta and a date-only desde
    ''' in place of obligado and montoDesde. Both scalars are optional and carry Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class consultarObligadoRecepcionReturnType
        Inherits Object
        
        Private respuestaField As SiNoSimpleType
        
        ''' <summary>
        ''' XmlSerializer sets this to True when a respuesta element is read; check it before
        ''' relying on respuesta.
        ''' </summary>
        Private respuestaFieldSpecified As Boolean
        
        ''' <summary>
        ''' When unset this is Date.MinValue, the same as for a missing element, so desdeSpecified
        ''' is the only way to tell the two apart.
        ''' </summary>
        Private desdeField As Date
        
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
        ''' DataType date maps desde to xs:date. On writing, the time of day is dropped, and on
        ''' reading, the Date has midnight as its time.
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
    ''' The only return type in this file with all four arrays: a cuentaEnAgente list plus
    ''' observations, errors and format errors.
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
        ''' Each cuentaEnAgente item becomes a CuentaEnAgenteType. An empty wrapper gives a
        ''' zero-length array, and a missing wrapper leaves Nothing.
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
    ''' One account entry: cuitAgente as a Long, and razonSocialAgente, idCuenta and denominacion as
    ''' strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsfecred/FECredService/")>  _
    Public Class CuentaEnAgenteType
        Inherits Object
        
        ''' <summary>
        ''' As a Long, cuitAgente cannot keep leading zeros or separators, and non-numeric text
        ''' fails deserialization. idCuenta is a string, so it passes through exactly as sent.
        ''' </summary>
        Private cuitAgenteField As Long
        
        Private razonSocialAgenteField As String
        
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
    ''' Couples an idFactura identifier with an InfoAgtDptoCltvType block. idFactura is Nothing when
    ''' its element is absent, since IdComprobanteType is a class with no Specified flag.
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
    
End Namespace
