' XML-serializable classes for the wslsp web service, each mirroring one schema type so
' XmlSerializer can turn a request object into XML and a reply back into objects; the names mark
' requests (Solicitud) and replies (Respuesta). The types nest rather than call one another:
' GenerarAjusteSolicitud holds an emitter, an array of item details and a financial adjustment;
' ItemDetalleLiquidacionRespuesta holds a Raza and an array of LiquidacionCompraAsociada;
' DatosLiquidacionRespuesta holds a FrigorificoRespuesta. Every property only stores and returns
' its backing field, with no checks. Most numeric and date values have an XmlIgnore'd Specified
' flag, and that flag rather than the value decides whether the element is written.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lspAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class GenerarAjusteSolicitud
        
        ''' <summary>
        ''' Serialized as an unqualified tipoAjuste child element. No Specified flag goes with it,
        ''' so whether and how it is written depends only on how TipoAjuste itself is declared,
        ''' outside this class.
        ''' </summary>
        Private tipoAjusteField As TipoAjuste
        
        ''' <summary>
        ''' Date is a value type with no Specified flag, so this element is always written, even if
        ''' it was never set; an unset instance sends Date.MinValue. DataType "date" writes only the
        ''' calendar day, so any time of day stored here is dropped on the wire.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        ''' <summary>
        ''' A reference to the emitter block; while it is Nothing, XmlSerializer omits the emisor
        ''' element entirely rather than writing an empty one.
        ''' </summary>
        Private emisorField As EmisorAjusteSolicitud
        
        ''' <summary>
        ''' Each array entry becomes its own itemDetalleAjusteLiquidacion element, written in array
        ''' order as direct siblings with no wrapper element. A Nothing array writes no items at
        ''' all.
        ''' </summary>
        Private itemDetalleAjusteLiquidacionField() As ItemDetalleAjusteSolicitud
        
        ''' <summary>
        ''' Left as Nothing, the ajusteFinanciero element is simply not written; when set, its
        ''' content comes from how AjusteFinancieroSolicitud is declared.
        ''' </summary>
        Private ajusteFinancieroField As AjusteFinancieroSolicitud
        
        ''' <summary>
        ''' Nothing omits the element, while an empty string still writes an empty datosAdicionales
        ''' element, so the two are not interchangeable on the wire.
        ''' </summary>
        Private datosAdicionalesField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoAjuste() As TipoAjuste
            Get
                ' Returns the stored value unchanged; no defaulting or lookup happens here.
                Return Me.tipoAjusteField
            End Get
            Set
                ' Stores the value as given, with no validation; any range or code rules are
                ' enforced by the service, not by this class.
                Me.tipoAjusteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaComprobante() As Date
            Get
                ' Returns the full stored Date, time included; truncation to a date only happens
                ' during serialization.
                Return Me.fechaComprobanteField
            End Get
            Set
                ' Any value is accepted, including Date.MinValue, which is sent as-is if the
                ' caller never assigns this.
                Me.fechaComprobanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property emisor() As EmisorAjusteSolicitud
            Get
                ' Returns the same object instance that was assigned, so changes made through it
                ' show up in the next serialization.
                Return Me.emisorField
            End Get
            Set
                ' Assigning Nothing removes the emisor element from the next request.
                Me.emisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("itemDetalleAjusteLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property itemDetalleAjusteLiquidacion() As ItemDetalleAjusteSolicitud()
            Get
                ' Returns the stored array itself, not a copy, so editing its entries changes what
                ' is serialized.
                Return Me.itemDetalleAjusteLiquidacionField
            End Get
            Set
                ' Stores the caller's array reference; in VB array assignment does not copy, so
                ' later changes to that array are seen here too.
                Me.itemDetalleAjusteLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteFinanciero() As AjusteFinancieroSolicitud
            Get
                ' Returns the stored reference, which stays Nothing until a caller assigns one.
                Return Me.ajusteFinancieroField
            End Get
            Set
                ' Assigning Nothing drops the ajusteFinanciero element from the output.
                Me.ajusteFinancieroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAdicionales() As String
            Get
                ' Returns the stored string, which may be Nothing, empty or any text.
                Return Me.datosAdicionalesField
            End Get
            Set
                ' No length or content checks are applied before the string is stored.
                Me.datosAdicionalesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarLiquidacionPorNroComprobanteSolicitud
        
        ''' <summary>
        ''' Integer with no Specified flag, so puntoVenta is always serialized; an unset instance
        ''' sends 0.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' Short holds only -32768 to 32767, so a larger comprobante type code cannot be stored
        ''' here. Like the other two fields it has no Specified flag and is sent as 0 if never set.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' Always written; together with puntoVenta and tipoComprobante it forms the three values
        ''' this lookup request carries, and none of them can be left out of the XML.
        ''' </summary>
        Private nroComprobanteField As Integer
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As Integer
            Get
                ' Returns 0 for a fresh instance, since Integer fields start at zero.
                Return Me.puntoVentaField
            End Get
            Set
                ' No check against zero or negative values is made here.
                Me.puntoVentaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                ' Returns 0 until assigned.
                Return Me.tipoComprobanteField
            End Get
            Set
                ' The value arrives already narrowed to Short; callers converting from Integer
                ' must keep it inside the Short range.
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Integer
            Get
                ' Returns 0 for a new instance.
                Return Me.nroComprobanteField
            End Get
            Set
                ' Stored as given; uniqueness or existence of the number is not checked here.
                Me.nroComprobanteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ItemDetalleLiquidacionRespuesta
        
        ''' <summary>
        ''' Item number within the response; its presence in the XML is tracked separately by the
        ''' paired flag below.
        ''' </summary>
        Private nroItemField As Integer
        
        ''' <summary>
        ''' XmlSerializer's Specified pattern: when reading, it sets this flag True only if nroItem
        ''' was present in the XML; when writing, it emits nroItem only if the flag is True. A read
        ''' value of 0 with the flag False means the element was absent, not that the item number is
        ''' zero.
        ''' </summary>
        Private nroItemFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long rather than Integer because an 11-digit number such as 30000000000 exceeds
        ''' Integer's maximum of 2147483647 and would not fit.
        ''' </summary>
        Private cuitClienteField As Long
        
        ''' <summary>
        ''' True only when cuitCliente was present; check it before trusting a 0 in cuitCliente.
        ''' </summary>
        Private cuitClienteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Category code; like the other flagged numbers it reads as 0 when the element is missing.
        ''' </summary>
        Private codCategoriaField As Integer
        
        ''' <summary>
        ''' Distinguishes a sent codCategoria of 0 from an absent one.
        ''' </summary>
        Private codCategoriaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Quantity as a whole number; fractional quantities cannot be represented.
        ''' </summary>
        Private cantidadField As Integer
        
        ''' <summary>
        ''' Presence flag for cantidad, maintained by XmlSerializer on read.
        ''' </summary>
        Private cantidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Head count, kept separate from cantidad; both are independent elements.
        ''' </summary>
        Private cantidadCabezasField As Integer
        
        ''' <summary>
        ''' Presence flag for cantidadCabezas.
        ''' </summary>
        Private cantidadCabezasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested Raza object with no Specified flag; if the raza element is missing from the XML,
        ''' this stays Nothing, so callers must check before reading codRaza or detalle.
        ''' </summary>
        Private razaField As Raza
        
        ''' <summary>
        ''' Settlement type code, read as 0 when absent.
        ''' </summary>
        Private tipoLiquidacionField As Integer
        
        ''' <summary>
        ''' Presence flag for tipoLiquidacion.
        ''' </summary>
        Private tipoLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps the price exactly as written in the XML, without binary rounding.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        ''' <summary>
        ''' Presence flag for precioUnitario.
        ''' </summary>
        Private precioUnitarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Single is binary floating point with about seven significant digits; a rate such as 10.5
        ''' is exact, but many decimal fractions are only approximated.
        ''' </summary>
        Private alicuotaIVAField As Single
        
        ''' <summary>
        ''' Presence flag for alicuotaIVA; with it False, alicuotaIVA reads 0.0.
        ''' </summary>
        Private alicuotaIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string, so absence shows as Nothing and needs no Specified flag.
        ''' </summary>
        Private tipoIVANuloField As String
        
        ''' <summary>
        ''' Long, like cuitCliente, so values longer than Integer can hold still fit.
        ''' </summary>
        Private nroTropaField As Long
        
        ''' <summary>
        ''' Presence flag for nroTropa.
        ''' </summary>
        Private nroTropaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Live weight in whole kilograms as an Integer; fractions are not kept.
        ''' </summary>
        Private cantidadKgVivoField As Integer
        
        ''' <summary>
        ''' Presence flag for cantidadKgVivo.
        ''' </summary>
        Private cantidadKgVivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Per-cut quantity, independent of cantidad and cantidadCabezas.
        ''' </summary>
        Private cantidadPorCorteField As Integer
        
        ''' <summary>
        ''' Presence flag for cantidadPorCorte.
        ''' </summary>
        Private cantidadPorCorteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal amount, exact to the digits received.
        ''' </summary>
        Private precioRecuperoField As Decimal
        
        ''' <summary>
        ''' Presence flag for precioRecupero.
        ''' </summary>
        Private precioRecuperoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Cut code; 0 may mean either a real code or a missing element, which the flag resolves.
        ''' </summary>
        Private codCorteField As Integer
        
        ''' <summary>
        ''' Presence flag for codCorte.
        ''' </summary>
        Private codCorteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unit text; Nothing when the element is absent, so no flag is needed.
        ''' </summary>
        Private unidadMedidaField As String
        
        ''' <summary>
        ''' Gross amount as Decimal; this class does not recompute it from price and quantity.
        ''' </summary>
        Private importeBrutoField As Decimal
        
        ''' <summary>
        ''' Presence flag for importeBruto.
        ''' </summary>
        Private importeBrutoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Tax amount as received; no relation to alicuotaIVA or importeBruto is enforced here.
        ''' </summary>
        Private importeIVAField As Decimal
        
        ''' <summary>
        ''' Presence flag for importeIVA.
        ''' </summary>
        Private importeIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Average value as Decimal, taken from the XML rather than derived from other fields.
        ''' </summary>
        Private promedioKgVivoField As Decimal
        
        ''' <summary>
        ''' Presence flag for promedioKgVivo.
        ''' </summary>
        Private promedioKgVivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal average as received from the XML.
        ''' </summary>
        Private promedioUMField As Decimal
        
        ''' <summary>
        ''' Presence flag for promedioUM.
        ''' </summary>
        Private promedioUMFieldSpecified As Boolean
        
        ''' <summary>
        ''' Yield value as Decimal, read straight from the response.
        ''' </summary>
        Private rindeField As Decimal
        
        ''' <summary>
        ''' Presence flag for rinde.
        ''' </summary>
        Private rindeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal price as received; not cross-checked against precioUnitario.
        ''' </summary>
        Private precioKgVivoField As Decimal
        
        ''' <summary>
        ''' Presence flag for precioKgVivo.
        ''' </summary>
        Private precioKgVivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Total as received; the class never checks that it equals importeBruto plus importeIVA.
        ''' </summary>
        Private importeTotalField As Decimal
        
        ''' <summary>
        ''' Presence flag for importeTotal.
        ''' </summary>
        Private importeTotalFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each repeated liquidacionCompraAsociada element becomes one entry, in document order,
        ''' with no wrapper element around them.
        ''' </summary>
        Private liquidacionCompraAsociadaField() As LiquidacionCompraAsociada
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroItem() As Integer
            Get
                Return Me.nroItemField
            End Get
            Set
                Me.nroItemField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroItemSpecified() As Boolean
            Get
                ' Reads the flag set during deserialization, or whatever a caller last assigned.
                Return Me.nroItemFieldSpecified
            End Get
            Set
                ' Setting this True while nroItem is still 0 makes the serializer write an
                ' explicit 0.
                Me.nroItemFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCliente() As Long
            Get
                Return Me.cuitClienteField
            End Get
            Set
                Me.cuitClienteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitClienteSpecified() As Boolean
            Get
                Return Me.cuitClienteFieldSpecified
            End Get
            Set
                ' Setting this False hides cuitCliente from output even if a nonzero value is
                ' stored.
                Me.cuitClienteFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCategoria() As Integer
            Get
                Return Me.codCategoriaField
            End Get
            Set
                Me.codCategoriaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codCategoriaSpecified() As Boolean
            Get
                Return Me.codCategoriaFieldSpecified
            End Get
            Set
                Me.codCategoriaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidad() As Integer
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadSpecified() As Boolean
            Get
                Return Me.cantidadFieldSpecified
            End Get
            Set
                Me.cantidadFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadCabezas() As Integer
            Get
                Return Me.cantidadCabezasField
            End Get
            Set
                Me.cantidadCabezasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadCabezasSpecified() As Boolean
            Get
                Return Me.cantidadCabezasFieldSpecified
            End Get
            Set
                Me.cantidadCabezasFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property raza() As Raza
            Get
                ' Returns Nothing when the response carried no raza element.
                Return Me.razaField
            End Get
            Set
                Me.razaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoLiquidacion() As Integer
            Get
                Return Me.tipoLiquidacionField
            End Get
            Set
                Me.tipoLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoLiquidacionSpecified() As Boolean
            Get
                Return Me.tipoLiquidacionFieldSpecified
            End Get
            Set
                Me.tipoLiquidacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioUnitario() As Decimal
            Get
                Return Me.precioUnitarioField
            End Get
            Set
                Me.precioUnitarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioUnitarioSpecified() As Boolean
            Get
                Return Me.precioUnitarioFieldSpecified
            End Get
            Set
                Me.precioUnitarioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIVA() As Single
            Get
                ' Returns the Single as stored; comparing it with = against a decimal literal can
                ' fail due to binary rounding.
                Return Me.alicuotaIVAField
            End Get
            Set
                Me.alicuotaIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaIVASpecified() As Boolean
            Get
                Return Me.alicuotaIVAFieldSpecified
            End Get
            Set
                Me.alicuotaIVAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoIVANulo() As String
            Get
                Return Me.tipoIVANuloField
            End Get
            Set
                Me.tipoIVANuloField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroTropa() As Long
            Get
                ' Returns the stored Long; 0 is also what an absent element reads as.
                Return Me.nroTropaField
            End Get
            Set
                Me.nroTropaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroTropaSpecified() As Boolean
            Get
                Return Me.nroTropaFieldSpecified
            End Get
            Set
                Me.nroTropaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadKgVivo() As Integer
            Get
                Return Me.cantidadKgVivoField
            End Get
            Set
                Me.cantidadKgVivoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadKgVivoSpecified() As Boolean
            Get
                Return Me.cantidadKgVivoFieldSpecified
            End Get
            Set
                Me.cantidadKgVivoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadPorCorte() As Integer
            Get
                Return Me.cantidadPorCorteField
            End Get
            Set
                Me.cantidadPorCorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadPorCorteSpecified() As Boolean
            Get
                Return Me.cantidadPorCorteFieldSpecified
            End Get
            Set
                Me.cantidadPorCorteFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioRecupero() As Decimal
            Get
                Return Me.precioRecuperoField
            End Get
            Set
                Me.precioRecuperoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioRecuperoSpecified() As Boolean
            Get
                Return Me.precioRecuperoFieldSpecified
            End Get
            Set
                Me.precioRecuperoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCorte() As Integer
            Get
                Return Me.codCorteField
            End Get
            Set
                Me.codCorteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codCorteSpecified() As Boolean
            Get
                Return Me.codCorteFieldSpecified
            End Get
            Set
                Me.codCorteFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeBruto() As Decimal
            Get
                Return Me.importeBrutoField
            End Get
            Set
                Me.importeBrutoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeBrutoSpecified() As Boolean
            Get
                Return Me.importeBrutoFieldSpecified
            End Get
            Set
                Me.importeBrutoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVA() As Decimal
            Get
                Return Me.importeIVAField
            End Get
            Set
                Me.importeIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIVASpecified() As Boolean
            Get
                Return Me.importeIVAFieldSpecified
            End Get
            Set
                Me.importeIVAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property promedioKgVivo() As Decimal
            Get
                Return Me.promedioKgVivoField
            End Get
            Set
                Me.promedioKgVivoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property promedioKgVivoSpecified() As Boolean
            Get
                Return Me.promedioKgVivoFieldSpecified
            End Get
            Set
                Me.promedioKgVivoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property promedioUM() As Decimal
            Get
                Return Me.promedioUMField
            End Get
            Set
                Me.promedioUMField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property promedioUMSpecified() As Boolean
            Get
                Return Me.promedioUMFieldSpecified
            End Get
            Set
                Me.promedioUMFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rinde() As Decimal
            Get
                Return Me.rindeField
            End Get
            Set
                Me.rindeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rindeSpecified() As Boolean
            Get
                Return Me.rindeFieldSpecified
            End Get
            Set
                Me.rindeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioKgVivo() As Decimal
            Get
                Return Me.precioKgVivoField
            End Get
            Set
                Me.precioKgVivoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioKgVivoSpecified() As Boolean
            Get
                Return Me.precioKgVivoFieldSpecified
            End Get
            Set
                Me.precioKgVivoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotal() As Decimal
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeTotalSpecified() As Boolean
            Get
                Return Me.importeTotalFieldSpecified
            End Get
            Set
                Me.importeTotalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("liquidacionCompraAsociada", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacionCompraAsociada() As LiquidacionCompraAsociada()
            Get
                ' Returns the stored array reference itself, so callers share it with this object.
                Return Me.liquidacionCompraAsociadaField
            End Get
            Set
                Me.liquidacionCompraAsociadaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class Raza
        
        ''' <summary>
        ''' Short with no Specified flag: a missing codRaza element and a sent 0 look the same here.
        ''' </summary>
        Private codRazaField As Short
        
        ''' <summary>
        ''' Descriptive text for the breed code; Nothing if the element is absent.
        ''' </summary>
        Private detalleField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRaza() As Short
            Get
                Return Me.codRazaField
            End Get
            Set
                Me.codRazaField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class DTERespuesta
        
        ''' <summary>
        ''' Kept as a string, so leading zeros or non-digit characters in the number survive
        ''' unchanged.
        ''' </summary>
        Private nroDTEField As String
        
        ''' <summary>
        ''' String, like nroDTE, so its exact text format is preserved.
        ''' </summary>
        Private nroRenspaField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroDTE() As String
            Get
                Return Me.nroDTEField
            End Get
            Set
                Me.nroDTEField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class GuiaRespuesta
        
        ''' <summary>
        ''' The only field of this class; as a string, an absent element simply leaves it Nothing.
        ''' </summary>
        Private nroGuiaField As String
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class FrigorificoRespuesta
        
        ''' <summary>
        ''' Long, wide enough for 11-digit identifiers that overflow Integer.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' Presence flag for cuit; False means the cuit element was missing, whatever cuit reads.
        ''' </summary>
        Private cuitFieldSpecified As Boolean
        
        ''' <summary>
        ''' Name text; Nothing when absent.
        ''' </summary>
        Private razonSocialField As String
        
        ''' <summary>
        ''' Plant number as Integer, 0 when the element is missing.
        ''' </summary>
        Private nroPlantaField As Integer
        
        ''' <summary>
        ''' Presence flag for nroPlanta.
        ''' </summary>
        Private nroPlantaFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitSpecified() As Boolean
            Get
                Return Me.cuitFieldSpecified
            End Get
            Set
                Me.cuitFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPlanta() As Integer
            Get
                Return Me.nroPlantaField
            End Get
            Set
                Me.nroPlantaField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class DatosLiquidacionRespuesta
        
        ''' <summary>
        ''' DataType "date" means only the day is read from or written to the XML; the time part of
        ''' this Date stays at midnight after reading.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        ''' <summary>
        ''' When False, fechaComprobante holds Date.MinValue rather than a real date.
        ''' </summary>
        Private fechaComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same date-only handling as fechaComprobante.
        ''' </summary>
        Private fechaOperacionField As Date
        
        ''' <summary>
        ''' Presence flag for fechaOperacion; check it before using the date.
        ''' </summary>
        Private fechaOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Place text; Nothing when absent.
        ''' </summary>
        Private lugarRealizacionField As String
        
        ''' <summary>
        ''' Reason code as Integer, 0 when absent.
        ''' </summary>
        Private codMotivoField As Integer
        
        ''' <summary>
        ''' Presence flag for codMotivo.
        ''' </summary>
        Private codMotivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Date-only value, paired with its own flag like the other dates here.
        ''' </summary>
        Private fechaRecepcionField As Date
        
        ''' <summary>
        ''' Presence flag for fechaRecepcion.
        ''' </summary>
        Private fechaRecepcionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Date-only, so no time of day is carried.
        ''' </summary>
        Private fechaFaenaField As Date
        
        ''' <summary>
        ''' Presence flag for fechaFaena.
        ''' </summary>
        Private fechaFaenaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested block with no flag: Nothing when the frigorifico element is absent, so reading
        ''' cuit or nroPlanta through it needs a Nothing check.
        ''' </summary>
        Private frigorificoField As FrigorificoRespuesta
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaComprobante() As Date
            Get
                ' Returns the stored date; its time part is zero after deserialization.
                Return Me.fechaComprobanteField
            End Get
            Set
                Me.fechaComprobanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaComprobanteSpecified() As Boolean
            Get
                Return Me.fechaComprobanteFieldSpecified
            End Get
            Set
                ' Setting this True with the date unset would write Date.MinValue's day.
                Me.fechaComprobanteFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaOperacion() As Date
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaOperacionSpecified() As Boolean
            Get
                Return Me.fechaOperacionFieldSpecified
            End Get
            Set
                Me.fechaOperacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property lugarRealizacion() As String
            Get
                Return Me.lugarRealizacionField
            End Get
            Set
                Me.lugarRealizacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codMotivo() As Integer
            Get
                Return Me.codMotivoField
            End Get
            Set
                Me.codMotivoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codMotivoSpecified() As Boolean
            Get
                Return Me.codMotivoFieldSpecified
            End Get
            Set
                Me.codMotivoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaRecepcion() As Date
            Get
                Return Me.fechaRecepcionField
            End Get
            Set
                Me.fechaRecepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaRecepcionSpecified() As Boolean
            Get
                Return Me.fechaRecepcionFieldSpecified
            End Get
            Set
                Me.fechaRecepcionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaFaena() As Date
            Get
                Return Me.fechaFaenaField
            End Get
            Set
                Me.fechaFaenaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaFaenaSpecified() As Boolean
            Get
                Return Me.fechaFaenaFieldSpecified
            End Get
            Set
                Me.fechaFaenaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property frigorifico() As FrigorificoRespuesta
            Get
                ' Returns Nothing if the reply had no frigorifico element.
                Return Me.frigorificoField
            End Get
            Set
                Me.frigorificoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ReceptorRespuesta
        
        ''' <summary>
        ''' Long, so 11-digit tax identifiers fit.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' Presence flag for cuit, set by XmlSerializer when the element is read.
        ''' </summary>
        Private cuitFieldSpecified As Boolean
        
        ''' <summary>
        ''' Name text; Nothing when absent.
        ''' </summary>
        Private nombreField As String
        
        ''' <summary>
        ''' Code as Integer, 0 when absent.
        ''' </summary>
        Private codCaracterField As Integer
        
        ''' <summary>
        ''' Presence flag for codCaracter.
        ''' </summary>
        Private codCaracterFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as text, so its exact format is preserved.
        ''' </summary>
        Private iibbField As String
        
        ''' <summary>
        ''' Date-only value, like the dates in DatosLiquidacionRespuesta.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        ''' <summary>
        ''' Presence flag for fechaInicioActividades; False means the date reads Date.MinValue.
        ''' </summary>
        Private fechaInicioActividadesFieldSpecified As Boolean
        
        ''' <summary>
        ''' String, like nroRenspa in DTERespuesta.
        ''' </summary>
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Integer registry number, 0 when absent.
        ''' </summary>
        Private nroRUCAField As Integer
        
        ''' <summary>
        ''' Presence flag for nroRUCA.
        ''' </summary>
        Private nroRUCAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long, for the same width reason as cuit.
        ''' </summary>
        Private cuitAutorizadoField As Long
        
        ''' <summary>
        ''' Presence flag for cuitAutorizado; a 0 there with this False means no authorized party
        ''' was sent.
        ''' </summary>
        Private cuitAutorizadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Name text, Nothing when absent.
        ''' </summary>
        Private nombreAutorizadoField As String
        
        ''' <summary>
        ''' A string, not a code number, so its values are not limited to a set here.
        ''' </summary>
        Private situacionIVAField As String
        
        ''' <summary>
        ''' Address text stored as one string.
        ''' </summary>
        Private domicilioField As String
        
        ''' <summary>
        ''' Locality name text; Nothing when absent.
        ''' </summary>
        Private nombreLocalidadField As String
        
        ''' <summary>
        ''' Province code as Integer, 0 when absent.
        ''' </summary>
        Private codProvinciaField As Integer
        
        ''' <summary>
        ''' Presence flag for codProvincia.
        ''' </summary>
        Private codProvinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' An Integer, so a postal code with leading zeros or letters cannot be kept as written;
        ''' only numeric values fit.
        ''' </summary>
        Private codigoPostalField As Integer
        
        ''' <summary>
        ''' Presence flag for codigoPostal, the last flagged field of this class.
        ''' </summary>
        Private codigoPostalFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                ' Returns the stored Long; read cuitSpecified to tell a sent 0 from a missing
                ' element.
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitSpecified() As Boolean
            Get
                Return Me.cuitFieldSpecified
            End Get
            Set
                Me.cuitFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCaracter() As Integer
            Get
                Return Me.codCaracterField
            End Get
            Set
                Me.codCaracterField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codCaracterSpecified() As Boolean
            Get
                Return Me.codCaracterFieldSpecified
            End Get
            Set
                Me.codCaracterFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iibb() As String
            Get
                Return Me.iibbField
            End Get
            Set
                Me.iibbField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioActividades() As Date
            Get
                Return Me.fechaInicioActividadesField
            End Get
            Set
                Me.fechaInicioActividadesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaInicioActividadesSpecified() As Boolean
            Get
                Return Me.fechaInicioActividadesFieldSpecified
            End Get
            Set
                Me.fechaInicioActividadesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRenspa() As String
            Get
                Return Me.nroRenspaField
            End Get
            Set
                Me.nroRenspaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRUCA() As Integer
            Get
                Return Me.nroRUCAField
            End Get
            Set
                ' Stored without range checks; negative values are accepted.
                Me.nroRUCAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroRUCASpecified() As Boolean
            Get
                Return Me.nroRUCAFieldSpecified
            End Get
            Set
                Me.nroRUCAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAutorizado() As Long
            Get
                Return Me.cuitAutorizadoField
            End Get
            Set
                Me.cuitAutorizadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitAutorizadoSpecified() As Boolean
            Get
                Return Me.cuitAutorizadoFieldSpecified
            End Get
            Set
                Me.cuitAutorizadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreAutorizado() As String
            Get
                Return Me.nombreAutorizadoField
            End Get
            Set
                Me.nombreAutorizadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property situacionIVA() As String
            Get
                Return Me.situacionIVAField
            End Get
            Set
                Me.situacionIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilio() As String
            Get
                Return Me.domicilioField
            End Get
            Set
                Me.domicilioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreLocalidad() As String
            Get
                Return Me.nombreLocalidadField
            End Get
            Set
                Me.nombreLocalidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvincia() As Integer
            Get
                Return Me.codProvinciaField
            End Get
            Set
                Me.codProvinciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codProvinciaSpecified() As Boolean
            Get
                Return Me.codProvinciaFieldSpecified
            End Get
            Set
                Me.codProvinciaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoPostal() As Integer
            Get
                Return Me.codigoPostalField
            End Get
            Set
                ' Stores the number as given; nothing here rejects values outside real postal
                ' ranges.
                Me.codigoPostalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoPostalSpecified() As Boolean
            Get
                Return Me.codigoPostalFieldSpecified
            End Get
            Set
                ' Setting this True makes codigoPostal appear in output even when it is still 0.
                Me.codigoPostalFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
