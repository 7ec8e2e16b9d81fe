' Defines plain data classes that XmlSerializer fills from, and writes to, XML messages in the
' service namespace declared on each type; none of them does anything beyond storing values.
' LiquidacionAvicolaDetalleRespuesta is the root of a response and reaches most of the other types
' through its properties: a header, expense and tax lines, totals, an error list and server
' metadata. Optional numeric and date elements follow the serializer's pairing rule, where a value
' travels only when its companion Specified flag is True, so readers must check the flag before
' trusting a zero or a default date. No property shown here links
' ResultadoProductivoAvicolaSolicitud to the root, and most of its numbers are written out
' unconditionally.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace lspAFIPTest
    
    ''' <summary>
    ''' Root response object. Each child element maps to one property by element name, and the
    ''' serializer writes elements in the order the properties are declared, so reordering members
    ''' changes the order of elements in any XML this class produces. Serializable also lets the
    ''' fields be copied by runtime serialization. DebuggerStepThrough makes the debugger step over
    ''' the accessor bodies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class LiquidacionAvicolaDetalleRespuesta
        
        ''' <summary>
        ''' Reference-typed fields stay Nothing when the matching element is absent from the
        ''' response, so each object field below needs a null check before its members are read.
        ''' </summary>
        Private cabeceraField As CabeceraLiquidacionRespuesta
        
        Private emisorField As EmisorAvicolaRespuesta
        
        Private receptorField As ReceptorAvicolaRespuesta
        
        Private datosLiquidacionField As DatosLiquidacionAvicolaRespuesta
        
        ''' <summary>
        ''' Array fields are Nothing rather than empty when no element of that name arrives. With
        ''' three dte elements in the XML, the serializer builds a three-item array in document
        ''' order.
        ''' </summary>
        Private dteField() As DTEAvicolaRespuesta
        
        Private remitoField() As RemitoRespuesta
        
        Private itemDetalleLiquidacionField() As ItemDetalleLiquidacionAvicolaRespuesta
        
        Private resultadoProductivoField As ResultadoProductivoAvicolaRespuesta
        
        Private bonificacionPenalizacionField() As BonificacionPenalizacionAvicola
        
        Private gastoField() As GastoRespuesta
        
        Private tributoField() As TributoRespuesta
        
        ''' <summary>
        ''' Free-text string. A Nothing value is left out of written XML because the element is not
        ''' marked nullable.
        ''' </summary>
        Private datosAdicionalesField As String
        
        Private resumenTotalesField As ResumenTotalesRespuesta
        
        ''' <summary>
        ''' Raw document bytes, already decoded from base64 text by the serializer. The field is
        ''' Nothing when the response carries no pdf element.
        ''' </summary>
        Private pdfField() As Byte
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        ''' <summary>
        ''' Unqualified form means the child element carries no namespace prefix and sits in no
        ''' namespace, while the containing type is bound to the service namespace. If Form were
        ''' changed, the serializer would expect a qualified element and would silently skip the
        ''' unqualified one it receives, leaving this property Nothing.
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
        ''' The explicit name "dte" makes each array item a repeated sibling dte element directly
        ''' under the response, with no wrapper element. The name also stays fixed, so renaming the
        ''' property alone does not change the XML.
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
        ''' Same unwrapped list mapping as dte: each RemitoRespuesta comes from one remito element.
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
        ''' Each settlement line arrives as its own itemDetalleLiquidacion sibling element; the
        ''' array keeps the order the lines appear in the XML.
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
        ''' Single optional child. Its type is the response-side record and is a different class
        ''' from ResultadoProductivoAvicolaSolicitud further down this file.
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
        ''' The element type has no Respuesta suffix, unlike its neighbours, but it maps the same
        ''' way: one array item per repeated bonificacionPenalizacion element.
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
        ''' Expense lines. Nothing here sums their importe values, so
        ''' resumenTotales.importeTotalGastos holds only what the service reported and is not
        ''' checked against this array.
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
        ''' Tax lines, mapped one item per tributo element. As with gasto, the totals block is not
        ''' reconciled against them here.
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
        ''' Totals object filled straight from the response; see ResumenTotalesRespuesta for which
        ''' amounts were actually present.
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
        ''' The base64Binary type tells the serializer to encode the bytes as base64 text. Every 3
        ''' bytes become 4 characters, so a 300-byte document travels as 400 characters, and the
        ''' text is decoded back to bytes on read.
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
        ''' Unlike the other lists, this one uses a wrapper: the XML is an errores element holding
        ''' one error child per CodigoDescripcion. An absent errores element leaves the property
        ''' Nothing, while an empty errores element gives a zero-length array, so callers should
        ''' test for both before looping. IsNullable False means a Nothing item is skipped on write
        ''' rather than written as a nil element.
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
        
        ''' <summary>
        ''' Server details attached to the response. Its timestamp keeps the time of day, unlike the
        ''' header dates.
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
    ''' Header of the response. Every value-type member has a Specified partner because value types
    ''' cannot be Nothing; without the flag, a missing element and a real zero would look the same.
    ''' nroCodigoBarras is a string, so it needs no flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class CabeceraLiquidacionRespuesta
        
        ''' <summary>
        ''' Defaults to zero. Read it only when codOperacionFieldSpecified is True.
        ''' </summary>
        Private codOperacionField As Integer
        
        ''' <summary>
        ''' The serializer sets this to True when a codOperacion element is read. When writing,
        ''' False causes the element to be left out even if codOperacionField is non-zero.
        ''' </summary>
        Private codOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Declared as Long, so values up to 19 digits fit; an Integer would overflow past
        ''' 2,147,483,647.
        ''' </summary>
        Private caeField As Long
        
        Private caeFieldSpecified As Boolean
        
        Private fechaVencimientoCaeField As Date
        
        Private fechaVencimientoCaeFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string with no Specified flag: Nothing marks the element as absent. The text is kept
        ''' exactly as given, including any leading zeros that a numeric type would drop.
        ''' </summary>
        Private nroCodigoBarrasField As String
        
        Private fechaProcesoAFIPField As Date
        
        Private fechaProcesoAFIPFieldSpecified As Boolean
        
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
        ''' XmlIgnore keeps this flag out of the XML. The serializer finds it by the name pattern
        ''' member name plus Specified, so renaming either this property or codOperacion breaks the
        ''' pairing, and the element is then always written.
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
        ''' Setting cae alone does not send it. For example, cae = 12345678901234 with caeSpecified
        ''' = True writes the element, while the same value with the flag False writes nothing.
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
        ''' The date DataType makes the serializer write only the calendar date in yyyy-MM-dd form.
        ''' A value with a time of 15:30 loses that time on write, and a value read back has its
        ''' time set to midnight.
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
        
        ''' <summary>
        ''' When this flag is False, fechaVencimientoCae holds Date's default minimum value, which
        ''' callers must not treat as a real expiry.
        ''' </summary>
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
        ''' Same date-only mapping as fechaVencimientoCae; any time of day is dropped on write.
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
        ''' Check this flag before using fechaProcesoAFIP, since an absent element leaves the date
        ''' at its default.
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
    ''' Wraps a single string so that each remito element in the response becomes one item of
    ''' LiquidacionAvicolaDetalleRespuesta.remito. The number is kept as text and is not parsed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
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
    ''' One expense line. Money amounts use Decimal, which keeps base-10 cents exactly, while the
    ''' two rates use Single. Each numeric value has a Specified flag; the two strings rely on
    ''' Nothing to signal absence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class GastoRespuesta
        
        Private codGastoField As Integer
        
        Private codGastoFieldSpecified As Boolean
        
        Private descripcionField As String
        
        Private baseImponibleField As Decimal
        
        Private baseImponibleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single holds about seven significant digits, so a rate such as 10.5 is exact but
        ''' 10.123456789 comes back rounded. In Visual Basic, mixing a Single with a Decimal amount
        ''' yields a Single, so a product such as baseImponible * alicuota keeps only that
        ''' precision.
        ''' </summary>
        Private alicuotaField As Single
        
        Private alicuotaFieldSpecified As Boolean
        
        Private importeField As Decimal
        
        Private importeFieldSpecified As Boolean
        
        Private alicuotaIVAField As Single
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        Private importeIVAField As Decimal
        
        Private importeIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' A text flag with no Specified partner; Nothing omits it on write.
        ''' </summary>
        Private tipoIVANuloField As String
        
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
        ''' importe and importeIVA are separate values reported by the service. Nothing here derives
        ''' one from the other or from baseImponible and the rates.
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
        ''' A second rate stored as Single, with the same precision limit as alicuota.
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
    ''' Tax line with the same mapping as GastoRespuesta, minus the IVA members and tipoIVANulo.
    ''' Because the two classes are separate, a change to one does not carry over to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class TributoRespuesta
        
        Private codTributoField As Integer
        
        Private codTributoFieldSpecified As Boolean
        
        Private descripcionField As String
        
        Private baseImponibleField As Decimal
        
        Private baseImponibleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as Single, so a rate beyond about seven significant digits is rounded on read,
        ''' just as in GastoRespuesta.
        ''' </summary>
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
    End Class
    
    ''' <summary>
    ''' Totals block made only of Decimal amounts, each with a Specified flag. The class does no
    ''' arithmetic: importeTotalNeto is stored as received and is not recomputed from the other
    ''' seven amounts. A caller that wants to check it must sum the figures itself and decide the
    ''' sign of each part.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ResumenTotalesRespuesta
        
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
        
        ''' <summary>
        ''' Bonificaciones and penalizaciones are kept as two separate amounts exactly as sent; no
        ''' sign is applied to either here.
        ''' </summary>
        Private importeBonificacionesField As Decimal
        
        Private importeBonificacionesFieldSpecified As Boolean
        
        Private importePenalizacionesField As Decimal
        
        Private importePenalizacionesFieldSpecified As Boolean
        
        Private importeTotalNetoField As Decimal
        
        Private importeTotalNetoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A missing importeBruto element leaves this at 0 with importeBrutoSpecified False, so a
        ''' zero total should be trusted only when the flag is True.
        ''' </summary>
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
        ''' When writing this object, each amount whose flag is False is omitted. A caller that sets
        ''' only importeTotalNeto = 1500.25 and its flag produces a block with that single child.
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
    ''' One error entry, read from each error element inside errores. codigo is text, so comparing
    ''' it with a numeric code needs an explicit conversion. Both members are Nothing when their
    ''' elements are absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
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
    ''' Describes the server side of a reply: a server name string and a timestamp with its own
    ''' Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class Metadata
        
        ''' <summary>
        ''' Nothing when the response has no servidor element.
        ''' </summary>
        Private servidorField As String
        
        ''' <summary>
        ''' There is no date DataType here, so the value maps to a full date-time and keeps the time
        ''' of day, unlike the header dates.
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
        
        ''' <summary>
        ''' Read this only when fechaHoraSpecified is True; otherwise it holds Date's default value.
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
    ''' Production-result figures. Only the two live-bird quantities have Specified flags; the other
    ''' six values are always written, so leaving one unset sends 0 instead of omitting the element.
    ''' On read, a missing element for one of those six also leaves 0, with no way to tell the
    ''' difference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ResultadoProductivoAvicolaSolicitud
        
        ''' <summary>
        ''' Always serialized. Integer tops out at 2,147,483,647, so any larger count cannot be
        ''' stored here.
        ''' </summary>
        Private bbIngresadosField As Integer
        
        Private cantidadCabezasAvesVivasSalidasField As Integer
        
        ''' <summary>
        ''' Flag pair. Setting cantidadCabezasAvesVivasSalidas to 0 with this flag True writes an
        ''' element containing 0, while a False flag omits the element whatever the value.
        ''' </summary>
        Private cantidadCabezasAvesVivasSalidasFieldSpecified As Boolean
        
        Private cantidadKilosAvesVivasSalidasField As Integer
        
        ''' <summary>
        ''' Controls whether cantidadKilosAvesVivasSalidas is written, independently of the
        ''' head-count flag above; each of the two can be sent without the other.
        ''' </summary>
        Private cantidadKilosAvesVivasSalidasFieldSpecified As Boolean
        
        Private cantidadCabezasAvesFaenadasField As Integer
        
        Private cantidadKilosAvesFaenadasField As Integer
        
        ''' <summary>
        ''' Short matches the XML short type, so values run from -32,768 to 32,767. With Option
        ''' Strict Off, an Integer of 40000 can be assigned without a cast and then fails at run
        ''' time with an OverflowException.
        ''' </summary>
        Private edadField As Short
        
        Private kilosConsumoAlimentoBalanceadoField As Integer
        
        ''' <summary>
        ''' Decimal, always written. A fraction such as 1.85 keeps its exact digits in the XML
        ''' instead of a binary approximation.
        ''' </summary>
        Private fepField As Decimal
        
        ''' <summary>
        ''' In written XML, elements follow the declaration order below, with bbIngresados first and
        ''' fep last.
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
        ''' The serializer writes this as invariant-culture decimal text, so a decimal point is used
        ''' whatever the machine's regional settings are.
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
