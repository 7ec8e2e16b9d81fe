Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Types that the wslum proxy (LumService) and Factura's lum methods use and no file of this folder declares.
' Written from those uses: member names, element names and the XML namespace follow the existing types
' of this folder. The request types carry the fields of the matching reply types beside them
' (TamberoDetalle, BonificacionPenalizacionConsulta, ConceptosBasicosMercadoConsulta,
' BalanceLitrosPorcentajesSolidosConsulta, OtroImpuestoConsulta, EncabezadoLiquidacion) that a caller
' can send; Factura sets them by name through reflection.

Namespace lumAFIP
    
    ''' <summary>
    ''' Ticket data sent as the unqualified auth element of every operation but dummy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class Auth
        
        ''' <summary>
        ''' Written as the token element. When Nothing, XmlSerializer omits the element instead of
        ''' sending an empty one.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' Written as the sign element. Like token, it is left out entirely while it is Nothing.
        ''' </summary>
        Private signField As String
        
        ''' <summary>
        ''' A Long with no Specified companion, so it is always written. A ticket whose cuit was
        ''' never set sends 0.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' Unqualified form writes the element without the XmlType namespace. The same setting is
        ''' used on every element of this folder's types, so the wire shape stays uniform.
        ''' </summary>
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
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Kind of adjustment. FISICO is 0 and MONETARIO 1, the codes Factura's callers accept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Enum TipoAjuste
        
        ''' <summary>
        ''' FISICO is the default value 0, so any TipoAjuste field that is never assigned reads
        ''' FISICO. XmlSerializer writes the member name, not the number.
        ''' </summary>
        FISICO
        
        MONETARIO
    End Enum
    
    ''' <summary>
    ''' Reply of consultarProvincias. It holds the province list next to the list of errors the
    ''' service returned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarProvinciasRespuesta
        
        ''' <summary>
        ''' Filled from repeated provincia elements.
        ''' </summary>
        Private provinciaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        ''' <summary>
        ''' XmlElement on an array writes each item as its own provincia element straight under the
        ''' reply, with no wrapper element. A Nothing array writes no provincia elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("provincia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property provincia() As CodigoDescripcion()
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray together with XmlArrayItem puts every item inside a single errores wrapper,
        ''' each one as an error element. IsNullable false means a Nothing entry is skipped rather
        ''' than written as a nil element.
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
    End Class
    
    ''' <summary>
    ''' Request of consultarLocalidadesPorProvincia. The province code is its only content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarLocalidadesPorProvinciaSolicitud
        
        ''' <summary>
        ''' A Short with no Specified flag, so it is always sent, as 0 if it was never set. It can
        ''' hold only -32768 to 32767, so a wider code cannot be stored.
        ''' </summary>
        Private codProvinciaField As Short
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvincia() As Short
            Get
                Return Me.codProvinciaField
            End Get
            Set
                Me.codProvinciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of consultarLocalidadesPorProvincia, shaped like the province reply. The flat items
    ''' are named localidad.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarLocalidadesPorProvinciaRespuesta
        
        Private localidadField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        ''' <summary>
        ''' Each locality is its own localidad element with no wrapper. The items share the code and
        ''' description type with the error list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("localidad", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As CodigoDescripcion()
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapped layout as in the province reply: one errores element holding error items,
        ''' with Nothing entries skipped.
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
    End Class
    
    ''' <summary>
    ''' Reply of generarLiquidacion, consultarLiquidacionPorCae and consultarLiquidacionPorNroComprobante.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class LiquidacionDetalleRespuesta
        
        ''' <summary>
        ''' A single nested settlement element. When it is Nothing, no liquidacion element is
        ''' written.
        ''' </summary>
        Private liquidacionField As LiquidacionDetalle
        
        Private erroresField() As CodigoDescripcion
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacion() As LiquidacionDetalle
            Get
                Return Me.liquidacionField
            End Get
            Set
                Me.liquidacionField = value
            End Set
        End Property
        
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
    End Class
    
    ''' <summary>
    ''' Request of generarLiquidacion. The parts follow the order of LiquidacionDetalle, the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class GenerarLiquidacionSolicitud
        
        ''' <summary>
        ''' Holds the header fields of the settlement. Because it is a reference, leaving it Nothing
        ''' drops the whole liquidacion element from the request.
        ''' </summary>
        Private liquidacionField As LiquidacionSolicitud
        
        Private tamberoField As TamberoSolicitud
        
        ''' <summary>
        ''' The same Tambo type serves in requests and in replies, so a farm read from one reply can
        ''' be assigned here unchanged.
        ''' </summary>
        Private tamboField As Tambo
        
        ''' <summary>
        ''' Holds the litre and solids totals. It is written only when set, and each of its numbers
        ''' has its own Specified switch.
        ''' </summary>
        Private balanceLitrosPorcentajesSolidosField As BalanceLitrosPorcentajesSolidosSolicitud
        
        ''' <summary>
        ''' The internal and external markets share ConceptosBasicosMercadoSolicitud. The two blocks
        ''' are told apart only by element name: this one is conceptosBasicosMercadoInterno, the
        ''' next is conceptosBasicosMercadoExterno.
        ''' </summary>
        Private conceptosBasicosMercadoInternoField As ConceptosBasicosMercadoSolicitud
        
        Private conceptosBasicosMercadoExternoField As ConceptosBasicosMercadoSolicitud
        
        ''' <summary>
        ''' Sent as one bonificacionPenalizacion element per entry, with no wrapper. A Nothing or
        ''' empty array sends none.
        ''' </summary>
        Private bonificacionPenalizacionField() As BonificacionPenalizacionSolicitud
        
        ''' <summary>
        ''' Sent as repeated otroImpuesto elements, one per entry and without a wrapper.
        ''' </summary>
        Private otroImpuestoField() As OtroImpuestoSolicitud
        
        ''' <summary>
        ''' Each remito number goes out as its own remito element. For example, an array {10, 11}
        ''' writes two remito elements; Nothing writes none.
        ''' </summary>
        Private remitoField() As Long
        
        ''' <summary>
        ''' XmlSerializer writes the elements in the order these properties are declared. Moving a
        ''' property changes where its element appears in the request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacion() As LiquidacionSolicitud
            Get
                Return Me.liquidacionField
            End Get
            Set
                Me.liquidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tambero() As TamberoSolicitud
            Get
                Return Me.tamberoField
            End Get
            Set
                Me.tamberoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tambo() As Tambo
            Get
                Return Me.tamboField
            End Get
            Set
                Me.tamboField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property balanceLitrosPorcentajesSolidos() As BalanceLitrosPorcentajesSolidosSolicitud
            Get
                Return Me.balanceLitrosPorcentajesSolidosField
            End Get
            Set
                Me.balanceLitrosPorcentajesSolidosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptosBasicosMercadoInterno() As ConceptosBasicosMercadoSolicitud
            Get
                Return Me.conceptosBasicosMercadoInternoField
            End Get
            Set
                Me.conceptosBasicosMercadoInternoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptosBasicosMercadoExterno() As ConceptosBasicosMercadoSolicitud
            Get
                Return Me.conceptosBasicosMercadoExternoField
            End Get
            Set
                Me.conceptosBasicosMercadoExternoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("bonificacionPenalizacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bonificacionPenalizacion() As BonificacionPenalizacionSolicitud()
            Get
                Return Me.bonificacionPenalizacionField
            End Get
            Set
                Me.bonificacionPenalizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("otroImpuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property otroImpuesto() As OtroImpuestoSolicitud()
            Get
                Return Me.otroImpuestoField
            End Get
            Set
                Me.otroImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("remito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As Long()
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header of a new settlement: the fields of EncabezadoLiquidacion that the issuer sends, and the adjustment data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class LiquidacionSolicitud
        
        ''' <summary>
        ''' An Integer with no Specified flag, so it is always sent, as 0 if it was never set.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' A Long that is always written. An unassigned voucher number goes out as 0.
        ''' </summary>
        Private nroComprobanteField As Long
        
        ''' <summary>
        ''' A Date holds a time of day as well, but the date data type on the property keeps only
        ''' the day.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        Private periodoField As String
        
        Private condicionVentaField() As CondicionVenta
        
        Private datosAdicionalesField As String
        
        Private ajusteField As LiquidacionAjustadaSolicitud
        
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
        Public Property nroComprobante() As Long
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only yyyy-MM-dd and drops any time part, so 5 March at 14:30 goes
        ''' out as that day alone. An unset value sends 0001-01-01.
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
        ''' Sent as given, with no format check here. When it is Nothing, no periodo element is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As String
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as one condicionVenta element per entry, directly inside the liquidacion
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("condicionVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property condicionVenta() As CondicionVenta()
            Get
                Return Me.condicionVentaField
            End Get
            Set
                Me.condicionVentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A free-text field. It is omitted when Nothing and is sent as an empty element when it
        ''' holds an empty string.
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
        ''' Adjustment data. When it is Nothing, no ajuste element is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajuste() As LiquidacionAjustadaSolicitud
            Get
                Return Me.ajusteField
            End Get
            Set
                Me.ajusteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The paper form that an adjustment refers to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class LiquidacionAjustePapelSolicitud
        
        ''' <summary>
        ''' A Long that is always written, as 0 if it was never set.
        ''' </summary>
        Private nroFormularioField As Long
        
        Private fechaFormularioField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroFormulario() As Long
            Get
                Return Me.nroFormularioField
            End Get
            Set
                Me.nroFormularioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a day only, like fechaComprobante. An unassigned value sends 0001-01-01.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaFormulario() As Date
            Get
                Return Me.fechaFormularioField
            End Get
            Set
                Me.fechaFormularioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The dairy farmer, named by the keys of TamberoDetalle; the service fills in the rest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class TamberoSolicitud
        
        ''' <summary>
        ''' The farmer's tax number. As a Long without a Specified flag, it is always written.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' Optional in practice: when it is Nothing, the iibb element is left out.
        ''' </summary>
        Private iibbField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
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
    End Class
    
    ''' <summary>
    ''' The dairy farm, in requests and in replies (LiquidacionDetalle.tambo).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class Tambo
        
        ''' <summary>
        ''' An Integer that is always written. An unset farm number sends 0.
        ''' </summary>
        Private nroTamboInternoField As Integer
        
        ''' <summary>
        ''' A string kept as given, so any leading zeros survive. It is omitted when Nothing.
        ''' </summary>
        Private nroRenspaField As String
        
        ''' <summary>
        ''' The location block. When it is Nothing, no ubicacionTambo element is written.
        ''' </summary>
        Private ubicacionTamboField As UbicacionTambo
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroTamboInterno() As Integer
            Get
                Return Me.nroTamboInternoField
            End Get
            Set
                Me.nroTamboInternoField = value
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
        Public Property ubicacionTambo() As UbicacionTambo
            Get
                Return Me.ubicacionTamboField
            End Get
            Set
                Me.ubicacionTamboField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Where the farm is. Factura converts values for these by the property type (Integer, Short, Single, String).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class UbicacionTambo
        
        ''' <summary>
        ''' Single precision keeps about seven significant digits. A coordinate with more decimals
        ''' is rounded when it is stored.
        ''' </summary>
        Private latitudField As Single
        
        ''' <summary>
        ''' latitud is written only while this flag is True. Code that sets latitud, including code
        ''' that sets properties by name, must also set latitudSpecified, or the value is silently
        ''' left out. On reading, XmlSerializer sets the flag when the element is present.
        ''' </summary>
        Private latitudFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same rule as latitud: the value is sent only when longitudSpecified is True.
        ''' </summary>
        Private longitudField As Single
        
        Private longitudFieldSpecified As Boolean
        
        Private domicilioField As String
        
        ''' <summary>
        ''' Integer locality code. Like the other numbers here, it is gated by its Specified flag.
        ''' </summary>
        Private codLocalidadField As Integer
        
        ''' <summary>
        ''' Must be True for codLocalidad to be written. A code assigned without this flag is
        ''' dropped from the request.
        ''' </summary>
        Private codLocalidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Province code as a Short, the same type that ConsultarLocalidadesPorProvinciaSolicitud
        ''' uses, so one value fits both.
        ''' </summary>
        Private codProvinciaField As Short
        
        ''' <summary>
        ''' Must be True for codProvincia to be written. A code of 0 with the flag set is sent as 0.
        ''' </summary>
        Private codProvinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A string, so codes with letters or leading zeros are kept as written. It is omitted when
        ''' Nothing.
        ''' </summary>
        Private codigoPostalField As String
        
        Private nombrePartidoDeptoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property latitud() As Single
            Get
                Return Me.latitudField
            End Get
            Set
                Me.latitudField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. It only tells the serializer whether
        ''' latitud is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property latitudSpecified() As Boolean
            Get
                Return Me.latitudFieldSpecified
            End Get
            Set
                Me.latitudFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property longitud() As Single
            Get
                Return Me.longitudField
            End Get
            Set
                Me.longitudField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property longitudSpecified() As Boolean
            Get
                Return Me.longitudFieldSpecified
            End Get
            Set
                Me.longitudFieldSpecified = value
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
        
        ''' <summary>
        ''' Without codLocalidadSpecified, this value is neither sent nor distinguishable from an
        ''' absent code.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidad() As Integer
            Get
                Return Me.codLocalidadField
            End Get
            Set
                Me.codLocalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codLocalidadSpecified() As Boolean
            Get
                Return Me.codLocalidadFieldSpecified
            End Get
            Set
                Me.codLocalidadFieldSpecified = value
            End Set
        End Property
        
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
        Public Property codigoPostal() As String
            Get
                Return Me.codigoPostalField
            End Get
            Set
                Me.codigoPostalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombrePartidoDepto() As String
            Get
                Return Me.nombrePartidoDeptoField
            End Get
            Set
                Me.nombrePartidoDeptoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Fields of BonificacionPenalizacionConsulta that a request sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class BonificacionPenalizacionSolicitud
        
        ''' <summary>
        ''' Code of the bonus or penalty. Strings are omitted when Nothing.
        ''' </summary>
        Private codigoField As String
        
        Private detalleField As String
        
        ''' <summary>
        ''' Sent as given, with no check against any list here.
        ''' </summary>
        Private resultadoField As String
        
        ''' <summary>
        ''' Written only when porcentajeSpecified is True. A row can carry a percentage, an amount,
        ''' or both.
        ''' </summary>
        Private porcentajeField As Decimal
        
        Private porcentajeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Example: with importe 150.50 and importeSpecified False, the row sends codigo, detalle
        ''' and resultado but no importe.
        ''' </summary>
        Private importeField As Decimal
        
        Private importeFieldSpecified As Boolean
        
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
        Public Property detalle() As String
            Get
                Return Me.detalleField
            End Get
            Set
                Me.detalleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentaje() As Decimal
            Get
                Return Me.porcentajeField
            End Get
            Set
                Me.porcentajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this to True whenever porcentaje is meant to be sent. Setting porcentaje to 0 alone
        ''' sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeSpecified() As Boolean
            Get
                Return Me.porcentajeFieldSpecified
            End Get
            Set
                Me.porcentajeFieldSpecified = value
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
        
        ''' <summary>
        ''' Gates importe. The XmlIgnore attribute keeps this flag out of the XML.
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
    ''' Fields of ConceptosBasicosMercadoConsulta that a request sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConceptosBasicosMercadoSolicitud
        
        ''' <summary>
        ''' Every figure in this type is optional on the wire. Each Decimal is sent only while its
        ''' matching Specified flag is True.
        ''' </summary>
        Private kgProduccionGBField As Decimal
        
        Private kgProduccionGBFieldSpecified As Boolean
        
        ''' <summary>
        ''' Price per kilogram for the GB figure. It is independent of kgProduccionGB, so either can
        ''' be sent without the other.
        ''' </summary>
        Private precioPorKgProduccionGBField As Decimal
        
        Private precioPorKgProduccionGBFieldSpecified As Boolean
        
        ''' <summary>
        ''' The PR pair mirrors the GB pair, with the same gating by Specified flags.
        ''' </summary>
        Private kgProduccionPRField As Decimal
        
        Private kgProduccionPRFieldSpecified As Boolean
        
        Private precioPorKgProduccionPRField As Decimal
        
        Private precioPorKgProduccionPRFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgProduccionGB() As Decimal
            Get
                Return Me.kgProduccionGBField
            End Get
            Set
                Me.kgProduccionGBField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for kgProduccionGB to be written. A Decimal cannot be Nothing, so this flag
        ''' is the only way to send no value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgProduccionGBSpecified() As Boolean
            Get
                Return Me.kgProduccionGBFieldSpecified
            End Get
            Set
                Me.kgProduccionGBFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPorKgProduccionGB() As Decimal
            Get
                Return Me.precioPorKgProduccionGBField
            End Get
            Set
                Me.precioPorKgProduccionGBField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPorKgProduccionGBSpecified() As Boolean
            Get
                Return Me.precioPorKgProduccionGBFieldSpecified
            End Get
            Set
                Me.precioPorKgProduccionGBFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgProduccionPR() As Decimal
            Get
                Return Me.kgProduccionPRField
            End Get
            Set
                Me.kgProduccionPRField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgProduccionPRSpecified() As Boolean
            Get
                Return Me.kgProduccionPRFieldSpecified
            End Get
            Set
                Me.kgProduccionPRFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPorKgProduccionPR() As Decimal
            Get
                Return Me.precioPorKgProduccionPRField
            End Get
            Set
                Me.precioPorKgProduccionPRField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last gate in this type. Leaving all four flags False writes an empty element for the
        ''' market block.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPorKgProduccionPRSpecified() As Boolean
            Get
                Return Me.precioPorKgProduccionPRFieldSpecified
            End Get
            Set
                Me.precioPorKgProduccionPRFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Fields of BalanceLitrosPorcentajesSolidosConsulta that a request sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class BalanceLitrosPorcentajesSolidosSolicitud
        
        ''' <summary>
        ''' Litres are whole numbers here. A Long that is sent only while litrosRemitidosSpecified
        ''' is True.
        ''' </summary>
        Private litrosRemitidosField As Long
        
        Private litrosRemitidosFieldSpecified As Boolean
        
        ''' <summary>
        ''' Gated by litrosDecomisadosSpecified. A farm with no confiscated milk can send 0 with the
        ''' flag set, or omit the element with the flag cleared.
        ''' </summary>
        Private litrosDecomisadosField As Long
        
        Private litrosDecomisadosFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kilograms of fat as a Decimal, so fractional values are kept exactly.
        ''' </summary>
        Private kgGrasaField As Decimal
        
        Private kgGrasaFieldSpecified As Boolean
        
        Private kgProteinaField As Decimal
        
        Private kgProteinaFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property litrosRemitidos() As Long
            Get
                Return Me.litrosRemitidosField
            End Get
            Set
                Me.litrosRemitidosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for litrosRemitidos to be written. The Specified flags in this type are
        ''' independent of each other.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property litrosRemitidosSpecified() As Boolean
            Get
                Return Me.litrosRemitidosFieldSpecified
            End Get
            Set
                Me.litrosRemitidosFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property litrosDecomisados() As Long
            Get
                Return Me.litrosDecomisadosField
            End Get
            Set
                Me.litrosDecomisadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property litrosDecomisadosSpecified() As Boolean
            Get
                Return Me.litrosDecomisadosFieldSpecified
            End Get
            Set
                Me.litrosDecomisadosFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgGrasa() As Decimal
            Get
                Return Me.kgGrasaField
            End Get
            Set
                Me.kgGrasaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgGrasaSpecified() As Boolean
            Get
                Return Me.kgGrasaFieldSpecified
            End Get
            Set
                Me.kgGrasaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgProteina() As Decimal
            Get
                Return Me.kgProteinaField
            End Get
            Set
                Me.kgProteinaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates kgProteina. When it is False, the protein figure is left out even if it was
        ''' assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgProteinaSpecified() As Boolean
            Get
                Return Me.kgProteinaFieldSpecified
            End Get
            Set
                Me.kgProteinaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Fields of OtroImpuestoConsulta that a request sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class OtroImpuestoSolicitud
        
        ''' <summary>
        ''' Tax code as a string. It is sent as given and omitted when Nothing.
        ''' </summary>
        Private codigoField As String
        
        Private detalleField As String
        
        ''' <summary>
        ''' Taxable base. It is written only while baseImponibleSpecified is True.
        ''' </summary>
        Private baseImponibleField As Decimal
        
        Private baseImponibleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Rate applied to the base. Nothing here computes importe from baseImponible and alicuota;
        ''' each is sent as set.
        ''' </summary>
        Private alicuotaField As Decimal
        
        Private alicuotaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Tax amount. It has its own Specified flag, so a row may send the amount without a base
        ''' or rate.
        ''' </summary>
        Private importeField As Decimal
        
        Private importeFieldSpecified As Boolean
        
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
        Public Property detalle() As String
            Get
                Return Me.detalleField
            End Get
            Set
                Me.detalleField = value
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
        
        ''' <summary>
        ''' Must be True for baseImponible to be written.
        ''' </summary>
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
        Public Property alicuota() As Decimal
            Get
                Return Me.alicuotaField
            End Get
            Set
                Me.alicuotaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for alicuota to be written. An unset rate with the flag True goes out as 0.
        ''' </summary>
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
        
        ''' <summary>
        ''' Gates importe. Like every Specified flag here, XmlIgnore keeps it out of the XML itself.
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
    
End Namespace
