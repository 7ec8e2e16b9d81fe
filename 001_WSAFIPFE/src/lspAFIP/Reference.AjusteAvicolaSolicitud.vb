' Defines the data classes that XmlSerializer maps to and from the XML messages of a remote web
' service. GenerarAjusteAvicolaSolicitud is the root of the request object graph. It holds an
' emisor with its ComprobanteAAjustar, an array of item details, an array of
' BonificacionPenalizacionAvicola lines, and an AjusteFinancieroSolicitud. Each item detail holds
' the physical adjustment, the monetary adjustment and the associated purchase links, and the
' financial adjustment holds arrays of gasto and tributo lines. DummyResponse and
' ResultadoProductivoAvicolaRespuesta receive values read back from XML. None of the classes
' validates, computes or orders anything: callers build the graph and the serializer walks the
' members in declaration order. Optional value-type members are written only when their paired
' Specified flag is True, so assigning a value alone does not send it.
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
    ''' Wraps one DummyRespuesta in a child element named respuesta. The class is placed in the
    ''' service namespace, while its members use the unqualified form, so the child element is
    ''' matched by its local name with no namespace. If the Form value changed, the serializer would
    ''' look for a namespaced element, skip the real one and leave respuesta as Nothing.
    ''' DebuggerStepThrough makes the debugger step over these accessors instead of into them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DummyResponse
        
        Private respuestaField As DummyRespuesta
        
        ''' <summary>
        ''' When the reply has no respuesta element, this stays Nothing. An empty respuesta element
        ''' yields an instance whose three strings are Nothing, so callers must test at both levels
        ''' before reading appserver, authserver or dbserver.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property respuesta() As DummyRespuesta
            Get
                Return Me.respuestaField
            End Get
            Set
                Me.respuestaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds three independent text values taken from XML. None of them is parsed, trimmed or
    ''' checked here, so the content reaches the caller exactly as the serializer decoded it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DummyRespuesta
        
        ''' <summary>
        ''' String members need no Specified companion: Nothing already marks absence. The
        ''' serializer skips a Nothing string when writing and leaves the field Nothing when the
        ''' element is missing on reading.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has the same unqualified mapping as appserver. When an instance is written, the elements
        ''' appear in declaration order: appserver, authserver, then dbserver.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the monetary part of one item adjustment. precioUnitario has no Specified flag, so
    ''' once an instance is attached to ItemDetalleAjusteAvicolaSolicitud.ajusteMonetario, the price
    ''' element is always written. A price never assigned goes out as 0 instead of being left out.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AjusteAvicolaMonetarioSolicitud
        
        ''' <summary>
        ''' Decimal keeps exact base-10 digits. The serializer formats it with invariant rules, so
        ''' 12.5 is written as 12.5, never 12,5, whatever the culture of the current thread.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioUnitario() As Decimal
            Get
                Return Me.precioUnitarioField
            End Get
            Set
                Me.precioUnitarioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes the physical quantity part of one item adjustment. cantidad is written every time.
    ''' cantidadCabezas and cantidadKgVivo are optional, and each is controlled by its own Specified
    ''' flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AjusteAvicolaFisicoSolicitud
        
        ''' <summary>
        ''' Has no Specified companion, so it is serialized even when left at its default of 0.
        ''' </summary>
        Private cantidadField As Integer
        
        Private cantidadCabezasField As Integer
        
        ''' <summary>
        ''' Defaults to False, so a new instance leaves cantidadCabezas out of the XML. Setting
        ''' cantidadCabezas = 500 without also setting this flag to True sends no cantidadCabezas
        ''' element at all.
        ''' </summary>
        Private cantidadCabezasFieldSpecified As Boolean
        
        Private cantidadKgVivoField As Integer
        
        Private cantidadKgVivoFieldSpecified As Boolean
        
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
        ''' The value is kept while cantidadCabezasSpecified is False. Turning the flag on later
        ''' sends whatever was last assigned here, possibly a stale number.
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
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer recognizes the name
        ''' pattern "member plus Specified". It reads this flag to decide whether to write
        ''' cantidadCabezas, and it sets the flag to True when it reads that element. A False flag
        ''' after reading therefore means the element was absent, not that the count was zero.
        ''' </summary>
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
        ''' Is optional like cantidadCabezas. Nothing in this class makes the two quantities
        ''' exclusive, so both can be sent together when both flags are True.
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
        
        ''' <summary>
        ''' Must be True for cantidadKgVivo to be written. Keeping value and flag in step is the
        ''' caller's job, because neither setter touches the other.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadKgVivoSpecified() As Boolean
            Get
                Return Me.cantidadKgVivoFieldSpecified
            End Get
            Set
                Me.cantidadKgVivoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Represents one line of the adjustment request: an item number plus optional physical,
    ''' monetary and associated-purchase parts. Each reference member is written only when it is not
    ''' Nothing, so a line with only ajusteMonetario set produces no ajusteFisico element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ItemDetalleAjusteAvicolaSolicitud
        
        ''' <summary>
        ''' Short limits item numbers to -32768 to 32767. With Option Strict Off, assigning an
        ''' Integer such as 40000 compiles, but it throws an OverflowException at run time.
        ''' </summary>
        Private nroItemAjustarField As Short
        
        ''' <summary>
        ''' Stays Nothing until the caller assigns it. Left Nothing, it omits the physical part of
        ''' this item from the request.
        ''' </summary>
        Private ajusteFisicoField As AjusteAvicolaFisicoSolicitud
        
        Private ajusteMonetarioField As AjusteAvicolaMonetarioSolicitud
        
        ''' <summary>
        ''' The setter stores the array reference as given, not a copy. Changes the caller makes to
        ''' that array after assigning it are still seen when the object is serialized.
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
        Public Property ajusteFisico() As AjusteAvicolaFisicoSolicitud
            Get
                Return Me.ajusteFisicoField
            End Get
            Set
                Me.ajusteFisicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteMonetario() As AjusteAvicolaMonetarioSolicitud
            Get
                Return Me.ajusteMonetarioField
            End Get
            Set
                Me.ajusteMonetarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Giving the element name in XmlElementAttribute flattens the array. Three
        ''' LiquidacionCompraAsociada entries become three sibling ajusteCompraAsociada elements
        ''' inside the item, with no container element. A Nothing or zero-length array writes none.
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
    
    ''' <summary>
    ''' Identifies an earlier line by tipoComprobante, puntoVenta, nroComprobante and nroItem,
    ''' together with the quantity tied to it in cantidadAsociada. None of the five members has a
    ''' Specified flag, so each is written every time, zeros included.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LiquidacionCompraAsociada
        
        ''' <summary>
        ''' Short accepts -32768 to 32767, a narrower range than the Integer used for puntoVenta and
        ''' nroComprobante. Copying values between these members has to respect that range, or the
        ''' assignment overflows.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        Private puntoVentaField As Integer
        
        Private nroComprobanteField As Integer
        
        Private nroItemField As Short
        
        ''' <summary>
        ''' Is an Integer with no Specified flag, so a quantity of 0 is still sent as an element
        ''' rather than omitted.
        ''' </summary>
        Private cantidadAsociadaField As Integer
        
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
        Public Property puntoVenta() As Integer
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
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
        
        ''' <summary>
        ''' Is a Short like nroItemAjustar in ItemDetalleAjusteAvicolaSolicitud, so item numbers
        ''' copied between the two keep the same range.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroItem() As Short
            Get
                Return Me.nroItemField
            End Get
            Set
                Me.nroItemField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadAsociada() As Integer
            Get
                Return Me.cantidadAsociadaField
            End Get
            Set
                Me.cantidadAsociadaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of the request graph. tipoAjuste and fechaComprobante have no Specified flags. emisor,
    ''' ajusteFinanciero and datosAdicionales are written only when they are not Nothing. The two
    ''' arrays flatten into repeated elements. The serializer writes the members in declaration
    ''' order, so reordering these properties changes the order of elements in the XML.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GenerarAjusteAvicolaSolicitud
        
        Private tipoAjusteField As TipoAjuste
        
        ''' <summary>
        ''' Stays at the default Date value until assigned. Having no Specified flag, it is written
        ''' even when the caller never set it.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        Private emisorField As EmisorAjusteSolicitud
        
        Private itemDetalleAjusteLiquidacionField() As ItemDetalleAjusteAvicolaSolicitud
        
        Private bonificacionesPenalizacionesField() As BonificacionPenalizacionAvicola
        
        Private ajusteFinancieroField As AjusteFinancieroSolicitud
        
        Private datosAdicionalesField As String
        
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
        ''' DataType date makes the serializer write only the calendar part, in year-month-day form,
        ''' and drop any time of day. A value that carries hours and minutes is truncated in the
        ''' XML, not rounded.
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
        ''' Left Nothing, the emisor element is omitted entirely. Nothing here checks that it was
        ''' filled before the request is serialized.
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
        ''' Each ItemDetalleAjusteAvicolaSolicitud becomes a sibling itemDetalleAjusteLiquidacion
        ''' element, in array order. The XML name comes from this string and not from the class
        ''' name, so renaming the class leaves the XML unchanged, while editing the string changes
        ''' it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("itemDetalleAjusteLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property itemDetalleAjusteLiquidacion() As ItemDetalleAjusteAvicolaSolicitud()
            Get
                Return Me.itemDetalleAjusteLiquidacionField
            End Get
            Set
                Me.itemDetalleAjusteLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattens the same way as itemDetalleAjusteLiquidacion: entries are written in array
        ''' order as repeated bonificacionesPenalizaciones elements, and a Nothing array writes
        ''' none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("bonificacionesPenalizaciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bonificacionesPenalizaciones() As BonificacionPenalizacionAvicola()
            Get
                Return Me.bonificacionesPenalizacionesField
            End Get
            Set
                Me.bonificacionesPenalizacionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A non-Nothing AjusteFinancieroSolicitud is always written, even when both of its arrays
        ''' are Nothing. Leave this property Nothing to omit the element.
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
        ''' Free text. Nothing omits the element, and when writing, the serializer escapes
        ''' characters such as &lt; and &amp; so the text cannot break the XML.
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
    ''' Pairs puntoVenta and nroComprobante with a ComprobanteAAjustar reference. Both numbers are
    ''' Integers without Specified flags, so they are written even when 0, while comprobanteAAjustar
    ''' is written only when set.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EmisorAjusteSolicitud
        
        Private puntoVentaField As Integer
        
        Private nroComprobanteField As Integer
        
        ''' <summary>
        ''' Holds a reference, not a copy. A caller that reuses one ComprobanteAAjustar instance
        ''' across several requests shares its values among all of them, and a later change affects
        ''' each one.
        ''' </summary>
        Private comprobanteAAjustarField As ComprobanteAAjustar
        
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
        Public Property nroComprobante() As Integer
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comprobanteAAjustar() As ComprobanteAAjustar
            Get
                Return Me.comprobanteAAjustarField
            End Get
            Set
                Me.comprobanteAAjustarField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Uses the same three identifying members as the start of LiquidacionCompraAsociada, with the
    ''' same types. It is still a separate class with no common base, so an instance of one cannot
    ''' be assigned where the other is expected.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ComprobanteAAjustar
        
        ''' <summary>
        ''' Is a Short, so it has the same -32768 to 32767 range as tipoComprobante in
        ''' LiquidacionCompraAsociada.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        Private puntoVentaField As Integer
        
        Private nroComprobanteField As Integer
        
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
        Public Property puntoVenta() As Integer
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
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
    ''' One bonificacionesPenalizaciones entry. codigo and importe are always written. detalle is
    ''' written only when it is not Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BonificacionPenalizacionAvicola
        
        Private codigoField As Integer
        
        Private detalleField As String
        
        ''' <summary>
        ''' Is a Decimal with no Specified flag, so an unset amount is sent as 0. Nothing here
        ''' restricts its sign, so negative amounts pass through unchanged.
        ''' </summary>
        Private importeField As Decimal
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups two optional flattened lists, gasto and tributo. An instance whose two arrays are
    ''' both Nothing still produces an empty ajusteFinanciero element in its parent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AjusteFinancieroSolicitud
        
        Private gastoField() As GastoSolicitud
        
        Private tributoField() As TributoSolicitud
        
        ''' <summary>
        ''' Each GastoSolicitud becomes a gasto element directly under ajusteFinanciero. The element
        ''' name is singular even though the property holds an array.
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
        ''' Flattens like gasto, writing one tributo element per array entry in array order.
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
    End Class
    
    ''' <summary>
    ''' Describes one gasto line. codGasto is always written and descripcion whenever it is not
    ''' Nothing. The five remaining values are each written only when their own Specified flag is
    ''' True. Nothing here derives importe from baseImponible and alicuota, so the caller supplies
    ''' whichever combination it needs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GastoSolicitud
        
        ''' <summary>
        ''' Is a Short with no Specified flag, so the code goes out on every gasto, even when it is
        ''' 0.
        ''' </summary>
        Private codGastoField As Short
        
        Private descripcionField As String
        
        Private baseImponibleField As Decimal
        
        ''' <summary>
        ''' Example: with baseImponible = 1000, alicuota = 2.5 and both flags True, both elements
        ''' are written. Leaving alicuotaSpecified False sends only baseImponible, even though
        ''' alicuota still holds 2.5.
        ''' </summary>
        Private baseImponibleFieldSpecified As Boolean
        
        Private alicuotaField As Decimal
        
        Private alicuotaFieldSpecified As Boolean
        
        Private importeField As Decimal
        
        Private importeFieldSpecified As Boolean
        
        Private alicuotaIVAField As Decimal
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Is paired with tipoIVANuloFieldSpecified, so it is left out of the XML by default,
        ''' whatever value it holds.
        ''' </summary>
        Private tipoIVANuloField As TipoIVANulo
        
        Private tipoIVANuloFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGasto() As Short
            Get
                Return Me.codGastoField
            End Get
            Set
                Me.codGastoField = value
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
        ''' The Decimal value is written with invariant formatting, and only when
        ''' baseImponibleSpecified is True.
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
        Public Property alicuota() As Decimal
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
        
        ''' <summary>
        ''' When XML is read into this class, the serializer sets the flag to True only if an
        ''' importe element was present. That separates an explicit amount of 0 from a missing one.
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
        
        ''' <summary>
        ''' alicuotaIVA and alicuota are separate fields with separate flags. Setting one never
        ''' changes the other, and each must be switched on by itself.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoIVANulo() As TipoIVANulo
            Get
                Return Me.tipoIVANuloField
            End Get
            Set
                Me.tipoIVANuloField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for tipoIVANulo to be written. It is set independently of
        ''' alicuotaIVASpecified, so the two can appear together or apart.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoIVANuloSpecified() As Boolean
            Get
                Return Me.tipoIVANuloFieldSpecified
            End Get
            Set
                Me.tipoIVANuloFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same layout as GastoSolicitud without the alicuotaIVA and tipoIVANulo pairs, and
    ''' with codTributo in place of codGasto. The two classes share no base type, so code that fills
    ''' both must set each flag separately on each class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TributoSolicitud
        
        ''' <summary>
        ''' Is a Short, so codes outside -32768 to 32767 overflow on assignment. It has no Specified
        ''' flag and is always written.
        ''' </summary>
        Private codTributoField As Short
        
        Private descripcionField As String
        
        Private baseImponibleField As Decimal
        
        Private baseImponibleFieldSpecified As Boolean
        
        Private alicuotaField As Decimal
        
        Private alicuotaFieldSpecified As Boolean
        
        Private importeField As Decimal
        
        Private importeFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTributo() As Short
            Get
                Return Me.codTributoField
            End Get
            Set
                Me.codTributoField = value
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
        ''' baseImponible, alicuota and importe are independent here. Changing one does not
        ''' recompute the others, and each is written only when its own flag is True.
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
        Public Property alicuota() As Decimal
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
        
        ''' <summary>
        ''' Defaults to False, so a TributoSolicitud built without setting this flag sends no
        ''' importe element, even when importe holds a value.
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
    ''' Receives up to fourteen optional figures, each an Integer or a Decimal with its own
    ''' Specified flag. After deserialization, read a value only when its flag is True, because an
    ''' absent element leaves the value at 0 and the flag False. No member is computed from another;
    ''' each is stored exactly as read.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResultadoProductivoAvicolaRespuesta
        
        ''' <summary>
        ''' Example: a reply containing bbIngresados with 0 gives bbIngresados = 0 and
        ''' bbIngresadosSpecified True, while a reply without that element gives 0 and False.
        ''' </summary>
        Private bbIngresadosField As Integer
        
        Private bbIngresadosFieldSpecified As Boolean
        
        Private cantidadCabezasAvesVivasSalidasField As Integer
        
        Private cantidadCabezasAvesVivasSalidasFieldSpecified As Boolean
        
        Private cantidadKilosAvesVivasSalidasField As Integer
        
        Private cantidadKilosAvesVivasSalidasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Is a Decimal, unlike the Integer kilo and head counts, so fractional averages are kept.
        ''' The text is parsed with invariant rules, so a value written with a decimal comma makes
        ''' deserialization fail instead of being read loosely.
        ''' </summary>
        Private pesoPromedioField As Decimal
        
        Private pesoPromedioFieldSpecified As Boolean
        
        Private cantidadCabezasAvesFaenadasField As Integer
        
        Private cantidadCabezasAvesFaenadasFieldSpecified As Boolean
        
        Private cantidadKilosAvesFaenadasField As Integer
        
        Private cantidadKilosAvesFaenadasFieldSpecified As Boolean
        
        Private cantidadCabezasMortandadField As Integer
        
        Private cantidadCabezasMortandadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Is stored as received and is not recalculated from cantidadCabezasMortandad and
        ''' bbIngresados, so code that needs both should read both and not assume they agree.
        ''' </summary>
        Private porcentajeMortandadField As Decimal
        
        Private porcentajeMortandadFieldSpecified As Boolean
        
        Private edadField As Integer
        
        Private edadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Is an Integer, so it can hold negative values. Nothing here restricts the sign.
        ''' </summary>
        Private diferenciaAvesField As Integer
        
        Private diferenciaAvesFieldSpecified As Boolean
        
        Private porcentajeDiferenciaAvesField As Decimal
        
        Private porcentajeDiferenciaAvesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Is an Integer of kilos, so values beyond 2,147,483,647 cannot be represented and make
        ''' reading this element fail.
        ''' </summary>
        Private kilosConsumoAlimentoBalanceadoField As Integer
        
        Private kilosConsumoAlimentoBalanceadoFieldSpecified As Boolean
        
        Private conversionField As Decimal
        
        Private conversionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Is the last member in declaration order, so it is written after conversion if this
        ''' object is serialized again.
        ''' </summary>
        Private fepField As Decimal
        
        Private fepFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bbIngresados() As Integer
            Get
                Return Me.bbIngresadosField
            End Get
            Set
                Me.bbIngresadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property bbIngresadosSpecified() As Boolean
            Get
                Return Me.bbIngresadosFieldSpecified
            End Get
            Set
                Me.bbIngresadosFieldSpecified = value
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
        Public Property pesoPromedio() As Decimal
            Get
                Return Me.pesoPromedioField
            End Get
            Set
                Me.pesoPromedioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoPromedioSpecified() As Boolean
            Get
                Return Me.pesoPromedioFieldSpecified
            End Get
            Set
                Me.pesoPromedioFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadCabezasAvesFaenadasSpecified() As Boolean
            Get
                Return Me.cantidadCabezasAvesFaenadasFieldSpecified
            End Get
            Set
                Me.cantidadCabezasAvesFaenadasFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadKilosAvesFaenadasSpecified() As Boolean
            Get
                Return Me.cantidadKilosAvesFaenadasFieldSpecified
            End Get
            Set
                Me.cantidadKilosAvesFaenadasFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadCabezasMortandad() As Integer
            Get
                Return Me.cantidadCabezasMortandadField
            End Get
            Set
                Me.cantidadCabezasMortandadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadCabezasMortandadSpecified() As Boolean
            Get
                Return Me.cantidadCabezasMortandadFieldSpecified
            End Get
            Set
                Me.cantidadCabezasMortandadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeMortandad() As Decimal
            Get
                Return Me.porcentajeMortandadField
            End Get
            Set
                Me.porcentajeMortandadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeMortandadSpecified() As Boolean
            Get
                Return Me.porcentajeMortandadFieldSpecified
            End Get
            Set
                Me.porcentajeMortandadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property edad() As Integer
            Get
                Return Me.edadField
            End Get
            Set
                Me.edadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property edadSpecified() As Boolean
            Get
                Return Me.edadFieldSpecified
            End Get
            Set
                Me.edadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diferenciaAves() As Integer
            Get
                Return Me.diferenciaAvesField
            End Get
            Set
                Me.diferenciaAvesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property diferenciaAvesSpecified() As Boolean
            Get
                Return Me.diferenciaAvesFieldSpecified
            End Get
            Set
                Me.diferenciaAvesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeDiferenciaAves() As Decimal
            Get
                Return Me.porcentajeDiferenciaAvesField
            End Get
            Set
                Me.porcentajeDiferenciaAvesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeDiferenciaAvesSpecified() As Boolean
            Get
                Return Me.porcentajeDiferenciaAvesFieldSpecified
            End Get
            Set
                Me.porcentajeDiferenciaAvesFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kilosConsumoAlimentoBalanceadoSpecified() As Boolean
            Get
                Return Me.kilosConsumoAlimentoBalanceadoFieldSpecified
            End Get
            Set
                Me.kilosConsumoAlimentoBalanceadoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conversion() As Decimal
            Get
                Return Me.conversionField
            End Get
            Set
                Me.conversionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property conversionSpecified() As Boolean
            Get
                Return Me.conversionFieldSpecified
            End Get
            Set
                Me.conversionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fep() As Decimal
            Get
                Return Me.fepField
            End Get
            Set
                Me.fepField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As with every flag in this class, changing fep without setting this flag to True leaves
        ''' fep out if the object is serialized again.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fepSpecified() As Boolean
            Get
                Return Me.fepFieldSpecified
            End Get
            Set
                Me.fepFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
