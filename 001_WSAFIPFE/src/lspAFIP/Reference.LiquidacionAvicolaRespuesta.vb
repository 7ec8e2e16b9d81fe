Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lspAFIP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ItemDetalleLiquidacionAvicolaRespuesta
        
        ''' <summary>
        ''' Carries one line item of a poultry settlement as the service returns it. Each value-type
        ''' element has a matching Boolean "Specified" field. XmlSerializer sets that flag to True
        ''' only when the element is present in the XML. When the element is absent, the value stays
        ''' at its type default (0 or 0D), so read the flag before treating a zero as real data.
        ''' </summary>
        Private nroItemField As Integer
        
        ''' <summary>
        ''' If this object is serialized, nroItem is written only while this flag is True. Setting
        ''' nroItem alone leaves it out of the XML, so set both.
        ''' </summary>
        Private nroItemFieldSpecified As Boolean
        
        ''' <summary>
        ''' Declared Long rather than Integer because an 11-digit tax number such as 30,000,000,000
        ''' is above Integer's maximum of 2,147,483,647 and would not fit.
        ''' </summary>
        Private cuitClienteField As Long
        
        ''' <summary>
        ''' After a response is read, this is True only if a cuitCliente element was present. A
        ''' False flag with cuitCliente at 0 means the tax number was missing, not that it was zero.
        ''' </summary>
        Private cuitClienteFieldSpecified As Boolean
        
        ''' <summary>
        ''' The category code is kept as the raw Integer sent. Nothing in this class checks it
        ''' against any list, so an unknown or negative code passes through unchanged.
        ''' </summary>
        Private codCategoriaField As Integer
        
        Private codCategoriaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A whole-number quantity. An XML value with a fraction, such as 12.5, is not a valid
        ''' Integer, so reading the response fails instead of rounding.
        ''' </summary>
        Private cantidadField As Integer
        
        ''' <summary>
        ''' False after a read when the cantidad element was absent, which leaves cantidad at 0.
        ''' </summary>
        Private cantidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held apart from cantidad. No member here derives one from the other or checks that they
        ''' agree, so each reflects only its own element.
        ''' </summary>
        Private cantidadCabezasField As Integer
        
        Private cantidadCabezasFieldSpecified As Boolean
        
        ''' <summary>
        ''' The settlement-type code as sent, with no range check. Read tipoLiquidacionSpecified
        ''' before branching on it, because a missing element also yields 0.
        ''' </summary>
        Private tipoLiquidacionField As Integer
        
        Private tipoLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps the exact decimal digits sent by the service. A price such as 123.45 is
        ''' read back as 123.45, with no binary rounding.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        ''' <summary>
        ''' True only when the response carried a precioUnitario element. Assigning precioUnitario
        ''' in code leaves this flag as it was.
        ''' </summary>
        Private precioUnitarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single is binary floating point with about 7 significant digits. A rate like 10.5 is
        ''' stored exactly, but values like 0.1 are not. Convert to Decimal before multiplying
        ''' against the Decimal amounts on this item.
        ''' </summary>
        Private alicuotaIVAField As Single
        
        ''' <summary>
        ''' Pairs with alicuotaIVA. While this stays False, serialization omits the rate, even if
        ''' alicuotaIVA holds a non-zero value such as 21.
        ''' </summary>
        Private alicuotaIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Whole kilograms only. A value like 1250.5 in the XML is rejected by Integer parsing,
        ''' which fails the read rather than truncating to 1250.
        ''' </summary>
        Private cantidadKgVivoField As Integer
        
        Private cantidadKgVivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like cantidadKgVivo, an Integer with its own Specified flag. The two weights are stored
        ''' independently and never compared here.
        ''' </summary>
        Private cantidadKgCarneField As Integer
        
        Private cantidadKgCarneFieldSpecified As Boolean
        
        ''' <summary>
        ''' The code is stored as sent. A 0 with tipoCarneAviarSpecified False means there was no
        ''' element, which differs from a sent code of 0.
        ''' </summary>
        Private tipoCarneAviarField As Integer
        
        Private tipoCarneAviarFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored exactly as received. Nothing here computes it from the kilogram fields, so it may
        ''' not match any ratio a caller works out from them.
        ''' </summary>
        Private rendimientoField As Integer
        
        Private rendimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The gross, IVA and total amounts are kept separately and never checked against each
        ''' other, so a response with 1000.00, 105.00 and 1110.00 is accepted as is.
        ''' </summary>
        Private importeBrutoField As Decimal
        
        Private importeBrutoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Not recomputed from importeBruto and alicuotaIVA; the value is whatever the response
        ''' carried.
        ''' </summary>
        Private importeIVAField As Decimal
        
        Private importeIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Read importeTotalSpecified first, because an absent total and a zero total both leave 0D
        ''' here.
        ''' </summary>
        Private importeTotalField As Decimal
        
        Private importeTotalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stays Nothing when the response holds no liquidacionCompraAsociada element, so guard for
        ''' Nothing before looping over it.
        ''' </summary>
        Private liquidacionCompraAsociadaField() As LiquidacionCompraAsociada
        
        ''' <summary>
        ''' The property name is the XML element name because no ElementName is given, so renaming
        ''' the property stops the element from being read. Unqualified form means the child
        ''' elements carry no namespace. Properties are written in declaration order, so reordering
        ''' them changes the emitted element sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroItem() As Integer
            Get
                ' Returns the stored field directly, with no default or lookup, so it gives 0
                ' until a value is read or assigned.
                Return Me.nroItemField
            End Get
            Set
                ' Stores the value without any check and leaves nroItemSpecified untouched. Every
                ' setter in these types likewise only assigns its own field.
                Me.nroItemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML itself. XmlSerializer still links it to nroItem
        ''' purely by the "Specified" suffix, so the name must stay exactly nroItem plus Specified.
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
        ''' Long maps to xs:long. The value is written as plain digits with no group separators, for
        ''' example 30000000000.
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
        ''' Defaults to False on a new instance, so an item built in code writes no cuitCliente
        ''' element until this is set.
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
        ''' An Integer element. Digits beyond Integer's range, for example 3000000000, make the read
        ''' fail instead of wrapping around.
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
        ''' Parsed with invariant-culture rules that accept only digits and an optional sign, so a
        ''' value with a thousands separator such as 1.200 fails the read.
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
        ''' Follows the same element rules as cantidad: its own name, no namespace, and an Integer
        ''' parsed from plain digits.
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
        ''' Decimal is written and read through invariant formatting, so the separator in the XML is
        ''' a dot whatever the thread culture is. For example, 123.45 never becomes 123,45.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioUnitario() As Decimal
            Get
                Return Me.precioUnitarioField
            End Get
            Set
                ' Assigning a price does not mark it present. If precioUnitarioSpecified stays
                ' False, the price is not sent.
                Me.precioUnitarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without this flag a zero price and a missing price look identical: both read as 0D.
        ''' </summary>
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
        ''' Single maps to xs:float. CDec(10.5F) gives 10.5D, but widening 0.1F to Double first
        ''' gives 0.100000001490116, so convert straight to Decimal.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIVA() As Single
            Get
                Return Me.alicuotaIVAField
            End Get
            Set
                ' Any Single is accepted here, including negative values; the setter does not
                ' check the rate.
                Me.alicuotaIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When this flag is False, alicuotaIVA reads as 0. That can be mistaken for a zero rate.
        ''' </summary>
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
        ''' The Integer range caps the live weight at 2,147,483,647 kg, and a larger value in the
        ''' XML fails the read.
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
        ''' Same element form as cantidadKgVivo: both are read into Integer from plain digits.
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
        ''' A code, not a quantity, so summing or averaging it across items has no meaning in this
        ''' class.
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
        
        ''' <summary>
        ''' Set to True by the reader when tipoCarneAviar appears. On write, the code is skipped
        ''' while this is False.
        ''' </summary>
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
        ''' Stored as Integer, so a fractional value in the XML such as 72.5 fails the read.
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
        ''' A Decimal amount. With importeBrutoSpecified False it is left out of the XML, so a real
        ''' 0D is sent only when the flag is True.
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
        ''' The IVA amount as a Decimal, parsed with a dot separator only; a comma form such as
        ''' 105,00 fails the read.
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
        ''' Follows the same Decimal rules as importeBruto: invariant dot separator and exact
        ''' digits, with no rounding on read.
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
        
        ''' <summary>
        ''' While this is False, importeTotal is not written, even if it holds a non-zero amount
        ''' such as 1105.00.
        ''' </summary>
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
        ''' The explicit element name with no XmlArray attribute means the items appear as repeated
        ''' sibling elements with no wrapper element around them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("liquidacionCompraAsociada", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacionCompraAsociada() As LiquidacionCompraAsociada()
            Get
                ' Returns the stored array itself rather than a copy, so changing an element
                ' through the result changes this item too.
                Return Me.liquidacionCompraAsociadaField
            End Get
            Set
                ' Accepts Nothing. On write, both Nothing and an empty array produce no
                ' liquidacionCompraAsociada elements, so the two cannot be told apart after a
                ' round trip.
                Me.liquidacionCompraAsociadaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class DTEAvicolaRespuesta
        
        ''' <summary>
        ''' Holds the type and number of a transport document. Both are strings and have no
        ''' Specified flag: an absent element leaves Nothing, and an empty element gives an empty
        ''' string. Check for both cases.
        ''' </summary>
        Private tipoDTEField As String
        
        ''' <summary>
        ''' Declared as String, so leading zeros and any non-digit characters in the number are kept
        ''' as sent.
        ''' </summary>
        Private nroDTEField As String
        
        ''' <summary>
        ''' A Nothing string is left out when writing, while an empty string produces an empty
        ''' tipoDTE element, so the two send different XML.
        ''' </summary>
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
        ''' No trimming or padding is done here, so a string comparison treats numbers such as 0001
        ''' and 1 as different.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class CondicionVentaRespuesta
        
        ''' <summary>
        ''' Holds one sale condition as a code plus free text. codigo reads as 0 when absent, and
        ''' codigoSpecified tells the two cases apart.
        ''' </summary>
        Private codigoField As Integer
        
        ''' <summary>
        ''' Set to True by the reader when a codigo element is present. On write, codigo is skipped
        ''' while this is False.
        ''' </summary>
        Private codigoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing when the element is absent.
        ''' </summary>
        Private detalleField As String
        
        ''' <summary>
        ''' An Integer code. A non-numeric value in the XML fails the read of the whole response,
        ''' not just this item.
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
        
        ''' <summary>
        ''' Free text kept exactly as sent. Nothing links it to codigo, so a code and its text are
        ''' never checked against each other.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class DatosLiquidacionAvicolaRespuesta
        
        ''' <summary>
        ''' Carries the settlement header: dates, reason code, sale conditions and farm. An absent
        ''' date element leaves Date.MinValue in the field, with the matching Specified flag False.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        ''' <summary>
        ''' If a caller sets this to True but never assigns the date, the Date.MinValue day is
        ''' written as the document date.
        ''' </summary>
        Private fechaComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Independent of fechaComprobante; nothing here checks which of the two dates comes first.
        ''' </summary>
        Private fechaOperacionField As Date
        
        ''' <summary>
        ''' Gates fechaOperacion on write, just as the matching flag gates fechaComprobante.
        ''' </summary>
        Private fechaOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' A reason code with its own Specified flag. A 0 with the flag False means no codMotivo
        ''' element was present.
        ''' </summary>
        Private codMotivoField As Integer
        
        Private codMotivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Repeated condicionVenta elements with no wrapper element; stays Nothing when none are
        ''' present.
        ''' </summary>
        Private condicionVentaField() As CondicionVentaRespuesta
        
        ''' <summary>
        ''' A reference type, so it is Nothing when the granja element is missing. Check it before
        ''' reading any farm field.
        ''' </summary>
        Private granjaField As DatosGranjaAvicola
        
        ''' <summary>
        ''' DataType "date" maps to xs:date. Only the calendar day is read and written, so the time
        ''' part is midnight on read and is dropped on write.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaComprobante() As Date
            Get
                Return Me.fechaComprobanteField
            End Get
            Set
                ' Keeps whatever time part a caller passes, for example 14:30. Two values that
                ' differ only by time compare unequal here yet produce the same xs:date text.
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
        ''' Uses the same xs:date mapping as fechaComprobante, written as yyyy-MM-dd text.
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
        ''' An Integer element read with plain-digit parsing. A value out of Integer range fails the
        ''' read.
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
        ''' Each condicionVenta element read becomes one array item in document order, so three
        ''' elements give an array of length 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("condicionVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property condicionVenta() As CondicionVentaRespuesta()
            Get
                ' Returns the array itself, so edits made through it affect this object. It can be
                ' Nothing.
                Return Me.condicionVentaField
            End Get
            Set
                Me.condicionVentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The nested granja element is read into a new DatosGranjaAvicola, whose members follow
        ''' that type's own element attributes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property granja() As DatosGranjaAvicola
            Get
                Return Me.granjaField
            End Get
            Set
                ' Assigning Nothing leaves the granja element out of the serialized output.
                Me.granjaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class DatosGranjaAvicola
        
        ''' <summary>
        ''' Holds the farm data. Only nroLoteCrianza has a Specified flag. The other numeric fields
        ''' read as 0 when their element is absent, so absent and zero cannot be told apart. When
        ''' serialized, those fields are always written, even if never set.
        ''' </summary>
        Private nroGranjaField As Long
        
        ''' <summary>
        ''' Nothing when denominacionGranja is absent, because strings here carry no Specified flag.
        ''' </summary>
        Private denominacionGranjaField As String
        
        ''' <summary>
        ''' The only farm number that can be marked absent; check nroLoteCrianzaSpecified before
        ''' using it.
        ''' </summary>
        Private nroLoteCrianzaField As Long
        
        ''' <summary>
        ''' The reader sets this to True when nroLoteCrianza appears. On write, it decides whether
        ''' the batch number is sent at all.
        ''' </summary>
        Private nroLoteCrianzaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A String, so any letters, dashes or leading zeros in the value come through unchanged.
        ''' </summary>
        Private renspaGranjaField As String
        
        Private domicilioGranjaField As String
        
        Private partidoGranjaField As String
        
        ''' <summary>
        ''' An Integer here, while codProvinciaGranja and codigoPostalGranja are Short, so this is
        ''' the only code in the farm data that can hold values above 32,767.
        ''' </summary>
        Private codLocalidadGranjaField As Integer
        
        ''' <summary>
        ''' Short holds −32,768 to 32,767. A larger value in the XML fails to convert and makes
        ''' deserialization throw.
        ''' </summary>
        Private codProvinciaGranjaField As Short
        
        ''' <summary>
        ''' Short here, while ReceptorAvicolaRespuesta.codigoPostal is Integer. A postal code above
        ''' 32,767 fits there but would make deserialization of this element throw.
        ''' </summary>
        Private codigoPostalGranjaField As Short
        
        ''' <summary>
        ''' Decimal keeps the coordinate digits exactly as sent, for example -34.603722. A Double
        ''' could round them.
        ''' </summary>
        Private latitudGranjaField As Decimal
        
        ''' <summary>
        ''' Handled like latitudGranja. Nothing bounds it, so a value such as 200.5, outside the
        ''' usual -180 to 180 longitude range, is accepted.
        ''' </summary>
        Private longitudGranjaField As Decimal
        
        ''' <summary>
        ''' A Long, so farm numbers up to 9,223,372,036,854,775,807 fit. nroLoteCrianza is also Long
        ''' but, unlike this field, has a presence flag.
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
        ''' Written only while nroLoteCrianzaSpecified is True, so assigning the number alone sends
        ''' nothing.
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroLoteCrianzaSpecified() As Boolean
            Get
                Return Me.nroLoteCrianzaFieldSpecified
            End Get
            Set
                Me.nroLoteCrianzaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as text; renspaGranja gets no format check.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property renspaGranja() As String
            Get
                Return Me.renspaGranjaField
            End Get
            Set
                Me.renspaGranjaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free-text address, Nothing when the element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioGranja() As String
            Get
                Return Me.domicilioGranjaField
            End Get
            Set
                Me.domicilioGranjaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text only. Nothing checks that it agrees with codLocalidadGranja.
        ''' </summary>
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
        ''' Negative codes such as -5 parse into Short without complaint; no check keeps them in a
        ''' valid range.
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
        
        ''' <summary>
        ''' Parsed from digits only, so a postal code containing letters cannot be read into this
        ''' Short and fails the read.
        ''' </summary>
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
        ''' Accepts any Decimal. A value such as 95, outside the -90 to 90 latitude range, is stored
        ''' without complaint.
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
        
        ''' <summary>
        ''' A Decimal parsed with a dot separator, so a comma form such as -58,381 fails the read.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ReceptorAvicolaRespuesta
        
        ''' <summary>
        ''' Holds the buyer side of the settlement. The String fields have no Specified flag and
        ''' read as Nothing when their element is absent.
        ''' </summary>
        Private codCaracterField As Integer
        
        ''' <summary>
        ''' Read codCaracterSpecified before using codCaracter, because an absent element and a sent
        ''' 0 look the same.
        ''' </summary>
        Private codCaracterFieldSpecified As Boolean
        
        ''' <summary>
        ''' tipoDoc is held as text while nroDoc is a Long, so the pair is never parsed or validated
        ''' together here.
        ''' </summary>
        Private tipoDocField As String
        
        ''' <summary>
        ''' Long, so 11-digit document numbers fit. Read nroDocSpecified to tell a missing number
        ''' from 0.
        ''' </summary>
        Private nroDocField As Long
        
        ''' <summary>
        ''' When False, nroDoc is left out of the XML, and after a read it means nroDoc came through
        ''' as 0 because no element was present.
        ''' </summary>
        Private nroDocFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing when nombre is absent; an empty nombre element gives an empty string instead.
        ''' </summary>
        Private nombreField As String
        
        ''' <summary>
        ''' Text, not a code: situacionIVA comes through as sent, with no mapping to numbers.
        ''' </summary>
        Private situacionIVAField As String
        
        ''' <summary>
        ''' Text, so digits, dashes and leading zeros in iibb stay intact.
        ''' </summary>
        Private iibbField As String
        
        Private domicilioField As String
        
        Private nombreLocalidadField As String
        
        ''' <summary>
        ''' An Integer province code with its own Specified flag, unlike the Short
        ''' codProvinciaGranja, which has none.
        ''' </summary>
        Private codProvinciaField As Integer
        
        Private codProvinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer, unlike the Short postal code in DatosGranjaAvicola, so values up to
        ''' 2,147,483,647 are accepted here.
        ''' </summary>
        Private codigoPostalField As Integer
        
        ''' <summary>
        ''' Gates codigoPostal, so a postal code of 0 is sent only when this flag is True.
        ''' </summary>
        Private codigoPostalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reads as 0 when absent; nroRUCASpecified tells the cases apart.
        ''' </summary>
        Private nroRUCAField As Integer
        
        Private nroRUCAFieldSpecified As Boolean
        
        ''' <summary>
        ''' String, so leading zeros and separators are kept as sent.
        ''' </summary>
        Private nroRenspaField As String
        
        ''' <summary>
        ''' An Integer code. A non-numeric value in the XML fails the read of the whole response.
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
        
        ''' <summary>
        ''' A String element; Nothing leaves it out on write.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDoc() As String
            Get
                Return Me.tipoDocField
            End Get
            Set
                Me.tipoDocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leading zeros in the XML are lost in parsing, so 00123 becomes 123.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroDoc() As Long
            Get
                Return Me.nroDocField
            End Get
            Set
                Me.nroDocField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroDocSpecified() As Boolean
            Get
                Return Me.nroDocFieldSpecified
            End Get
            Set
                Me.nroDocFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text; no length or content check is made here.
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
        
        ''' <summary>
        ''' A free-text address, kept as sent.
        ''' </summary>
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
        ''' Written only while codProvinciaSpecified is True.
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
        ''' Parsed from plain digits, so a postal code containing letters cannot be read into this
        ''' Integer and fails the read.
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
        ''' An Integer here and in EmisorAvicolaRespuesta, so both sides share the same range.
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
        
        ''' <summary>
        ''' The text is kept as received, so compare it as a string rather than as a number.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class EmisorAvicolaRespuesta
        
        ''' <summary>
        ''' Holds the issuer side of the settlement: point of sale, document type and number, and
        ''' the issuer's tax details. Every value-type field has a Specified flag with the same
        ''' present/absent meaning as in the other types.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' On write, puntoVenta is skipped while this is False, and a new instance starts False.
        ''' </summary>
        Private puntoVentaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A document-type code with its own presence flag. Nothing here ties it to puntoVenta or
        ''' nroComprobante.
        ''' </summary>
        Private tipoComprobanteField As Integer
        
        Private tipoComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer, so numbers above 2,147,483,647 would make deserialization throw.
        ''' </summary>
        Private nroComprobanteField As Integer
        
        ''' <summary>
        ''' False after a read when nroComprobante was absent, which leaves the number at 0.
        ''' </summary>
        Private nroComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Separate from ReceptorAvicolaRespuesta.codCaracter; the two codes are stored and read
        ''' independently.
        ''' </summary>
        Private codCaracterField As Integer
        
        Private codCaracterFieldSpecified As Boolean
        
        ''' <summary>
        ''' xs:date element; when absent it stays Date.MinValue and fechaInicioActividadesSpecified
        ''' is False.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        ''' <summary>
        ''' If a caller sets this True but never assigns the date, the Date.MinValue day is sent as
        ''' the start date.
        ''' </summary>
        Private fechaInicioActividadesFieldSpecified As Boolean
        
        ''' <summary>
        ''' The issuer's name as text, Nothing when absent.
        ''' </summary>
        Private razonSocialField As String
        
        Private iibbField As String
        
        ''' <summary>
        ''' The free-text address of the point of sale, kept as sent.
        ''' </summary>
        Private domicilioPuntoVentaField As String
        
        Private situacionIVAField As String
        
        ''' <summary>
        ''' An Integer with a presence flag, the same shape as ReceptorAvicolaRespuesta.nroRUCA.
        ''' </summary>
        Private nroRUCAField As Integer
        
        Private nroRUCAFieldSpecified As Boolean
        
        ''' <summary>
        ''' String, so leading zeros and separators are kept as sent.
        ''' </summary>
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Read from plain digits, so leading zeros such as 0005 parse to 5. Any padding must be
        ''' restored by the caller for display.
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
        
        ''' <summary>
        ''' An Integer code, written only while tipoComprobanteSpecified is True.
        ''' </summary>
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
        ''' Like puntoVenta, leading zeros are lost on read; for example, 00001234 becomes 1234.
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
        
        ''' <summary>
        ''' The issuer's codCaracter element. Read codCaracterSpecified first, because an absent
        ''' value reads as 0.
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
        
        ''' <summary>
        ''' xs:date again: written as yyyy-MM-dd text, so only the day of the start date is sent.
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
        ''' Defaults to False, so a start date assigned in code is not sent until this flag is also
        ''' set.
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
        
        ''' <summary>
        ''' Written as escaped text, and left out when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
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
        Public Property domicilioPuntoVenta() As String
            Get
                Return Me.domicilioPuntoVentaField
            End Get
            Set
                Me.domicilioPuntoVentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text here, as in ReceptorAvicolaRespuesta; the two values are never compared.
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
        
        ''' <summary>
        ''' Written only while nroRUCASpecified is True.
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
        
        ''' <summary>
        ''' A String element: Nothing leaves it out of the XML, while an empty string writes an
        ''' empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRenspa() As String
            Get
                Return Me.nroRenspaField
            End Get
            Set
                ' Stores the text unchanged, with no trimming or format check.
                Me.nroRenspaField = value
            End Set
        End Property
    End Class
End Namespace
