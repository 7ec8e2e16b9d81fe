' Defines the XML request and response shapes of a web service, plus the event-argument classes
' that carry the results of its asynchronous calls. Request classes (the …Solicitud types) and
' Auth are filled by the caller and written to XML by XmlSerializer according to the attributes on
' each property. Response classes (the …Respuesta types) are rebuilt from the reply:
' CodigoDescripcion supplies code/description pairs and every errores list, and
' ConsultaSolicitudRespuesta is the record shape shared by two date-based responses. Each
' …CompletedEventArgs class keeps one call's raw results array; its Result property rethrows any
' stored failure, then casts element 0 to that operation's response type. Long and Date members
' that may be absent are paired with …Specified flags, which must be kept in step with their
' values.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace valtevelAFIPTest

    ''' <summary>
    ''' Single entity returned inside ConsultarEnteExentoLey25413Respuesta. Because cuit is a Long,
    ''' a missing element cannot be told apart from zero by the value alone. cuitSpecified records
    ''' whether the element was present: XmlSerializer sets it to True when it reads cuit, and
    ''' writes cuit only when it is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class EnteExentoLey25413Respuesta

        ''' <summary>
        ''' Backing value for cuit. It stays 0 until it is set or deserialized, so read it only
        ''' together with cuitFieldSpecified.
        ''' </summary>
        Private cuitField As Long

        ''' <summary>
        ''' Presence flag for cuitField. XmlSerializer links it to cuit purely by the property name
        ''' cuit plus "Specified", so renaming one property without the other breaks the link.
        ''' </summary>
        Private cuitFieldSpecified As Boolean

        Private razonSocialField As String

        ''' <summary>
        ''' Unqualified form writes and expects this child element with no namespace. A reply whose
        ''' cuit element carried the type's namespace would be skipped as unknown, leaving the
        ''' default value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. For example, cuit = 5 with cuitSpecified
        ''' False serializes no cuit element at all. Reading a reply that lacks cuit leaves cuit at
        ''' 0 and the flag at False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitSpecified() As Boolean
            Get
                Return Me.cuitFieldSpecified
            End Get
            Set
                Me.cuitFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' String is a reference type, so a missing element shows up as Nothing and needs no
        ''' Specified partner.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Generic code/text pair. It is the item type of every errores list, the payload of
    ''' EstadoRespuesta and part of BeneficioRespuesta, so a change here alters the XML of all of
    ''' them at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class CodigoDescripcion

        Private codigoField As String

        Private descripcionField As String

        ''' <summary>
        ''' Kept as text rather than a number, so leading zeros in a returned code survive and codes
        ''' must be compared as strings.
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
    ''' One item of the registro list in ConsultarInscriptosRegistroRespuesta. Its two value-typed
    ''' members, cuit and fechaVigencia, each carry a Specified flag; the String members, cbu and
    ''' codBeneficio, use Nothing for absence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class InscriptoRegistroRespuesta

        Private cuitField As Long

        Private cuitFieldSpecified As Boolean

        Private cbuField As String

        Private codBeneficioField As String

        ''' <summary>
        ''' Holds Date.MinValue until set or read. It is meaningful only while
        ''' fechaVigenciaFieldSpecified is True.
        ''' </summary>
        Private fechaVigenciaField As Date

        Private fechaVigenciaFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitSpecified() As Boolean
            Get
                Return Me.cuitFieldSpecified
            End Get
            Set
                Me.cuitFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cbu() As String
            Get
                Return Me.cbuField
            End Get
            Set
                Me.cbuField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codBeneficio() As String
            Get
                Return Me.codBeneficioField
            End Get
            Set
                Me.codBeneficioField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "date" maps the value to xsd:date, so only the calendar date crosses the wire.
        ''' Any time of day on a value assigned here is dropped when it is serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVigencia() As Date
            Get
                Return Me.fechaVigenciaField
            End Get
            Set
                Me.fechaVigenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' When building this object for serialization, set this flag to True along with
        ''' fechaVigencia. If it is left False, the date is omitted even though a value was
        ''' assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVigenciaSpecified() As Boolean
            Get
                Return Me.fechaVigenciaFieldSpecified
            End Get
            Set
                Me.fechaVigenciaFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response to the registry query: zero or more registro records plus an optional errores list.
    ''' Callers should inspect errores as well as registro and check both for Nothing. These
    ''' properties return their fields as-is and never substitute an empty array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarInscriptosRegistroRespuesta

        Private registroField() As InscriptoRegistroRespuesta

        Private erroresField() As CodigoDescripcion

        ''' <summary>
        ''' XmlElement on an array flattens it: each InscriptoRegistroRespuesta becomes its own
        ''' sibling registro element with no wrapping element. Two records therefore appear as two
        ''' consecutive registro elements directly under the response.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("registro", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property registro() As InscriptoRegistroRespuesta()
            Get
                Return Me.registroField
            End Get
            Set
                Me.registroField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArray plus XmlArrayItem nests the list instead: one errores wrapper containing one
        ''' error element per CodigoDescripcion. IsNullable False means a Nothing entry is not
        ''' written as an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response to the single-entity exemption query. It holds one ente rather than a list,
    ''' alongside errores. ente stays Nothing when the reply has no ente element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarEnteExentoLey25413Respuesta

        Private enteField As EnteExentoLey25413Respuesta

        Private erroresField() As CodigoDescripcion

        ''' <summary>
        ''' Plain XmlElement on a non-array member, so exactly one ente element maps here, unlike
        ''' the repeated registro elements of the list responses.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ente() As EnteExentoLey25413Respuesta
            Get
                Return Me.enteField
            End Get
            Set
                Me.enteField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same errores/error wrapping as every other response here, so one routine can
        ''' read errors from any of them.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for the single-entity exemption query. cuitCliente is its only element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarEnteExentoLey25413Solicitud

        Private cuitClienteField As Long

        ''' <summary>
        ''' This property has no cuitClienteSpecified partner, so the element is always written. A
        ''' request that is never assigned goes out with cuitCliente 0 rather than leaving the
        ''' element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCliente() As Long
            Get
                Return Me.cuitClienteField
            End Get
            Set
                Me.cuitClienteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One state entry. All of its content is in a nested CodigoDescripcion, so each estado element
    ''' wraps a codigoDescripcion element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class EstadoRespuesta

        ''' <summary>
        ''' Reference type: a missing codigoDescripcion element leaves this Nothing, so check it
        ''' before reading codigo or descripcion.
        ''' </summary>
        Private codigoDescripcionField As CodigoDescripcion

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoDescripcion() As CodigoDescripcion
            Get
                Return Me.codigoDescripcionField
            End Get
            Set
                Me.codigoDescripcionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response listing states as repeated estado elements, followed by the shared errores wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarEstadosRespuesta

        Private estadoField() As EstadoRespuesta

        Private erroresField() As CodigoDescripcion

        ''' <summary>
        ''' Flattened the same way as registro: repeated estado siblings with no wrapper, each
        ''' holding a nested code/description pair.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("estado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As EstadoRespuesta()
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One benefit entry: a code/description pair plus norma, articulo and inciso, all as text.
    ''' None of them needs a Specified flag, because each is a reference type and uses Nothing for
    ''' absence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class BeneficioRespuesta

        Private codigoDescripcionField As CodigoDescripcion

        Private normaField As String

        Private articuloField As String

        Private incisoField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoDescripcion() As CodigoDescripcion
            Get
                Return Me.codigoDescripcionField
            End Get
            Set
                Me.codigoDescripcionField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as String, so any numbering or lettering in the reply passes through unchanged,
        ''' with no parsing that could fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property norma() As String
            Get
                Return Me.normaField
            End Get
            Set
                Me.normaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property articulo() As String
            Get
                Return Me.articuloField
            End Get
            Set
                Me.articuloField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inciso() As String
            Get
                Return Me.incisoField
            End Get
            Set
                Me.incisoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response listing benefits as repeated beneficio elements, plus the shared errores wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarBeneficiosRespuesta

        Private beneficioField() As BeneficioRespuesta

        Private erroresField() As CodigoDescripcion

        ''' <summary>
        ''' XmlSerializer writes members in declaration order, so beneficio elements come before
        ''' errores. Reordering the properties changes the XML this type produces.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("beneficio", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property beneficio() As BeneficioRespuesta()
            Get
                Return Me.beneficioField
            End Get
            Set
                Me.beneficioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response to the ConsultarEstadoCuentaPorFecha query. Its registro items are
    ''' ConsultaSolicitudRespuesta, the same record type used by
    ''' ConsultarNovedadesPorFechaRespuesta, so a change to that record affects both responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarEstadoCuentaPorFechaRespuesta

        ''' <summary>
        ''' Flattened list of records, one registro element each. It stays Nothing when the reply
        ''' contains none.
        ''' </summary>
        Private registroField() As ConsultaSolicitudRespuesta

        Private erroresField() As CodigoDescripcion

        <System.Xml.Serialization.XmlElementAttribute("registro", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property registro() As ConsultaSolicitudRespuesta()
            Get
                Return Me.registroField
            End Get
            Set
                Me.registroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record shared by both date-based responses. It holds cuit, cbu, codigoBeneficio,
    ''' codigoEstado and fechaVigencia, plus its own errores list. Errors can therefore appear on
    ''' each record as well as at response level, and a caller needs to check both places.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultaSolicitudRespuesta

        Private cuitField As Long

        ''' <summary>
        ''' Presence flag for cuitField. Without it, a record lacking cuit would read the same as
        ''' one whose cuit is 0.
        ''' </summary>
        Private cuitFieldSpecified As Boolean

        Private cbuField As String

        Private codigoBeneficioField As String

        Private codigoEstadoField As String

        Private fechaVigenciaField As Date

        Private fechaVigenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Per-record errors, nested as errores/error inside each registro element. A record
        ''' without them leaves this Nothing.
        ''' </summary>
        Private erroresField() As CodigoDescripcion

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitSpecified() As Boolean
            Get
                Return Me.cuitFieldSpecified
            End Get
            Set
                Me.cuitFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cbu() As String
            Get
                Return Me.cbuField
            End Get
            Set
                Me.cbuField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoBeneficio() As String
            Get
                Return Me.codigoBeneficioField
            End Get
            Set
                Me.codigoBeneficioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoEstado() As String
            Get
                Return Me.codigoEstadoField
            End Get
            Set
                Me.codigoEstadoField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as xsd:date only while fechaVigenciaSpecified is True. On reading, the flag
        ''' tells a real date apart from the Date.MinValue default.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVigencia() As Date
            Get
                Return Me.fechaVigenciaField
            End Get
            Set
                Me.fechaVigenciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVigenciaSpecified() As Boolean
            Get
                Return Me.fechaVigenciaFieldSpecified
            End Get
            Set
                Me.fechaVigenciaFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request for the date-based ConsultarEstadoCuentaPorFecha query, made of cuitCliente, cbu and
    ''' fecha. Neither value-typed member has a Specified partner, so both are always written, even
    ''' when never assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarEstadoCuentaPorFechaSolicitud

        Private cuitClienteField As Long

        Private cbuField As String

        Private fechaField As Date

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCliente() As Long
            Get
                Return Me.cuitClienteField
            End Get
            Set
                Me.cuitClienteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cbu() As String
            Get
                Return Me.cbuField
            End Get
            Set
                ' cbu is a reference type, so leaving it Nothing omits the cbu element from the
                ' request entirely.
                Me.cbuField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType date with no Specified flag. A fecha that is never assigned holds Date.MinValue
        ''' and is sent as 0001-01-01, so assign it before every call.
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
    End Class

    ''' <summary>
    ''' Response to the ConsultarNovedadesPorFecha query, with the same shape as
    ''' ConsultarEstadoCuentaPorFechaRespuesta: a flattened registro list of
    ''' ConsultaSolicitudRespuesta plus the errores wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarNovedadesPorFechaRespuesta

        Private registroField() As ConsultaSolicitudRespuesta

        Private erroresField() As CodigoDescripcion

        <System.Xml.Serialization.XmlElementAttribute("registro", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property registro() As ConsultaSolicitudRespuesta()
            Get
                Return Me.registroField
            End Get
            Set
                Me.registroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request whose only element is a date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class ConsultarNovedadesPorFechaSolicitud

        Private fechaField As Date

        ''' <summary>
        ''' Always written, because there is no Specified flag. It falls back to Date.MinValue if it
        ''' is never set, and any time of day is dropped by the xsd:date mapping.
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
    End Class

    ''' <summary>
    ''' Holds token, sign and cuit as unqualified child elements. token and sign are omitted when
    ''' Nothing; cuit has no Specified flag and is always written, as 0 if unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wsicdb/")>  _
    Public Class Auth

        Private tokenField As String

        Private signField As String

        ''' <summary>
        ''' A Long, so a reply value outside the Int64 range makes deserialization throw rather than
        ''' wrap around.
        ''' </summary>
        Private cuitField As Long

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Outcome of the asynchronous dummy operation. The constructor stores the raw results array.
    ''' Result rethrows any stored error or cancellation, then casts element 0 to DummyResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw results of the call. Index 0 holds the response object, so the array must have at
        ''' least one element whenever Result is read after a call that did not fail.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments. exception, cancelled
        ''' and userState pass to AsyncCompletedEventArgs, which exposes them as Error, Cancelled
        ''' and UserState; UserState lets a handler match a completion to the call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DummyResponse
            Get
                ' RaiseExceptionIfNecessary throws an InvalidOperationException when the call was
                ' cancelled, and a TargetInvocationException wrapping Error when it failed.
                ' Reading Result after a failure therefore throws instead of returning Nothing, so
                ' check Cancelled and Error first when a throw is unwanted.
                Me.RaiseExceptionIfNecessary
                ' CType performs a checked conversion: a results(0) of another type raises
                ' InvalidCastException, and a Nothing element comes back as Nothing.
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for consultarNovedadesPorFecha. They follow the same store-then-cast
    ''' pattern, with ConsultarNovedadesPorFechaRespuesta as the result type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarNovedadesPorFechaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' A result returned without an exception can still carry errores, at response level or
        ''' inside each registro. A completed call does not by itself mean the query succeeded.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarNovedadesPorFechaRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarNovedadesPorFechaRespuesta)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for consultarEstadoCuentaPorFecha, whose result is
    ''' ConsultarEstadoCuentaPorFechaRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstadoCuentaPorFechaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Same order as the other Result properties: the stored error or cancellation is raised
        ''' first, then element 0 is cast.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarEstadoCuentaPorFechaRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarEstadoCuentaPorFechaRespuesta)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for consultarBeneficios, whose result is ConsultarBeneficiosRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarBeneficiosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The returned response may hold beneficio entries, errores, both or neither; check each
        ''' for Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarBeneficiosRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarBeneficiosRespuesta)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for consultarEstados, whose result is ConsultarEstadosRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstadosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Each estado in the returned response wraps a CodigoDescripcion that may itself be
        ''' Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarEstadosRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarEstadosRespuesta)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for consultarEnteExentoLey25413. The result carries a single ente
    ''' rather than a list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEnteExentoLey25413CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' ente in the returned response is Nothing when the reply had no ente element, so check
        ''' errores before relying on it.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarEnteExentoLey25413Respuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarEnteExentoLey25413Respuesta)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for consultarInscriptosRegistro, whose result is
    ''' ConsultarInscriptosRegistroRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarInscriptosRegistroCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' cuit and fechaVigencia on each returned registro are meaningful only where their
        ''' Specified flags are True.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarInscriptosRegistroRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarInscriptosRegistroRespuesta)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for consultarEntesExentosLey25413. This is the plural operation,
    ''' distinct from consultarEnteExentoLey25413 above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEntesExentosLey25413CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The cast target is ConsultarEntesExentosLey25413Respuesta, a different type from the
        ''' singular ConsultarEnteExentoLey25413Respuesta, so handlers for the two operations cannot
        ''' share result-handling code by type.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarEntesExentosLey25413Respuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarEntesExentosLey25413Respuesta)
            End Get
        End Property
    End Class
End Namespace
