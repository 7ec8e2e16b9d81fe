' Types of the personaServiceA4 test client in Reference.vb that Reference.vb does not hold. The service
' and its XML are the same as those of afipPadron4, whose generated types these repeat for this
' client's own namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipPadronTest4
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class metadata
        
        ''' <summary>
        ''' Stays at the Date default, Date.MinValue, until a fechaHora element is read or a value
        ''' is set. A Date can't be Nothing, so fechaHoraFieldSpecified is what records whether the
        ''' element was present.
        ''' </summary>
        Private fechaHoraField As Date
        
        ''' <summary>
        ''' XmlSerializer links this flag to fechaHora through the name-plus-Specified rule. If that
        ''' naming is broken, the date is always written and presence is never reported.
        ''' </summary>
        Private fechaHoraFieldSpecified As Boolean
        
        Private servidorField As String
        
        ''' <summary>
        ''' Unqualified form means the child element is written and matched without a namespace. A
        ''' reply whose fechaHora carries a namespace would not bind here, and the property would
        ''' keep Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaHora() As Date
            Get
                Return Me.fechaHoraField
            End Get
            Set
                Me.fechaHoraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. On reading, the serializer sets it True when
        ''' fechaHora is present. On writing, fechaHora is emitted only while it is True. For
        ''' example, a reply without fechaHora gives fechaHora = Date.MinValue and this flag False,
        ''' so check the flag before using the date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaHoraSpecified() As Boolean
            Get
                Return Me.fechaHoraFieldSpecified
            End Get
            Set
                Me.fechaHoraFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A String needs no flag: a missing element leaves Nothing, and Nothing is skipped on
        ''' writing because IsNullable is not set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servidor() As String
            Get
                Return Me.servidorField
            End Get
            Set
                Me.servidorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of a single-person query: one metadata element and one persona element. Either is
    ''' Nothing when the reply omits it, so check both before reading their members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/")>  _
    Public Class personaReturn
        
        ''' <summary>
        ''' Nothing until a metadata element is read or a value is assigned.
        ''' </summary>
        Private metadataField As metadata
        
        ''' <summary>
        ''' Holds the whole person record. It is Nothing when the reply carries metadata only.
        ''' </summary>
        Private personaField As persona
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property metadata() As metadata
            Get
                Return Me.metadataField
            End Get
            Set
                Me.metadataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes from the property name, so renaming this property changes the XML
        ''' it reads and writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property persona() As persona
            Get
                Return Me.personaField
            End Get
            Set
                Me.personaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One person or entity as a flat record. Value-type members come in value/Specified pairs,
    ''' strings are Nothing when absent, and repeated children are arrays. Because XmlTypeAttribute
    ''' gives no TypeName, the XML type name is the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class persona
        
        ''' <summary>
        ''' Backs repeated actividad elements. A persona with three actividad children gives a
        ''' three-item array.
        ''' </summary>
        Private actividadField() As actividad
        
        Private apellidoField As String
        
        ''' <summary>
        ''' For this Integer, 0 is both the default and a valid value. Only
        ''' cantidadSociosEmpresaMonoFieldSpecified tells a sent 0 from a missing element.
        ''' </summary>
        Private cantidadSociosEmpresaMonoField As Integer
        
        Private cantidadSociosEmpresaMonoFieldSpecified As Boolean
        
        Private categoriaField() As categoria
        
        ''' <summary>
        ''' The items are Nullable(Of Long), so an element marked xsi:nil becomes a Nothing entry
        ''' instead of failing to parse as Long.
        ''' </summary>
        Private claveInactivaAsociadaField() As System.Nullable(Of Long)
        
        ''' <summary>
        ''' A single complex child rather than an array, so at most one dependencia is kept.
        ''' </summary>
        Private dependenciaField As dependencia
        
        Private domicilioField() As domicilio
        
        Private emailField() As email
        
        Private estadoClaveField As String
        
        ''' <summary>
        ''' Each Date field from here to fechaVencimientoMigracionField has its own Specified flag.
        ''' A date at MinValue with its flag False means the element was absent, not that the date
        ''' is MinValue.
        ''' </summary>
        Private fechaContratoSocialField As Date
        
        Private fechaContratoSocialFieldSpecified As Boolean
        
        Private fechaFallecimientoField As Date
        
        Private fechaFallecimientoFieldSpecified As Boolean
        
        Private fechaInscripcionField As Date
        
        Private fechaInscripcionFieldSpecified As Boolean
        
        Private fechaJubiladoField As Date
        
        Private fechaJubiladoFieldSpecified As Boolean
        
        Private fechaNacimientoField As Date
        
        Private fechaNacimientoFieldSpecified As Boolean
        
        Private fechaVencimientoMigracionField As Date
        
        Private fechaVencimientoMigracionFieldSpecified As Boolean
        
        Private formaJuridicaField As String
        
        ''' <summary>
        ''' Long identifier. It stays 0 with idPersonaFieldSpecified False when the reply omits it.
        ''' </summary>
        Private idPersonaField As Long
        
        Private idPersonaFieldSpecified As Boolean
        
        Private impuestoField() As impuesto
        
        ''' <summary>
        ''' Integer with a presence flag, read the same way as the date fields.
        ''' </summary>
        Private leyJubilacionField As Integer
        
        Private leyJubilacionFieldSpecified As Boolean
        
        Private localidadInscripcionField As String
        
        ''' <summary>
        ''' No range check is done: whatever Integer the reply holds is stored, including values
        ''' outside 1 to 12.
        ''' </summary>
        Private mesCierreField As Integer
        
        Private mesCierreFieldSpecified As Boolean
        
        Private nombreField As String
        
        Private numeroDocumentoField As String
        
        ''' <summary>
        ''' Long with a flag. An absent element and a sent 0 look the same here without
        ''' numeroInscripcionFieldSpecified.
        ''' </summary>
        Private numeroInscripcionField As Long
        
        Private numeroInscripcionFieldSpecified As Boolean
        
        Private organismoInscripcionField As String
        
        Private organismoOriginanteField As String
        
        ''' <summary>
        ''' Double parsed with XML's culture-independent rules, so the reply must use a decimal
        ''' point, not a comma.
        ''' </summary>
        Private porcentajeCapitalNacionalField As Double
        
        Private porcentajeCapitalNacionalFieldSpecified As Boolean
        
        Private provinciaInscripcionField As String
        
        Private razonSocialField As String
        
        ''' <summary>
        ''' Array backing repeated regimen elements, mapped like the other arrays in this class.
        ''' </summary>
        Private regimenField() As regimen
        
        Private relacionField() As relacion
        
        Private sexoField As String
        
        Private telefonoField() As telefono
        
        Private tipoClaveField As String
        
        Private tipoDocumentoField As String
        
        Private tipoOrganismoOriginanteField As String
        
        Private tipoPersonaField As String
        
        Private tipoResidenciaField As String
        
        ''' <summary>
        ''' The element name is given explicitly, so each array item maps to its own actividad
        ''' element directly under persona, with no wrapping parent. IsNullable True writes a
        ''' Nothing item as an empty element with xsi:nil instead of dropping it, which keeps item
        ''' positions on a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("actividad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property actividad() As actividad()
            Get
                Return Me.actividadField
            End Get
            Set
                Me.actividadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set
                Me.apellidoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an XML int. A reply value outside the Integer range makes deserialization
        ''' of the whole reply throw, not just this member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadSociosEmpresaMono() As Integer
            Get
                Return Me.cantidadSociosEmpresaMonoField
            End Get
            Set
                Me.cantidadSociosEmpresaMonoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting cantidadSociosEmpresaMono alone does not send it: this flag must also be set
        ''' True, or the element is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSociosEmpresaMonoSpecified() As Boolean
            Get
                Return Me.cantidadSociosEmpresaMonoFieldSpecified
            End Get
            Set
                Me.cantidadSociosEmpresaMonoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same mapping as actividad: unwrapped repeated categoria elements, with nil items kept as
        ''' Nothing entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("categoria", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property categoria() As categoria()
            Get
                Return Me.categoriaField
            End Get
            Set
                Me.categoriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each item maps to one element. For example, items {5, Nothing} write two
        ''' claveInactivaAsociada elements, the second with xsi:nil, and reading them back gives the
        ''' same two entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("claveInactivaAsociada", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property claveInactivaAsociada() As System.Nullable(Of Long)()
            Get
                Return Me.claveInactivaAsociadaField
            End Get
            Set
                Me.claveInactivaAsociadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Single optional child. It is Nothing when the reply omits it, so check it before reading
        ''' its members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dependencia() As dependencia
            Get
                Return Me.dependenciaField
            End Get
            Set
                Me.dependenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unwrapped repeated domicilio elements, one array item for each element in document
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("domicilio", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property domicilio() As domicilio()
            Get
                Return Me.domicilioField
            End Get
            Set
                Me.domicilioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unwrapped repeated email elements. A nil element becomes a Nothing entry, so check each
        ''' item as well as the array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("email", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property email() As email()
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string, stored exactly as received with no validation.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoClave() As String
            Get
                Return Me.estadoClaveField
            End Get
            Set
                Me.estadoClaveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No DataType is given, so the value is read and written as a full xs:dateTime, not a
        ''' date-only value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaContratoSocial() As Date
            Get
                Return Me.fechaContratoSocialField
            End Get
            Set
                Me.fechaContratoSocialField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read this before fechaContratoSocial: False means the date holds Date.MinValue and was
        ''' not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaContratoSocialSpecified() As Boolean
            Get
                Return Me.fechaContratoSocialFieldSpecified
            End Get
            Set
                Me.fechaContratoSocialFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as fechaContratoSocial: a full dateTime guarded by its own Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaFallecimiento() As Date
            Get
                Return Me.fechaFallecimientoField
            End Get
            Set
                Me.fechaFallecimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When writing, leave this False to omit fechaFallecimiento whatever the date holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaFallecimientoSpecified() As Boolean
            Get
                Return Me.fechaFallecimientoFieldSpecified
            End Get
            Set
                Me.fechaFallecimientoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A full dateTime. When the element is missing it reads as Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaInscripcion() As Date
            Get
                Return Me.fechaInscripcionField
            End Get
            Set
                Me.fechaInscripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for fechaInscripcion, set by the serializer on reading.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaInscripcionSpecified() As Boolean
            Get
                Return Me.fechaInscripcionFieldSpecified
            End Get
            Set
                Me.fechaInscripcionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Guarded by fechaJubiladoSpecified, like the other dates.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaJubilado() As Date
            Get
                Return Me.fechaJubiladoField
            End Get
            Set
                Me.fechaJubiladoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False means fechaJubilado was absent and holds Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaJubiladoSpecified() As Boolean
            Get
                Return Me.fechaJubiladoFieldSpecified
            End Get
            Set
                Me.fechaJubiladoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A full dateTime. Presence must be read from fechaNacimientoSpecified, not inferred from
        ''' the value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaNacimiento() As Date
            Get
                Return Me.fechaNacimientoField
            End Get
            Set
                Me.fechaNacimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for fechaNacimiento.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaNacimientoSpecified() As Boolean
            Get
                Return Me.fechaNacimientoFieldSpecified
            End Get
            Set
                Me.fechaNacimientoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last of the flagged dates, and it follows the same rules.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaVencimientoMigracion() As Date
            Get
                Return Me.fechaVencimientoMigracionField
            End Get
            Set
                Me.fechaVencimientoMigracionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether fechaVencimientoMigracion is emitted on writing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVencimientoMigracionSpecified() As Boolean
            Get
                Return Me.fechaVencimientoMigracionFieldSpecified
            End Get
            Set
                Me.fechaVencimientoMigracionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string with no flag: Nothing when absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property formaJuridica() As String
            Get
                Return Me.formaJuridicaField
            End Get
            Set
                Me.formaJuridicaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long, so large identifiers fit. An absent element reads as 0 with idPersonaSpecified
        ''' False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idPersona() As Long
            Get
                Return Me.idPersonaField
            End Get
            Set
                Me.idPersonaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for idPersona to be written when this object is serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idPersonaSpecified() As Boolean
            Get
                Return Me.idPersonaFieldSpecified
            End Get
            Set
                Me.idPersonaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unwrapped repeated impuesto elements. Nil items become Nothing entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("impuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property impuesto() As impuesto()
            Get
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer that defaults to 0. Read it together with leyJubilacionSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property leyJubilacion() As Integer
            Get
                Return Me.leyJubilacionField
            End Get
            Set
                Me.leyJubilacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for leyJubilacion.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property leyJubilacionSpecified() As Boolean
            Get
                Return Me.leyJubilacionFieldSpecified
            End Get
            Set
                Me.leyJubilacionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadInscripcion() As String
            Get
                Return Me.localidadInscripcionField
            End Get
            Set
                Me.localidadInscripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer stored as received. Its presence is reported by mesCierreSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property mesCierre() As Integer
            Get
                Return Me.mesCierreField
            End Get
            Set
                Me.mesCierreField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False means the reply had no mesCierre and the value is the default 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property mesCierreSpecified() As Boolean
            Get
                Return Me.mesCierreFieldSpecified
            End Get
            Set
                Me.mesCierreFieldSpecified = value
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
        ''' A string, not a number, so any leading zeros in the reply are kept.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroDocumento() As String
            Get
                Return Me.numeroDocumentoField
            End Get
            Set
                Me.numeroDocumentoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long whose presence is tracked by numeroInscripcionSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroInscripcion() As Long
            Get
                Return Me.numeroInscripcionField
            End Get
            Set
                Me.numeroInscripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroInscripcionSpecified() As Boolean
            Get
                Return Me.numeroInscripcionFieldSpecified
            End Get
            Set
                Me.numeroInscripcionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property organismoInscripcion() As String
            Get
                Return Me.organismoInscripcionField
            End Get
            Set
                Me.organismoInscripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property organismoOriginante() As String
            Get
                Return Me.organismoOriginanteField
            End Get
            Set
                Me.organismoOriginanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XML double. For example, the text 12.5 reads as 12.5, while 12,5 fails and throws for
        ''' the whole reply.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeCapitalNacional() As Double
            Get
                Return Me.porcentajeCapitalNacionalField
            End Get
            Set
                Me.porcentajeCapitalNacionalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for porcentajeCapitalNacional, which otherwise reads as 0.0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeCapitalNacionalSpecified() As Boolean
            Get
                Return Me.porcentajeCapitalNacionalFieldSpecified
            End Get
            Set
                Me.porcentajeCapitalNacionalFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property provinciaInscripcion() As String
            Get
                Return Me.provinciaInscripcionField
            End Get
            Set
                Me.provinciaInscripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unwrapped repeated regimen elements, with nil items kept as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("regimen", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property regimen() As regimen()
            Get
                Return Me.regimenField
            End Get
            Set
                Me.regimenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unwrapped repeated relacion elements, one item for each element in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("relacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property relacion() As relacion()
            Get
                Return Me.relacionField
            End Get
            Set
                Me.relacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sexo() As String
            Get
                Return Me.sexoField
            End Get
            Set
                Me.sexoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unwrapped repeated telefono elements. A nil element gives a Nothing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("telefono", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property telefono() As telefono()
            Get
                Return Me.telefonoField
            End Get
            Set
                Me.telefonoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoClave() As String
            Get
                Return Me.tipoClaveField
            End Get
            Set
                Me.tipoClaveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDocumento() As String
            Get
                Return Me.tipoDocumentoField
            End Get
            Set
                Me.tipoDocumentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoOrganismoOriginante() As String
            Get
                Return Me.tipoOrganismoOriginanteField
            End Get
            Set
                Me.tipoOrganismoOriginanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoPersona() As String
            Get
                Return Me.tipoPersonaField
            End Get
            Set
                Me.tipoPersonaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last member of the record. Like every other string here, it is Nothing when the reply
        ''' omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoResidencia() As String
            Get
                Return Me.tipoResidenciaField
            End Get
            Set
                Me.tipoResidenciaField = value
            End Set
        End Property
    End Class
    
End Namespace
