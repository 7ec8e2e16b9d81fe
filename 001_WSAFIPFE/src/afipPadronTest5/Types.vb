' Types of the personaServiceA5 test client in Reference.vb that Reference.vb does not hold. The service
' and its XML are the same as those of afipPadron5, whose generated types these repeat for this
' client's own namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipPadronTest5
    
    ''' <summary>
    ''' Holds one dependencia element as the XmlSerializer reads and writes it. Its String members
    ''' are written only when they are not Nothing. Each Integer member is paired with a Boolean
    ''' flag, because an Integer cannot be Nothing, so without the flag an absent value could not be
    ''' told apart from a sent 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class dependencia
        
        ''' <summary>
        ''' The code is kept as a String and never converted to a number, so text such as a code
        ''' with a leading zero is read and written unchanged.
        ''' </summary>
        Private codPostalField As String
        
        Private descripcionDependenciaField As String
        
        Private descripcionProvinciaField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' This starts at 0 and stays 0 when the element is missing from the XML, so only the
        ''' matching flag shows whether a 0 came from the service.
        ''' </summary>
        Private idDependenciaField As Integer
        
        ''' <summary>
        ''' This starts as False. A new dependencia therefore writes no idDependencia element until
        ''' the caller sets the Specified property to True, even if idDependencia itself has been
        ''' assigned.
        ''' </summary>
        Private idDependenciaFieldSpecified As Boolean
        
        Private idProvinciaField As Integer
        
        Private idProvinciaFieldSpecified As Boolean
        
        Private localidadField As String
        
        ''' <summary>
        ''' Form Unqualified makes the serializer write and expect this child element with no
        ''' namespace, even though the type itself belongs to the a5 namespace. A reader that looks
        ''' for the element in that namespace will not find it.
        ''' </summary>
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
        Public Property descripcionDependencia() As String
            Get
                Return Me.descripcionDependenciaField
            End Get
            Set
                Me.descripcionDependenciaField = value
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
        
        ''' <summary>
        ''' If idDependencia = 12 and idDependenciaSpecified = True, the element is written with 12.
        ''' If the flag is False, nothing is written. When the XML is read, the flag is set to True
        ''' only if the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idDependencia() As Integer
            Get
                Return Me.idDependenciaField
            End Get
            Set
                Me.idDependenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer pairs this flag with idDependencia by name, through the "Specified"
        ''' suffix. XmlIgnore keeps the flag from being written as an element of its own, so
        ''' renaming either property breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idDependenciaSpecified() As Boolean
            Get
                Return Me.idDependenciaFieldSpecified
            End Get
            Set
                Me.idDependenciaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' This follows the same rule as idDependencia. The value reaches the XML only when
        ''' idProvinciaSpecified is True, and it reads back as 0 when the element is absent.
        ''' </summary>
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
        ''' A caller that copies idProvincia from another object must copy this flag too, or the
        ''' copied value is silently left out of the XML.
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
        
        ''' <summary>
        ''' Like the other String members, a Nothing value here produces no element, and a missing
        ''' element leaves the property as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Holds the metadata element. Its one Date member uses the same Specified flag rule as the
    ''' Integer members elsewhere, and its one String member does not need a flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class metadata
        
        ''' <summary>
        ''' Date is a value type. When the element is absent, this stays at the default Date value
        ''' of 1 January of year 1 at midnight rather than becoming Nothing.
        ''' </summary>
        Private fechaHoraField As Date
        
        ''' <summary>
        ''' This remains False unless fechaHora was read from the XML or the caller sets it. A
        ''' caller should check it before treating fechaHora as a real timestamp.
        ''' </summary>
        Private fechaHoraFieldSpecified As Boolean
        
        Private servidorField As String
        
        ''' <summary>
        ''' The serializer writes and reads this Date as an xs:dateTime value. It is written only
        ''' when fechaHoraSpecified is True.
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
        ''' XmlIgnore keeps this flag out of the XML. The serializer still uses it, through the
        ''' fechaHora plus "Specified" name, to decide whether fechaHora is emitted.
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
        ''' A Nothing value here simply omits the element. No flag is needed, because a String can
        ''' already be Nothing.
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
    ''' Carries error text for the regimen general part as a list of error strings plus one mensaje.
    ''' Its shape matches errorMonotributo, but the two are distinct types and cannot be assigned to
    ''' each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class errorRegimenGeneral
        
        ''' <summary>
        ''' The array starts as Nothing. Its length is the number of error elements, and it is not
        ''' wrapped in a container element.
        ''' </summary>
        Private errorField() As String
        
        Private mensajeField As String
        
        ''' <summary>
        ''' Naming the element "error" on an array makes the serializer write one flat error element
        ''' per item, with no wrapper. IsNullable True writes a Nothing item as an error element
        ''' marked xsi:nil, and such elements read back as Nothing entries. For example, the array
        ''' {"a", Nothing} gives two error elements, the second one nil. The brackets around the
        ''' property name are needed because Error is a Visual Basic keyword.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property [error]() As String()
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This single message sits beside the error list. Either one can be present without the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property mensaje() As String
            Get
                Return Me.mensajeField
            End Get
            Set
                Me.mensajeField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Has the same members and XML rules as errorRegimenGeneral, but it is a separate serialized
    ''' type under its own name in the a5 namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class errorMonotributo
        
        ''' <summary>
        ''' This array follows the same rules as the one in errorRegimenGeneral. It is Nothing until
        ''' it is set or read, and its items may be Nothing.
        ''' </summary>
        Private errorField() As String
        
        Private mensajeField As String
        
        ''' <summary>
        ''' Each item becomes its own error element. A Nothing item is written as nil rather than
        ''' dropped, so the item count in the XML always matches the array length.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property [error]() As String()
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing mensaje produces no element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property mensaje() As String
            Get
                Return Me.mensajeField
            End Get
            Set
                Me.mensajeField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' Holds errors tied to one person. Along with the error list, it carries apellido, nombre and
    ''' an idPersona whose Long value uses the Specified flag rule.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class errorConstancia
        
        ''' <summary>
        ''' A Nothing value omits the element. A missing element leaves the property as Nothing.
        ''' </summary>
        Private apellidoField As String
        
        ''' <summary>
        ''' This array has the same shape as in the other error types: flat error elements, with
        ''' Nothing items written as nil.
        ''' </summary>
        Private errorField() As String
        
        ''' <summary>
        ''' Long holds 64-bit values, so identifiers longer than an Integer can hold still fit. A
        ''' missing element leaves this at 0.
        ''' </summary>
        Private idPersonaField As Long
        
        ''' <summary>
        ''' Until this is True, idPersona is not written, and a read 0 should be treated as unknown
        ''' rather than as an identifier.
        ''' </summary>
        Private idPersonaFieldSpecified As Boolean
        
        Private nombreField As String
        
        ''' <summary>
        ''' Form Unqualified: the apellido element is written with no namespace prefix, like every
        ''' other child element in these types.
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
        ''' IsNullable True: an error element marked xsi:nil reads back as a Nothing entry, so code
        ''' that loops over the array must check each item for Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property [error]() As String()
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, idPersona = 20123456789 with idPersonaSpecified = True is written in full.
        ''' The same value with the flag False is not written at all.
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
        ''' XmlIgnore stops this flag from appearing in the XML. The serializer sets it to True when
        ''' it reads an idPersona element.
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
        ''' A Nothing value omits the element. No flag is needed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class regimen
        
        ''' <summary>
        ''' A regimen element carries three Integer members, each with its own Specified flag, and
        ''' two String members that are controlled by being Nothing or not.
        ''' </summary>
        Private descripcionRegimenField As String
        
        ''' <summary>
        ''' This holds 0 when absent. The flag beside it is the only way to tell an absent value
        ''' from a real 0.
        ''' </summary>
        Private idImpuestoField As Integer
        
        ''' <summary>
        ''' This flag is separate from the idImpuesto flags in categoria and impuesto. Setting one
        ''' object's flag has no effect on another object.
        ''' </summary>
        Private idImpuestoFieldSpecified As Boolean
        
        ''' <summary>
        ''' This defaults to 0. It is written only when idRegimenSpecified is True.
        ''' </summary>
        Private idRegimenField As Integer
        
        ''' <summary>
        ''' This starts False, so a new regimen writes none of its Integer members until their flags
        ''' are set.
        ''' </summary>
        Private idRegimenFieldSpecified As Boolean
        
        ''' <summary>
        ''' This is an Integer with its own flag. A missing periodo element reads back as 0 with
        ''' periodoSpecified False.
        ''' </summary>
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String member: Nothing means the element is omitted.
        ''' </summary>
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
        
        ''' <summary>
        ''' If idImpuesto = 30 and idImpuestoSpecified = False, the XML gets no idImpuesto element.
        ''' Setting the flag to True writes 30.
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
        ''' The serializer reads this flag before writing idImpuesto and sets it to True when it
        ''' reads that element. XmlIgnore keeps the flag itself out of the XML.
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
        ''' This is written only together with a True idRegimenSpecified. After reading, a False
        ''' flag means the service sent no value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idRegimen() As Integer
            Get
                Return Me.idRegimenField
            End Get
            Set
                Me.idRegimenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore applies here too. The pairing with idRegimen depends on the two names matching
        ''' exactly.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idRegimenSpecified() As Boolean
            Get
                Return Me.idRegimenFieldSpecified
            End Get
            Set
                Me.idRegimenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' When periodoSpecified is True, the element is written with its Integer value. When the
        ''' element is absent, this reads as 0.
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
        ''' This flag drives whether periodo is written. It is True after reading only if a periodo
        ''' element was present.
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
        ''' A Nothing value omits the tipoRegimen element.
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
        ''' This array is Nothing until it is set or read. Each item is an actividad object, and an
        ''' item may be Nothing when the XML sent it as nil.
        ''' </summary>
        Private actividadField() As actividad
        
        ''' <summary>
        ''' This is a single categoria object, not an array, so at most one categoriaAutonomo
        ''' element is written. When it is Nothing, the element is left out.
        ''' </summary>
        Private categoriaAutonomoField As categoria
        
        ''' <summary>
        ''' Items are impuesto objects, each with its own Specified flags.
        ''' </summary>
        Private impuestoField() As impuesto
        
        ''' <summary>
        ''' Items are regimen objects, written as flat repeated regimen elements.
        ''' </summary>
        Private regimenField() As regimen
        
        ''' <summary>
        ''' The array is flattened into repeated actividad elements with no wrapper. With IsNullable
        ''' True, a Nothing item becomes an actividad element marked xsi:nil and reads back as a
        ''' Nothing entry.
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
        
        ''' <summary>
        ''' Because this has no IsNullable setting, a Nothing categoriaAutonomo is left out of the
        ''' XML rather than written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaAutonomo() As categoria
            Get
                Return Me.categoriaAutonomoField
            End Get
            Set
                Me.categoriaAutonomoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, an array of two impuesto objects produces two impuesto elements directly
        ''' under datosRegimenGeneral. A Nothing entry is written as a nil impuesto element.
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
        ''' The property name matches its element type, regimen. The element name given here is what
        ''' the serializer uses for each item.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class actividad
        
        ''' <summary>
        ''' An actividad has four numeric members, a Long and three Integers, each with its own
        ''' Specified flag.
        ''' </summary>
        Private descripcionActividadField As String
        
        ''' <summary>
        ''' A Long holds wide identifiers. This is 0 when the element is absent.
        ''' </summary>
        Private idActividadField As Long
        
        ''' <summary>
        ''' This flag must be True for idActividad to be written. The serializer sets it on read
        ''' when the element is present.
        ''' </summary>
        Private idActividadFieldSpecified As Boolean
        
        ''' <summary>
        ''' An Integer that defaults to 0 and is paired with nomencladorSpecified.
        ''' </summary>
        Private nomencladorField As Integer
        
        Private nomencladorFieldSpecified As Boolean
        
        ''' <summary>
        ''' An Integer that is paired with ordenSpecified. A 0 read back means nothing unless the
        ''' flag is True.
        ''' </summary>
        Private ordenField As Integer
        
        Private ordenFieldSpecified As Boolean
        
        ''' <summary>
        ''' An Integer that defaults to 0 and is paired with periodoSpecified.
        ''' </summary>
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Nothing descripcionActividad omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionActividad() As String
            Get
                Return Me.descripcionActividadField
            End Get
            Set
                Me.descripcionActividadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If idActividad = 620100 and idActividadSpecified = True, the element carries 620100. If
        ''' the flag is False, no element is written.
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
        ''' XmlIgnore keeps this out of the XML. The serializer finds it through the "Specified"
        ''' suffix.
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
        ''' This is written only when nomencladorSpecified is True.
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
        ''' This flag pairs with nomenclador by name. Renaming either one breaks the link without
        ''' any error.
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
        ''' This is written only when ordenSpecified is True. A reader gets 0 and False when the
        ''' element is absent.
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
        ''' XmlIgnore applies. This flag decides whether orden is emitted.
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
        ''' This is written only when periodoSpecified is True.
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
        ''' This is True after reading only if a periodo element came in.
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
        ''' A categoria has one String and three Integers, each Integer with its own Specified flag.
        ''' </summary>
        Private descripcionCategoriaField As String
        
        ''' <summary>
        ''' This defaults to 0 and is paired with idCategoriaSpecified.
        ''' </summary>
        Private idCategoriaField As Integer
        
        Private idCategoriaFieldSpecified As Boolean
        
        ''' <summary>
        ''' This defaults to 0 and is paired with this class's own idImpuestoSpecified.
        ''' </summary>
        Private idImpuestoField As Integer
        
        Private idImpuestoFieldSpecified As Boolean
        
        ''' <summary>
        ''' This defaults to 0 and is paired with periodoSpecified.
        ''' </summary>
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Nothing value omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionCategoria() As String
            Get
                Return Me.descripcionCategoriaField
            End Get
            Set
                Me.descripcionCategoriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, idCategoria = 0 with idCategoriaSpecified = True writes a 0 element. With
        ''' the flag False, no element is written.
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
        ''' XmlIgnore keeps this flag out of the XML. The serializer sets it when it reads
        ''' idCategoria.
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
        ''' This is written only when idImpuestoSpecified is True.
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
        ''' This flag pairs with idImpuesto by its name.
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
        ''' This is written only when periodoSpecified is True.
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
        ''' This is False on a new categoria, so periodo is not sent until the flag is set.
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
        ''' An impuesto has a description and two Integers, each gated by its own Specified flag.
        ''' </summary>
        Private descripcionImpuestoField As String
        
        ''' <summary>
        ''' This is 0 when absent.
        ''' </summary>
        Private idImpuestoField As Integer
        
        ''' <summary>
        ''' This starts False and is set to True by the serializer when an idImpuesto element is
        ''' read.
        ''' </summary>
        Private idImpuestoFieldSpecified As Boolean
        
        ''' <summary>
        ''' This is 0 when absent and is paired with periodoSpecified.
        ''' </summary>
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Nothing value omits the element.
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
        ''' If idImpuestoSpecified is False, this value is not written, whatever it holds.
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
        ''' XmlIgnore keeps the flag itself out of the XML.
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
        ''' This is written only when periodoSpecified is True.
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
        ''' This is paired with periodo through the "Specified" suffix.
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
        ''' A relacion holds two Dates and one Long, each with a Specified flag, plus four String
        ''' members.
        ''' </summary>
        Private apellidoPersonaAsociadaField As String
        
        ''' <summary>
        ''' A missing element leaves this at the default Date, midnight on 1 January of year 1.
        ''' </summary>
        Private ffRelacionField As Date
        
        ''' <summary>
        ''' Only a True value here means ffRelacion holds a real date.
        ''' </summary>
        Private ffRelacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' This Date also falls back to the default value when absent.
        ''' </summary>
        Private ffVencimientoField As Date
        
        ''' <summary>
        ''' This starts False, so ffVencimiento is not written on a new relacion.
        ''' </summary>
        Private ffVencimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long that is 0 when absent and is paired with idPersonaAsociadaSpecified.
        ''' </summary>
        Private idPersonaAsociadaField As Long
        
        Private idPersonaAsociadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Nothing value omits the element.
        ''' </summary>
        Private nombrePersonaAsociadaField As String
        
        Private razonSocialPersonaAsociadaField As String
        
        Private tipoComponenteField As String
        
        ''' <summary>
        ''' A Nothing apellidoPersonaAsociada is not written.
        ''' </summary>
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
        ''' This is written as an xs:dateTime value only when ffRelacionSpecified is True.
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
        ''' XmlIgnore keeps this out of the XML. The serializer sets it on read when ffRelacion is
        ''' present.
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
        ''' This is written only when ffVencimientoSpecified is True. Otherwise it is left out even
        ''' if a date is assigned.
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
        ''' This flag pairs with ffVencimiento by name.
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
        ''' This is written only when idPersonaAsociadaSpecified is True.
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
        ''' After reading, a False value means no idPersonaAsociada element was present.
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
        ''' A Nothing value omits the element.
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
        ''' A Nothing value omits the element. A missing element reads back as Nothing.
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
        ''' A Nothing value omits the element.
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
        ''' Holds the actividad list and the componenteDeSociedad list, which are both flat repeated
        ''' elements that may include nil items.
        ''' </summary>
        Private actividadField() As actividad
        
        ''' <summary>
        ''' This is a single actividad reused under a different element name. It is Nothing when
        ''' absent.
        ''' </summary>
        Private actividadMonotributistaField As actividad
        
        ''' <summary>
        ''' The same categoria type used in datosRegimenGeneral, written under the name
        ''' categoriaMonotributo.
        ''' </summary>
        Private categoriaMonotributoField As categoria
        
        ''' <summary>
        ''' Items are relacion objects, and an item may be Nothing.
        ''' </summary>
        Private componenteDeSociedadField() As relacion
        
        Private impuestoField() As impuesto
        
        ''' <summary>
        ''' This flattens into repeated actividad elements. A Nothing item is written as nil.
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
        
        ''' <summary>
        ''' This has no IsNullable setting, so a Nothing value drops the element entirely rather
        ''' than writing it as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actividadMonotributista() As actividad
            Get
                Return Me.actividadMonotributistaField
            End Get
            Set
                Me.actividadMonotributistaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value omits categoriaMonotributo from the XML.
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
        ''' Each relacion becomes one componenteDeSociedad element. For example, an array of three
        ''' items gives three elements, and a Nothing item gives a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("componenteDeSociedad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property componenteDeSociedad() As relacion()
            Get
                Return Me.componenteDeSociedadField
            End Get
            Set
                Me.componenteDeSociedadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is flattened into repeated impuesto elements. Nothing items are written as nil.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Partial Public Class domicilio
        
        ''' <summary>
        ''' A domicilio has only one value-type member, idProvincia, which carries a Specified flag.
        ''' All the other members are Strings that are omitted when Nothing.
        ''' </summary>
        Private codPostalField As String
        
        ''' <summary>
        ''' Kept as plain text. A Nothing value means no element.
        ''' </summary>
        Private datoAdicionalField As String
        
        Private descripcionProvinciaField As String
        
        Private direccionField As String
        
        ''' <summary>
        ''' This defaults to 0 and is paired with idProvinciaSpecified.
        ''' </summary>
        Private idProvinciaField As Integer
        
        ''' <summary>
        ''' This starts False, so idProvincia is not written on a new domicilio until the flag is
        ''' set.
        ''' </summary>
        Private idProvinciaFieldSpecified As Boolean
        
        Private localidadField As String
        
        Private tipoDatoAdicionalField As String
        
        Private tipoDomicilioField As String
        
        ''' <summary>
        ''' Kept as a String, so the postal code text is written exactly as assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPostal() As String
            Get
                Return Me.codPostalField
            End Get
            Set
                Me.codPostalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datoAdicional() As String
            Get
                Return Me.datoAdicionalField
            End Get
            Set
                Me.datoAdicionalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionProvincia() As String
            Get
                Return Me.descripcionProvinciaField
            End Get
            Set
                Me.descripcionProvinciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value omits the element.
        ''' </summary>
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
        ''' For example, idProvincia = 3 with idProvinciaSpecified = True writes 3. With the flag
        ''' False, the element is left out.
        ''' </summary>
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
        ''' XmlIgnore keeps this flag out of the XML. It is set to True on read only when
        ''' idProvincia was present.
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
        
        ''' <summary>
        ''' A Nothing value omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDatoAdicional() As String
            Get
                Return Me.tipoDatoAdicionalField
            End Get
            Set
                Me.tipoDatoAdicionalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value omits the element. A missing element reads back as Nothing.
        ''' </summary>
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
    
End Namespace
