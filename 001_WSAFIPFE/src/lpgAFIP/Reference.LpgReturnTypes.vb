' Holds the response shapes that XmlSerializer maps from the service's SOAP replies in the wslpg
' namespace. Most classes pair a payload array of LpgCodigoDescripcionType (or LpgGradoEntType)
' with three more arrays for errors, format errors and events. LpgLiqReturnType carries a single
' autorizacion object in place of a payload array. Deserialization fills the private backing
' fields through the public property setters, and callers then read them through the getters; the
' classes share no other state and need no call order. Option Strict Off permits implicit
' narrowing conversions and late binding in this file, while Option Explicit On still requires
' every variable to be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    ''' <summary>
    ''' SerializableAttribute lets runtime serializers copy instances. DebuggerStepThrough makes the
    ''' debugger step over these plain accessors, and DesignerCategory("code") keeps the IDE from
    ''' opening the class in a designer. XmlTypeAttribute places the XML type in the service
    ''' namespace, but every member below is marked Unqualified, so its child elements carry no
    ''' namespace. Changing either setting changes which replies bind to this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgCampaniaReturnType
        
        ''' <summary>
        ''' Backing array for campanias. It stays Nothing until a setter runs, so a reply whose XML
        ''' omits the campanias wrapper element leaves it Nothing rather than empty.
        ''' </summary>
        Private campaniasField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Errors reported for the request. They are kept apart from erroresFormato, even though
        ''' both arrays use the same item element name.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format errors, read from the erroresFormato wrapper. Its items are also named error, so
        ''' only the wrapper name decides which array an entry lands in.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Events returned with the reply. Like the other arrays it may be Nothing, zero-length or
        ''' filled, and readers must handle all three.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property campanias() As LpgCodigoDescripcionType()
            Get
                ' Returns the stored array reference itself, so changing an element through the
                ' result changes this object too. With no wrapper element the result is Nothing.
                ' With an empty wrapper such as <campanias/> it is a zero-length array, and with
                ' two codigoDescripcion children it has length 2.
                Return Me.campaniasField
            End Get
            Set
                ' No validation happens here: Nothing, and arrays that contain Nothing, are
                ' accepted. The items are declared IsNullable false, so when the object is written
                ' back to XML a Nothing element is skipped rather than written as an xsi:nil item.
                Me.campaniasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' A caller testing for errors must check for both Nothing and Length 0. Either one
                ' can mean no errors, depending on whether the reply carried an empty errores
                ' element or none at all.
                Return Me.erroresField
            End Get
            Set
                ' The serializer builds the whole array from the error children first and then
                ' assigns it here once. Code placed in this setter would therefore see the final
                ' array, not one item at a time.
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Read the same way as errores, but from a different wrapper. For example,
                ' <erroresFormato><error>…</error></erroresFormato> yields a one-element array
                ' here while errores stays Nothing.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Item elements here are named evento. Apart from campanias, this is the only
                ' array in the class whose item name is not error.
                Return Me.eventosField
            End Get
            Set
                ' Assigning Nothing removes the eventos wrapper from serialized output, because
                ' XmlArrayAttribute is not nullable by default and a Nothing array is simply
                ' omitted.
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgGradoEntType
        
        ''' <summary>
        ''' Pairs one code/description entry with a decimal amount. Unlike the ReturnType classes,
        ''' this type has no error or event arrays. Within this file it appears only as the item
        ''' type of LpgGradoEntReturnType.gradoEnt.
        ''' </summary>
        Private codigoDescripcionField As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Decimal is a value type, so a reply missing the valor element reads as 0 and cannot be
        ''' told apart from a real zero. No valorSpecified companion member exists to record whether
        ''' the element was present.
        ''' </summary>
        Private valorField As Decimal
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoDescripcion() As LpgCodigoDescripcionType
            Get
                ' A single nested object, not an array. XmlElementAttribute without an explicit
                ' name maps it to a child element named codigoDescripcion, and if that element is
                ' absent the property stays Nothing.
                Return Me.codigoDescripcionField
            End Get
            Set
                ' Stores the given reference without copying it, so the same
                ' LpgCodigoDescripcionType instance can be shared between two LpgGradoEntType
                ' objects. Changing one then shows in both.
                Me.codigoDescripcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property valor() As Decimal
            Get
                ' XML text such as 12.5 becomes the Decimal 12.5 exactly, because Decimal is base
                ' ten and the conversion involves no binary rounding.
                Return Me.valorField
            End Get
            Set
                ' When the object is written back to XML, valor is always emitted, even when it is
                ' 0. The serializer has no condition for omitting a value-type member that lacks a
                ' Specified companion.
                Me.valorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgGradoEntReturnType
        
        ''' <summary>
        ''' The payload items here use the element name gradoEnt, unlike the sibling classes whose
        ''' payload items are codigoDescripcion. Each item is deserialized as an LpgGradoEntType
        ''' with its own nested entry and amount.
        ''' </summary>
        Private gradoEntField() As LpgGradoEntType
        
        ''' <summary>
        ''' Same role and element names as in the other ReturnType classes. A reply carrying both
        ''' gradoEnt items and error items fills both arrays independently, and nothing here makes
        ''' one exclude the other.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Entries arrive under an erroresFormato wrapper with error items. A serialized reply with
        ''' an empty array writes &lt;erroresFormato /&gt; rather than omitting the element.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' The third non-payload array. It is filled only from evento children of an eventos
        ''' wrapper.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("gradoEnt", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property gradoEnt() As LpgGradoEntType()
            Get
                ' Each returned element has its own codigoDescripcion and valor. An item whose
                ' codigoDescripcion child is missing still appears in the array, with that
                ' property Nothing.
                Return Me.gradoEntField
            End Get
            Set
                ' Accepts any LpgGradoEntType array. The order of elements is kept on
                ' serialization, so gradoEnt items are written in array index order.
                Me.gradoEntField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Both Nothing and a zero-length array mean that no error entries were read.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Kept separate from errores, even though the item name error is the same in both
                ' arrays.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' The returned array is the live backing field, not a copy.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgGradoRefReturnType
        
        ''' <summary>
        ''' Reference list returned as plain code/description pairs under a gradosRef wrapper.
        ''' Compare LpgGradoEntReturnType, whose items also carry a decimal value.
        ''' </summary>
        Private gradosRefField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries of the gradosRef reply. Their shape matches the errores arrays of every
        ''' other class in this file.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries. The erroresFormato wrapper, not the item name, separates them from
        ''' errores.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries, read from evento items.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property gradosRef() As LpgCodigoDescripcionType()
            Get
                ' The wrapper name comes from the property name, because XmlArrayAttribute gives
                ' no explicit name. Renaming this property to listaGrados, for example, would make
                ' the serializer look for <listaGrados> and leave the array Nothing for every
                ' reply.
                Return Me.gradosRefField
            End Get
            Set
                ' The serializer assigns the deserialized array here. Nothing is assigned only
                ' when the reply carried no gradosRef wrapper, in which case the field keeps its
                ' default of Nothing.
                Me.gradosRefField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Callers should inspect this before trusting gradosRef, since the class itself
                ' does not tie the presence of errors to an empty payload.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Item elements are unqualified. An error child written with a namespace prefix
                ' bound to the service namespace would not match and would be ignored.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Returns the events array, or Nothing if the reply had no eventos element.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgTipoGranoReturnType
        
        ''' <summary>
        ''' Backing array for the granos list. Its items are codigoDescripcion elements, the same
        ''' item type and name used by most payload arrays in this file.
        ''' </summary>
        Private granosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Holds the error entries of this reply.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Holds the format error entries of this reply.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Holds the event entries of this reply.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property granos() As LpgCodigoDescripcionType()
            Get
                ' A reply such as
                ' <granos><codigoDescripcion/><codigoDescripcion/><codigoDescripcion/></granos>
                ' yields an array of length 3. Its elements appear in the same order as in the
                ' XML.
                Return Me.granosField
            End Get
            Set
                ' Replacing the array here does not touch the error or event arrays. Each of the
                ' four fields is independent.
                Me.granosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Error items must sit directly inside the errores wrapper. Error elements placed
                ' elsewhere in the reply are not collected here.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Format errors come back in their own array. Code that reports only errores will
                ' miss them.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' May hold entries even when granos is filled, since nothing in this class
                ' prevents both.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgTipoDeduccionReturnType
        
        ''' <summary>
        ''' Payload array for tiposDeduccion, read from codigoDescripcion items inside a
        ''' tiposDeduccion wrapper.
        ''' </summary>
        Private tiposDeduccionField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries for this reply, read from error items in the errores wrapper.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries, read from error items in the erroresFormato wrapper.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries, read from evento items in the eventos wrapper.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property tiposDeduccion() As LpgCodigoDescripcionType()
            Get
                ' Because the element form is Unqualified, the tiposDeduccion wrapper must appear
                ' without a namespace for the list to bind. A qualified wrapper leaves this
                ' Nothing.
                Return Me.tiposDeduccionField
            End Get
            Set
                ' The setter does not check element types or count. Any array, including a
                ' zero-length one, is stored as given.
                Me.tiposDeduccionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Returns Nothing when the reply had no errores wrapper, so guard before reading
                ' Length.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Returns format errors only. Errors of the ordinary kind are in errores.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Returns the event entries, or Nothing.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgTipoRetencionReturnType
        
        ''' <summary>
        ''' Payload array of tiposRetencion entries, read from codigoDescripcion items.
        ''' </summary>
        Private tiposRetencionField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries; same mapping as errores in the other classes.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries; same mapping as erroresFormato in the other classes.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries; same mapping as eventos in the other classes.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property tiposRetencion() As LpgCodigoDescripcionType()
            Get
                ' Returns the live array. Sorting it in place reorders the entries that any later
                ' serialization of this object will write.
                Return Me.tiposRetencionField
            End Get
            Set
                Me.tiposRetencionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Check this array, and erroresFormato, before relying on tiposRetencion.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' A one-item array here means the reply held exactly one error child inside
                ' erroresFormato.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Returns Nothing if no eventos wrapper arrived.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgTipoCertDepReturnType
        
        ''' <summary>
        ''' Payload array of tiposCertDep entries, read from codigoDescripcion items inside the
        ''' tiposCertDep wrapper.
        ''' </summary>
        Private tiposCertDepField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries, from error items under errores.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries, from error items under erroresFormato.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries, from evento items under eventos.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property tiposCertDep() As LpgCodigoDescripcionType()
            Get
                ' The getter never creates an array. Callers that loop over the result with For
                ' Each must first test for Nothing, or the loop throws NullReferenceException.
                Return Me.tiposCertDepField
            End Get
            Set
                Me.tiposCertDepField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Same handling as the other errores properties: check for Nothing and for Length
                ' 0.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Format error list, separate from errores.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Event list for this reply.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgTipoActividadReturnType
        
        ''' <summary>
        ''' Payload array of tiposActividad entries.
        ''' </summary>
        Private tiposActividadField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries for this reply.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries for this reply.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries for this reply.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property tiposActividad() As LpgCodigoDescripcionType()
            Get
                ' Read from codigoDescripcion children of a tiposActividad wrapper. Any other
                ' child element name inside that wrapper is not collected.
                Return Me.tiposActividadField
            End Get
            Set
                ' Setting this to a zero-length array makes serialization write an empty
                ' <tiposActividad /> element. Setting it to Nothing omits the element entirely.
                Me.tiposActividadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Returns the error array, or Nothing.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Returns the format error array, or Nothing.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Returns the event array, or Nothing.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgPuertoReturnType
        
        ''' <summary>
        ''' Payload array of puertos entries, read from codigoDescripcion items.
        ''' </summary>
        Private puertosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries returned with the puertos list.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries returned with the puertos list.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries returned with the puertos list.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property puertos() As LpgCodigoDescripcionType()
            Get
                ' With no puertos wrapper in the reply, this returns Nothing, not an empty array.
                Return Me.puertosField
            End Get
            Set
                ' Stores the caller's array reference. Later edits to that array show through this
                ' property.
                Me.puertosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Errors and payload are read independently, so both can be filled at once.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Format errors, distinguished from errores only by their wrapper element.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Events, read only from evento items.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgTipoOperacionReturnType
        
        ''' <summary>
        ''' Payload array of tiposOperacion entries.
        ''' </summary>
        Private tiposOperacionField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries of this reply.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries of this reply.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries of this reply.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property tiposOperacion() As LpgCodigoDescripcionType()
            Get
                ' Items are codigoDescripcion elements. Changing the XmlArrayItemAttribute name
                ' here would stop existing replies from filling the array.
                Return Me.tiposOperacionField
            End Get
            Set
                ' The setter keeps no history. Assigning twice leaves only the second array.
                Me.tiposOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Returns the error array as received.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Returns the format error array as received.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Returns the event array as received.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgLocalidadesReturnType
        
        ''' <summary>
        ''' Payload array of localidades entries, read from codigoDescripcion items.
        ''' </summary>
        Private localidadesField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries that accompany the localidades list.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries that accompany the localidades list.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries that accompany the localidades list.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property localidades() As LpgCodigoDescripcionType()
            Get
                ' Returns the localidades array with entries in XML order. Its Length equals the
                ' number of codigoDescripcion children read.
                Return Me.localidadesField
            End Get
            Set
                ' Accepts Nothing, which later drops the localidades wrapper from serialized
                ' output.
                Me.localidadesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Returns error entries, or Nothing.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Returns format error entries, or Nothing.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Returns event entries, or Nothing.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgProvinciasReturnType
        
        ''' <summary>
        ''' Payload array of provincias entries, read from codigoDescripcion items.
        ''' </summary>
        Private provinciasField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Error entries for the provincias reply.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries for the provincias reply.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries for the provincias reply.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property provincias() As LpgCodigoDescripcionType()
            Get
                ' An empty <provincias/> element yields a zero-length array, while a missing one
                ' yields Nothing. Code that only checks Length will throw on the second case.
                Return Me.provinciasField
            End Get
            Set
                ' Stores the array as given, without copying or validation.
                Me.provinciasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Returns error entries.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Returns format error entries.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Returns event entries.
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgLiqReturnType
        
        ''' <summary>
        ''' The only member in this file typed LpgLiquidacionRespType. It is a single object mapped
        ''' with XmlElementAttribute, not a list, so a reply supplies at most one autorizacion
        ''' element.
        ''' </summary>
        Private autorizacionField As LpgLiquidacionRespType
        
        ''' <summary>
        ''' Error entries returned with the autorizacion result.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Format error entries returned with the autorizacion result.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries returned with the autorizacion result.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property autorizacion() As LpgLiquidacionRespType
            Get
                ' Returns Nothing when the reply has no autorizacion element. Callers should test
                ' for that before reading its members and consult errores and erroresFormato to
                ' learn why.
                Return Me.autorizacionField
            End Get
            Set
                ' Stores the reference directly, so the same response object is shared with
                ' whoever passed it in.
                Me.autorizacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Error list for this reply. A null check is required as in every other class
                ' here.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                ' Format error list, separate from errores.
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                ' Event list, read from evento items; returns Nothing if the reply had no eventos
                ' wrapper.
                Return Me.eventosField
            End Get
            Set
                ' Assigning Nothing omits the eventos element when this object is serialized.
                Me.eventosField = value
            End Set
        End Property
    End Class
    
End Namespace
