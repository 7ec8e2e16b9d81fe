' Holds the data for a poultry settlement and its adjustments, as plain classes that XmlSerializer
' turns into XML elements and back, all in one service namespace.
' GenerarLiquidacionAvicolaSolicitud is the root: it nests an EmisorAvicolaSolicitud, a
' ReceptorAvicolaSolicitud and a DatosLiquidacionAvicolaSolicitud, plus repeated DTE, remito,
' detail-item, gasto and tributo entries. ItemDetalleAjusteSolicitud combines an
' AjusteFisicoSolicitud and an AjusteMonetarioSolicitud for one adjusted line, and
' ConsultarConceptosAvicolaRespuesta carries concept rows with an error list. Every property only
' stores and returns a private field, with no validation. An optional number reaches the XML only
' if the caller also sets its matching Specified flag to True before serializing.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lspAFIP
    
    ''' <summary>
    ''' One detail line of a settlement, sent as repeated itemDetalleLiquidacion elements from
    ''' GenerarLiquidacionAvicolaSolicitud. The type belongs to the service namespace, and each
    ''' child element is written Unqualified, so it carries no namespace prefix. DebuggerStepThrough
    ''' makes the debugger step over these accessors, and DesignerCategory("code") opens the class
    ''' in the code editor rather than a visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ItemDetalleLiquidacionAvicolaSolicitud
        
        ''' <summary>
        ''' Stored as a 64-bit Long, so values above Integer's 2,147,483,647 limit still fit. The
        ''' value is written only when cuitClienteFieldSpecified is True.
        ''' </summary>
        Private cuitClienteField As Long
        
        ''' <summary>
        ''' Companion flag for cuitClienteField, following XmlSerializer's "xxxSpecified"
        ''' convention. When False, the serializer omits the cuitCliente element even if the number
        ''' is non-zero. When reading, the serializer sets it True only if the element was present.
        ''' This lets an optional value type be told apart from a real zero.
        ''' </summary>
        Private cuitClienteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified companion, so this Short is always written. A new instance sends a
        ''' tipoLiquidacion element with the value 0 unless the caller assigns something else.
        ''' </summary>
        Private tipoLiquidacionField As Short
        
        Private codCategoriaField As Long
        
        Private codCategoriaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always serialized: a new item emits cantidad 0. Only cantidadCabezas and cantidadKgVivo,
        ''' which come next, can be left out.
        ''' </summary>
        Private cantidadField As Integer
        
        ''' <summary>
        ''' Optional head count. It is written only when cantidadCabezasFieldSpecified is True, so
        ''' the caller can send either this or cantidadKgVivo, or both, by setting the flags.
        ''' </summary>
        Private cantidadCabezasField As Integer
        
        Private cantidadCabezasFieldSpecified As Boolean
        
        Private cantidadKgVivoField As Integer
        
        Private cantidadKgVivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Short, written only when tipoCarneAviarFieldSpecified is True. Setting the
        ''' value alone is not enough.
        ''' </summary>
        Private tipoCarneAviarField As Short
        
        Private tipoCarneAviarFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always written. XmlSerializer formats a Decimal with invariant culture, so the separator
        ''' is a period whatever the machine's locale, and Decimal avoids binary rounding of prices.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        ''' <summary>
        ''' Optional rate. A rate of 0 and "no rate" are told apart only through
        ''' alicuotaIVAFieldSpecified.
        ''' </summary>
        Private alicuotaIVAField As Decimal
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array of associated purchase settlements. Nothing, the default, produces no elements at
        ''' all.
        ''' </summary>
        Private liquidacionCompraAsociadaField() As LiquidacionCompraAsociada
        
        ''' <summary>
        ''' Setting this does not touch cuitClienteSpecified. For example, with cuitCliente = 5 and
        ''' the flag still False, the XML has no cuitCliente element.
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
        ''' XmlIgnore keeps the flag itself out of the XML, while the serializer still reads it to
        ''' decide whether to write cuitCliente.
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
        Public Property tipoLiquidacion() As Short
            Get
                Return Me.tipoLiquidacionField
            End Get
            Set
                Me.tipoLiquidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCategoria() As Long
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
        ''' Plain Integer with no flag, so a negative or zero count goes out exactly as assigned.
        ''' Nothing here checks ranges.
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
        
        ''' <summary>
        ''' Must be paired with cantidadCabezasSpecified = True to appear in the XML.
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
        ''' Integer kilograms, so fractions cannot be held here. Like cantidadCabezas, it is emitted
        ''' only when its flag is True.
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
        Public Property tipoCarneAviar() As Short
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
        ''' Always present in the output, even as 0 when unset.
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
        
        ''' <summary>
        ''' Emitted only when alicuotaIVASpecified is True, so a caller that computes a rate must
        ''' also raise the flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIVA() As Decimal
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
        ''' Naming the element on an array property flattens it. Each entry becomes its own
        ''' liquidacionCompraAsociada sibling element, with no wrapping container, and an empty or
        ''' Nothing array writes nothing.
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
    ''' Reference to one transport document, listed as repeated dte elements under
    ''' GenerarLiquidacionAvicolaSolicitud.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DTEAvicolaSolicitud
        
        Private tipoDTEField As TipoDTEAvicola
        
        ''' <summary>
        ''' The document number is kept as a String, so leading zeros survive. Nothing omits the
        ''' element, while an empty string writes an empty nroDTE element.
        ''' </summary>
        Private nroDTEField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDTE() As TipoDTEAvicola
            Get
                Return Me.tipoDTEField
            End Get
            Set
                Me.tipoDTEField = value
            End Set
        End Property
        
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
    ''' Sale condition entry, carried as repeated condicionVenta elements inside
    ''' DatosLiquidacionAvicolaSolicitud.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CondicionVentaSolicitud
        
        ''' <summary>
        ''' Always written, 0 by default. Unlike detalle, it cannot be left out.
        ''' </summary>
        Private codigoField As Integer
        
        ''' <summary>
        ''' Optional by reference: Nothing means no detalle element is written.
        ''' </summary>
        Private detalleField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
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
    ''' Header data of the settlement, held by GenerarLiquidacionAvicolaSolicitud.datosLiquidacion.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DatosLiquidacionAvicolaSolicitud
        
        ''' <summary>
        ''' Serialized with DataType "date", so only the calendar day is written and any time of day
        ''' is dropped. Both dates have no Specified flag, so an unset field goes out as the minimum
        ''' Date value, year 1.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        Private fechaOperacionField As Date
        
        ''' <summary>
        ''' Short with no flag, always sent. It stays 0 unless assigned.
        ''' </summary>
        Private codMotivoField As Short
        
        ''' <summary>
        ''' Nested object. If left as Nothing, the granja element is omitted.
        ''' </summary>
        Private granjaField As DatosGranjaAvicola
        
        ''' <summary>
        ''' Flattened into repeated condicionVenta elements, one per CondicionVentaSolicitud, with
        ''' no wrapper.
        ''' </summary>
        Private condicionVentaField() As CondicionVentaSolicitud
        
        ''' <summary>
        ''' DataType "date" also applies on reading, so a value with a time component in the
        ''' incoming XML will not parse as this type.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaOperacion() As Date
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codMotivo() As Short
            Get
                Return Me.codMotivoField
            End Get
            Set
                Me.codMotivoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property granja() As DatosGranjaAvicola
            Get
                Return Me.granjaField
            End Get
            Set
                Me.granjaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("condicionVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property condicionVenta() As CondicionVentaSolicitud()
            Get
                Return Me.condicionVentaField
            End Get
            Set
                Me.condicionVentaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Receiving party of the settlement, held by GenerarLiquidacionAvicolaSolicitud.receptor. Its
    ''' strings are optional by being Nothing, and its provincia, postal code and RUCA numbers are
    ''' optional through Specified flags.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReceptorAvicolaSolicitud
        
        ''' <summary>
        ''' Short with no flag, always written.
        ''' </summary>
        Private codCaracterField As Short
        
        ''' <summary>
        ''' The document type and the number after it are both always serialized. nroDoc is a Long
        ''' so that long identifiers fit.
        ''' </summary>
        Private tipoDocField As Short
        
        Private nroDocField As Long
        
        ''' <summary>
        ''' Stored as text, not a number, so any formatting the caller puts in is sent as is.
        ''' </summary>
        Private iibbField As String
        
        Private nombreApellidoField As String
        
        Private domicilioField As String
        
        Private nombreLocalidadField As String
        
        ''' <summary>
        ''' Optional Short, written only with codProvinciaFieldSpecified True.
        ''' </summary>
        Private codProvinciaField As Short
        
        Private codProvinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Short covers only -32,768 to 32,767. Converting a larger number such as 40000 with
        ''' CShort throws OverflowException before it can be stored. The value is emitted only when
        ''' codigoPostalFieldSpecified is True.
        ''' </summary>
        Private codigoPostalField As Short
        
        Private codigoPostalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Long, paired with nroRUCAFieldSpecified in the same way as
        ''' EmisorAvicolaSolicitud.nroRUCA.
        ''' </summary>
        Private nroRUCAField As Long
        
        Private nroRUCAFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String, so Nothing leaves nroRenspa out of the XML.
        ''' </summary>
        Private nroRenspaField As String
        
        ''' <summary>
        ''' The receptor keeps its own codCaracter, separate from
        ''' EmisorAvicolaSolicitud.codCaracter. Each object serializes its value under its own
        ''' parent element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCaracter() As Short
            Get
                Return Me.codCaracterField
            End Get
            Set
                Me.codCaracterField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDoc() As Short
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
        Public Property nombreApellido() As String
            Get
                Return Me.nombreApellidoField
            End Get
            Set
                Me.nombreApellidoField = value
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
        ''' Assigning a province value alone is not enough. codProvinciaSpecified must also be set
        ''' for it to reach the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvincia() As Short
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
        Public Property codigoPostal() As Short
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
        
        ''' <summary>
        ''' On reading, a missing nroRUCA element leaves this at 0 and nroRUCASpecified False, so
        ''' check the flag before using the number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRUCA() As Long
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
    
    ''' <summary>
    ''' Issuing party and the voucher identity for the settlement, held by
    ''' GenerarLiquidacionAvicolaSolicitud.emisor. Only nroRUCA is optional by flag. The other
    ''' value-type fields are always written.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EmisorAvicolaSolicitud
        
        ''' <summary>
        ''' The point of sale, voucher type and voucher number, which come next, have no Specified
        ''' flags. All three are always serialized, as 0 if unassigned.
        ''' </summary>
        Private puntoVentaField As Integer
        
        Private tipoComprobanteField As Short
        
        Private nroComprobanteField As Integer
        
        Private codCaracterField As Short
        
        ''' <summary>
        ''' Written date-only, like the settlement dates. If unset, it goes out as the minimum Date
        ''' value.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        ''' <summary>
        ''' Optional by reference: Nothing omits the element.
        ''' </summary>
        Private iibbField As String
        
        ''' <summary>
        ''' Long with a Specified companion, so it can be left out entirely.
        ''' </summary>
        Private nroRUCAField As Long
        
        Private nroRUCAFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCaracter() As Short
            Get
                Return Me.codCaracterField
            End Get
            Set
                Me.codCaracterField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The "date" data type strips any time of day from the assigned value when writing.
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
        ''' The caller must set nroRUCASpecified to True as well, or this number is silently left
        ''' out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRUCA() As Long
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
    
    ''' <summary>
    ''' Root object of a settlement. It groups the emisor, receptor and header objects with the
    ''' repeated collections. Nested objects and arrays left as Nothing are simply omitted from the
    ''' XML, so the caller decides which sections exist by which properties it fills.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerarLiquidacionAvicolaSolicitud
        
        ''' <summary>
        ''' The only value-type member here and it has no flag, so a codOperacion element is always
        ''' written, 0 by default.
        ''' </summary>
        Private codOperacionField As Short
        
        ''' <summary>
        ''' Single nested object. Its own Specified flags decide which of its optional numbers
        ''' appear.
        ''' </summary>
        Private emisorField As EmisorAvicolaSolicitud
        
        Private receptorField As ReceptorAvicolaSolicitud
        
        ''' <summary>
        ''' Holds the header object whose dates are always written once it is present.
        ''' </summary>
        Private datosLiquidacionField As DatosLiquidacionAvicolaSolicitud
        
        ''' <summary>
        ''' The arrays below, dte through tributo, are all flattened: each entry becomes a repeated
        ''' element named after the property, with no enclosing list element.
        ''' </summary>
        Private dteField() As DTEAvicolaSolicitud
        
        Private remitoField() As RemitoSolicitud
        
        ''' <summary>
        ''' Each ItemDetalleLiquidacionAvicolaSolicitud here is written as an itemDetalleLiquidacion
        ''' element. The items' own Specified flags still govern their optional children.
        ''' </summary>
        Private itemDetalleLiquidacionField() As ItemDetalleLiquidacionAvicolaSolicitud
        
        ''' <summary>
        ''' Single nested object, not an array. It is omitted when Nothing.
        ''' </summary>
        Private resultadoProductivoField As ResultadoProductivoAvicolaSolicitud
        
        ''' <summary>
        ''' Entries of type BonificacionPenalizacionAvicola, each written as a
        ''' bonificacionesPenalizaciones element.
        ''' </summary>
        Private bonificacionesPenalizacionesField() As BonificacionPenalizacionAvicola
        
        Private gastoField() As GastoSolicitud
        
        Private tributoField() As TributoSolicitud
        
        ''' <summary>
        ''' Free text. Nothing omits the element, and an empty string writes an empty one.
        ''' </summary>
        Private datosAdicionalesField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codOperacion() As Short
            Get
                Return Me.codOperacionField
            End Get
            Set
                Me.codOperacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property emisor() As EmisorAvicolaSolicitud
            Get
                Return Me.emisorField
            End Get
            Set
                Me.emisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property receptor() As ReceptorAvicolaSolicitud
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosLiquidacion() As DatosLiquidacionAvicolaSolicitud
            Get
                Return Me.datosLiquidacionField
            End Get
            Set
                Me.datosLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An empty array and Nothing both produce zero dte elements, so the XML cannot tell them
        ''' apart.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dte() As DTEAvicolaSolicitud()
            Get
                Return Me.dteField
            End Get
            Set
                Me.dteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each RemitoSolicitud becomes one remito element carrying only its nroRemito.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("remito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoSolicitud()
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("itemDetalleLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property itemDetalleLiquidacion() As ItemDetalleLiquidacionAvicolaSolicitud()
            Get
                Return Me.itemDetalleLiquidacionField
            End Get
            Set
                Me.itemDetalleLiquidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultadoProductivo() As ResultadoProductivoAvicolaSolicitud
            Get
                Return Me.resultadoProductivoField
            End Get
            Set
                Me.resultadoProductivoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("bonificacionesPenalizaciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bonificacionesPenalizaciones() As BonificacionPenalizacionAvicola()
            Get
                Return Me.bonificacionesPenalizacionesField
            End Get
            Set
                Me.bonificacionesPenalizacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("gasto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gasto() As GastoSolicitud()
            Get
                Return Me.gastoField
            End Get
            Set
                Me.gastoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("tributo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tributo() As TributoSolicitud()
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
    End Class
    
    ''' <summary>
    ''' Wraps one delivery-note number so that it can be repeated as remito elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class RemitoSolicitud
        
        ''' <summary>
        ''' A String, so Nothing writes no nroRemito inside the remito element.
        ''' </summary>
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
    ''' One concept row read back from the service. Because codigo is optional, a row may come back
    ''' without a numeric code.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TipoConceptoAvicolaRespuesta
        
        ''' <summary>
        ''' When the codigo element is missing from the XML, this stays 0 and codigoFieldSpecified
        ''' stays False.
        ''' </summary>
        Private codigoField As Integer
        
        Private codigoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The type and description are plain strings and are Nothing when absent from the reply.
        ''' </summary>
        Private tipoField As String
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Integer
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check this before trusting codigo: a False flag means the 0 in codigo was never sent.
        ''' </summary>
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
        Public Property tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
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
    ''' Result of a concepts query. It carries the concept rows, a list of errors and a Metadata
    ''' object, each of which may be missing from the XML.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultarConceptosAvicolaRespuesta
        
        ''' <summary>
        ''' Flattened: each concepto element read from the XML becomes one entry. If the array was
        ''' never filled it stays Nothing, so callers should allow for that before looping.
        ''' </summary>
        Private conceptoField() As TipoConceptoAvicolaRespuesta
        
        ''' <summary>
        ''' Unlike the other arrays in this file, this one uses a wrapper element, as the attributes
        ''' on errores show.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("concepto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property concepto() As TipoConceptoAvicolaRespuesta()
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray plus XmlArrayItem gives an errores element containing one error child per
        ''' CodigoDescripcion. With IsNullable False on the items, Nothing entries are skipped when
        ''' writing, not sent as nil elements.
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
    ''' Price-side part of an item adjustment, held by ItemDetalleAjusteSolicitud.ajusteMonetario.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AjusteMonetarioSolicitud
        
        ''' <summary>
        ''' Always written, so an adjustment that only changes recovery price still sends
        ''' precioUnitario, 0 if unassigned.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        ''' <summary>
        ''' Optional. It is written only when precioRecuperoFieldSpecified is True.
        ''' </summary>
        Private precioRecuperoField As Decimal
        
        Private precioRecuperoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioUnitario() As Decimal
            Get
                Return Me.precioUnitarioField
            End Get
            Set
                Me.precioUnitarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A recovery price of 0 is sent only if precioRecuperoSpecified is True. Otherwise the
        ''' element is missing.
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
    End Class
    
    ''' <summary>
    ''' Quantity-side part of an item adjustment, held by ItemDetalleAjusteSolicitud.ajusteFisico.
    ''' It mirrors the quantity fields of ItemDetalleLiquidacionAvicolaSolicitud and adds
    ''' cantidadPorCorte.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AjusteFisicoSolicitud
        
        ''' <summary>
        ''' Always serialized, unlike the three flagged quantities after it.
        ''' </summary>
        Private cantidadField As Integer
        
        ''' <summary>
        ''' Head-count adjustment, written only with cantidadCabezasFieldSpecified True.
        ''' </summary>
        Private cantidadCabezasField As Integer
        
        Private cantidadCabezasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Live-weight adjustment, an Integer with its own Specified flag.
        ''' </summary>
        Private cantidadKgVivoField As Integer
        
        Private cantidadKgVivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer, written only when cantidadPorCorteFieldSpecified is True.
        ''' </summary>
        Private cantidadPorCorteField As Integer
        
        Private cantidadPorCorteFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidad() As Integer
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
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
        ''' Set cantidadPorCorteSpecified alongside this value. Without the flag, the serializer
        ''' drops the element.
        ''' </summary>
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
    End Class
    
    ''' <summary>
    ''' One adjusted line, holding nroItemAjustar together with its optional physical and monetary
    ''' adjustment objects and any associated purchases.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ItemDetalleAjusteSolicitud
        
        ''' <summary>
        ''' Short with no flag, always written. It is 0 if the caller forgets to set it.
        ''' </summary>
        Private nroItemAjustarField As Short
        
        ''' <summary>
        ''' Either adjustment object may be Nothing, and then its element is omitted. Setting both
        ''' sends both, and nothing here enforces a choice between them.
        ''' </summary>
        Private ajusteFisicoField As AjusteFisicoSolicitud
        
        Private ajusteMonetarioField As AjusteMonetarioSolicitud
        
        ''' <summary>
        ''' Uses the same LiquidacionCompraAsociada type as ItemDetalleLiquidacionAvicolaSolicitud,
        ''' but is written under the element name ajusteCompraAsociada.
        ''' </summary>
        Private ajusteCompraAsociadaField() As LiquidacionCompraAsociada
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroItemAjustar() As Short
            Get
                Return Me.nroItemAjustarField
            End Get
            Set
                Me.nroItemAjustarField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteFisico() As AjusteFisicoSolicitud
            Get
                Return Me.ajusteFisicoField
            End Get
            Set
                Me.ajusteFisicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteMonetario() As AjusteMonetarioSolicitud
            Get
                Return Me.ajusteMonetarioField
            End Get
            Set
                Me.ajusteMonetarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened into repeated ajusteCompraAsociada elements. A Nothing array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ajusteCompraAsociada", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteCompraAsociada() As LiquidacionCompraAsociada()
            Get
                Return Me.ajusteCompraAsociadaField
            End Get
            Set
                Me.ajusteCompraAsociadaField = value
            End Set
        End Property
    End Class
    
End Namespace
