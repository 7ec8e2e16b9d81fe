' Declares the reply shapes that XmlSerializer binds to the service's XML responses. Every class
' except LpgGradoEntType pairs one payload with three lists of LpgCodigoDescripcionType entries:
' errores, erroresFormato and eventos. For most classes the payload is an array of
' LpgCodigoDescripcionType. LpgGradoEntReturnType carries an array of LpgGradoEntType instead, and
' LpgLiqReturnType carries a single LpgLiquidacionRespType. When a reply is read, the serializer
' creates an instance and passes what it parsed to each property setter; callers then read the
' same objects back through the getters. The classes hold no logic and share no state, so every
' mapping rule lives in the XML attributes on the properties.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgCampaniaReturnType

        ''' <summary>
        ''' Backing array for the campanias payload. Arrays are reference types, so the getter hands
        ''' out the very instance the serializer stored, and any element changed through it is seen
        ''' by every later reader of this object. SerializableAttribute on the class also lets
        ''' runtime serialization capture these private fields directly.
        ''' </summary>
        Private campaniasField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Binds to a wrapper element named after the property, &lt;campanias&gt;, with one
        ''' &lt;codigoDescripcion&gt; child per entry. Unqualified keeps both element names out of
        ''' the type's XML namespace. Because IsNullable is false, a Nothing entry is skipped on
        ''' write instead of being emitted with xsi:nil: an array of three entries with one Nothing
        ''' writes two children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property campanias() As LpgCodigoDescripcionType()
            Get
                ' If the reply has no <campanias> element, the setter is never called and this
                ' returns Nothing. An empty <campanias/> gives a zero-length array instead, so
                ' code that loops over the result has to handle both cases.
                Return Me.campaniasField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.campaniasField = value
            End Set
        End Property

        ''' <summary>
        ''' errores and erroresFormato both name their items &lt;error&gt;. Only the wrapper
        ''' element, which is taken from the property name, tells the two lists apart, so renaming
        ''' either property changes which XML list it binds to.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept apart from errores. A reply can fill either list, both or neither, so reading only
        ''' one of them can miss entries the service sent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Items here are &lt;evento&gt; rather than &lt;error&gt;. A reply carrying
        ''' &lt;eventos&gt; with two &lt;evento&gt; children yields an array of length 2, in
        ''' document order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                ' Stores the incoming array as given, with no copy and no check. Replacing it
                ' after a reply is read also changes what a later serialization of this object
                ' writes.
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgGradoEntType

        ''' <summary>
        ''' Item type for LpgGradoEntReturnType.gradoEnt, pairing one LpgCodigoDescripcionType with
        ''' a numeric valor. Unlike the reply classes, it has no error or event lists.
        ''' </summary>
        Private codigoDescripcionField As LpgCodigoDescripcionType

        ''' <summary>
        ''' Decimal is a value type, so this starts at 0 and can never be Nothing.
        ''' </summary>
        Private valorField As Decimal

        ''' <summary>
        ''' Mapped as a single child element, not a wrapped list. A Nothing value leaves
        ''' &lt;codigoDescripcion&gt; out on write, and a reply that omits the element leaves this
        ''' field Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoDescripcion() As LpgCodigoDescripcionType
            Get
                Return Me.codigoDescripcionField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType)
                Me.codigoDescripcionField = value
            End Set
        End Property

        ''' <summary>
        ''' There is no companion flag recording whether &lt;valor&gt; was present. A missing
        ''' element and &lt;valor&gt;0&lt;/valor&gt; both leave 0 here, and the element is always
        ''' written. The text is parsed as xs:decimal, independent of thread culture, so
        ''' &lt;valor&gt;1.25&lt;/valor&gt; reads as 1.25 even where the culture uses a comma as
        ''' decimal separator.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property valor() As Decimal
            Get
                Return Me.valorField
            End Get
            Set(ByVal value As Decimal)
                ' Any Decimal is accepted, negatives included; no range is enforced here.
                Me.valorField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgGradoEntReturnType

        ''' <summary>
        ''' Backing array of LpgGradoEntType entries. It is the only list in this file whose items
        ''' are not LpgCodigoDescripcionType.
        ''' </summary>
        Private gradoEntField() As LpgGradoEntType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' The wrapper and each item are both named &lt;gradoEnt&gt;, because the item name matches
        ''' the property name. A reply with four &lt;gradoEnt&gt; children inside the wrapper
        ''' produces an array of length 4, and each entry carries its own decimal valor.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("gradoEnt", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gradoEnt() As LpgGradoEntType()
            Get
                ' Returns Nothing when the wrapper is absent, and a zero-length array when it is
                ' present but empty.
                Return Me.gradoEntField
            End Get
            Set(ByVal value As LpgGradoEntType())
                Me.gradoEntField = value
            End Set
        End Property

        ''' <summary>
        ''' Same &lt;error&gt; item mapping as in LpgCampaniaReturnType. It is declared again here
        ''' because each reply class is a separate XML type with its own members.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Attributes identical to errores. Only the property name, and therefore the wrapper
        ''' element name, differs.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' These two attributes are written as separate blocks rather than joined with a line
        ''' continuation. Visual Basic treats both forms alike, so the
        ''' &lt;eventos&gt;/&lt;evento&gt; mapping matches the other classes.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                ' Setting Nothing makes the serializer omit the <eventos> wrapper entirely on
                ' write.
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgGradoRefReturnType

        ''' <summary>
        ''' Same four-list shape as LpgCampaniaReturnType, with gradosRef as the payload array.
        ''' </summary>
        Private gradosRefField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' The wrapper element is &lt;gradosRef&gt;, while the items keep the name
        ''' &lt;codigoDescripcion&gt;. The array preserves the order in which the children appear in
        ''' the reply.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gradosRef() As LpgCodigoDescripcionType()
            Get
                Return Me.gradosRefField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.gradosRefField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArrayAttribute comes before XmlArrayItemAttribute here, the reverse of the earlier
        ''' classes. Attribute order has no effect on serialization, so both orders bind the same
        ''' &lt;errores&gt;/&lt;error&gt; shape.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Same reversed attribute order as errores above, with the same
        ''' &lt;eventos&gt;/&lt;evento&gt; binding.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' May be Nothing or zero-length, depending on whether the reply carried the
                ' wrapper element.
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgTipoGranoReturnType

        ''' <summary>
        ''' Payload array for granos. Its items are the same LpgCodigoDescripcionType used by the
        ''' error and event lists, so only the property they sit in says what an entry means.
        ''' </summary>
        Private granosField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Reads &lt;granos&gt; with &lt;codigoDescripcion&gt; children. An empty &lt;granos/&gt;
        ''' gives a zero-length array, while a missing wrapper leaves Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property granos() As LpgCodigoDescripcionType()
            Get
                Return Me.granosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.granosField = value
            End Set
        End Property

        ''' <summary>
        ''' A reply that sends &lt;errores&gt; with a single &lt;error&gt; child produces an array
        ''' of length 1 here.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Item name is &lt;evento&gt;; renaming this string would leave existing replies' events
        ''' unread, because unknown elements are ignored by default.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                ' Held by reference; the serializer assigns a finished array once per wrapper
                ' element it reads.
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgTipoDeduccionReturnType

        ''' <summary>
        ''' Backing array for tiposDeduccion, one of the four lists this class exposes.
        ''' </summary>
        Private tiposDeduccionField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Binds &lt;tiposDeduccion&gt; and its &lt;codigoDescripcion&gt; children. With IsNullable
        ''' false, Nothing entries placed in the array are dropped on write, not written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property tiposDeduccion() As LpgCodigoDescripcionType()
            Get
                ' Returns the stored reference directly. Sorting or editing the returned array
                ' changes this object's contents.
                Return Me.tiposDeduccionField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.tiposDeduccionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Binds &lt;eventos&gt;; the attribute order differs from errores in this class, with no
        ''' change in behavior.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgTipoRetencionReturnType

        ''' <summary>
        ''' Backing array for tiposRetencion, structured like the other lookup replies in this file.
        ''' </summary>
        Private tiposRetencionField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Wrapper &lt;tiposRetencion&gt;, items &lt;codigoDescripcion&gt;, all unqualified. Five
        ''' children in the reply produce an array of length 5.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property tiposRetencion() As LpgCodigoDescripcionType()
            Get
                Return Me.tiposRetencionField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.tiposRetencionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                ' Replacing the array here discards the previous reference held by this object,
                ' but not copies already handed out by the getter.
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgTipoCertDepReturnType

        ''' <summary>
        ''' Backing array for tiposCertDep. It follows the same four-list layout as the other lookup
        ''' replies.
        ''' </summary>
        Private tiposCertDepField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Items are &lt;codigoDescripcion&gt; inside a &lt;tiposCertDep&gt; wrapper. The wrapper
        ''' name comes from the property name, so the two must stay in step with the reply.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tiposCertDep() As LpgCodigoDescripcionType()
            Get
                Return Me.tiposCertDepField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.tiposCertDepField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Both attributes here match errores except for the wrapper name &lt;erroresFormato&gt;,
        ''' which alone keeps the two &lt;error&gt; lists from merging.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgTipoActividadReturnType

        ''' <summary>
        ''' Backing array for tiposActividad.
        ''' </summary>
        Private tiposActividadField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Binds &lt;tiposActividad&gt; with &lt;codigoDescripcion&gt; items. An absent wrapper
        ''' leaves Nothing, and an empty one gives a zero-length array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tiposActividad() As LpgCodigoDescripcionType()
            Get
                Return Me.tiposActividadField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.tiposActividadField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' A reply with no events may omit &lt;eventos&gt;, in which case this stays Nothing rather
        ''' than becoming an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgPuertoReturnType

        ''' <summary>
        ''' Backing array for puertos.
        ''' </summary>
        Private puertosField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Wrapper &lt;puertos&gt;, items &lt;codigoDescripcion&gt;, both outside the type's
        ''' namespace because of Unqualified.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property puertos() As LpgCodigoDescripcionType()
            Get
                Return Me.puertosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.puertosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Maps &lt;erroresFormato&gt;/&lt;error&gt;; the attribute order differs from errores in
        ''' this class without effect.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgTipoOperacionReturnType

        ''' <summary>
        ''' Backing array for tiposOperacion.
        ''' </summary>
        Private tiposOperacionField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Reads &lt;tiposOperacion&gt; children in document order, so index 0 is the first
        ''' &lt;codigoDescripcion&gt; in the reply.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property tiposOperacion() As LpgCodigoDescripcionType()
            Get
                Return Me.tiposOperacionField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.tiposOperacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Binds &lt;eventos&gt;/&lt;evento&gt;, the same mapping used in every reply class here.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgLocalidadesReturnType

        ''' <summary>
        ''' Backing array for localidades.
        ''' </summary>
        Private localidadesField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Wrapper &lt;localidades&gt;, items &lt;codigoDescripcion&gt;. Each item is parsed into
        ''' its own LpgCodigoDescripcionType instance.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidades() As LpgCodigoDescripcionType()
            Get
                Return Me.localidadesField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.localidadesField = value
            End Set
        End Property

        ''' <summary>
        ''' Can be Nothing; check it before counting errors.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgProvinciasReturnType

        ''' <summary>
        ''' Backing array for provincias.
        ''' </summary>
        Private provinciasField() As LpgCodigoDescripcionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Wrapper &lt;provincias&gt; with &lt;codigoDescripcion&gt; items. Two children yield an
        ''' array of length 2, and a Nothing entry set later is skipped on write.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property provincias() As LpgCodigoDescripcionType()
            Get
                Return Me.provinciasField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.provinciasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Returns the stored reference; it is Nothing until the serializer or a caller
                ' assigns it.
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgLiqReturnType

        ''' <summary>
        ''' Unlike every other reply class here, the payload is a single LpgLiquidacionRespType
        ''' object rather than an array.
        ''' </summary>
        Private autorizacionField As LpgLiquidacionRespType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Mapped as one unqualified &lt;autorizacion&gt; element. When the reply omits it, this
        ''' stays Nothing, so read errores and erroresFormato before dereferencing it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property autorizacion() As LpgLiquidacionRespType
            Get
                Return Me.autorizacionField
            End Get
            Set(ByVal value As LpgLiquidacionRespType)
                Me.autorizacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Same &lt;errores&gt;/&lt;error&gt; binding as the lookup replies, so shared
        ''' error-handling code can read it the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Reversed attribute order relative to errores, with identical effect. The items are still
        ''' &lt;error&gt; elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Nothing when the reply has no <eventos> wrapper; an empty wrapper gives a
                ' zero-length array.
                Return Me.eventosField
            End Get
            Set(ByVal value As LpgCodigoDescripcionType())
                ' No copy is taken; the assigned array is what this object returns and serializes
                ' from then on.
                Me.eventosField = value
            End Set
        End Property
    End Class

End Namespace
