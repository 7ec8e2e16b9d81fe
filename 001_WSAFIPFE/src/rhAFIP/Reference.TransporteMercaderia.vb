' Defines the XmlSerializer-mapped payload classes and the asynchronous completion-argument
' classes for the remito service, all in one namespace. The payload classes are plain get/set
' wrappers with no checks, and the attributes on each property decide the XML shape. Those shapes
' are optional numbers gated by a paired Specified flag, wrapper-plus-item lists for arrays,
' day-only dates, and a typed choice in VehiculoType. OperacionReturnType and RemitoReturnType
' share one reply layout and are what several completion classes hand back. Each
' CompletedEventArgs class keeps the raw results array of a call and exposes its first element
' through Result, rethrowing any stored error or cancellation first.
Option Strict On
Option Explicit On


Namespace rhAFIP
    
    ''' <summary>
    ''' Pairs two Long identifiers with their own Specified switches, so either, both or neither can
    ''' be sent. An instance with both switches False still writes its element, just with no
    ''' children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class TransporteNacionalComplexType
        
        ''' <summary>
        ''' The default 0 can't be told apart from a value that never arrived, which is why
        ''' cuitTransportistaFieldSpecified exists beside it.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' False on a new instance, so cuitTransportista stays out of the XML until a caller turns
        ''' this on.
        ''' </summary>
        Private cuitTransportistaFieldSpecified As Boolean
        
        Private cuitConductorField As Long
        
        Private cuitConductorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Form Unqualified writes the child element with no namespace even though the type itself
        ''' sits in the service namespace. The element name is the property name exactly, so
        ''' renaming the property renames the element on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                ' Storing a value does not cause it to be sent. For example, assigning 5 while
                ' cuitTransportistaSpecified is still False writes no cuitTransportista element at
                ' all.
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself off the wire. XmlSerializer finds it by the Specified
        ''' suffix, checks it before writing cuitTransportista, and sets it True when a document
        ''' being read contains that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTransportistaSpecified() As Boolean
            Get
                Return Me.cuitTransportistaFieldSpecified
            End Get
            Set
                Me.cuitTransportistaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same pairing as cuitTransportista. The value and its flag are independent,
        ''' so setting one never touches the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitConductor() As Long
            Get
                Return Me.cuitConductorField
            End Get
            Set
                Me.cuitConductorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A reply without cuitConductor leaves the value at 0 and this flag False. Test the flag
        ''' before treating a zero as real.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitConductorSpecified() As Boolean
            Get
                Return Me.cuitConductorFieldSpecified
            End Get
            Set
                Me.cuitConductorFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Models an XML choice: the element holds one child whose name is picked from the runtime type
    ''' of Item, not from a property name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class VehiculoType
        
        ''' <summary>
        ''' Typed Object so it can hold either an AutomotorType or a FerroviarioType. Nothing writes
        ''' no child, which leaves the vehicle element empty.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' Each XmlElement attribute maps one allowed type to an element name. An AutomotorType is
        ''' written as automotor and a FerroviarioType as ferroviario, and reading creates the type
        ''' that matches the element name found.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("automotor", GetType(AutomotorType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("ferroviario", GetType(FerroviarioType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' The setter accepts any object without checking. A value of another type compiles
                ' fine but makes serialization fail with InvalidOperationException at the moment
                ' the serializer runs.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one dominioVehiculo string plus a variable-length list of dominioAcoplado identifiers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class AutomotorType
        
        ''' <summary>
        ''' A Nothing value leaves the dominioVehiculo element out of the output.
        ''' </summary>
        Private dominioVehiculoField As String
        
        ''' <summary>
        ''' A fixed array rather than a list, so adding an identifier means building a new array and
        ''' assigning it through the property.
        ''' </summary>
        Private arrayDominioAcopladoField() As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioVehiculo() As String
            Get
                Return Me.dominioVehiculoField
            End Get
            Set
                Me.dominioVehiculoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes a wrapper named arrayDominioAcoplado and XmlArrayItem names each entry
        ''' identificador. For example, two strings produce two identificador children in array
        ''' order. A Nothing array omits the wrapper, while a zero-length array writes an empty
        ''' wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("identificador", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDominioAcoplado() As String()
            Get
                Return Me.arrayDominioAcopladoField
            End Get
            Set
                ' Keeps the caller's array reference rather than a copy. Later edits to that
                ' array's elements therefore show up in whatever is serialized afterwards.
                Me.arrayDominioAcopladoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds two independent identifier lists with the same item name, identificador. Only the
    ''' wrapper names arrayIdLocomotora and arrayIdVagon tell the two lists apart in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class FerroviarioType
        
        Private arrayIdLocomotoraField() As String
        
        Private arrayIdVagonField() As String
        
        ''' <summary>
        ''' Each string becomes one identificador child inside an arrayIdLocomotora wrapper, and
        ''' reading fills the array in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("identificador", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayIdLocomotora() As String()
            Get
                Return Me.arrayIdLocomotoraField
            End Get
            Set
                Me.arrayIdLocomotoraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same layout as arrayIdLocomotora under an arrayIdVagon wrapper. Swapping the
        ''' two properties' attributes would swap which list each identifier lands in.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("identificador", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayIdVagon() As String()
            Get
                Return Me.arrayIdVagonField
            End Get
            Set
                Me.arrayIdVagonField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one goods line with two kinds of members. The Integer, Short and Decimal members
    ''' orden through cantidadUnidad have no Specified partner, so they are written on every
    ''' serialization, 0 included. The five weight values are optional, each gated by its own flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class MercaderiaType
        
        ''' <summary>
        ''' Nothing in this class checks that orden is unique or sequential across the lines of a
        ''' request.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' A Short holds -32768 to 32767. Under Option Strict, assigning an Integer needs an
        ''' explicit conversion, and an incoming value outside that range makes deserialization
        ''' fail.
        ''' </summary>
        Private codTipoField As Short
        
        ''' <summary>
        ''' Strings have no Specified partner: a Nothing value is simply left out, while any other
        ''' string is written as given.
        ''' </summary>
        Private codComerField As String
        
        Private descComerField As String
        
        ''' <summary>
        ''' Like codTipo, this is written even when never assigned, so an unset instance sends 0 for
        ''' it.
        ''' </summary>
        Private codTipoEmbField As Short
        
        Private cantidadEmbField As Integer
        
        Private codTipoUnidadField As Short
        
        ''' <summary>
        ''' Decimal keeps values such as 12.5 exact. XmlSerializer writes it with a period separator
        ''' whatever the machine's culture, so locale settings do not alter the XML.
        ''' </summary>
        Private cantidadUnidadField As Decimal
        
        ''' <summary>
        ''' This is the first of five optional weights. Each one is stored as a Decimal plus a
        ''' Boolean that decides whether its element is emitted.
        ''' </summary>
        Private pesoNetoKgField As Decimal
        
        Private pesoNetoKgFieldSpecified As Boolean
        
        ''' <summary>
        ''' The weight flags are independent. Sending only pesoNetoRecKg means setting
        ''' pesoNetoRecKgSpecified True and leaving the other four flags False.
        ''' </summary>
        Private pesoNetoRecKgField As Decimal
        
        Private pesoNetoRecKgFieldSpecified As Boolean
        
        Private pesoNetoPerKgField As Decimal
        
        Private pesoNetoPerKgFieldSpecified As Boolean
        
        Private pesoNetoRedKgField As Decimal
        
        Private pesoNetoRedKgFieldSpecified As Boolean
        
        Private pesoNetoReiKgField As Decimal
        
        Private pesoNetoReiKgFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipo() As Short
            Get
                Return Me.codTipoField
            End Get
            Set
                Me.codTipoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codComer() As String
            Get
                Return Me.codComerField
            End Get
            Set
                Me.codComerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descComer() As String
            Get
                Return Me.descComerField
            End Get
            Set
                Me.descComerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoEmb() As Short
            Get
                Return Me.codTipoEmbField
            End Get
            Set
                Me.codTipoEmbField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadEmb() As Integer
            Get
                Return Me.cantidadEmbField
            End Get
            Set
                Me.cantidadEmbField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoUnidad() As Short
            Get
                Return Me.codTipoUnidadField
            End Get
            Set
                Me.codTipoUnidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadUnidad() As Decimal
            Get
                Return Me.cantidadUnidadField
            End Get
            Set
                Me.cantidadUnidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoKg() As Decimal
            Get
                Return Me.pesoNetoKgField
            End Get
            Set
                Me.pesoNetoKgField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After reading, this flag is the only way to distinguish an absent pesoNetoKg (0 and
        ''' False) from one received with value 0 (0 and True).
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoKgSpecified() As Boolean
            Get
                Return Me.pesoNetoKgFieldSpecified
            End Get
            Set
                Me.pesoNetoKgFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Forgetting pesoNetoRecKgSpecified after assigning this is a silent omission: no
        ''' exception, the element just does not appear.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoRecKg() As Decimal
            Get
                Return Me.pesoNetoRecKgField
            End Get
            Set
                Me.pesoNetoRecKgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoRecKgSpecified() As Boolean
            Get
                Return Me.pesoNetoRecKgFieldSpecified
            End Get
            Set
                Me.pesoNetoRecKgFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Behaves like the other weights. Its flag starts False on every new instance, including
        ''' ones built by the serializer for elements that lack pesoNetoPerKg.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoPerKg() As Decimal
            Get
                Return Me.pesoNetoPerKgField
            End Get
            Set
                Me.pesoNetoPerKgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoPerKgSpecified() As Boolean
            Get
                Return Me.pesoNetoPerKgFieldSpecified
            End Get
            Set
                Me.pesoNetoPerKgFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Its element is named pesoNetoRedKg, and the value is read back into this property only
        ''' when that exact name appears.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoRedKg() As Decimal
            Get
                Return Me.pesoNetoRedKgField
            End Get
            Set
                Me.pesoNetoRedKgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoRedKgSpecified() As Boolean
            Get
                Return Me.pesoNetoRedKgFieldSpecified
            End Get
            Set
                Me.pesoNetoRedKgFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is the last optional weight. Its flag pairs with this property only through the
        ''' name pesoNetoReiKgSpecified, so renaming either one breaks the link.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoReiKg() As Decimal
            Get
                Return Me.pesoNetoReiKgField
            End Get
            Set
                Me.pesoNetoReiKgField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoReiKgSpecified() As Boolean
            Get
                Return Me.pesoNetoReiKgFieldSpecified
            End Get
            Set
                Me.pesoNetoReiKgFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds two Long numbers and two dates, none of them gated by a Specified flag. All four
    ''' elements are written every time, even when still at 0 or Date.MinValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class DatosAutAFIPType
        
        ''' <summary>
        ''' A reply lacking nroRemito leaves this at 0, which can't be told apart from a real zero.
        ''' </summary>
        Private nroRemitoField As Long
        
        Private codAutorizacionField As Long
        
        Private fechaEmisionField As Date
        
        Private fechaVencimientoField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRemito() As Long
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codAutorizacion() As Long
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date maps to xs:date. Only the calendar day is written and any time of day is
        ''' dropped, and reading returns that day at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because only the day travels, compare this with other Dates by their Date part.
        ''' Otherwise a time of day on the other side makes otherwise equal days differ.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimiento() As Date
            Get
                Return Me.fechaVencimientoField
            End Get
            Set
                Me.fechaVencimientoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds one legend entry: an Integer code, a description string and a grupo value, each mapped
    ''' to an unqualified child element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class LeyendaType
        
        ''' <summary>
        ''' Has no Specified partner, so a legend built without a code still sends 0.
        ''' </summary>
        Private codLeyendaField As Integer
        
        Private descripcionField As String
        
        Private grupoField As GrupoSimpleType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLeyenda() As Integer
            Get
                Return Me.codLeyendaField
            End Get
            Set
                Me.codLeyendaField = value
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
        
        ''' <summary>
        ''' Its element name is grupo, and its content is whatever XML mapping GrupoSimpleType
        ''' declares.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property grupo() As GrupoSimpleType
            Get
                Return Me.grupoField
            End Get
            Set
                Me.grupoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups a contingency code, a day-only date, a list of lost-goods weights and a free-text
    ''' observation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ContingenciaType
        
        ''' <summary>
        ''' This Short code is always written, so leaving it unset sends 0 rather than omitting it.
        ''' </summary>
        Private codTipoContingenciaField As Short
        
        Private fechaField As Date
        
        Private arrayMercaderiaPerdidaField() As MercaderiaKgType
        
        Private observacionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoContingencia() As Short
            Get
                Return Me.codTipoContingenciaField
            End Get
            Set
                Me.codTipoContingenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as xs:date like the dates in DatosAutAFIPType, so any time-of-day part never
        ''' leaves this object.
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
        ''' The wrapper is arrayMercaderiaPerdida but each entry is named recepcionMercaderia.
        ''' Reading expects exactly that item name, and entries under any other name are not added
        ''' to the array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("recepcionMercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderiaPerdida() As MercaderiaKgType()
            Get
                Return Me.arrayMercaderiaPerdidaField
            End Get
            Set
                Me.arrayMercaderiaPerdidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing observation is left out, and a non-Nothing string is written without length
        ''' checks here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs an orden number with a weight and serves as the element type of
    ''' ContingenciaType.arrayMercaderiaPerdida.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class MercaderiaKgType
        
        Private ordenField As Integer
        
        Private pesoNetoKGField As Decimal
        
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
        ''' The element name here is pesoNetoKG with an upper-case G, unlike
        ''' MercaderiaType.pesoNetoKg. XML names are case-sensitive, so the two are different
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoKG() As Decimal
            Get
                Return Me.pesoNetoKGField
            End Get
            Set
                Me.pesoNetoKGField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Serves as the reply type that the autorizarRemito, anularRemito, registrarRecepcion,
    ''' modificarViaje and informarContingencia completion classes return from Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class OperacionReturnType
        
        ''' <summary>
        ''' Has no Specified flag, so a reply without codRemito leaves it at 0. Read the resultado
        ''' value and the error lists before relying on this number.
        ''' </summary>
        Private codRemitoField As Long
        
        Private resultadoField As ResultadoSimpleType
        
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Each of the three lists stays Nothing when the reply has no wrapper for it and becomes a
        ''' zero-length array when the wrapper is empty. Test for Nothing before looping.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Shares CodigoDescripcionType and the codigoDescripcion item name with
        ''' arrayObservaciones. Only the wrapper name decides which list an entry goes into.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors use a separate type, CodigoDescripcionStringType, and a separate item
        ''' name, codigoDescripcionString, from the other two lists.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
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
    ''' Uses the same reply layout as OperacionReturnType but carries a remitoOutput object in place
    ''' of codRemito. It is returned by the generarRemito and emitirRemito completion classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class RemitoReturnType
        
        ''' <summary>
        ''' Stays Nothing when the reply carries no remitoOutput element, so check resultado and the
        ''' error lists before dereferencing it.
        ''' </summary>
        Private remitoOutputField As RemitoOutputType
        
        Private resultadoField As ResultadoSimpleType
        
        Private eventoField As CodigoDescripcionType
        
        Private arrayObservacionesField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Like its twin in OperacionReturnType, this is Nothing rather than empty when no
        ''' arrayErrores wrapper arrived.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitoOutput() As RemitoOutputType
            Get
                Return Me.remitoOutputField
            End Get
            Set
                Me.remitoOutputField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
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
    ''' Carries token and sign strings and the represented cuit as three unqualified child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class AuthRequestType
        
        ''' <summary>
        ''' No check is made here: a Nothing token or sign is simply left out of the XML rather than
        ''' raising an error.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' As a Long it holds digits only, so any separators in a formatted identifier must be
        ''' stripped before assignment. It has no Specified flag and is sent even when 0.
        ''' </summary>
        Private cuitRepresentadaField As Long
        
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
        Public Property cuitRepresentada() As Long
            Get
                Return Me.cuitRepresentadaField
            End Get
            Set
                Me.cuitRepresentadaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Hands the outcome of an asynchronous dummy call to its completion handler. The base class
    ''' stores the error, the cancellation flag and the caller's user state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results of the call, of which only index 0 is read, as the
        ''' DummyResponseType value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend restricts construction to this assembly: handlers receive these objects but can't
        ''' create them from outside.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing exception and cancelled to the base is what lets RaiseExceptionIfNecessary
            ' rethrow them later from Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' Must run before results is touched. If the call failed it throws
                ' TargetInvocationException wrapping the stored error, and if it was cancelled it
                ' throws InvalidOperationException. Check Error and Cancelled first in a handler
                ' that must not throw.
                Me.RaiseExceptionIfNecessary
                ' CType on Object is a runtime cast: a first element of another type raises
                ' InvalidCastException, and a Nothing results array raises NullReferenceException.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for generarRemito, whose Result unwraps a RemitoReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                ' Any stored failure is rethrown here, before the first element is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for autorizarRemito, whose Result unwraps an
    ''' OperacionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class autorizarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                ' A cancelled call throws here instead of returning Nothing, so cancellation never
                ' looks like an empty reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for anularRemito, which also returns OperacionReturnType and so
    ''' shares its reply fields with autorizarRemito.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class anularRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for emitirRemito, whose Result is a RemitoReturnType like that
    ''' of generarRemito.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class emitirRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for registrarRecepcion, whose Result unwraps an
    ''' OperacionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class registrarRecepcionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for modificarViaje, whose Result is an OperacionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class modificarViajeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for informarContingencia, whose Result is an
    ''' OperacionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class informarContingenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OperacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for consultarUltimoRemitoEmitido, whose Result is a
    ''' ConsultarRemitoReturnType, the same type consultarRemito returns.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarUltimoRemitoEmitidoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for consultarRemito, whose Result unwraps a
    ''' ConsultarRemitoReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarRemitoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the completion data for consultarTiposComprobante. It is the only completion class
    ''' here whose Result is a ConsultarCodigoDescripcionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCodigoDescripcionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Follows the same unwrap as the other completion classes: rethrow first, then
                ' cast results(0), so a handler sees either the typed reply or an exception.
                Return CType(Me.results(0),ConsultarCodigoDescripcionReturnType)
            End Get
        End Property
    End Class
    
End Namespace
