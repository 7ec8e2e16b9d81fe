' Holds the XML data contracts for a SOAP settlement service: request objects the caller fills in
' and response objects the serializer fills from the service's reply. XmlSerializer maps each
' public property to a child element in declaration order, with element names unprefixed and types
' placed in the service's XML namespace. GenerarLiquidacionSolicitud is the composite request and
' holds an EmisorSolicitud plus several repeated child lists. Each class whose name ends in
' Respuesta returns one or more flattened lists of CodigoDescripcion, an "errores" wrapper of
' "error" items, and a metadata element. Optional numeric elements are sent only when their paired
' Specified flag has been set to True before serialization, and there is no other logic beyond
' storing values.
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
    ''' Issuer block of a request, serialized wherever it is assigned, such as
    ''' GenerarLiquidacionSolicitud.emisor. SerializableAttribute also allows runtime serialization
    ''' of an instance, DebuggerStepThrough makes the debugger step over the accessors, and
    ''' DesignerCategory "code" opens the class in the code editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class EmisorSolicitud
        
        ''' <summary>
        ''' Integer value type with no Specified flag, so the element is always written; an instance
        ''' that was never assigned sends 0.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' Short holds -32768 to 32767. Because Option Strict is Off, assigning an Integer compiles
        ''' without an explicit conversion, and a value such as 40000 fails only at run time with an
        ''' OverflowException.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' Integer tops out at 2147483647.
        ''' ConsultarUltNroComprobantePorPtoVtaRespuesta.nroComprobante is a Long, so copying a
        ''' number from that response into this field is a narrowing conversion that overflows above
        ''' that limit.
        ''' </summary>
        Private nroComprobanteField As Integer
        
        ''' <summary>
        ''' Short again, written on every serialization even when left at its default of 0.
        ''' </summary>
        Private codCaracterField As Short
        
        ''' <summary>
        ''' Date is a value type with no Specified flag, so an unset field is still sent, as
        ''' 0001-01-01.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        ''' <summary>
        ''' String element: Nothing omits the element entirely, while an empty string writes an
        ''' empty element, and the two can be read differently by the receiver.
        ''' </summary>
        Private iibbField As String
        
        ''' <summary>
        ''' Long value for an optional element; it reaches the XML only through the nroRUCASpecified
        ''' gate described below.
        ''' </summary>
        Private nroRUCAField As Long
        
        ''' <summary>
        ''' Presence flag for nroRUCA. It defaults to False, so a new instance leaves that element
        ''' out.
        ''' </summary>
        Private nroRUCAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional text element; leaving it as Nothing keeps it out of the request.
        ''' </summary>
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Long value for an optional element, paired with cuitAutorizadoFieldSpecified.
        ''' </summary>
        Private cuitAutorizadoField As Long
        
        ''' <summary>
        ''' Presence flag for cuitAutorizado, False by default.
        ''' </summary>
        Private cuitAutorizadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' An unqualified form writes the child element without a namespace prefix, even though the
        ''' enclosing type belongs to the service namespace.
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
        ''' DataType "date" writes only the calendar part. A value of 2:30 PM on some day goes out
        ''' as that day's yyyy-MM-dd, and reading it back yields midnight.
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
        ''' Serialized only when nroRUCASpecified is True. Setting nroRUCA = 123 alone leaves the
        ''' element out of the request.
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
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still finds it through the
        ''' name pattern property + "Specified", reads it when writing, and sets it to True when the
        ''' element is present on reading.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAutorizado() As Long
            Get
                Return Me.cuitAutorizadoField
            End Get
            Set
                Me.cuitAutorizadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same convention for cuitAutorizado. When an instance is filled from XML, a False here
        ''' means the element was absent, so a 0 in cuitAutorizado is not a transmitted value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitAutorizadoSpecified() As Boolean
            Get
                Return Me.cuitAutorizadoFieldSpecified
            End Get
            Set
                Me.cuitAutorizadoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Composite request: the caller fills emisor and the other nested objects and arrays, assigns
    ''' them here, and passes this object to the service proxy for serialization. Elements come out
    ''' in the order the properties are declared, so reordering properties changes the XML sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class GenerarLiquidacionSolicitud
        
        ''' <summary>
        ''' Short with no Specified flag, so an operation code is always sent and defaults to 0 if
        ''' left unset.
        ''' </summary>
        Private codOperacionField As Short
        
        ''' <summary>
        ''' Reference to the issuer block. Nothing omits the whole emisor element rather than
        ''' sending an empty one.
        ''' </summary>
        Private emisorField As EmisorSolicitud
        
        ''' <summary>
        ''' Nested request object serialized as a "receptor" element, or left out when Nothing.
        ''' </summary>
        Private receptorField As ReceptorSolicitud
        
        ''' <summary>
        ''' Nested object serialized as "datosLiquidacion", or left out when Nothing.
        ''' </summary>
        Private datosLiquidacionField As DatosLiquidacionSolicitud
        
        ''' <summary>
        ''' Array field: each entry becomes its own sibling "guia" element.
        ''' </summary>
        Private guiaField() As GuiaSolicitud
        
        ''' <summary>
        ''' Entries of this array are written as repeated "dte" elements.
        ''' </summary>
        Private dteField() As DTESolicitud
        
        ''' <summary>
        ''' Entries of this array are written as repeated "remito" elements.
        ''' </summary>
        Private remitoField() As RemitoSolicitud
        
        ''' <summary>
        ''' Entries of this array are written as repeated "itemDetalleLiquidacion" elements.
        ''' </summary>
        Private itemDetalleLiquidacionField() As ItemDetalleLiquidacionSolicitud
        
        ''' <summary>
        ''' Entries of this array are written as repeated "gasto" elements.
        ''' </summary>
        Private gastoField() As GastoSolicitud
        
        ''' <summary>
        ''' Entries of this array are written as repeated "tributo" elements.
        ''' </summary>
        Private tributoField() As TributoSolicitud
        
        ''' <summary>
        ''' Free-text element, omitted when Nothing.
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
        Public Property emisor() As EmisorSolicitud
            Get
                Return Me.emisorField
            End Get
            Set
                Me.emisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property receptor() As ReceptorSolicitud
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosLiquidacion() As DatosLiquidacionSolicitud
            Get
                Return Me.datosLiquidacionField
            End Get
            Set
                Me.datosLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array flattens it with no wrapper element. Three GuiaSolicitud entries
        ''' produce three consecutive "guia" elements, while Nothing or an empty array produces
        ''' none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("guia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property guia() As GuiaSolicitud()
            Get
                Return Me.guiaField
            End Get
            Set
                Me.guiaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same flattened layout as guia, with "dte" as the element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dte() As DTESolicitud()
            Get
                Return Me.dteField
            End Get
            Set
                Me.dteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened list written as repeated "remito" elements, with no "remito" wrapper around
        ''' them.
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
        
        ''' <summary>
        ''' Repeated "itemDetalleLiquidacion" siblings. The array length is the number of elements
        ''' emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("itemDetalleLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property itemDetalleLiquidacion() As ItemDetalleLiquidacionSolicitud()
            Get
                Return Me.itemDetalleLiquidacionField
            End Get
            Set
                Me.itemDetalleLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated "gasto" elements, omitted altogether when the array is Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("gasto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gasto() As GastoSolicitud()
            Get
                Return Me.gastoField
            End Get
            Set
                Me.gastoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated "tributo" elements. The same element name holds TributoSolicitud here and
        ''' CodigoDescripcion in ConsultarTributosRespuesta, so the two arrays are not
        ''' interchangeable.
        ''' </summary>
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
    ''' Response read from XML with three flattened lists of the same item type plus the shared
    ''' errores and metadata. A list whose elements are absent in the reply stays Nothing rather
    ''' than becoming an empty array, so callers must test for Nothing before reading Length.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarTributosRespuesta
        
        ''' <summary>
        ''' Filled from consecutive "tributo" elements, one array entry per element.
        ''' </summary>
        Private tributoField() As CodigoDescripcion
        
        ''' <summary>
        ''' Filled from "tributoPorcino" elements, kept apart from tributo only by element name.
        ''' </summary>
        Private tributoPorcinoField() As CodigoDescripcion
        
        ''' <summary>
        ''' Filled from "tributoAvicola" elements.
        ''' </summary>
        Private tributoAvicolaField() As CodigoDescripcion
        
        ''' <summary>
        ''' Filled from the "error" children of the "errores" wrapper.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        ''' <summary>
        ''' Single nested element; Nothing when the reply has no metadata element.
        ''' </summary>
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("tributo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tributo() As CodigoDescripcion()
            Get
                Return Me.tributoField
            End Get
            Set
                Me.tributoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("tributoPorcino", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tributoPorcino() As CodigoDescripcion()
            Get
                Return Me.tributoPorcinoField
            End Get
            Set
                Me.tributoPorcinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("tributoAvicola", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tributoAvicola() As CodigoDescripcion()
            Get
                Return Me.tributoAvicolaField
            End Get
            Set
                Me.tributoAvicolaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray plus XmlArrayItem expects a wrapper "errores" element holding "error" children,
        ''' unlike the flattened lists above. A reply with an empty wrapper and a reply without one
        ''' can deserialize differently, so check both Nothing and Length 0. IsNullable false means
        ''' no xsi:nil marker is written for a null item.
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
        ''' Read from a single "metadata" element.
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
    ''' Reply with one flattened list plus errores and metadata. Its shape matches
    ''' ConsultarTiposLiquidacionRespuesta and ConsultarTiposComprobanteRespuesta except for the
    ''' list's element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarGastosRespuesta
        
        ''' <summary>
        ''' One entry per "gasto" element in the reply; Nothing when none arrive.
        ''' </summary>
        Private gastoField() As CodigoDescripcion
        
        ''' <summary>
        ''' Filled from the "errores" wrapper; Nothing when the wrapper is absent.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("gasto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gasto() As CodigoDescripcion()
            Get
                Return Me.gastoField
            End Get
            Set
                Me.gastoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapped list: the serializer reads "error" items only from inside an "errores" element.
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
    ''' Reply with two flattened lists that share an item type and differ by element name, plus
    ''' errores and metadata.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarCortesRespuesta
        
        ''' <summary>
        ''' Collected from repeated "corte" elements.
        ''' </summary>
        Private corteField() As CodigoDescripcion
        
        ''' <summary>
        ''' Collected from repeated "cortePorcino" elements, independent of corte, so either can be
        ''' Nothing while the other holds data.
        ''' </summary>
        Private cortePorcinoField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("corte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property corte() As CodigoDescripcion()
            Get
                Return Me.corteField
            End Get
            Set
                Me.corteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("cortePorcino", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cortePorcino() As CodigoDescripcion()
            Get
                Return Me.cortePorcinoField
            End Get
            Set
                Me.cortePorcinoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper layout as the other responses: "errores" enclosing "error" items.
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
    ''' Two-list reply shaped like ConsultarCortesRespuesta; the element names differ, and the
    ''' second uses the feminine "razaPorcina" spelling.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarRazasRespuesta
        
        ''' <summary>
        ''' Array built from consecutive "raza" elements.
        ''' </summary>
        Private razaField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array built from "razaPorcina" elements. An element spelled "razaPorcino" would not bind
        ''' here and would be ignored.
        ''' </summary>
        Private razaPorcinaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("raza", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property raza() As CodigoDescripcion()
            Get
                Return Me.razaField
            End Get
            Set
                Me.razaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("razaPorcina", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razaPorcina() As CodigoDescripcion()
            Get
                Return Me.razaPorcinaField
            End Get
            Set
                Me.razaPorcinaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper "errores" with "error" items, deserialized into a single array.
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
    ''' Three-list reply shaped like ConsultarTributosRespuesta, with motivo, motivoPorcino and
    ''' motivoAvicola as element names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarMotivosRespuesta
        
        ''' <summary>
        ''' Array from repeated "motivo" elements.
        ''' </summary>
        Private motivoField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array from repeated "motivoPorcino" elements.
        ''' </summary>
        Private motivoPorcinoField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array from repeated "motivoAvicola" elements.
        ''' </summary>
        Private motivoAvicolaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("motivo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property motivo() As CodigoDescripcion()
            Get
                Return Me.motivoField
            End Get
            Set
                Me.motivoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("motivoPorcino", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property motivoPorcino() As CodigoDescripcion()
            Get
                Return Me.motivoPorcinoField
            End Get
            Set
                Me.motivoPorcinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("motivoAvicola", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property motivoAvicola() As CodigoDescripcion()
            Get
                Return Me.motivoAvicolaField
            End Get
            Set
                Me.motivoAvicolaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Error list read from inside the "errores" element.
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
    ''' Small query request with two required values. Neither has a Specified flag, so both are
    ''' always sent and an unset one goes out as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarCategoriasPorMotivoSolicitud
        
        ''' <summary>
        ''' Integer element, written even when left at 0.
        ''' </summary>
        Private especieField As Integer
        
        ''' <summary>
        ''' Short element limited to -32768..32767. With Option Strict Off, passing a wider value
        ''' converts it implicitly and overflows at run time.
        ''' </summary>
        Private motivoField As Short
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property especie() As Integer
            Get
                Return Me.especieField
            End Get
            Set
                Me.especieField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property motivo() As Short
            Get
                Return Me.motivoField
            End Get
            Set
                Me.motivoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three-list reply using the feminine spellings categoriaPorcina and categoriaAvicola. The
    ''' Porcina/Porcino spelling varies between these response classes and must match the reply
    ''' exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarCategoriasRespuesta
        
        ''' <summary>
        ''' Array from repeated "categoria" elements.
        ''' </summary>
        Private categoriaField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array from repeated "categoriaPorcina" elements.
        ''' </summary>
        Private categoriaPorcinaField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array from repeated "categoriaAvicola" elements.
        ''' </summary>
        Private categoriaAvicolaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("categoria", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoria() As CodigoDescripcion()
            Get
                Return Me.categoriaField
            End Get
            Set
                Me.categoriaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("categoriaPorcina", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaPorcina() As CodigoDescripcion()
            Get
                Return Me.categoriaPorcinaField
            End Get
            Set
                Me.categoriaPorcinaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("categoriaAvicola", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaAvicola() As CodigoDescripcion()
            Get
                Return Me.categoriaAvicolaField
            End Get
            Set
                Me.categoriaAvicolaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapped error layout, so a failed query returns its "error" items here.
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
    ''' Three-list reply using the masculine caracterPorcino and caracterAvicola spellings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarCaracteresParticipanteRespuesta
        
        ''' <summary>
        ''' Array from repeated "caracter" elements.
        ''' </summary>
        Private caracterField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array from repeated "caracterPorcino" elements.
        ''' </summary>
        Private caracterPorcinoField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array from repeated "caracterAvicola" elements.
        ''' </summary>
        Private caracterAvicolaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("caracter", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property caracter() As CodigoDescripcion()
            Get
                Return Me.caracterField
            End Get
            Set
                Me.caracterField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("caracterPorcino", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property caracterPorcino() As CodigoDescripcion()
            Get
                Return Me.caracterPorcinoField
            End Get
            Set
                Me.caracterPorcinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("caracterAvicola", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property caracterAvicola() As CodigoDescripcion()
            Get
                Return Me.caracterAvicolaField
            End Get
            Set
                Me.caracterAvicolaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapped error list, read the same way as in the other response classes.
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
    ''' Single-list reply: tipoLiquidacion entries plus errores and metadata.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarTiposLiquidacionRespuesta
        
        ''' <summary>
        ''' One entry per "tipoLiquidacion" element; Nothing when the reply carries none.
        ''' </summary>
        Private tipoLiquidacionField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("tipoLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoLiquidacion() As CodigoDescripcion()
            Get
                Return Me.tipoLiquidacionField
            End Get
            Set
                Me.tipoLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Errors arrive inside an "errores" wrapper as "error" children.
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
    ''' Single-list reply. The tipoComprobante element name matches the Short request fields, but
    ''' here each item is a CodigoDescripcion, so it cannot be assigned to them directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarTiposComprobanteRespuesta
        
        ''' <summary>
        ''' Array from repeated "tipoComprobante" elements.
        ''' </summary>
        Private tipoComprobanteField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("tipoComprobante", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As CodigoDescripcion()
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Error list from the "errores" wrapper.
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
    ''' Three-list reply using the feminine operacionPorcina and operacionAvicola spellings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarOperacionesRespuesta
        
        ''' <summary>
        ''' Array from repeated "operacion" elements.
        ''' </summary>
        Private operacionField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array from repeated "operacionPorcina" elements.
        ''' </summary>
        Private operacionPorcinaField() As CodigoDescripcion
        
        ''' <summary>
        ''' Array from repeated "operacionAvicola" elements.
        ''' </summary>
        Private operacionAvicolaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("operacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property operacion() As CodigoDescripcion()
            Get
                Return Me.operacionField
            End Get
            Set
                Me.operacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("operacionPorcina", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property operacionPorcina() As CodigoDescripcion()
            Get
                Return Me.operacionPorcinaField
            End Get
            Set
                Me.operacionPorcinaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("operacionAvicola", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property operacionAvicola() As CodigoDescripcion()
            Get
                Return Me.operacionAvicolaField
            End Get
            Set
                Me.operacionAvicolaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapped error list; check it before trusting the operation lists.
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
    ''' Reply to ConsultarUltNroComprobantePorPtoVtaSolicitud: a single number plus errores and
    ''' metadata.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarUltNroComprobantePorPtoVtaRespuesta
        
        ''' <summary>
        ''' Long with no Specified flag. If the reply omits the element, as an error reply may, this
        ''' stays 0, so check errores before treating 0 as a real last number. It is wider than the
        ''' Integer nroComprobante in EmisorSolicitud.
        ''' </summary>
        Private nroComprobanteField As Long
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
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
        ''' Error items read from the "errores" wrapper. A non-empty array here means nroComprobante
        ''' may not carry a real value.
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
    ''' Query request with the same two fields and types as the start of EmisorSolicitud, so values
    ''' copy between them without conversion. Both values are always sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarUltNroComprobantePorPtoVtaSolicitud
        
        ''' <summary>
        ''' Integer point-of-sale element, always written and 0 when unset.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' Short element; an out-of-range value overflows only at run time because Option Strict is
        ''' Off.
        ''' </summary>
        Private tipoComprobanteField As Short
        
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
    End Class
    
    ''' <summary>
    ''' Single-list reply. Here puntoVenta is an array of CodigoDescripcion, not the Integer used by
    ''' the request classes, so a chosen entry needs its own conversion before it can be sent back.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ConsultarPuntosVentaRespuesta
        
        ''' <summary>
        ''' Array from repeated "puntoVenta" elements; Nothing when the reply lists none.
        ''' </summary>
        Private puntoVentaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute("puntoVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As CodigoDescripcion()
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Error items from the "errores" wrapper, deserialized into one array.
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
        ''' Read from a single "metadata" element; Nothing when it is absent.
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
    
End Namespace
