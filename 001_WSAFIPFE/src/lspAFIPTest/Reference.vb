' Declares plain data classes that XmlSerializer fills from XML and writes back to XML, all under
' a single service namespace, with no logic beyond backing fields exposed through get/set
' properties. DatosLiquidacionAvicolaRespuesta nests an array of CondicionVentaRespuesta and one
' DatosGranjaAvicola, and ItemDetalleLiquidacionAvicolaRespuesta nests an array of
' LiquidacionCompraAsociada, so deserializing a parent fills its children in the same pass. Most
' value-typed properties are paired with an XmlIgnore'd Boolean carrying a Specified suffix. The
' serializer reads that flag to decide whether to write the element, and sets it to True when the
' element is read. Value properties without such a partner are written on every serialization,
' even at 0. Nothing strings, Nothing objects and Nothing arrays produce no element.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lspAFIPTest
    
    ''' <summary>
    ''' Holds one detail line of a response. Every numeric property here has a Specified partner, so
    ''' a reader must test the flag before trusting the number. An absent element leaves the value
    ''' at its type default (0 or 0D) rather than signalling absence. Serializable also allows
    ''' runtime serialization of the instance, and DebuggerStepThrough makes the debugger step over
    ''' these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ItemDetalleLiquidacionAvicolaRespuesta
        
        ''' <summary>
        ''' Backing field for nroItem; its value reaches the XML only while nroItemFieldSpecified is
        ''' True.
        ''' </summary>
        Private nroItemField As Integer
        
        ''' <summary>
        ''' Presence flag for nroItemField. It starts False, so a freshly constructed item writes no
        ''' nroItem element until something sets the flag.
        ''' </summary>
        Private nroItemFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as Long because Integer tops out at 2147483647. An 11-digit value such as
        ''' 12345678901 fits only in the 64-bit range.
        ''' </summary>
        Private cuitClienteField As Long
        
        Private cuitClienteFieldSpecified As Boolean
        
        Private codCategoriaField As Integer
        
        Private codCategoriaFieldSpecified As Boolean
        
        Private cantidadField As Integer
        
        Private cantidadFieldSpecified As Boolean
        
        Private cantidadCabezasField As Integer
        
        Private cantidadCabezasFieldSpecified As Boolean
        
        Private tipoLiquidacionField As Integer
        
        Private tipoLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps the decimal digits of the XML text exactly, so 12.35 round-trips without
        ''' the binary rounding a Double would introduce.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        Private precioUnitarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single, unlike the Decimal amounts. A value such as 10.5 is exact in binary, but 0.1 is
        ''' not, so comparisons against this field should allow a small tolerance.
        ''' </summary>
        Private alicuotaIVAField As Single
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        Private cantidadKgVivoField As Integer
        
        Private cantidadKgVivoFieldSpecified As Boolean
        
        Private cantidadKgCarneField As Integer
        
        Private cantidadKgCarneFieldSpecified As Boolean
        
        Private tipoCarneAviarField As Integer
        
        Private tipoCarneAviarFieldSpecified As Boolean
        
        Private rendimientoField As Integer
        
        Private rendimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The three amount fields are independent of each other. Nothing in this class derives
        ''' importeTotalField from importeBrutoField and importeIVAField, so their consistency rests
        ''' entirely on the XML received or on what a caller assigns.
        ''' </summary>
        Private importeBrutoField As Decimal
        
        Private importeBrutoFieldSpecified As Boolean
        
        Private importeIVAField As Decimal
        
        Private importeIVAFieldSpecified As Boolean
        
        Private importeTotalField As Decimal
        
        Private importeTotalFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified partner: the array itself signals presence, and Nothing means there are no
        ''' entries to write.
        ''' </summary>
        Private liquidacionCompraAsociadaField() As LiquidacionCompraAsociada
        
        ''' <summary>
        ''' Unqualified form puts the child element in no namespace, matched by local name alone. No
        ''' element name is given, so renaming this property renames the element and breaks the
        ''' match with incoming XML.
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by the
        ''' pattern property name plus Specified, so renaming nroItem without renaming this flag
        ''' silently makes the element always written.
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
        
        ''' <summary>
        ''' When reading, text that does not parse as a 64-bit integer makes XmlSerializer abort the
        ''' whole deserialization with an InvalidOperationException rather than leave this property
        ''' at 0.
        ''' </summary>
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
        ''' Setting cuitCliente to 12345678901 while this flag stays False writes nothing for it.
        ''' The receiving side sees no element at all, not a zero.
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
        
        ''' <summary>
        ''' A 0 here is indistinguishable from an absent element unless codCategoriaSpecified is
        ''' checked, because both leave the Integer at 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCategoria() As Integer
            Get
                Return Me.codCategoriaField
            End Get
            Set
                Me.codCategoriaField = value
            End Set
        End Property
        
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
        ''' A value outside -2147483648..2147483647 in the incoming text fails deserialization
        ''' rather than wrapping around.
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
        ''' Read and written separately from cantidad. Nothing in this class relates the two counts,
        ''' so neither is derived from the other.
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
        ''' Plain Integer code, kept as received. Its meaning is not interpreted anywhere in this
        ''' class.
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
        ''' The serializer formats Decimal with invariant culture, so 1234.5 is written as 1234.5
        ''' even on machines whose regional settings use a comma separator.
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
        ''' Mapped to an XML float. Text such as 10.5 yields an exact Single, while text with more
        ''' significant digits than Single can hold is rounded on reading.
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
        ''' Integer kilograms: fractional text such as 10.5 is not accepted for an int element and
        ''' fails deserialization.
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
        
        ''' <summary>
        ''' Independent of cantidadKgVivo. No ratio between the two is computed or checked here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadKgCarne() As Integer
            Get
                Return Me.cantidadKgCarneField
            End Get
            Set
                Me.cantidadKgCarneField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadKgCarneSpecified() As Boolean
            Get
                Return Me.cantidadKgCarneFieldSpecified
            End Get
            Set
                Me.cantidadKgCarneFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other codes, only tipoCarneAviarSpecified tells a transmitted 0 apart from a
        ''' missing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCarneAviar() As Integer
            Get
                Return Me.tipoCarneAviarField
            End Get
            Set
                Me.tipoCarneAviarField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoCarneAviarSpecified() As Boolean
            Get
                Return Me.tipoCarneAviarFieldSpecified
            End Get
            Set
                Me.tipoCarneAviarFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer value with no derivation in this class. It is not recomputed from the kilogram
        ''' fields, so setting those does not update it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rendimiento() As Integer
            Get
                Return Me.rendimientoField
            End Get
            Set
                Me.rendimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rendimientoSpecified() As Boolean
            Get
                Return Me.rendimientoFieldSpecified
            End Get
            Set
                Me.rendimientoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal amount; the written text keeps the scale the value holds, so 100.50D is written
        ''' with its trailing zero.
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
        ''' Exposes importeIVAField unchanged. No calculation links it to alicuotaIVA or
        ''' importeBruto.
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
        ''' Set its Specified partner as well when assigning a total for output, or the element is
        ''' dropped from the XML.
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
        ''' Naming an XmlElement on an array flattens it. Each item becomes its own repeated
        ''' liquidacionCompraAsociada element directly under this item, with no wrapper element. Two
        ''' entries produce two sibling elements; Nothing or a zero-length array produces none.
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
    ''' Holds two text values. Both are strings, so numeric-looking content keeps its exact
    ''' characters, and a Nothing value omits its element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DTEAvicolaRespuesta
        
        ''' <summary>
        ''' No Specified flag is needed: a Nothing string is simply not written, while an empty
        ''' string writes an empty element.
        ''' </summary>
        Private tipoDTEField As String
        
        Private nroDTEField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDTE() As String
            Get
                Return Me.tipoDTEField
            End Get
            Set
                Me.tipoDTEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as String rather than a number, so a value such as 00012 keeps its leading zeros
        ''' through a round trip.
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
    End Class
    
    ''' <summary>
    ''' A code plus free-text detail. Instances appear as repeated condicionVenta elements inside
    ''' DatosLiquidacionAvicolaRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class CondicionVentaRespuesta
        
        Private codigoField As Integer
        
        ''' <summary>
        ''' Presence flag for codigoField, set by the serializer when a codigo element is read.
        ''' </summary>
        Private codigoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference type without a flag: presence is signalled by the string not being Nothing.
        ''' </summary>
        Private detalleField As String
        
        ''' <summary>
        ''' 0 is a storable code value, so only codigoSpecified distinguishes a transmitted 0 from
        ''' an absent element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoSpecified() As Boolean
            Get
                Return Me.codigoFieldSpecified
            End Get
            Set
                Me.codigoFieldSpecified = value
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
    ''' Groups header data: two dates, a code, an array of CondicionVentaRespuesta and one
    ''' DatosGranjaAvicola. The dates and the code carry Specified flags. The array and the nested
    ''' object signal absence by being Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DatosLiquidacionAvicolaRespuesta
        
        ''' <summary>
        ''' Defaults to Date.MinValue until the serializer or a caller assigns it.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        Private fechaComprobanteFieldSpecified As Boolean
        
        Private fechaOperacionField As Date
        
        Private fechaOperacionFieldSpecified As Boolean
        
        Private codMotivoField As Integer
        
        Private codMotivoFieldSpecified As Boolean
        
        Private condicionVentaField() As CondicionVentaRespuesta
        
        Private granjaField As DatosGranjaAvicola
        
        ''' <summary>
        ''' DataType date makes the serializer write only the calendar part in yyyy-MM-dd form and
        ''' drop the time of day. A Date holding 15:30 comes back at midnight after a round trip.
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
        ''' When the element is absent this stays False and fechaComprobante holds Date.MinValue
        ''' (0001-01-01), which must not be treated as a real date.
        ''' </summary>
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
        ''' Same date-only mapping as fechaComprobante. No rule here orders the two dates, so either
        ''' may precede the other.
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
        ''' Integer code with a Specified partner; a missing element leaves it at 0.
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
        ''' Flattened like the other arrays: each CondicionVentaRespuesta becomes its own
        ''' condicionVenta sibling element. Three conditions produce three elements, and Nothing
        ''' produces none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("condicionVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property condicionVenta() As CondicionVentaRespuesta()
            Get
                Return Me.condicionVentaField
            End Get
            Set
                Me.condicionVentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Single nested object. Nothing writes no granja element, and an absent element on reading
        ''' leaves this Nothing, so code that reads granja's members must check for Nothing first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property granja() As DatosGranjaAvicola
            Get
                Return Me.granjaField
            End Get
            Set
                Me.granjaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the other classes, most value members here have no Specified partner. nroGranja,
    ''' codLocalidadGranja, codProvinciaGranja, codigoPostalGranja, latitudGranja and longitudGranja
    ''' are written on every serialization, even while they still hold 0. Among the numbers, only
    ''' nroLoteCrianza can be omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DatosGranjaAvicola
        
        ''' <summary>
        ''' No Specified flag: if never assigned, this is sent as 0 rather than left out.
        ''' </summary>
        Private nroGranjaField As Long
        
        ''' <summary>
        ''' String fields in this class are optional in output: Nothing omits the element, while an
        ''' empty string writes an empty element.
        ''' </summary>
        Private denominacionGranjaField As String
        
        ''' <summary>
        ''' The only optional number in this class, governed by nroLoteCrianzaFieldSpecified.
        ''' </summary>
        Private nroLoteCrianzaField As Long
        
        Private nroLoteCrianzaFieldSpecified As Boolean
        
        Private renspaGranjaField As String
        
        Private domicilioGranjaField As String
        
        Private partidoGranjaField As String
        
        ''' <summary>
        ''' Written even at 0, because it has no presence flag.
        ''' </summary>
        Private codLocalidadGranjaField As Integer
        
        ''' <summary>
        ''' Short holds only -32768..32767. Incoming text such as 40000 fails deserialization.
        ''' </summary>
        Private codProvinciaGranjaField As Short
        
        ''' <summary>
        ''' Also Short, so a number above 32767 cannot be stored. ReceptorAvicolaRespuesta keeps its
        ''' postal code as Integer instead.
        ''' </summary>
        Private codigoPostalGranjaField As Short
        
        ''' <summary>
        ''' Decimal keeps coordinate text exactly and accepts negative values, so -34.6 round-trips
        ''' digit for digit.
        ''' </summary>
        Private latitudGranjaField As Decimal
        
        Private longitudGranjaField As Decimal
        
        ''' <summary>
        ''' Always serialized. A caller building this object for output must assign it, or 0 is what
        ''' gets written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroGranja() As Long
            Get
                Return Me.nroGranjaField
            End Get
            Set
                Me.nroGranjaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denominacionGranja() As String
            Get
                Return Me.denominacionGranjaField
            End Get
            Set
                Me.denominacionGranjaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long value that is written only when nroLoteCrianzaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroLoteCrianza() As Long
            Get
                Return Me.nroLoteCrianzaField
            End Get
            Set
                Me.nroLoteCrianzaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The only Specified flag in this class. Forgetting to set it after assigning
        ''' nroLoteCrianza drops the element from the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroLoteCrianzaSpecified() As Boolean
            Get
                Return Me.nroLoteCrianzaFieldSpecified
            End Get
            Set
                Me.nroLoteCrianzaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property renspaGranja() As String
            Get
                Return Me.renspaGranjaField
            End Get
            Set
                Me.renspaGranjaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioGranja() As String
            Get
                Return Me.domicilioGranjaField
            End Get
            Set
                Me.domicilioGranjaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property partidoGranja() As String
            Get
                Return Me.partidoGranjaField
            End Get
            Set
                Me.partidoGranjaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidadGranja() As Integer
            Get
                Return Me.codLocalidadGranjaField
            End Get
            Set
                Me.codLocalidadGranjaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short property. Assigning a larger Integer to it with implicit conversion raises an
        ''' OverflowException at the assignment, not at serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvinciaGranja() As Short
            Get
                Return Me.codProvinciaGranjaField
            End Get
            Set
                Me.codProvinciaGranjaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoPostalGranja() As Short
            Get
                Return Me.codigoPostalGranjaField
            End Get
            Set
                Me.codigoPostalGranjaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like longitudGranja, this has no presence flag, so an unset coordinate is written as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property latitudGranja() As Decimal
            Get
                Return Me.latitudGranjaField
            End Get
            Set
                Me.latitudGranjaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property longitudGranja() As Decimal
            Get
                Return Me.longitudGranjaField
            End Get
            Set
                Me.longitudGranjaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Mixes optional numbers, each with a Specified flag, and plain strings. tipoDoc is text while
    ''' nroDoc is a Long, so the two travel in different XML forms.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ReceptorAvicolaRespuesta
        
        ''' <summary>
        ''' Backing field for codCaracter; it shares its name with the field in
        ''' EmisorAvicolaRespuesta, but the two classes hold separate values.
        ''' </summary>
        Private codCaracterField As Integer
        
        Private codCaracterFieldSpecified As Boolean
        
        ''' <summary>
        ''' String, so whatever text arrives is stored verbatim with no validation in this class.
        ''' </summary>
        Private tipoDocField As String
        
        ''' <summary>
        ''' Long, so document numbers longer than ten digits fit. It is written only when
        ''' nroDocFieldSpecified is True.
        ''' </summary>
        Private nroDocField As Long
        
        Private nroDocFieldSpecified As Boolean
        
        Private nombreField As String
        
        Private situacionIVAField As String
        
        Private iibbField As String
        
        Private domicilioField As String
        
        Private nombreLocalidadField As String
        
        ''' <summary>
        ''' Integer here, while DatosGranjaAvicola stores its province code as Short, so copying a
        ''' value above 32767 from this class into that one overflows.
        ''' </summary>
        Private codProvinciaField As Integer
        
        Private codProvinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer here, while DatosGranjaAvicola uses Short for its postal code. Moving a value
        ''' such as 40000 from this class to that one would overflow.
        ''' </summary>
        Private codigoPostalField As Integer
        
        Private codigoPostalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer with a Specified partner; an absent element leaves 0 and the flag False.
        ''' </summary>
        Private nroRUCAField As Integer
        
        Private nroRUCAFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Like every flagged number here, set codCaracterSpecified alongside this property when
        ''' preparing output.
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
        Public Property tipoDoc() As String
            Get
                Return Me.tipoDocField
            End Get
            Set
                Me.tipoDocField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroDoc() As Long
            Get
                Return Me.nroDocField
            End Get
            Set
                Me.nroDocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer only when an nroDoc element is present; otherwise nroDoc's 0 is a
        ''' default, not data.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroDocSpecified() As Boolean
            Get
                Return Me.nroDocFieldSpecified
            End Get
            Set
                Me.nroDocFieldSpecified = value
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
        Public Property situacionIVA() As String
            Get
                Return Me.situacionIVAField
            End Get
            Set
                Me.situacionIVAField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoPostal() As Integer
            Get
                Return Me.codigoPostalField
            End Get
            Set
                Me.codigoPostalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoPostalSpecified() As Boolean
            Get
                Return Me.codigoPostalFieldSpecified
            End Get
            Set
                Me.codigoPostalFieldSpecified = value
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
        
        ''' <summary>
        ''' String with no flag, like nroRenspa in EmisorAvicolaRespuesta; Nothing leaves the
        ''' element out.
        ''' </summary>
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
    ''' Pairs flagged numbers (puntoVenta, tipoComprobante, nroComprobante, codCaracter, nroRUCA)
    ''' and one flagged date with several strings. It has the same optional-element handling as
    ''' ReceptorAvicolaRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class EmisorAvicolaRespuesta
        
        ''' <summary>
        ''' Integer with a Specified partner. puntoVenta, tipoComprobante and nroComprobante are
        ''' separate fields, and this class never combines them into one identifier.
        ''' </summary>
        Private puntoVentaField As Integer
        
        Private puntoVentaFieldSpecified As Boolean
        
        Private tipoComprobanteField As Integer
        
        Private tipoComprobanteFieldSpecified As Boolean
        
        Private nroComprobanteField As Integer
        
        Private nroComprobanteFieldSpecified As Boolean
        
        Private codCaracterField As Integer
        
        Private codCaracterFieldSpecified As Boolean
        
        ''' <summary>
        ''' Defaults to Date.MinValue; meaningful only when fechaInicioActividadesFieldSpecified is
        ''' True.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        Private fechaInicioActividadesFieldSpecified As Boolean
        
        Private razonSocialField As String
        
        Private iibbField As String
        
        Private domicilioPuntoVentaField As String
        
        Private situacionIVAField As String
        
        Private nroRUCAField As Integer
        
        Private nroRUCAFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Written only when puntoVentaSpecified is True; otherwise the element is skipped even if
        ''' a value was assigned.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoVentaSpecified() As Boolean
            Get
                Return Me.puntoVentaFieldSpecified
            End Get
            Set
                Me.puntoVentaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Integer
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoComprobanteSpecified() As Boolean
            Get
                Return Me.tipoComprobanteFieldSpecified
            End Get
            Set
                Me.tipoComprobanteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer, so values above 2147483647 in incoming XML fail deserialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Integer
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroComprobanteSpecified() As Boolean
            Get
                Return Me.nroComprobanteFieldSpecified
            End Get
            Set
                Me.nroComprobanteFieldSpecified = value
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Date-only mapping: the time of day is discarded on output, and reading yields midnight
        ''' of the given day.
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
        
        ''' <summary>
        ''' Stays False when the element is missing, leaving fechaInicioActividades at
        ''' Date.MinValue.
        ''' </summary>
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
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        ''' <summary>
        ''' String fields here carry no flags; an empty string and Nothing produce different XML, an
        ''' empty element versus none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iibb() As String
            Get
                Return Me.iibbField
            End Get
            Set
                Me.iibbField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioPuntoVenta() As String
            Get
                Return Me.domicilioPuntoVentaField
            End Get
            Set
                Me.domicilioPuntoVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property situacionIVA() As String
            Get
                Return Me.situacionIVAField
            End Get
            Set
                Me.situacionIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same type and flag pattern as nroRUCA in ReceptorAvicolaRespuesta, so values copy
        ''' between the two classes without conversion.
        ''' </summary>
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
        Public Property nroRenspa() As String
            Get
                Return Me.nroRenspaField
            End Get
            Set
                Me.nroRenspaField = value
            End Set
        End Property
    End Class
    
End Namespace
