Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Xml.Serialization

Namespace afipPadron5
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class regimen
        
        ''' <summary>
        ''' One tax regime entry. The XmlType namespace must match the service schema, or the
        ''' serializer will not bind these elements. An Integer cannot be Nothing, so each numeric
        ''' field has a paired Specified flag: False means the element was absent and the value is
        ''' only 0.
        ''' </summary>
        Private descripcionRegimenField As String
        
        ''' <summary>
        ''' Backing store for idImpuesto. The Serializable attribute on the class lets runtime
        ''' formatters copy this and the other private fields directly, without going through the
        ''' properties.
        ''' </summary>
        Private idImpuestoField As Integer
        
        ''' <summary>
        ''' Kept apart from idImpuestoField, and nothing in the class links the two, so a value and
        ''' its flag can disagree if each is set on its own.
        ''' </summary>
        Private idImpuestoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds idRegimen. A reply whose idRegimen element contains 7 stores 7 here and sets
        ''' idRegimenFieldSpecified True; a reply without that element leaves 0 and False.
        ''' </summary>
        Private idRegimenField As Integer
        
        ''' <summary>
        ''' The serializer reads this through idRegimenSpecified to decide whether idRegimen is
        ''' written when the object is serialized.
        ''' </summary>
        Private idRegimenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing store for periodo in regimen. No range or format is checked here, so any Integer
        ''' the reply holds is kept.
        ''' </summary>
        Private periodoField As Integer
        
        ''' <summary>
        ''' The serializer sets this True only when a periodo element is present inside the regimen
        ''' element.
        ''' </summary>
        Private periodoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A reference-type field, so absence needs no flag: it stays Nothing when no tipoRegimen
        ''' element arrives.
        ''' </summary>
        Private tipoRegimenField As String
        
        ''' <summary>
        ''' Form Unqualified means these child elements carry no namespace. Changing it would stop
        ''' response elements from matching, which leaves the properties at their defaults without
        ''' any error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionRegimen() As String
            Get
                ' Returns the stored string as is. DebuggerStepThrough on the class makes the
                ' debugger step over this accessor and every other accessor here.
                Return Me.descripcionRegimenField
            End Get
            Set
                ' Stores the value with no validation or trimming. Assigning Nothing makes the
                ' serializer leave out the descripcionRegimen element, because this element is not
                ' declared nullable.
                Me.descripcionRegimenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element text is parsed as xs:int. Text that is not a valid integer makes Deserialize
        ''' throw InvalidOperationException rather than leaving 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpuesto() As Integer
            Get
                Return Me.idImpuestoField
            End Get
            Set
                ' Assigning here leaves idImpuestoFieldSpecified untouched, so an object read from
                ' a reply and then edited keeps the flag that the reply produced.
                Me.idImpuestoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When building an object by hand, set this to True alongside idImpuesto. Otherwise the
        ''' value is left out when serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idImpuestoSpecified() As Boolean
            Get
                ' The XmlSerializer finds this member by its name pattern, the element name
                ' followed by Specified, even though XmlIgnore keeps it out of the XML itself.
                Return Me.idImpuestoFieldSpecified
            End Get
            Set
                ' The serializer calls this setter with True as soon as it reads an idImpuesto
                ' element.
                Me.idImpuestoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idRegimen() As Integer
            Get
                ' Returns 0 both for a missing element and for an explicit 0. Only
                ' idRegimenSpecified tells the two apart.
                Return Me.idRegimenField
            End Get
            Set
                ' As with idImpuesto, this setter does not raise the matching flag.
                Me.idRegimenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps any element named idRegimenSpecified out of reading and writing. Only
        ''' idRegimen itself travels in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idRegimenSpecified() As Boolean
            Get
                ' Example: a reply that sends idRegimen as 0 gives idRegimen 0 with this getter
                ' True. A reply that leaves it out gives 0 with False.
                Return Me.idRegimenFieldSpecified
            End Get
            Set
                Me.idRegimenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' periodo is stored as a plain Integer with no date conversion, so callers get whatever
        ''' number the service encodes.
        ''' </summary>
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
        ''' 0 with the flag False means no period was sent, not period zero.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                ' The serializer honours this on output. With False, periodo is not written even
                ' when periodo holds a nonzero value.
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unqualified like its siblings. The string is kept exactly as sent and is not checked
        ''' against any set of allowed codes.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class datosRegimenGeneral
        
        ''' <summary>
        ''' General-regime data. The three arrays are unwrapped: each item is a repeated element
        ''' named actividad, impuesto or regimen directly under this one, with no enclosing list
        ''' element.
        ''' </summary>
        Private actividadField() As actividad
        
        ''' <summary>
        ''' Holds one categoria instance that the serializer builds from the element. Its numeric
        ''' fields still follow their own Specified flags.
        ''' </summary>
        Private categoriaAutonomoField As categoria
        
        ''' <summary>
        ''' Array field. When the reply repeats impuesto three times, the serializer collects the
        ''' three items, in document order, into an array of length 3.
        ''' </summary>
        Private impuestoField() As impuesto
        
        ''' <summary>
        ''' Filled the same way as actividadField, with one regimen object per regimen element.
        ''' </summary>
        Private regimenField() As regimen
        
        ''' <summary>
        ''' With IsNullable True, an item may arrive as xsi:nil and becomes a Nothing entry in the
        ''' array. Loops must check each entry as well as the array itself.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("actividad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property actividad() As actividad()
            Get
                ' Returns the held array itself, not a copy, so changing an item through the
                ' result changes this object.
                Return Me.actividadField
            End Get
            Set
                ' Replaces the whole array. On output each entry becomes one actividad element,
                ' and a Nothing entry becomes an empty element marked xsi:nil because IsNullable
                ' is True.
                Me.actividadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A single category element, shared in type with datosMonotributo.categoriaMonotributo. It
        ''' is Nothing when the element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaAutonomo() As categoria
            Get
                ' Test the result for Nothing before reading its members, or a
                ' NullReferenceException follows.
                Return Me.categoriaAutonomoField
            End Get
            Set
                ' Assigning Nothing drops categoriaAutonomo from the serialized output, because
                ' this element is not declared nullable.
                Me.categoriaAutonomoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same unwrapped, nullable pattern as actividad: impuesto items sit directly
        ''' under datosRegimenGeneral, and an xsi:nil item yields a Nothing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("impuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property impuesto() As impuesto()
            Get
                ' Returns the array reference itself. Check the array for Nothing before reading
                ' its Length, because the field starts out as Nothing.
                Return Me.impuestoField
            End Get
            Set
                Me.impuestoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name regimen matches both this property and its item type. The serializer
        ''' maps each regimen element to one regimen object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("regimen", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property regimen() As regimen()
            Get
                ' Entries keep document order, so index 0 holds the first regimen element of the
                ' reply.
                Return Me.regimenField
            End Get
            Set
                ' Replaces the array reference. Later changes to the array passed in are seen
                ' through this property as well.
                Me.regimenField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class actividad
        
        ''' <summary>
        ''' One economic activity. idActividad is Long while the other ids are Integer. A value
        ''' beyond the Integer range fits here, but in an Integer field it makes deserialization
        ''' throw InvalidOperationException.
        ''' </summary>
        Private descripcionActividadField As String
        
        ''' <summary>
        ''' Stored as Long. Converting it to Integer with CInt throws OverflowException for any
        ''' value above 2147483647, so keep it in a Long.
        ''' </summary>
        Private idActividadField As Long
        
        ''' <summary>
        ''' Tells whether idActividad came in the reply. A 0 in idActividadField with this False
        ''' means the element was absent.
        ''' </summary>
        Private idActividadFieldSpecified As Boolean
        
        ''' <summary>
        ''' nomenclador has its own Specified flag, and the code does not tie it to idActividad in
        ''' any way.
        ''' </summary>
        Private nomencladorField As Integer
        
        Private nomencladorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing store for orden. An absent orden element leaves 0 here.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' Set True by the serializer only when an orden element was read.
        ''' </summary>
        Private ordenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has the same name as regimen.periodo but is a separate field in a separate type, and the
        ''' two are filled independently.
        ''' </summary>
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionActividad() As String
            Get
                ' Returns Nothing when no descripcionActividad element arrived.
                Return Me.descripcionActividadField
            End Get
            Set
                Me.descripcionActividadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is parsed from xs:long text. Non-numeric text makes Deserialize throw
        ''' InvalidOperationException.
        ''' </summary>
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
        ''' When building an actividad to send, set this True, or idActividad is left out of the XML
        ''' even if it holds a value.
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
        
        ''' <summary>
        ''' Parsed as xs:int, and stored with no link to any other field.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nomenclador() As Integer
            Get
                Return Me.nomencladorField
            End Get
            Set
                Me.nomencladorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False here means the nomenclador element was missing, so the 0 in nomenclador carries no
        ''' meaning.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nomencladorSpecified() As Boolean
            Get
                Return Me.nomencladorFieldSpecified
            End Get
            Set
                Me.nomencladorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check ordenSpecified before sorting by orden, because every absent value reads as 0 and
        ''' would sort first.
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
        ''' Example: items whose orden is 2, absent and 1 read as 2, 0 and 1. Filtering on this flag
        ''' first leaves 1 and 2, in the right order.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ordenSpecified() As Boolean
            Get
                Return Me.ordenFieldSpecified
            End Get
            Set
                Me.ordenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Integer period field as in regimen and categoria, with no conversion applied.
        ''' </summary>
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
        ''' When serializing, periodo is written only if this is True.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class categoria
        
        ''' <summary>
        ''' Tax category, used by both datosRegimenGeneral.categoriaAutonomo and
        ''' datosMonotributo.categoriaMonotributo. Its numeric fields follow the same Specified rule
        ''' as regimen.
        ''' </summary>
        Private descripcionCategoriaField As String
        
        ''' <summary>
        ''' Backing store for idCategoria. A 0 here with idCategoriaFieldSpecified False means the
        ''' element was missing.
        ''' </summary>
        Private idCategoriaField As Integer
        
        Private idCategoriaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Named like regimen.idImpuesto and impuesto.idImpuesto. The code keeps these in separate
        ''' types and never cross-checks them.
        ''' </summary>
        Private idImpuestoField As Integer
        
        Private idImpuestoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing store for periodo in categoria, filled only from a periodo element inside this
        ''' categoria.
        ''' </summary>
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionCategoria() As String
            Get
                ' Returns Nothing when no descripcionCategoria element arrived.
                Return Me.descripcionCategoriaField
            End Get
            Set
                Me.descripcionCategoriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Parsed as xs:int. Invalid text makes Deserialize throw rather than leaving 0.
        ''' </summary>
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
        ''' The serializer reads this to decide whether idCategoria is written, and sets it when it
        ''' reads that element.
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
        
        ''' <summary>
        ''' Because categoria fills both categoriaAutonomo and categoriaMonotributo, this property
        ''' reads the same in either place.
        ''' </summary>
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
        ''' With False, idImpuesto is neither meaningful on read nor written on output.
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
        
        ''' <summary>
        ''' Stored as a plain Integer with no date conversion.
        ''' </summary>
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
        ''' Test this before using periodo, since 0 alone does not show whether a period was sent.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class impuesto
        
        ''' <summary>
        ''' Tax registration. The same type fills the impuesto arrays of both regime classes, so any
        ''' change affects both.
        ''' </summary>
        Private descripcionImpuestoField As String
        
        ''' <summary>
        ''' Backing store for idImpuesto in impuesto. It stays 0 when the element is absent.
        ''' </summary>
        Private idImpuestoField As Integer
        
        ''' <summary>
        ''' Raised by the serializer only when an idImpuesto element sits inside this impuesto.
        ''' </summary>
        Private idImpuestoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing store for periodo in impuesto, with its own flag below.
        ''' </summary>
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Returns Nothing when no descripcionImpuesto element arrived.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionImpuesto() As String
            Get
                Return Me.descripcionImpuestoField
            End Get
            Set
                Me.descripcionImpuestoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Parsed as xs:int. A non-numeric value makes Deserialize throw InvalidOperationException.
        ''' </summary>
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
        ''' Set this True together with idImpuesto when building an impuesto to send.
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
        
        ''' <summary>
        ''' Plain Integer, kept as sent.
        ''' </summary>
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
        ''' False means periodo was absent, whatever periodo currently reads.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class relacion
        
        ''' <summary>
        ''' A related person, as listed in datosMonotributo.componenteDeSociedad. The surname, first
        ''' name and company-name fields are separate strings, and any of them may be Nothing.
        ''' </summary>
        Private apellidoPersonaAsociadaField As String
        
        ''' <summary>
        ''' An absent date leaves the default Date value here. Test ffRelacionSpecified before using
        ''' ffRelacion.
        ''' </summary>
        Private ffRelacionField As Date
        
        ''' <summary>
        ''' The serializer raises this when it reads an ffRelacion element, and it also decides
        ''' whether ffRelacion is written.
        ''' </summary>
        Private ffRelacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' ffVencimientoSpecified False means no expiry was sent, not an expiry at the minimum
        ''' date.
        ''' </summary>
        Private ffVencimientoField As Date
        
        ''' <summary>
        ''' Paired with ffVencimientoField in the same way as the ffRelacion pair.
        ''' </summary>
        Private ffVencimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A 0 here with the flag False means no associated id came back.
        ''' </summary>
        Private idPersonaAsociadaField As Long
        
        ''' <summary>
        ''' Raised only when an idPersonaAsociada element is read, and consulted before
        ''' idPersonaAsociada is written.
        ''' </summary>
        Private idPersonaAsociadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' First-name string, Nothing when the element is absent.
        ''' </summary>
        Private nombrePersonaAsociadaField As String
        
        ''' <summary>
        ''' Company-name string, kept apart from the surname and first-name fields, and Nothing when
        ''' the element is absent.
        ''' </summary>
        Private razonSocialPersonaAsociadaField As String
        
        ''' <summary>
        ''' String with no Specified pair, since Nothing already marks absence.
        ''' </summary>
        Private tipoComponenteField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellidoPersonaAsociada() As String
            Get
                Return Me.apellidoPersonaAsociadaField
            End Get
            Set
                Me.apellidoPersonaAsociadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Parsed as xs:dateTime because no DataType is given. Text that is not a valid dateTime
        ''' makes Deserialize throw InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ffRelacion() As Date
            Get
                Return Me.ffRelacionField
            End Get
            Set
                Me.ffRelacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this True when assigning ffRelacion by hand, or the date is not written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ffRelacionSpecified() As Boolean
            Get
                Return Me.ffRelacionFieldSpecified
            End Get
            Set
                Me.ffRelacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Parsed as xs:dateTime, like ffRelacion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ffVencimiento() As Date
            Get
                Return Me.ffVencimientoField
            End Get
            Set
                Me.ffVencimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer reads this before writing ffVencimiento and sets it when reading that
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ffVencimientoSpecified() As Boolean
            Get
                Return Me.ffVencimientoFieldSpecified
            End Get
            Set
                Me.ffVencimientoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long, like idActividad, so values above the Integer range are held without error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idPersonaAsociada() As Long
            Get
                Return Me.idPersonaAsociadaField
            End Get
            Set
                Me.idPersonaAsociadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With False, idPersonaAsociada is not written on output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idPersonaAsociadaSpecified() As Boolean
            Get
                Return Me.idPersonaAsociadaFieldSpecified
            End Get
            Set
                Me.idPersonaAsociadaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns Nothing when no nombrePersonaAsociada element arrived.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombrePersonaAsociada() As String
            Get
                Return Me.nombrePersonaAsociadaField
            End Get
            Set
                Me.nombrePersonaAsociadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns Nothing when no razonSocialPersonaAsociada element arrived.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialPersonaAsociada() As String
            Get
                Return Me.razonSocialPersonaAsociadaField
            End Get
            Set
                Me.razonSocialPersonaAsociadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as the raw string sent, with no mapping to any fixed set of values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComponente() As String
            Get
                Return Me.tipoComponenteField
            End Get
            Set
                Me.tipoComponenteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class datosMonotributo
        
        ''' <summary>
        ''' Simplified-regime data. actividadMonotributista and categoriaMonotributo are single
        ''' elements. componenteDeSociedad and impuesto are unwrapped repeated elements that may
        ''' hold Nothing entries.
        ''' </summary>
        Private actividadMonotributistaField As actividad
        
        ''' <summary>
        ''' Uses the same categoria type as categoriaAutonomo, so both fields follow identical rules
        ''' for reading and writing.
        ''' </summary>
        Private categoriaMonotributoField As categoria
        
        ''' <summary>
        ''' One relacion per componenteDeSociedad element, kept in document order.
        ''' </summary>
        Private componenteDeSociedadField() As relacion
        
        ''' <summary>
        ''' Same element name, impuesto, and same item type as in datosRegimenGeneral. The different
        ''' enclosing type keeps the two arrays apart.
        ''' </summary>
        Private impuestoField() As impuesto
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actividadMonotributista() As actividad
            Get
                ' Returns Nothing when the reply holds no actividadMonotributista element. Test
                ' for it before reading idActividad or orden.
                Return Me.actividadMonotributistaField
            End Get
            Set
                Me.actividadMonotributistaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A single categoria, not an array. Its numeric fields need their Specified flags checked.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaMonotributo() As categoria
            Get
                Return Me.categoriaMonotributoField
            End Get
            Set
                Me.categoriaMonotributoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable True: an xsi:nil componenteDeSociedad element yields a Nothing entry, and a
        ''' Nothing entry is written back as xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("componenteDeSociedad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property componenteDeSociedad() As relacion()
            Get
                ' Returns the array itself. Both the array and its entries may be Nothing.
                Return Me.componenteDeSociedadField
            End Get
            Set
                Me.componenteDeSociedadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same nullable, unwrapped pattern as componenteDeSociedad.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("impuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property impuesto() As impuesto()
            Get
                Return Me.impuestoField
            End Get
            Set
                ' Replaces the array reference. An array of length 0 or Nothing writes no impuesto
                ' elements.
                Me.impuestoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class domicilio
        
        ''' <summary>
        ''' One address. Every field except idProvincia is a String and comes through as sent, with
        ''' no conversion. idProvincia is the only field with a Specified flag.
        ''' </summary>
        Private codPostalField As String
        
        ''' <summary>
        ''' Free-text extra address detail, Nothing when the element is absent.
        ''' </summary>
        Private datoAdicionalField As String
        
        Private descripcionProvinciaField As String
        
        ''' <summary>
        ''' Street address as one string, with no parsing into parts.
        ''' </summary>
        Private direccionField As String
        
        ''' <summary>
        ''' Backing store for idProvincia. It stays 0 when the element is absent.
        ''' </summary>
        Private idProvinciaField As Integer
        
        ''' <summary>
        ''' Raised by the serializer when idProvincia is read, and consulted before idProvincia is
        ''' written.
        ''' </summary>
        Private idProvinciaFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private tipoDatoAdicionalField As String
        
        Private tipoDomicilioField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPostal() As String
            Get
                ' codPostal is a String, so leading zeros and letters are kept exactly as sent.
                Return Me.codPostalField
            End Get
            Set
                Me.codPostalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datoAdicional() As String
            Get
                ' Returns Nothing when no datoAdicional element arrived.
                Return Me.datoAdicionalField
            End Get
            Set
                Me.datoAdicionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionProvincia() As String
            Get
                ' The province name is kept as a separate string and is not checked against
                ' idProvincia.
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
        
        ''' <summary>
        ''' Read idProvincia only when idProvinciaSpecified is True; otherwise the 0 stands for
        ''' absence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idProvincia() As Integer
            Get
                ' Parsed as xs:int. Invalid text makes Deserialize throw
                ' InvalidOperationException.
                Return Me.idProvinciaField
            End Get
            Set
                Me.idProvinciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idProvinciaSpecified() As Boolean
            Get
                ' Example: a reply that sends idProvincia 0 gives this True, while one that omits
                ' it gives False. Both read idProvincia as 0.
                Return Me.idProvinciaFieldSpecified
            End Get
            Set
                Me.idProvinciaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As String
            Get
                ' Returns Nothing when no localidad element arrived.
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDatoAdicional() As String
            Get
                ' String kept as sent, describing the kind of datoAdicional.
                Return Me.tipoDatoAdicionalField
            End Get
            Set
                Me.tipoDatoAdicionalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDomicilio() As String
            Get
                ' String kept as sent, with no fixed set of values enforced here.
                Return Me.tipoDomicilioField
            End Get
            Set
                Me.tipoDomicilioField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getPersonaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw results array from the async call; element 0 is the reply.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these, from a completion callback.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState, which back Error,
            ' Cancelled and UserState. UserState lets a handler match this completion to the call
            ' that started it.
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference as given. Only its first element is ever read.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed as personaReturn, so handlers need no cast of their own.
        ''' </summary>
        Public ReadOnly Property Result() As personaReturn
            Get
                ' When the call failed, this throws a TargetInvocationException wrapping Error;
                ' when it was cancelled, it throws InvalidOperationException. Read Error and
                ' Cancelled first to avoid the exception.
                Me.RaiseExceptionIfNecessary
                ' CType from Object: a Nothing element gives Nothing, an object of another type
                ' throws InvalidCastException, and an empty results array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),personaReturn)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class getPersonaListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as in getPersonaCompletedEventArgs: the reply sits at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope limits construction to this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState come from the base class, filled by this call.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is untyped, so callers must cast it to the expected reply type.
        ''' </summary>
        Public ReadOnly Property Result() As Object
            Get
                ' The same rule applies: reading Result after an error or cancellation throws
                ' instead of returning.
                Me.RaiseExceptionIfNecessary
                ' No cast is done here, so a wrong expected type fails only where the caller casts
                ' it.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results, and Result reads only index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, like the other completed-args constructors, so only this assembly builds it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference without copying it.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed as dummyReturn, so the cast happens here rather than in the handler.
        ''' </summary>
        Public ReadOnly Property Result() As dummyReturn
            Get
                ' As with getPersona, reading Result after an error or cancellation throws rather
                ' than returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' A Nothing at index 0 comes back as Nothing, and any other type throws
                ' InvalidCastException.
                Return CType(Me.results(0),dummyReturn)
            End Get
        End Property
    End Class
    
End Namespace
