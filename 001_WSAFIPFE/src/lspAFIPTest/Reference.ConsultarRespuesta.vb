' Holds the XML payload classes that XmlSerializer maps to and from the request and response
' messages of a SOAP web service, all tied to one XML namespace through XmlTypeAttribute. Request
' classes such as GenerarLiquidacionSolicitud nest an EmisorSolicitud and arrays of other request
' types, which the caller fills before sending. Response classes are filled by the serializer from
' incoming XML and read afterwards. Every response class has an errores list wrapped in its own
' element and a metadata object; most also carry one or more CodigoDescripcion arrays, while
' ConsultarUltNroComprobantePorPtoVtaRespuesta carries a single Long instead. Every property only
' reads or writes a private backing field, so all mapping rules live in the attributes.
Option Strict Off
Option Explicit On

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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class EmisorSolicitud
        
        ''' <summary>
        ''' Value-type elements with no Specified companion, such as this Integer, are always
        ''' written by XmlSerializer, so an unset puntoVenta goes out as 0 rather than being left
        ''' out of the XML.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' Short holds -32768 to 32767. Under Option Strict Off, an Integer such as 40000 assigned
        ''' to tipoComprobante compiles but throws OverflowException when the assignment runs, so
        ''' range checks belong to the caller.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' Integer here, while ConsultarUltNroComprobantePorPtoVtaRespuesta.nroComprobante is Long.
        ''' Assigning that Long to this property compiles under Option Strict Off but throws at run
        ''' time for any value above 2147483647.
        ''' </summary>
        Private nroComprobanteField As Integer
        
        Private codCaracterField As Short
        
        ''' <summary>
        ''' An unset Date holds Date.MinValue, so if no value is assigned the element is still
        ''' serialized, as the year-one calendar date.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        ''' <summary>
        ''' Reference-type elements such as this String are left out of the XML when they are
        ''' Nothing, so iibb and nroRenspa can be omitted without a Specified flag.
        ''' </summary>
        Private iibbField As String
        
        ''' <summary>
        ''' This value reaches the XML only when nroRUCAFieldSpecified is True. For example, storing
        ''' 12345 here while the flag stays False sends no nroRUCA element at all.
        ''' </summary>
        Private nroRUCAField As Long
        
        ''' <summary>
        ''' Read and written through nroRUCASpecified. On deserialization, XmlSerializer sets it
        ''' True only when a nroRUCA element was present, which is the only way to tell a received 0
        ''' from an absent element.
        ''' </summary>
        Private nroRUCAFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Works the same way as nroRUCA: a Long whose element is written only while
        ''' cuitAutorizadoFieldSpecified is True.
        ''' </summary>
        Private cuitAutorizadoField As Long
        
        ''' <summary>
        ''' Backing flag for cuitAutorizadoSpecified. It defaults to False, so a new EmisorSolicitud
        ''' sends no cuitAutorizado until the caller sets it.
        ''' </summary>
        Private cuitAutorizadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Form Unqualified writes this child element without the type's namespace, so the receiver
        ''' matches on the bare element name. The same setting recurs on every element in this file.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As Integer
            Get
                ' Returns the stored value unchanged. No accessor in this file validates or
                ' converts anything, so whatever the caller stores is exactly what XmlSerializer
                ' writes.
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
        ''' DataType date makes XmlSerializer write only the calendar-date part. A value that
        ''' includes a time of day loses that time when serialized, and it comes back at midnight
        ''' after a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioActividades() As Date
            Get
                Return Me.fechaInicioActividadesField
            End Get
            Set
                ' A time-of-day part stored here stays in memory until serialization, which drops
                ' it. Comparisons made before sending can therefore differ from what the service
                ' receives.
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
        ''' Long gives a wider range than the Integer fields above. Whether the element appears
        ''' still depends on nroRUCASpecified, not on this value being nonzero.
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
        ''' XmlIgnore keeps the flag itself out of the XML. Its name, formed from the property name
        ''' plus Specified, is what XmlSerializer uses to pair it with nroRUCA, so renaming either
        ''' one breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroRUCASpecified() As Boolean
            Get
                Return Me.nroRUCAFieldSpecified
            End Get
            Set
                ' Set this to True after assigning nroRUCA whenever the element must be sent. If
                ' it stays False, the value is dropped silently and no error is raised.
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
                ' Returns the stored number even when cuitAutorizadoSpecified is False. After
                ' deserialization, read the flag first, because a missing element leaves this at
                ' 0.
                Return Me.cuitAutorizadoField
            End Get
            Set
                Me.cuitAutorizadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with cuitAutorizado by name, exactly as nroRUCASpecified is paired with nroRUCA.
        ''' XmlIgnore keeps this flag from being written as an element of its own.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitAutorizadoSpecified() As Boolean
            Get
                Return Me.cuitAutorizadoFieldSpecified
            End Get
            Set
                ' Assigning False after cuitAutorizado has been set removes that element from the
                ' next serialization, while the stored number is kept.
                Me.cuitAutorizadoFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class GenerarLiquidacionSolicitud
        
        ''' <summary>
        ''' Root request object. The emisor, receptor and datosLiquidacion properties each become a
        ''' single nested element, and each array property below becomes a run of repeated sibling
        ''' elements with no wrapper.
        ''' </summary>
        Private codOperacionField As Short
        
        ''' <summary>
        ''' The setter stores a reference to the caller's EmisorSolicitud, not a copy. Changes made
        ''' to that object after assignment are what get serialized.
        ''' </summary>
        Private emisorField As EmisorSolicitud
        
        ''' <summary>
        ''' Nothing leaves the receptor element out of the request entirely. The same holds for
        ''' emisor and datosLiquidacion.
        ''' </summary>
        Private receptorField As ReceptorSolicitud
        
        Private datosLiquidacionField As DatosLiquidacionSolicitud
        
        ''' <summary>
        ''' Array fields have no wrapper element. With two GuiaSolicitud items, the XML holds two
        ''' consecutive guia elements directly inside the request.
        ''' </summary>
        Private guiaField() As GuiaSolicitud
        
        ''' <summary>
        ''' Serialized like guia, as zero or more sibling dte elements, one for each array item, in
        ''' array order.
        ''' </summary>
        Private dteField() As DTESolicitud
        
        Private remitoField() As RemitoSolicitud
        
        ''' <summary>
        ''' An empty array and Nothing both produce no itemDetalleLiquidacion element, so the
        ''' receiver cannot tell them apart.
        ''' </summary>
        Private itemDetalleLiquidacionField() As ItemDetalleLiquidacionSolicitud
        
        Private gastoField() As GastoSolicitud
        
        Private tributoField() As TributoSolicitud
        
        ''' <summary>
        ''' A single optional text element. Nothing omits it, and any other string is written as the
        ''' element's content.
        ''' </summary>
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' codOperacion is a Short and has no Specified flag, so it is always sent, and an unset
        ''' value goes out as 0.
        ''' </summary>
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
                ' Assigning Nothing later removes the emisor element from any serialization that
                ' follows.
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
        ''' The explicit name argument fixes each item's element name as guia. Renaming the property
        ''' in code therefore leaves the XML name unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("guia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property guia() As GuiaSolicitud()
            Get
                Return Me.guiaField
            End Get
            Set
                ' Stores the array reference itself. Items replaced in the caller's array after
                ' this assignment, but before serialization, are what get sent.
                Me.guiaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("dte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dte() As DTESolicitud()
            Get
                Return Me.dteField
            End Get
            Set
                Me.dteField = value
            End Set
        End Property
        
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
        ''' Each ItemDetalleLiquidacionSolicitud becomes one itemDetalleLiquidacion element. Order
        ''' in the array is order in the XML.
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
        ''' gasto and tributo here hold request types. The response classes below reuse the same
        ''' element names for CodigoDescripcion lists, so each name maps to a different type
        ''' depending on the containing class.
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
        ''' Three tributo items produce three tributo elements, placed after the gasto elements
        ''' because properties serialize in declaration order.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarTributosRespuesta
        
        ''' <summary>
        ''' Three separate code lists, plus errores and metadata. Each list is filled only from its
        ''' own element name, so an entry that arrives as tributoPorcino never appears in tributo.
        ''' </summary>
        Private tributoField() As CodigoDescripcion
        
        Private tributoPorcinoField() As CodigoDescripcion
        
        Private tributoAvicolaField() As CodigoDescripcion
        
        ''' <summary>
        ''' Unlike the lists above, errores is wrapped. Two errors arrive as one errores element
        ''' holding two error children.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        ''' <summary>
        ''' A single nested element. Its contents are defined by the Metadata type, not by this
        ''' class.
        ''' </summary>
        Private metadataField As Metadata
        
        ''' <summary>
        ''' Each incoming tributo element becomes one array item, in document order. When none
        ''' arrive the property stays Nothing, so check for Nothing before iterating.
        ''' </summary>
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
        ''' XmlArray names the wrapper errores, and XmlArrayItem names each child error. IsNullable
        ''' False means a Nothing item is skipped on output instead of being written as a nil
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                ' Is Nothing when the response carried no errores element. Callers that loop over
                ' it must handle that case separately from the data lists.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarGastosRespuesta
        
        ''' <summary>
        ''' Same layout as the tributo response, but with a single gasto list beside errores and
        ''' metadata.
        ''' </summary>
        Private gastoField() As CodigoDescripcion
        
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
        ''' Changing the item name from error would leave incoming error children unrecognized, so
        ''' this array would no longer be filled from them.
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
                ' Replaces the whole Metadata reference. No merge with any previous value takes
                ' place.
                Me.metadataField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarCortesRespuesta
        
        ''' <summary>
        ''' Two lists, corte and cortePorcino, each bound to its own element name. Both are filled
        ''' from one response if both kinds of element appear in it.
        ''' </summary>
        Private corteField() As CodigoDescripcion
        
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
        
        ''' <summary>
        ''' The element name string must match the incoming XML exactly, including case. A mismatch
        ''' leaves this property Nothing without raising an error.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("cortePorcino", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cortePorcino() As CodigoDescripcion()
            Get
                Return Me.cortePorcinoField
            End Get
            Set
                Me.cortePorcinoField = value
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
        
        ''' <summary>
        ''' Present on every response class in this file, always as one unwrapped metadata element.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarRazasRespuesta
        
        ''' <summary>
        ''' Two lists, raza and razaPorcina. Note the feminine form in razaPorcina, which differs
        ''' from the masculine cortePorcino used above and must be kept as written.
        ''' </summary>
        Private razaField() As CodigoDescripcion
        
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
        
        ''' <summary>
        ''' Filled only from razaPorcina elements. An element named razaPorcino would be ignored.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("razaPorcina", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razaPorcina() As CodigoDescripcion()
            Get
                Return Me.razaPorcinaField
            End Get
            Set
                Me.razaPorcinaField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarMotivosRespuesta
        
        ''' <summary>
        ''' Three parallel lists, motivo, motivoPorcino and motivoAvicola, with the same
        ''' wrapper-free element layout as the tributo response.
        ''' </summary>
        Private motivoField() As CodigoDescripcion
        
        Private motivoPorcinoField() As CodigoDescripcion
        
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
        
        ''' <summary>
        ''' Items arrive in document order. No sorting or deduplication happens here, so a repeated
        ''' code shows up twice.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("motivoAvicola", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property motivoAvicola() As CodigoDescripcion()
            Get
                Return Me.motivoAvicolaField
            End Get
            Set
                Me.motivoAvicolaField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarCategoriasPorMotivoSolicitud
        
        ''' <summary>
        ''' Small request with two value-type elements, both always serialized. A motivo that is
        ''' never set is sent as 0 rather than left out.
        ''' </summary>
        Private especieField As Integer
        
        ''' <summary>
        ''' motivo is a Short while especie is an Integer. Under Option Strict Off, a wider value
        ''' passed here must stay within -32768 to 32767 or the assignment throws.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarCategoriasRespuesta
        
        ''' <summary>
        ''' Three category lists, each mapped from a differently named element: categoria,
        ''' categoriaPorcina and categoriaAvicola.
        ''' </summary>
        Private categoriaField() As CodigoDescripcion
        
        Private categoriaPorcinaField() As CodigoDescripcion
        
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
        ''' Wrapped the same way as errores in every other response: one errores element containing
        ''' error children.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarCaracteresParticipanteRespuesta
        
        ''' <summary>
        ''' Three lists, caracter, caracterPorcino and caracterAvicola, each filled independently.
        ''' Any of them can be Nothing when its element is absent.
        ''' </summary>
        Private caracterField() As CodigoDescripcion
        
        Private caracterPorcinoField() As CodigoDescripcion
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarTiposLiquidacionRespuesta
        
        ''' <summary>
        ''' Single list response. Only tipoLiquidacion elements fill the array, and errores and
        ''' metadata follow the shared layout.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarTiposComprobanteRespuesta
        
        ''' <summary>
        ''' tipoComprobante is a CodigoDescripcion array here but a Short in the request classes.
        ''' The element name is shared and the type is not.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarOperacionesRespuesta
        
        ''' <summary>
        ''' Three lists, operacion, operacionPorcina and operacionAvicola. The feminine forms match
        ''' razaPorcina and categoriaPorcina, not cortePorcino or motivoPorcino.
        ''' </summary>
        Private operacionField() As CodigoDescripcion
        
        Private operacionPorcinaField() As CodigoDescripcion
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarUltNroComprobantePorPtoVtaRespuesta
        
        ''' <summary>
        ''' The only response here whose payload is a single number instead of a list. As a value
        ''' type it defaults to 0 when the element is missing, so 0 alone cannot tell an absent
        ''' element from a returned zero.
        ''' </summary>
        Private nroComprobanteField As Long
        
        ''' <summary>
        ''' Check this list alongside nroComprobante, since a 0 number and an errores entry can
        ''' arrive together.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Long
            Get
                ' Returns a Long. Copying it into EmisorSolicitud.nroComprobante, an Integer,
                ' narrows the value and throws above 2147483647.
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarUltNroComprobantePorPtoVtaSolicitud
        
        ''' <summary>
        ''' Carries the same two identifiers, with the same Integer and Short types, as
        ''' EmisorSolicitud.puntoVenta and tipoComprobante, so values copy between them without
        ''' conversion.
        ''' </summary>
        Private puntoVentaField As Integer
        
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
        
        ''' <summary>
        ''' Always serialized because Short has no Specified companion. An unset tipoComprobante
        ''' goes out as 0.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Partial Public Class ConsultarPuntosVentaRespuesta
        
        ''' <summary>
        ''' puntoVenta is a CodigoDescripcion list here but a plain Integer in the request classes.
        ''' Code that reads this list and builds a request must take the number out of each
        ''' CodigoDescripcion.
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
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                ' Is Nothing when no errores element arrived, as in the other responses.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last property serialized for this response, after puntoVenta and errores, following
        ''' declaration order.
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
