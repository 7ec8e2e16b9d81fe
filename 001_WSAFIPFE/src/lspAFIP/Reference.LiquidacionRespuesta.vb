' Defines plain data classes that XmlSerializer maps to and from the SOAP messages of the wslsp
' web service. There are two request shapes: one that generates an adjustment, and one that looks
' up a settlement by sale point, voucher type and number. The rest are response pieces: settlement
' items, their Raza, DTE and guide numbers, a plant, header dates and the receiver. No class has
' logic beyond backing fields behind get/set properties, so all behaviour comes from the
' serialization attributes. Child elements are written unqualified, most value-type members carry
' a companion Specified flag that decides whether their element exists, and DataType date members
' carry only the calendar day. Responses nest: DatosLiquidacionRespuesta holds a
' FrigorificoRespuesta, and ItemDetalleLiquidacionRespuesta holds a Raza and an array of
' LiquidacionCompraAsociada.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lspAFIP
    
    ''' <summary>
    ''' Request body for generating an adjustment. XmlType places the type in the wslsp namespace,
    ''' and changing that string changes the XML names the serializer writes and expects.
    ''' Serializable lets field-copying formatters include it, DebuggerStepThrough makes the
    ''' debugger step over these accessors, and DesignerCategory("code") keeps Visual Studio from
    ''' opening the file in a designer. No member here has a Specified flag, so reference-typed
    ''' members are left out of the XML only when they are Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class GenerarAjusteSolicitud
        
        Private tipoAjusteField As TipoAjuste
        
        ''' <summary>
        ''' A Date is a value type with no Specified companion, so this element is always
        ''' serialized. If the caller never assigns it, the request carries Date.MinValue, written
        ''' as 0001-01-01, so it must be set before the request is sent.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        Private emisorField As EmisorAjusteSolicitud
        
        Private itemDetalleAjusteLiquidacionField() As ItemDetalleAjusteSolicitud
        
        Private ajusteFinancieroField As AjusteFinancieroSolicitud
        
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' Unqualified form writes the child element without a namespace, even though the enclosing
        ''' type sits in the wslsp namespace. Switching to Qualified would rename every such child
        ''' on the wire and stop them from matching the service's XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoAjuste() As TipoAjuste
            Get
                Return Me.tipoAjusteField
            End Get
            Set
                Me.tipoAjusteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date makes the serializer emit only yyyy-MM-dd, so any time of day assigned
        ''' here is dropped when the request is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaComprobante() As Date
            Get
                Return Me.fechaComprobanteField
            End Get
            Set
                Me.fechaComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nested object serialized as its own child element with its own attributes; when Nothing,
        ''' no emisor element is produced.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property emisor() As EmisorAjusteSolicitud
            Get
                Return Me.emisorField
            End Get
            Set
                Me.emisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because XmlElement is placed on the array, each entry becomes a sibling
        ''' itemDetalleAjusteLiquidacion element with no wrapping element around them. A Nothing or
        ''' zero-length array produces no elements at all, and code that loops over this property
        ''' should allow for Nothing, since the field starts unassigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("itemDetalleAjusteLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property itemDetalleAjusteLiquidacion() As ItemDetalleAjusteSolicitud()
            Get
                Return Me.itemDetalleAjusteLiquidacionField
            End Get
            Set
                Me.itemDetalleAjusteLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reference-typed member, so it simply disappears from the XML when left as Nothing, with
        ''' no separate flag needed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteFinanciero() As AjusteFinancieroSolicitud
            Get
                Return Me.ajusteFinancieroField
            End Get
            Set
                Me.ajusteFinancieroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing string is omitted from the XML, while an empty string is written as an empty
        ''' element, so the two reach the service differently.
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
    End Class
    
    ''' <summary>
    ''' Request that identifies one settlement by the three values puntoVenta, tipoComprobante and
    ''' nroComprobante. None of them has a Specified flag, so all three are always serialized, and
    ''' any left unassigned goes out as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarLiquidacionPorNroComprobanteSolicitud
        
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' Short limits this value to -32768 through 32767. Under Option Strict Off the compiler
        ''' will not flag an implicit narrowing from Integer here, so the caller must keep the value
        ''' in range.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        Private nroComprobanteField As Integer
        
        ''' <summary>
        ''' Always present in the XML as an integer element; there is no way to leave it out, only
        ''' to send 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As Integer
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Integer
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One line of a settlement returned by the service. Nearly every numeric member is paired with
    ''' a Specified flag. When reading, the serializer sets that flag to True only if the element
    ''' was present, so a False flag means the number is an unsent default of 0 rather than a real
    ''' zero. Strings, raza and the array have no flag and are Nothing when absent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ItemDetalleLiquidacionRespuesta
        
        ''' <summary>
        ''' Backing value for nroItem; it is meaningful only when nroItemFieldSpecified is True.
        ''' </summary>
        Private nroItemField As Integer
        
        Private nroItemFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long rather than Integer, because an 11-digit number exceeds Integer's maximum of
        ''' 2,147,483,647 and would overflow.
        ''' </summary>
        Private cuitClienteField As Long
        
        Private cuitClienteFieldSpecified As Boolean
        
        Private codCategoriaField As Integer
        
        Private codCategoriaFieldSpecified As Boolean
        
        Private cantidadField As Integer
        
        Private cantidadFieldSpecified As Boolean
        
        Private cantidadCabezasField As Integer
        
        Private cantidadCabezasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference type with no Specified partner: absence is shown by Nothing instead of a flag.
        ''' </summary>
        Private razaField As Raza
        
        Private tipoLiquidacionField As Integer
        
        Private tipoLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps amounts exact in base 10. XmlSerializer writes it with a period as the
        ''' separator whatever the machine culture, for example 1234.56.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        Private precioUnitarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single is binary floating point, so 10.5 is held exactly but 21.1 is not. Comparing it
        ''' with = against a literal, or converting it into Decimal arithmetic, can show tiny
        ''' differences.
        ''' </summary>
        Private alicuotaIVAField As Single
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' String without a Specified flag; Nothing means the element was missing from the
        ''' response.
        ''' </summary>
        Private tipoIVANuloField As String
        
        ''' <summary>
        ''' Long like cuitClienteField, so large numbers do not overflow on reading.
        ''' </summary>
        Private nroTropaField As Long
        
        Private nroTropaFieldSpecified As Boolean
        
        Private cantidadKgVivoField As Integer
        
        Private cantidadKgVivoFieldSpecified As Boolean
        
        Private cantidadPorCorteField As Integer
        
        Private cantidadPorCorteFieldSpecified As Boolean
        
        Private precioRecuperoField As Decimal
        
        Private precioRecuperoFieldSpecified As Boolean
        
        Private codCorteField As Integer
        
        Private codCorteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free text with no flag; like the other strings it is Nothing when the response omits it.
        ''' </summary>
        Private unidadMedidaField As String
        
        Private importeBrutoField As Decimal
        
        Private importeBrutoFieldSpecified As Boolean
        
        Private importeIVAField As Decimal
        
        Private importeIVAFieldSpecified As Boolean
        
        Private promedioKgVivoField As Decimal
        
        Private promedioKgVivoFieldSpecified As Boolean
        
        Private promedioUMField As Decimal
        
        Private promedioUMFieldSpecified As Boolean
        
        Private rindeField As Decimal
        
        Private rindeFieldSpecified As Boolean
        
        Private precioKgVivoField As Decimal
        
        Private precioKgVivoFieldSpecified As Boolean
        
        Private importeTotalField As Decimal
        
        Private importeTotalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Starts as Nothing and stays so unless the response contains liquidacionCompraAsociada
        ''' elements.
        ''' </summary>
        Private liquidacionCompraAsociadaField() As LiquidacionCompraAsociada
        
        ''' <summary>
        ''' Written as a plain integer element, but only when nroItemSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroItem() As Integer
            Get
                Return Me.nroItemField
            End Get
            Set
                Me.nroItemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it by the naming
        ''' pattern member name plus Specified, uses it to decide whether to write nroItem, and sets
        ''' it on reading when nroItem is present. Renaming either property silently breaks that
        ''' link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroItemSpecified() As Boolean
            Get
                Return Me.nroItemFieldSpecified
            End Get
            Set
                Me.nroItemFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCliente() As Long
            Get
                Return Me.cuitClienteField
            End Get
            Set
                Me.cuitClienteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When one of these is built for serialization, assigning cuitCliente alone writes nothing
        ''' for it; cuitClienteSpecified must also be set to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitClienteSpecified() As Boolean
            Get
                Return Me.cuitClienteFieldSpecified
            End Get
            Set
                Me.cuitClienteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCategoria() As Integer
            Get
                Return Me.codCategoriaField
            End Get
            Set
                Me.codCategoriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A False flag with codCategoria 0 means the element was absent, while a True flag with 0
        ''' means the service sent an explicit 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codCategoriaSpecified() As Boolean
            Get
                Return Me.codCategoriaFieldSpecified
            End Get
            Set
                Me.codCategoriaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shares the Integer-plus-flag pattern; read cantidadSpecified before trusting a 0 here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidad() As Integer
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                Me.cantidadFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Separate from cantidad with its own flag, so either one can be present without the
        ''' other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadCabezas() As Integer
            Get
                Return Me.cantidadCabezasField
            End Get
            Set
                Me.cantidadCabezasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadCabezasSpecified() As Boolean
            Get
                Return Me.cantidadCabezasFieldSpecified
            End Get
            Set
                Me.cantidadCabezasFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nested Raza read from its own child element. It is Nothing when that element is absent,
        ''' so reading raza.codRaza needs a Nothing check first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property raza() As Raza
            Get
                Return Me.razaField
            End Get
            Set
                Me.razaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a number only when tipoLiquidacionSpecified is True; otherwise the 0 is a default,
        ''' not data.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoLiquidacion() As Integer
            Get
                Return Me.tipoLiquidacionField
            End Get
            Set
                Me.tipoLiquidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoLiquidacionSpecified() As Boolean
            Get
                Return Me.tipoLiquidacionFieldSpecified
            End Get
            Set
                Me.tipoLiquidacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Exact Decimal amount, guarded by precioUnitarioSpecified like the other optional
        ''' numbers.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioUnitario() As Decimal
            Get
                Return Me.precioUnitarioField
            End Get
            Set
                Me.precioUnitarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioUnitarioSpecified() As Boolean
            Get
                Return Me.precioUnitarioFieldSpecified
            End Get
            Set
                Me.precioUnitarioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an XML float. A value parsed from the response comes back as the nearest
        ''' Single, not necessarily the exact decimal text that was sent.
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
        
        ''' <summary>
        ''' Unlike the numeric members, no flag exists here. A missing element gives Nothing and an
        ''' empty element gives an empty string, and callers can tell the two apart.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoIVANulo() As String
            Get
                Return Me.tipoIVANuloField
            End Get
            Set
                Me.tipoIVANuloField = value
            End Set
        End Property
        
        ''' <summary>
        ''' 64-bit integer element with its own flag; values beyond Integer range read without
        ''' overflow.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroTropa() As Long
            Get
                Return Me.nroTropaField
            End Get
            Set
                Me.nroTropaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroTropaSpecified() As Boolean
            Get
                Return Me.nroTropaFieldSpecified
            End Get
            Set
                Me.nroTropaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Whole-number element; any fractional part in the sent value would fail to parse as
        ''' Integer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadKgVivo() As Integer
            Get
                Return Me.cantidadKgVivoField
            End Get
            Set
                Me.cantidadKgVivoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadKgVivoSpecified() As Boolean
            Get
                Return Me.cantidadKgVivoFieldSpecified
            End Get
            Set
                Me.cantidadKgVivoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadPorCorte() As Integer
            Get
                Return Me.cantidadPorCorteField
            End Get
            Set
                Me.cantidadPorCorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadPorCorteSpecified() As Boolean
            Get
                Return Me.cantidadPorCorteFieldSpecified
            End Get
            Set
                Me.cantidadPorCorteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another optional Decimal; precioRecuperoSpecified tells a sent 0 from an absent element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioRecupero() As Decimal
            Get
                Return Me.precioRecuperoField
            End Get
            Set
                Me.precioRecuperoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioRecuperoSpecified() As Boolean
            Get
                Return Me.precioRecuperoFieldSpecified
            End Get
            Set
                Me.precioRecuperoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Code stored as Integer; a sent value with leading zeros reads back without them, for
        ''' example 007 becomes 7.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCorte() As Integer
            Get
                Return Me.codCorteField
            End Get
            Set
                Me.codCorteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codCorteSpecified() As Boolean
            Get
                Return Me.codCorteFieldSpecified
            End Get
            Set
                Me.codCorteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' String partner to the numeric item values, with no Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional Decimal amount; check importeBrutoSpecified before using it in a sum, or an
        ''' absent element counts as 0.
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
        
        ''' <summary>
        ''' Kept separately from importeBruto, and each has its own flag, so one may be present
        ''' while the other is not.
        ''' </summary>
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
        
        ''' <summary>
        ''' Average held as Decimal, so a value such as 412.75 survives parsing without binary
        ''' rounding.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property promedioKgVivo() As Decimal
            Get
                Return Me.promedioKgVivoField
            End Get
            Set
                Me.promedioKgVivoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property promedioKgVivoSpecified() As Boolean
            Get
                Return Me.promedioKgVivoFieldSpecified
            End Get
            Set
                Me.promedioKgVivoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property promedioUM() As Decimal
            Get
                Return Me.promedioUMField
            End Get
            Set
                Me.promedioUMField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property promedioUMSpecified() As Boolean
            Get
                Return Me.promedioUMFieldSpecified
            End Get
            Set
                Me.promedioUMFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal with a Specified partner; a 0 here is real data only when rindeSpecified is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rinde() As Decimal
            Get
                Return Me.rindeField
            End Get
            Set
                Me.rindeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rindeSpecified() As Boolean
            Get
                Return Me.rindeFieldSpecified
            End Get
            Set
                Me.rindeFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioKgVivo() As Decimal
            Get
                Return Me.precioKgVivoField
            End Get
            Set
                Me.precioKgVivoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioKgVivoSpecified() As Boolean
            Get
                Return Me.precioKgVivoFieldSpecified
            End Get
            Set
                Me.precioKgVivoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read independently from the other amounts; nothing in this class computes or checks it
        ''' against them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotal() As Decimal
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeTotalSpecified() As Boolean
            Get
                Return Me.importeTotalFieldSpecified
            End Get
            Set
                Me.importeTotalFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated liquidacionCompraAsociada elements map directly into this array with no wrapper
        ''' element. It stays Nothing when none are sent, so check it before reading Length.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("liquidacionCompraAsociada", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacionCompraAsociada() As LiquidacionCompraAsociada()
            Get
                Return Me.liquidacionCompraAsociadaField
            End Get
            Set
                Me.liquidacionCompraAsociadaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pair of a Short code and its text, nested inside each item. When serialized, codRaza is
    ''' always written, as 0 if unset, and detalle is written only when it is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class Raza
        
        ''' <summary>
        ''' Short narrows the range to -32768 through 32767; a larger number in the XML fails to
        ''' parse.
        ''' </summary>
        Private codRazaField As Short
        
        Private detalleField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRaza() As Short
            Get
                Return Me.codRazaField
            End Get
            Set
                Me.codRazaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalle() As String
            Get
                Return Me.detalleField
            End Get
            Set
                Me.detalleField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds two identifiers as strings, so leading zeros and any non-digit characters survive
    ''' exactly as sent, which an Integer would not preserve.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DTERespuesta
        
        Private nroDTEField As String
        
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Nothing when the element is missing; an empty element gives an empty string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroDTE() As String
            Get
                Return Me.nroDTEField
            End Get
            Set
                Me.nroDTEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRenspa() As String
            Get
                Return Me.nroRenspaField
            End Get
            Set
                Me.nroRenspaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Single-string response piece; the whole object carries only nroGuia.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class GuiaRespuesta
        
        Private nroGuiaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroGuia() As String
            Get
                Return Me.nroGuiaField
            End Get
            Set
                Me.nroGuiaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Plant data inside DatosLiquidacionRespuesta: a Long number and an Integer number, each with
    ''' a Specified flag, plus a name string with none.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class FrigorificoRespuesta
        
        ''' <summary>
        ''' Long, for the same overflow reason as cuitClienteField: an 11-digit number does not fit
        ''' in Integer.
        ''' </summary>
        Private cuitField As Long
        
        Private cuitFieldSpecified As Boolean
        
        Private razonSocialField As String
        
        Private nroPlantaField As Integer
        
        Private nroPlantaFieldSpecified As Boolean
        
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
        ''' On reading, this is True only if a cuit element appeared; otherwise cuit is an unsent 0.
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
        ''' Optional Integer that carries meaning only when nroPlantaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPlanta() As Integer
            Get
                Return Me.nroPlantaField
            End Get
            Set
                Me.nroPlantaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPlantaSpecified() As Boolean
            Get
                Return Me.nroPlantaFieldSpecified
            End Get
            Set
                Me.nroPlantaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header of a settlement response: four optional dates, each with a Specified flag, a place
    ''' string, an optional motive code and a nested FrigorificoRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DatosLiquidacionRespuesta
        
        Private fechaComprobanteField As Date
        
        ''' <summary>
        ''' Unlike fechaComprobante in GenerarAjusteSolicitud, this date has a flag. A missing
        ''' element leaves the flag False and the value Date.MinValue, so check the flag before
        ''' showing the date.
        ''' </summary>
        Private fechaComprobanteFieldSpecified As Boolean
        
        Private fechaOperacionField As Date
        
        Private fechaOperacionFieldSpecified As Boolean
        
        Private lugarRealizacionField As String
        
        Private codMotivoField As Integer
        
        Private codMotivoFieldSpecified As Boolean
        
        Private fechaRecepcionField As Date
        
        Private fechaRecepcionFieldSpecified As Boolean
        
        Private fechaFaenaField As Date
        
        Private fechaFaenaFieldSpecified As Boolean
        
        Private frigorificoField As FrigorificoRespuesta
        
        ''' <summary>
        ''' DataType date means the parsed value carries no time of day; its time part is midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaComprobante() As Date
            Get
                Return Me.fechaComprobanteField
            End Get
            Set
                Me.fechaComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaComprobanteSpecified() As Boolean
            Get
                Return Me.fechaComprobanteFieldSpecified
            End Get
            Set
                Me.fechaComprobanteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same date-only rule and flag pattern as fechaComprobante; the two are read
        ''' independently.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaOperacion() As Date
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaOperacionSpecified() As Boolean
            Get
                Return Me.fechaOperacionFieldSpecified
            End Get
            Set
                Me.fechaOperacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string with no flag; Nothing means the response omitted it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property lugarRealizacion() As String
            Get
                Return Me.lugarRealizacionField
            End Get
            Set
                Me.lugarRealizacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer code guarded by codMotivoSpecified; an absent element leaves 0 with the flag
        ''' False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codMotivo() As Integer
            Get
                Return Me.codMotivoField
            End Get
            Set
                Me.codMotivoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codMotivoSpecified() As Boolean
            Get
                Return Me.codMotivoFieldSpecified
            End Get
            Set
                Me.codMotivoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-only element; fechaRecepcionSpecified tells whether it was actually received.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaRecepcion() As Date
            Get
                Return Me.fechaRecepcionField
            End Get
            Set
                Me.fechaRecepcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaRecepcionSpecified() As Boolean
            Get
                Return Me.fechaRecepcionFieldSpecified
            End Get
            Set
                Me.fechaRecepcionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another optional date; comparing it with the other dates is only meaningful when both
        ''' Specified flags are True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaFaena() As Date
            Get
                Return Me.fechaFaenaField
            End Get
            Set
                Me.fechaFaenaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaFaenaSpecified() As Boolean
            Get
                Return Me.fechaFaenaFieldSpecified
            End Get
            Set
                Me.fechaFaenaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nested FrigorificoRespuesta, Nothing when absent, so check it before reading cuit or
        ''' nroPlanta.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property frigorifico() As FrigorificoRespuesta
            Get
                Return Me.frigorificoField
            End Get
            Set
                Me.frigorificoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Receiver data returned by the service. Numbers and the start date have Specified flags,
    ''' while every string member relies on Nothing to show it was not sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ReceptorRespuesta
        
        Private cuitField As Long
        
        Private cuitFieldSpecified As Boolean
        
        Private nombreField As String
        
        Private codCaracterField As Integer
        
        Private codCaracterFieldSpecified As Boolean
        
        Private iibbField As String
        
        ''' <summary>
        ''' Date-only value; Date.MinValue with a False flag means no date came back.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        Private fechaInicioActividadesFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Integer with its own flag; leading zeros in the sent value are lost when it is parsed.
        ''' </summary>
        Private nroRUCAField As Integer
        
        Private nroRUCAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long with a Specified flag, separate from cuit, so either can be present alone.
        ''' </summary>
        Private cuitAutorizadoField As Long
        
        Private cuitAutorizadoFieldSpecified As Boolean
        
        Private nombreAutorizadoField As String
        
        Private situacionIVAField As String
        
        Private domicilioField As String
        
        Private nombreLocalidadField As String
        
        Private codProvinciaField As Integer
        
        Private codProvinciaFieldSpecified As Boolean
        
        Private codigoPostalField As Integer
        
        Private codigoPostalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written only when cuitSpecified is True; otherwise the cuit element is left out
        ''' entirely.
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
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer code; read codCaracterSpecified to tell an explicit 0 from an absent element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCaracter() As Integer
            Get
                Return Me.codCaracterField
            End Get
            Set
                Me.codCaracterField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codCaracterSpecified() As Boolean
            Get
                Return Me.codCaracterFieldSpecified
            End Get
            Set
                Me.codCaracterFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iibb() As String
            Get
                Return Me.iibbField
            End Get
            Set
                Me.iibbField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date makes only the day part travel; fechaInicioActividadesSpecified guards it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioActividades() As Date
            Get
                Return Me.fechaInicioActividadesField
            End Get
            Set
                Me.fechaInicioActividadesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaInicioActividadesSpecified() As Boolean
            Get
                Return Me.fechaInicioActividadesFieldSpecified
            End Get
            Set
                Me.fechaInicioActividadesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRenspa() As String
            Get
                Return Me.nroRenspaField
            End Get
            Set
                Me.nroRenspaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRUCA() As Integer
            Get
                Return Me.nroRUCAField
            End Get
            Set
                Me.nroRUCAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroRUCASpecified() As Boolean
            Get
                Return Me.nroRUCAFieldSpecified
            End Get
            Set
                Me.nroRUCAFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAutorizado() As Long
            Get
                Return Me.cuitAutorizadoField
            End Get
            Set
                Me.cuitAutorizadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitAutorizadoSpecified() As Boolean
            Get
                Return Me.cuitAutorizadoFieldSpecified
            End Get
            Set
                Me.cuitAutorizadoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreAutorizado() As String
            Get
                Return Me.nombreAutorizadoField
            End Get
            Set
                Me.nombreAutorizadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free-text string; no flag, so Nothing is the only sign the service left it out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property situacionIVA() As String
            Get
                Return Me.situacionIVAField
            End Get
            Set
                Me.situacionIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilio() As String
            Get
                Return Me.domicilioField
            End Get
            Set
                Me.domicilioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreLocalidad() As String
            Get
                Return Me.nombreLocalidadField
            End Get
            Set
                Me.nombreLocalidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer code with a Specified flag; an absent element reads as 0 with the flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvincia() As Integer
            Get
                Return Me.codProvinciaField
            End Get
            Set
                Me.codProvinciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codProvinciaSpecified() As Boolean
            Get
                Return Me.codProvinciaFieldSpecified
            End Get
            Set
                Me.codProvinciaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as Integer, so a postal code sent as 0123 reads back as 123, and any letters in
        ''' the value would make parsing fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoPostal() As Integer
            Get
                Return Me.codigoPostalField
            End Get
            Set
                Me.codigoPostalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer when codigoPostal is present, and it must be True for codigoPostal
        ''' to be written back out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoPostalSpecified() As Boolean
            Get
                Return Me.codigoPostalFieldSpecified
            End Get
            Set
                Me.codigoPostalFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
