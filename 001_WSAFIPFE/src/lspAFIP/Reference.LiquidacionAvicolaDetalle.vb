' Defines the data shapes that the .NET XmlSerializer maps to and from the wslsp service
' namespace: a root detail type that aggregates a header, party and settlement sections, repeated
' detail lists, a totals block, an embedded PDF, an error list and metadata, plus the smaller
' types those members hold. Each class has one private backing field per public property and no
' logic of its own; all behavior comes from the serialization attributes. Value-type members are
' paired with an XmlIgnore'd Boolean that the serializer reads and writes to tell an absent
' element from a zero or default value. With no explicit Order settings, element order on the wire
' follows the order in which the properties are declared, so moving a property changes the XML
' sequence.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lspAFIP
    
    ''' <summary>
    ''' Root detail type whose properties are all reference types or arrays, so none needs a
    ''' Specified flag: a member left as Nothing is left out when written, and a single-valued
    ''' section missing from incoming XML stays Nothing. Callers should check each section for
    ''' Nothing before reading into it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class LiquidacionAvicolaDetalleRespuesta
        
        ''' <summary>
        ''' Backing fields mirror the properties one to one; the serializer works only through the
        ''' public properties, so these private fields matter only as storage.
        ''' </summary>
        Private cabeceraField As CabeceraLiquidacionRespuesta
        
        Private emisorField As EmisorAvicolaRespuesta
        
        Private receptorField As ReceptorAvicolaRespuesta
        
        Private datosLiquidacionField As DatosLiquidacionAvicolaRespuesta
        
        ''' <summary>
        ''' Array-typed members like this one are replaced as a whole by their setters rather than
        ''' appended to, so adding an entry means building a new, longer array and assigning it.
        ''' </summary>
        Private dteField() As DTEAvicolaRespuesta
        
        Private remitoField() As RemitoRespuesta
        
        Private itemDetalleLiquidacionField() As ItemDetalleLiquidacionAvicolaRespuesta
        
        Private resultadoProductivoField As ResultadoProductivoAvicolaRespuesta
        
        Private bonificacionPenalizacionField() As BonificacionPenalizacionAvicola
        
        Private gastoField() As GastoRespuesta
        
        Private tributoField() As TributoRespuesta
        
        ''' <summary>
        ''' Free text with no presence flag, because Nothing already means the element is absent.
        ''' </summary>
        Private datosAdicionalesField As String
        
        Private resumenTotalesField As ResumenTotalesRespuesta
        
        ''' <summary>
        ''' Holds decoded binary, not text: the base64 conversion is done by the serializer on the
        ''' property below.
        ''' </summary>
        Private pdfField() As Byte
        
        ''' <summary>
        ''' Unlike the other arrays in this class, these entries travel inside a wrapper element,
        ''' which is why their property carries array attributes instead of an element attribute.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        
        ''' <summary>
        ''' Unqualified form writes and expects the child element without a namespace even though
        ''' the type itself sits in the service namespace; a child arriving in a different namespace
        ''' is skipped without error, leaving the member Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cabecera() As CabeceraLiquidacionRespuesta
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' emisor and receptor are independent nested sections; each is written as its own element
        ''' only when it is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property emisor() As EmisorAvicolaRespuesta
            Get
                Return Me.emisorField
            End Get
            Set
                Me.emisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property receptor() As ReceptorAvicolaRespuesta
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Single nested section; assigning it replaces the whole object, not individual values
        ''' inside it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosLiquidacion() As DatosLiquidacionAvicolaRespuesta
            Get
                Return Me.datosLiquidacionField
            End Get
            Set
                Me.datosLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element with no wrapper makes each entry a sibling dte element directly under
        ''' the parent: an array of three entries becomes three consecutive dte elements, in array
        ''' order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dte() As DTEAvicolaRespuesta()
            Get
                Return Me.dteField
            End Get
            Set
                Me.dteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same flat layout as dte: repeated remito elements with no enclosing element, and a
        ''' Nothing array writes no remito elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("remito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoRespuesta()
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name given here must match the incoming tag exactly, case included, or those
        ''' item lines are ignored silently and the array does not receive them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("itemDetalleLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property itemDetalleLiquidacion() As ItemDetalleLiquidacionAvicolaRespuesta()
            Get
                Return Me.itemDetalleLiquidacionField
            End Get
            Set
                Me.itemDetalleLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Maps a single element, not a list; the serializer does not gather repeated
        ''' resultadoProductivo elements into this member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultadoProductivo() As ResultadoProductivoAvicolaRespuesta
            Get
                Return Me.resultadoProductivoField
            End Get
            Set
                Me.resultadoProductivoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element type lacks the Respuesta suffix its neighbors use, but the XML tag is fixed
        ''' by the name in this attribute, not by the type name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("bonificacionPenalizacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bonificacionPenalizacion() As BonificacionPenalizacionAvicola()
            Get
                Return Me.bonificacionPenalizacionField
            End Get
            Set
                Me.bonificacionPenalizacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each gasto entry carries its own amounts; the overall totals live separately in
        ''' resumenTotales, and nothing in this class keeps the two in agreement.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("gasto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gasto() As GastoRespuesta()
            Get
                Return Me.gastoField
            End Get
            Set
                Me.gastoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' tributo entries use the same flat repeated-element layout; as with gasto, no sum over
        ''' them is computed here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("tributo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tributo() As TributoRespuesta()
            Get
                Return Me.tributoField
            End Get
            Set
                Me.tributoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as element text, so characters such as &lt; and &amp; are escaped on output and
        ''' unescaped on input by the serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds the totals block only as received or assigned; reading it never recomputes
        ''' anything from the lists above.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resumenTotales() As ResumenTotalesRespuesta
            Get
                Return Me.resumenTotalesField
            End Get
            Set
                Me.resumenTotalesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary makes the serializer encode the bytes on output and decode them on
        ''' input; every three bytes become four base64 characters, so a 3000-byte document takes
        ''' 4000 characters of XML text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property pdf() As Byte()
            Get
                Return Me.pdfField
            End Get
            Set
                Me.pdfField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray wraps the entries in one errores element and XmlArrayItem names each child
        ''' error; IsNullable false means a Nothing slot in the array is not written as a nil
        ''' element. An empty array writes an empty errores wrapper, while Nothing writes no wrapper
        ''' at all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last, so with declaration-order serialization it is the final child element
        ''' written for the root.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property metadata() As Metadata
            Get
                Return Me.metadataField
            End Get
            Set
                Me.metadataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header section: most members are value types, so each comes with a companion Specified
    ''' Boolean, while nroCodigoBarras, being a String, has none.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class CabeceraLiquidacionRespuesta
        
        ''' <summary>
        ''' Defaults to 0, so the number alone cannot show whether the element was present; the flag
        ''' beside it carries that.
        ''' </summary>
        Private codOperacionField As Integer
        
        ''' <summary>
        ''' Set to True by the serializer when codOperacion is read from XML; when writing,
        ''' codOperacion is emitted only if this is True.
        ''' </summary>
        Private codOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long holds up to 19 digits, against 10 for Integer, so a long numeric code fits without
        ''' overflow.
        ''' </summary>
        Private caeField As Long
        
        Private caeFieldSpecified As Boolean
        
        Private fechaVencimientoCaeField As Date
        
        Private fechaVencimientoCaeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as text, so any leading zeros survive unchanged, which a numeric type would drop.
        ''' </summary>
        Private nroCodigoBarrasField As String
        
        Private fechaProcesoAFIPField As Date
        
        Private fechaProcesoAFIPFieldSpecified As Boolean
        
        ''' <summary>
        ''' Assigning this value alone does not make it appear in output; codOperacionSpecified must
        ''' also be set to True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codOperacion() As Integer
            Get
                Return Me.codOperacionField
            End Get
            Set
                Me.codOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML while the serializer still uses it by
        ''' naming convention: a Boolean named after a member with Specified appended controls that
        ''' member's presence.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codOperacionSpecified() As Boolean
            Get
                Return Me.codOperacionFieldSpecified
            End Get
            Set
                Me.codOperacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning cae without setting caeSpecified to True leaves it out of serialized XML;
        ''' reading XML with no cae element leaves it 0 and the flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cae() As Long
            Get
                Return Me.caeField
            End Get
            Set
                Me.caeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property caeSpecified() As Boolean
            Get
                Return Me.caeFieldSpecified
            End Get
            Set
                Me.caeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the calendar day in yyyy-MM-dd form; any time of day on the
        ''' Date value is dropped on output, and a value read back has its time at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimientoCae() As Date
            Get
                Return Me.fechaVencimientoCaeField
            End Get
            Set
                Me.fechaVencimientoCaeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVencimientoCaeSpecified() As Boolean
            Get
                Return Me.fechaVencimientoCaeFieldSpecified
            End Get
            Set
                Me.fechaVencimientoCaeFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCodigoBarras() As String
            Get
                Return Me.nroCodigoBarrasField
            End Get
            Set
                Me.nroCodigoBarrasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also date-only, so only the day survives a round trip here, whereas Metadata.fechaHora
        ''' keeps the time of day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaProcesoAFIP() As Date
            Get
                Return Me.fechaProcesoAFIPField
            End Get
            Set
                Me.fechaProcesoAFIPField = value
            End Set
        End Property
        
        ''' <summary>
        ''' False on a fresh instance like every Specified flag in this file, so a new header writes
        ''' no fechaProcesoAFIP until this is set.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaProcesoAFIPSpecified() As Boolean
            Get
                Return Me.fechaProcesoAFIPFieldSpecified
            End Get
            Set
                Me.fechaProcesoAFIPFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a single string so that each entry in the root's remito array becomes its own element
    ''' holding one nroRemito child.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class RemitoRespuesta
        
        Private nroRemitoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRemito() As String
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One gasto line: numeric members each have a presence flag, text members rely on Nothing for
    ''' absence, and amounts and rates are stored side by side without any calculation linking them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class GastoRespuesta
        
        Private codGastoField As Integer
        
        Private codGastoFieldSpecified As Boolean
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Amounts use Decimal, which keeps base-ten values such as 0.10 exact, while the rates in
        ''' this class use Single.
        ''' </summary>
        Private baseImponibleField As Decimal
        
        Private baseImponibleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single keeps about seven significant digits and cannot hold 0.1 exactly; combining a
        ''' rate with a Decimal amount needs an explicit conversion such as CDec, and the result
        ''' carries the rate's binary rounding.
        ''' </summary>
        Private alicuotaField As Single
        
        Private alicuotaFieldSpecified As Boolean
        
        ''' <summary>
        ''' No check here makes importe equal baseImponible times alicuota; the value is only stored
        ''' and written.
        ''' </summary>
        Private importeField As Decimal
        
        Private importeFieldSpecified As Boolean
        
        Private alicuotaIVAField As Single
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored independently of importe and alicuotaIVA; nothing derives one from the others.
        ''' </summary>
        Private importeIVAField As Decimal
        
        Private importeIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Text with no presence flag: Nothing means the element is omitted on output.
        ''' </summary>
        Private tipoIVANuloField As String
        
        ''' <summary>
        ''' Written only when codGastoSpecified is True; with the flag True, a code of 0 is written
        ''' as 0 rather than omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGasto() As Integer
            Get
                Return Me.codGastoField
            End Get
            Set
                Me.codGastoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codGastoSpecified() As Boolean
            Get
                Return Me.codGastoFieldSpecified
            End Get
            Set
                Me.codGastoFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseImponible() As Decimal
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseImponibleSpecified() As Boolean
            Get
                Return Me.baseImponibleFieldSpecified
            End Get
            Set
                Me.baseImponibleFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer formats this with a dot as decimal separator regardless of the thread
        ''' culture, so 10.5 is always written as 10.5, never with a comma.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuota() As Single
            Get
                Return Me.alicuotaField
            End Get
            Set
                Me.alicuotaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaSpecified() As Boolean
            Get
                Return Me.alicuotaFieldSpecified
            End Get
            Set
                Me.alicuotaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeSpecified() As Boolean
            Get
                Return Me.importeFieldSpecified
            End Get
            Set
                Me.importeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A separate rate from alicuota with its own flag; setting one flag has no effect on the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIVA() As Single
            Get
                Return Me.alicuotaIVAField
            End Get
            Set
                Me.alicuotaIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaIVASpecified() As Boolean
            Get
                Return Me.alicuotaIVAFieldSpecified
            End Get
            Set
                Me.alicuotaIVAFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVA() As Decimal
            Get
                Return Me.importeIVAField
            End Get
            Set
                Me.importeIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Left False, importeIVA is omitted even when it holds a nonzero amount, so value and flag
        ''' must be kept in step by whoever fills the object.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIVASpecified() As Boolean
            Get
                Return Me.importeIVAFieldSpecified
            End Get
            Set
                Me.importeIVAFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoIVANulo() As String
            Get
                Return Me.tipoIVANuloField
            End Get
            Set
                Me.tipoIVANuloField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as GastoRespuesta without the IVA members or tipoIVANulo; the two classes share
    ''' no base type, so a change to one is not reflected in the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class TributoRespuesta
        
        Private codTributoField As Integer
        
        Private codTributoFieldSpecified As Boolean
        
        Private descripcionField As String
        
        Private baseImponibleField As Decimal
        
        Private baseImponibleFieldSpecified As Boolean
        
        Private alicuotaField As Single
        
        Private alicuotaFieldSpecified As Boolean
        
        Private importeField As Decimal
        
        Private importeFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTributo() As Integer
            Get
                Return Me.codTributoField
            End Get
            Set
                Me.codTributoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codTributoSpecified() As Boolean
            Get
                Return Me.codTributoFieldSpecified
            End Get
            Set
                Me.codTributoFieldSpecified = value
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
        ''' Decimal keeps 28 to 29 significant digits, so amounts round-trip through XML text
        ''' without binary rounding.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseImponible() As Decimal
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseImponibleSpecified() As Boolean
            Get
                Return Me.baseImponibleFieldSpecified
            End Get
            Set
                Me.baseImponibleFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuota() As Single
            Get
                Return Me.alicuotaField
            End Get
            Set
                Me.alicuotaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaSpecified() As Boolean
            Get
                Return Me.alicuotaFieldSpecified
            End Get
            Set
                Me.alicuotaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A negative importe is stored and written as is; no sign or range check exists here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading XML that lacks importe leaves importe 0 and this flag False, which is the only
        ''' way to tell a missing amount from a zero one.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeSpecified() As Boolean
            Get
                Return Me.importeFieldSpecified
            End Get
            Set
                Me.importeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Totals block in which every member is a Decimal paired with a Specified flag, so each total
    ''' can be present or absent independently of the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ResumenTotalesRespuesta
        
        ''' <summary>
        ''' None of these totals is computed from another: setting importeBruto to 1000 and
        ''' importeTotalGastos to 150 leaves importeTotalNeto at whatever it already held.
        ''' </summary>
        Private importeBrutoField As Decimal
        
        Private importeBrutoFieldSpecified As Boolean
        
        Private importeIVASobreBrutoField As Decimal
        
        Private importeIVASobreBrutoFieldSpecified As Boolean
        
        Private importeTotalGastosField As Decimal
        
        Private importeTotalGastosFieldSpecified As Boolean
        
        Private importeIVASobreGastosField As Decimal
        
        Private importeIVASobreGastosFieldSpecified As Boolean
        
        Private importeTotalTributosField As Decimal
        
        Private importeTotalTributosFieldSpecified As Boolean
        
        Private importeBonificacionesField As Decimal
        
        Private importeBonificacionesFieldSpecified As Boolean
        
        Private importePenalizacionesField As Decimal
        
        Private importePenalizacionesFieldSpecified As Boolean
        
        Private importeTotalNetoField As Decimal
        
        Private importeTotalNetoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeBruto() As Decimal
            Get
                Return Me.importeBrutoField
            End Get
            Set
                Me.importeBrutoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeBrutoSpecified() As Boolean
            Get
                Return Me.importeBrutoFieldSpecified
            End Get
            Set
                Me.importeBrutoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has its own flag; setting importeBrutoSpecified does not make this total appear.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVASobreBruto() As Decimal
            Get
                Return Me.importeIVASobreBrutoField
            End Get
            Set
                Me.importeIVASobreBrutoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIVASobreBrutoSpecified() As Boolean
            Get
                Return Me.importeIVASobreBrutoFieldSpecified
            End Get
            Set
                Me.importeIVASobreBrutoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotalGastos() As Decimal
            Get
                Return Me.importeTotalGastosField
            End Get
            Set
                Me.importeTotalGastosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeTotalGastosSpecified() As Boolean
            Get
                Return Me.importeTotalGastosFieldSpecified
            End Get
            Set
                Me.importeTotalGastosFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVASobreGastos() As Decimal
            Get
                Return Me.importeIVASobreGastosField
            End Get
            Set
                Me.importeIVASobreGastosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIVASobreGastosSpecified() As Boolean
            Get
                Return Me.importeIVASobreGastosFieldSpecified
            End Get
            Set
                Me.importeIVASobreGastosFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotalTributos() As Decimal
            Get
                Return Me.importeTotalTributosField
            End Get
            Set
                Me.importeTotalTributosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeTotalTributosSpecified() As Boolean
            Get
                Return Me.importeTotalTributosFieldSpecified
            End Get
            Set
                Me.importeTotalTributosFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored exactly as given; this type fixes no sign convention for bonificaciones or
        ''' penalizaciones, so the sign depends entirely on the data supplied.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeBonificaciones() As Decimal
            Get
                Return Me.importeBonificacionesField
            End Get
            Set
                Me.importeBonificacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeBonificacionesSpecified() As Boolean
            Get
                Return Me.importeBonificacionesFieldSpecified
            End Get
            Set
                Me.importeBonificacionesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importePenalizaciones() As Decimal
            Get
                Return Me.importePenalizacionesField
            End Get
            Set
                Me.importePenalizacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importePenalizacionesSpecified() As Boolean
            Get
                Return Me.importePenalizacionesFieldSpecified
            End Get
            Set
                Me.importePenalizacionesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last in the block, so it is written after all the other totals.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotalNeto() As Decimal
            Get
                Return Me.importeTotalNetoField
            End Get
            Set
                Me.importeTotalNetoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeTotalNetoSpecified() As Boolean
            Get
                Return Me.importeTotalNetoFieldSpecified
            End Get
            Set
                Me.importeTotalNetoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pair of strings used for each entry of the root's errores list; codigo is text, so a code
    ''' with leading zeros keeps them and comparisons on it are string comparisons.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class CodigoDescripcion
        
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
    ''' Holds a server name as text and a timestamp, the latter with a presence flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class Metadata
        
        Private servidorField As String
        
        ''' <summary>
        ''' Unlike the header dates, the property for this field has no DataType, so it is written
        ''' as a full date and time; Kind decides the suffix, with Utc giving Z, Local giving an
        ''' offset and Unspecified giving none.
        ''' </summary>
        Private fechaHoraField As Date
        
        Private fechaHoraFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servidor() As String
            Get
                Return Me.servidorField
            End Get
            Set
                Me.servidorField = value
            End Set
        End Property
        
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
        ''' Without this flag set to True, fechaHora is omitted, and on input it reports whether the
        ''' timestamp element was present.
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
    End Class
    
    ''' <summary>
    ''' Only two members of this type have presence flags; the others are written every time, so a
    ''' new instance sends 0 for each of them unless they are assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ResultadoProductivoAvicolaSolicitud
        
        Private bbIngresadosField As Integer
        
        ''' <summary>
        ''' The vivas salidas pair is optional: when their flags are False the elements are left
        ''' out, even if the counts are nonzero.
        ''' </summary>
        Private cantidadCabezasAvesVivasSalidasField As Integer
        
        Private cantidadCabezasAvesVivasSalidasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kilos are whole numbers here; a fractional weight must be rounded before assignment, and
        ''' CInt rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Private cantidadKilosAvesVivasSalidasField As Integer
        
        Private cantidadKilosAvesVivasSalidasFieldSpecified As Boolean
        
        Private cantidadCabezasAvesFaenadasField As Integer
        
        Private cantidadKilosAvesFaenadasField As Integer
        
        ''' <summary>
        ''' Short limits edad to -32768 through 32767, and no check keeps it positive.
        ''' </summary>
        Private edadField As Short
        
        Private kilosConsumoAlimentoBalanceadoField As Integer
        
        ''' <summary>
        ''' Decimal, so fractional values are kept exactly, unlike the Single rates in
        ''' GastoRespuesta.
        ''' </summary>
        Private fepField As Decimal
        
        ''' <summary>
        ''' Always written; Integer caps the count at 2,147,483,647, and converting a larger Long
        ''' into it throws an OverflowException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bbIngresados() As Integer
            Get
                Return Me.bbIngresadosField
            End Get
            Set
                Me.bbIngresadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadCabezasAvesVivasSalidas() As Integer
            Get
                Return Me.cantidadCabezasAvesVivasSalidasField
            End Get
            Set
                Me.cantidadCabezasAvesVivasSalidasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadCabezasAvesVivasSalidasSpecified() As Boolean
            Get
                Return Me.cantidadCabezasAvesVivasSalidasFieldSpecified
            End Get
            Set
                Me.cantidadCabezasAvesVivasSalidasFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadKilosAvesVivasSalidas() As Integer
            Get
                Return Me.cantidadKilosAvesVivasSalidasField
            End Get
            Set
                Me.cantidadKilosAvesVivasSalidasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadKilosAvesVivasSalidasSpecified() As Boolean
            Get
                Return Me.cantidadKilosAvesVivasSalidasFieldSpecified
            End Get
            Set
                Me.cantidadKilosAvesVivasSalidasFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Both faenadas members have no flag and are always present in output, in contrast with
        ''' the optional vivas salidas pair above.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadCabezasAvesFaenadas() As Integer
            Get
                Return Me.cantidadCabezasAvesFaenadasField
            End Get
            Set
                Me.cantidadCabezasAvesFaenadasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadKilosAvesFaenadas() As Integer
            Get
                Return Me.cantidadKilosAvesFaenadasField
            End Get
            Set
                Me.cantidadKilosAvesFaenadasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, so an unassigned edad goes out as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property edad() As Short
            Get
                Return Me.edadField
            End Get
            Set
                Me.edadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kilosConsumoAlimentoBalanceado() As Integer
            Get
                Return Me.kilosConsumoAlimentoBalanceadoField
            End Get
            Set
                Me.kilosConsumoAlimentoBalanceadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also always written, formatted with a dot decimal separator regardless of culture, so
        ''' 1.25 is written as 1.25.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fep() As Decimal
            Get
                Return Me.fepField
            End Get
            Set
                Me.fepField = value
            End Set
        End Property
    End Class
End Namespace
