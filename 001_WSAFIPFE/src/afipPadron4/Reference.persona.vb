' Defines XML-serializable data classes for a persona record. The record holds scalar details plus
' repeated actividad, categoria, domicilio, email, impuesto, regimen, relacion and telefono
' children, and one dependencia child. XmlSerializer builds the object graph from the XML by
' matching each element's local name to a property, and writes it back in the same shape. Every
' class is backing fields behind pass-through properties, so no value is checked, copied or
' defaulted on the way in or out. Each optional value-type element is paired with a Boolean
' property ending in Specified that records whether the element is present. Option Strict Off
' allows implicit narrowing and late binding in this file, though the accessors shown use neither.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipPadron4
    
    ''' <summary>
    ''' Root type of the graph. XmlType gives the type's schema namespace, while every member uses
    ''' Unqualified form, so child elements are written and matched by bare local name with no
    ''' prefix. Serializable lets runtime formatters copy all private fields, including the
    ''' Specified flags. DebuggerStepThrough makes the debugger step over these trivial accessors
    ''' instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class persona
        
        ''' <summary>
        ''' Backing array for the repeated actividad elements. It starts as Nothing, so code that
        ''' loops over persona.actividad must check for Nothing first.
        ''' </summary>
        Private actividadField() As actividad
        
        ''' <summary>
        ''' String members need no Specified flag: a Nothing value is left out of the output, and an
        ''' absent element leaves the field Nothing. An empty element gives an empty string instead,
        ''' so Nothing and empty text are two distinct cases for callers.
        ''' </summary>
        Private apellidoField As String
        
        ''' <summary>
        ''' Integer cannot be Nothing, so whether the element was present is tracked by the flag
        ''' below. A 0 here with the flag False means the element was absent; a 0 with the flag True
        ''' means the XML really held 0.
        ''' </summary>
        Private cantidadSociosEmpresaMonoField As Integer
        
        Private cantidadSociosEmpresaMonoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Starts as Nothing like every array field here; the serializer fills it only from
        ''' categoria elements found directly inside persona.
        ''' </summary>
        Private categoriaField() As categoria
        
        ''' <summary>
        ''' Each entry is Nullable(Of Long), so a nil item in the XML becomes an entry without a
        ''' value instead of failing the read. A non-nil item must fit in a Long.
        ''' </summary>
        Private claveInactivaAsociadaField() As System.Nullable(Of Long)
        
        ''' <summary>
        ''' A single nested record rather than an array. It has no Specified flag because the
        ''' reference itself can be Nothing, which both omits it on output and marks it absent on
        ''' input.
        ''' </summary>
        Private dependenciaField As dependencia
        
        Private domicilioField() As domicilio
        
        Private emailField() As email
        
        Private estadoClaveField As String
        
        ''' <summary>
        ''' Date defaults to Date.MinValue, which looks like a real date unless
        ''' fechaContratoSocialFieldSpecified is checked. With no DataType on the element attribute,
        ''' the value is read and written as xs:dateTime text.
        ''' </summary>
        Private fechaContratoSocialField As Date
        
        Private fechaContratoSocialFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same Date and flag pairing as fechaContratoSocial. The same rule holds for every Date
        ''' field in this class: the value field alone cannot show absence.
        ''' </summary>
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
        ''' Long rather than Integer, so identifiers longer than the ten digits an Integer allows
        ''' still fit. Text beyond the Long range makes the whole deserialization throw rather than
        ''' truncate.
        ''' </summary>
        Private idPersonaField As Long
        
        Private idPersonaFieldSpecified As Boolean
        
        Private impuestoField() As impuesto
        
        ''' <summary>
        ''' Integer-typed, so a value above 2,147,483,647 in the XML fails the read, unlike the
        ''' Long-typed idPersona and numeroInscripcion.
        ''' </summary>
        Private leyJubilacionField As Integer
        
        Private leyJubilacionFieldSpecified As Boolean
        
        Private localidadInscripcionField As String
        
        ''' <summary>
        ''' Holds whatever Integer arrives; no range is enforced. Only mesCierreFieldSpecified says
        ''' whether a value was supplied at all.
        ''' </summary>
        Private mesCierreField As Integer
        
        Private mesCierreFieldSpecified As Boolean
        
        Private nombreField As String
        
        Private numeroDocumentoField As String
        
        Private numeroInscripcionField As Long
        
        Private numeroInscripcionFieldSpecified As Boolean
        
        Private organismoInscripcionField As String
        
        Private organismoOriginanteField As String
        
        ''' <summary>
        ''' The one Double in persona. The serializer converts it with culture-invariant XML rules,
        ''' so the decimal separator in the XML is always a dot, whatever the machine's locale.
        ''' </summary>
        Private porcentajeCapitalNacionalField As Double
        
        Private porcentajeCapitalNacionalFieldSpecified As Boolean
        
        Private provinciaInscripcionField As String
        
        Private razonSocialField As String
        
        ''' <summary>
        ''' Same flattened, nil-allowing array mapping as actividadField. Like the others, it is
        ''' stored and handed out by reference.
        ''' </summary>
        Private regimenField() As regimen
        
        Private relacionField() As relacion
        
        ''' <summary>
        ''' Kept as free text, not an enumeration, so any code in the element passes through
        ''' unchanged and no comparison here depends on it.
        ''' </summary>
        Private sexoField As String
        
        Private telefonoField() As telefono
        
        Private tipoClaveField As String
        
        Private tipoDocumentoField As String
        
        Private tipoOrganismoOriginanteField As String
        
        Private tipoPersonaField As String
        
        Private tipoResidenciaField As String
        
        ''' <summary>
        ''' An explicit XmlElement name on an array property flattens the items, so each entry is
        ''' its own actividad element directly inside persona with no wrapper. IsNullable:=true
        ''' writes a Nothing entry as an empty element marked xsi:nil and reads such an element back
        ''' as a Nothing entry, so the array may contain Nothing items.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("actividad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property actividad() As actividad()
            Get
                Return Me.actividadField
            End Get
            Set
                ' Stores the caller's array reference itself, not a copy. Later edits to that
                ' array show through this property, and one array can end up shared between two
                ' persona objects.
                Me.actividadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unqualified form means the element is matched by local name alone. An apellido element
        ''' in some other namespace is skipped as unknown, leaving this property Nothing.
        ''' </summary>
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
        ''' Returns 0, the Integer default, when the element was absent; read
        ''' cantidadSociosEmpresaMonoSpecified to tell that apart from a real 0.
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
        ''' XmlIgnore keeps this flag out of the XML itself. The serializer still finds it by the
        ''' pattern of member name plus Specified: it checks the flag before writing
        ''' cantidadSociosEmpresaMono and sets it True when that element is read. Example: setting
        ''' cantidadSociosEmpresaMono = 3 without also setting this flag to True leaves the element
        ''' out of the output.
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
        ''' Each categoria entry carries its own idImpuesto number; nothing in these classes links
        ''' it to an entry of the impuesto array, so any such matching is done by callers.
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
        ''' With IsNullable, a nil item becomes an entry whose HasValue is False. Reading .Value on
        ''' such an entry throws InvalidOperationException, so check HasValue first.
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
        ''' No IsNullable here, so a Nothing dependencia is omitted entirely instead of being
        ''' written as a nil element.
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
        ''' Items are kept in the order their elements appear in the XML, and are written back in
        ''' array order.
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
        ''' Same flattened mapping. An email entry's direccion and a domicilio's direccion are
        ''' separate members of different classes, so the shared element name causes no clash.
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
        ''' Reading this without checking fechaContratoSocialSpecified yields Date.MinValue for an
        ''' absent element, and date arithmetic would then treat it as a real date.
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
        ''' Must be True for fechaContratoSocial to be written. Assigning the date alone leaves this
        ''' flag False and the element silent.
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
        ''' Same presence rule as the other Date flags: True after a read only if a
        ''' fechaFallecimiento element was present.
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
        ''' Governs fechaInscripcion the same way. A caller building a persona to serialize has to
        ''' set both the date and this flag.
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
        ''' Presence flag for fechaJubilado, following the pattern described at
        ''' cantidadSociosEmpresaMonoSpecified.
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
        ''' Presence flag for fechaNacimiento; with it False, fechaNacimiento reads as
        ''' Date.MinValue.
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
        ''' Presence flag for fechaVencimientoMigracion, the last Date pairing in persona.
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
        ''' Malformed or out-of-range text for this Long makes XmlSerializer.Deserialize throw an
        ''' InvalidOperationException that wraps the parse error. The whole persona is then lost,
        ''' not just this field.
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
        ''' When False, idPersona is omitted on output even if it holds a nonzero value. After a
        ''' read it is True only if the element was present.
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
        ''' Flattened impuesto items directly under persona, with nil entries allowed. categoria and
        ''' regimen entries carry idImpuesto values that refer to this list only by number.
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
        ''' Integer-typed: text beyond Integer range fails the whole read, as described for
        ''' idPersona.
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
        ''' Presence flag for leyJubilacion, following the same Specified pattern.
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
        ''' The setter stores any Integer, including 0 or negatives; nothing here checks the range.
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
        ''' Tells a supplied mesCierre from the default 0; set it True when building a persona that
        ''' should carry the element.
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
        ''' Long-typed like idPersona, so long registration numbers fit. Its presence is tracked by
        ''' numeroInscripcionSpecified.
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
        ''' Parsed with culture-invariant XML rules, so 12.5 in the XML becomes 12.5 on any locale.
        ''' The special texts INF, -INF and NaN are also accepted as written.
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
        ''' Presence flag for porcentajeCapitalNacional. A stored 0.0 is only meaningful when this
        ''' is True.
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
        ''' Flattened regimen items with nil entries allowed. Each entry has its own idImpuesto and
        ''' idRegimen values.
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
        ''' Same flattened, nil-allowing mapping; entries are stored exactly as the serializer
        ''' builds them.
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
        ''' Same flattened mapping as the other arrays. Since IsNullable is set, callers iterating
        ''' telefono must allow for Nothing entries as well as a Nothing array.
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
        
        ''' <summary>
        ''' Stored as raw text. No code here branches on it, so which child arrays end up filled
        ''' depends only on the XML received.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoPersona() As String
            Get
                Return Me.tipoPersonaField
            End Get
            Set
                Me.tipoPersonaField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' One entry of persona.actividad: a description string, a Long identifier and three Integer
    ''' values, each value-type member paired with a Specified flag. XmlType names the type's schema
    ''' namespace, while the entry element itself is matched unqualified, as set on the persona
    ''' property.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class actividad
        
        Private descripcionActividadField As String
        
        ''' <summary>
        ''' Long, so identifiers past Integer range fit. A 0 with idActividadFieldSpecified False
        ''' means the element was absent.
        ''' </summary>
        Private idActividadField As Long
        
        Private idActividadFieldSpecified As Boolean
        
        ''' <summary>
        ''' An Integer passed through uninterpreted; 0 counts as a real value only when
        ''' nomencladorFieldSpecified is True.
        ''' </summary>
        Private nomencladorField As Integer
        
        Private nomencladorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held as received. The order of persona.actividad follows the XML, not this number, so
        ''' sorting by orden is left to callers.
        ''' </summary>
        Private ordenField As Integer
        
        Private ordenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as one Integer; nothing here splits it into parts or checks its range.
        ''' </summary>
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionActividad() As String
            Get
                Return Me.descripcionActividadField
            End Get
            Set
                Me.descripcionActividadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idActividad() As Long
            Get
                Return Me.idActividadField
            End Get
            Set
                Me.idActividadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for idActividad, following the Specified pattern used throughout this
        ''' file.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idActividadSpecified() As Boolean
            Get
                Return Me.idActividadFieldSpecified
            End Get
            Set
                Me.idActividadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nomenclador() As Integer
            Get
                Return Me.nomencladorField
            End Get
            Set
                Me.nomencladorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nomencladorSpecified() As Boolean
            Get
                Return Me.nomencladorFieldSpecified
            End Get
            Set
                Me.nomencladorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ordenSpecified() As Boolean
            Get
                Return Me.ordenFieldSpecified
            End Get
            Set
                Me.ordenFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of persona.categoria: two strings and three Integers, each Integer with a
    ''' Specified flag. The instance stands alone, with no reference back to its persona.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class categoria
        
        Private descripcionCategoriaField As String
        
        Private estadoField As String
        
        ''' <summary>
        ''' An Integer with its own presence flag; the same number may appear in many entries, since
        ''' nothing enforces uniqueness across the array.
        ''' </summary>
        Private idCategoriaField As Integer
        
        Private idCategoriaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The number that ties a categoria to an impuesto, matched only by equal value. The
        ''' Integer type means larger values fail the read.
        ''' </summary>
        Private idImpuestoField As Integer
        
        Private idImpuestoFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionCategoria() As String
            Get
                Return Me.descripcionCategoriaField
            End Get
            Set
                Me.descripcionCategoriaField = value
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
        Public Property idCategoria() As Integer
            Get
                Return Me.idCategoriaField
            End Get
            Set
                Me.idCategoriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for idCategoria to be written; after a read it shows whether the element
        ''' was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idCategoriaSpecified() As Boolean
            Get
                Return Me.idCategoriaFieldSpecified
            End Get
            Set
                Me.idCategoriaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idImpuestoSpecified() As Boolean
            Get
                Return Me.idImpuestoFieldSpecified
            End Get
            Set
                Me.idImpuestoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A single nested record under persona, with one string and one Integer. Because
    ''' persona.dependencia has no IsNullable, a Nothing instance is omitted rather than written as
    ''' nil.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dependencia
        
        Private descripcionDependenciaField As String
        
        ''' <summary>
        ''' Reads as 0 when absent; idDependenciaFieldSpecified separates that from a real 0.
        ''' </summary>
        Private idDependenciaField As Integer
        
        Private idDependenciaFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionDependencia() As String
            Get
                Return Me.descripcionDependenciaField
            End Get
            Set
                Me.descripcionDependenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idDependencia() As Integer
            Get
                Return Me.idDependenciaField
            End Get
            Set
                Me.idDependenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idDependenciaSpecified() As Boolean
            Get
                Return Me.idDependenciaFieldSpecified
            End Get
            Set
                Me.idDependenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of persona.domicilio. Every member is a string except idProvincia, which is
    ''' therefore the only one with a Specified flag.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class domicilio
        
        ''' <summary>
        ''' A String, not a number, so leading zeros and letters in the code survive a round trip.
        ''' </summary>
        Private codPostalField As String
        
        Private datoAdicionalField As String
        
        Private descripcionProvinciaField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' The numeric counterpart of descripcionProvincia; the two are stored independently and
        ''' never checked against each other.
        ''' </summary>
        Private idProvinciaField As Integer
        
        Private idProvinciaFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private tipoDatoAdicionalField As String
        
        Private tipoDomicilioField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPostal() As String
            Get
                Return Me.codPostalField
            End Get
            Set
                Me.codPostalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datoAdicional() As String
            Get
                Return Me.datoAdicionalField
            End Get
            Set
                Me.datoAdicionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionProvincia() As String
            Get
                Return Me.descripcionProvinciaField
            End Get
            Set
                Me.descripcionProvinciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idProvincia() As Integer
            Get
                Return Me.idProvinciaField
            End Get
            Set
                Me.idProvinciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False after a read when no idProvincia element came in. idProvincia then reads 0, which
        ''' must not be taken as a real code.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idProvinciaSpecified() As Boolean
            Get
                Return Me.idProvinciaFieldSpecified
            End Get
            Set
                Me.idProvinciaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDatoAdicional() As String
            Get
                Return Me.tipoDatoAdicionalField
            End Get
            Set
                Me.tipoDatoAdicionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDomicilio() As String
            Get
                Return Me.tipoDomicilioField
            End Get
            Set
                Me.tipoDomicilioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of persona.email. It has only strings and so no Specified flags: every member
    ''' absent from the XML reads back as Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class email
        
        Private direccionField As String
        
        Private estadoField As String
        
        Private tipoEmailField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property direccion() As String
            Get
                Return Me.direccionField
            End Get
            Set
                Me.direccionField = value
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
        Public Property tipoEmail() As String
            Get
                Return Me.tipoEmailField
            End Get
            Set
                Me.tipoEmailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of persona.impuesto. ffInscripcion is its only Date and follows the same
    ''' Date.MinValue rule as the persona dates.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class impuesto
        
        Private descripcionImpuestoField As String
        
        ''' <summary>
        ''' An Integer passed through as received, with presence tracked by
        ''' diaPeriodoFieldSpecified.
        ''' </summary>
        Private diaPeriodoField As Integer
        
        Private diaPeriodoFieldSpecified As Boolean
        
        Private estadoField As String
        
        ''' <summary>
        ''' Defaults to Date.MinValue when absent and is read as xs:dateTime text when present.
        ''' </summary>
        Private ffInscripcionField As Date
        
        Private ffInscripcionFieldSpecified As Boolean
        
        ''' <summary>
        ''' The number other records use to refer to this entry. Nothing enforces that it is unique
        ''' within persona.impuesto.
        ''' </summary>
        Private idImpuestoField As Integer
        
        Private idImpuestoFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionImpuesto() As String
            Get
                Return Me.descripcionImpuestoField
            End Get
            Set
                Me.descripcionImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diaPeriodo() As Integer
            Get
                Return Me.diaPeriodoField
            End Get
            Set
                Me.diaPeriodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property diaPeriodoSpecified() As Boolean
            Get
                Return Me.diaPeriodoFieldSpecified
            End Get
            Set
                Me.diaPeriodoFieldSpecified = value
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
        Public Property ffInscripcion() As Date
            Get
                Return Me.ffInscripcionField
            End Get
            Set
                Me.ffInscripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for ffInscripcion to be written, even when a date has been assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ffInscripcionSpecified() As Boolean
            Get
                Return Me.ffInscripcionFieldSpecified
            End Get
            Set
                Me.ffInscripcionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idImpuestoSpecified() As Boolean
            Get
                Return Me.idImpuestoFieldSpecified
            End Get
            Set
                Me.idImpuestoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of persona.regimen: three strings and four Integers, each Integer with a Specified
    ''' flag. idImpuesto can group a regimen with the impuesto entry of the same number, but that
    ''' grouping is left to callers.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a4.soap.ws.server.puc.sr/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class regimen
        
        Private descripcionRegimenField As String
        
        Private diaPeriodoField As Integer
        
        Private diaPeriodoFieldSpecified As Boolean
        
        Private estadoField As String
        
        Private idImpuestoField As Integer
        
        Private idImpuestoFieldSpecified As Boolean
        
        ''' <summary>
        ''' An Integer stored as received; with idRegimenFieldSpecified False it reads 0 and should
        ''' be treated as absent.
        ''' </summary>
        Private idRegimenField As Integer
        
        Private idRegimenFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        Private tipoRegimenField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionRegimen() As String
            Get
                Return Me.descripcionRegimenField
            End Get
            Set
                Me.descripcionRegimenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diaPeriodo() As Integer
            Get
                Return Me.diaPeriodoField
            End Get
            Set
                Me.diaPeriodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property diaPeriodoSpecified() As Boolean
            Get
                Return Me.diaPeriodoFieldSpecified
            End Get
            Set
                Me.diaPeriodoFieldSpecified = value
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
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                Me.idImpuestoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for this entry's idImpuesto. A 0 read while this is False does not refer
        ''' to any impuesto entry.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idImpuestoSpecified() As Boolean
            Get
                Return Me.idImpuestoFieldSpecified
            End Get
            Set
                Me.idImpuestoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idRegimen() As Integer
            Get
                Return Me.idRegimenField
            End Get
            Set
                Me.idRegimenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idRegimenSpecified() As Boolean
            Get
                Return Me.idRegimenFieldSpecified
            End Get
            Set
                Me.idRegimenFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for periodo, the last value-type member of regimen.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain string like the other tipo members: Nothing means omitted, and an empty element
        ''' reads back as an empty string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoRegimen() As String
            Get
                Return Me.tipoRegimenField
            End Get
            Set
                Me.tipoRegimenField = value
            End Set
        End Property
    End Class
    
End Namespace
