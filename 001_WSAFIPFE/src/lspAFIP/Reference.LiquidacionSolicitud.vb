' Declares plain data classes that XmlSerializer turns into XML elements and reads back from them,
' inside the service's XML namespace given on each XmlTypeAttribute. No class holds logic: every
' property only reads or writes its own private backing field, and the attributes alone decide the
' XML shape. LiquidacionDetalleRespuesta combines the other reply types, such as EmisorRespuesta
' and AjusteRespuesta, as child elements, repeated sibling lists, a base64 PDF and a wrapped error
' list. On the sending side, DatosLiquidacionSolicitud holds a FrigorificoSolicitud and
' ReceptorSolicitud holds a ReceptorOperadorSolicitud. Objects share no state. The only rule a
' caller must keep is that each optional value-typed property works together with its matching
' Specified flag.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lspAFIP
    
    ''' <summary>
    ''' XmlSerializer maps this class to a complex type in the service namespace.
    ''' DebuggerStepThrough makes the debugger step over its trivial accessors.
    ''' SerializableAttribute lets runtime serialization copy the private fields, so renaming a
    ''' field changes that form but not the XML form. Properties that have no Specified partner are
    ''' strings, and a null string produces no element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class EmisorRespuesta
        
        ''' <summary>
        ''' Holds the value for puntoVenta. On its own, the zero default cannot tell "absent" apart
        ''' from "sent as 0", so puntoVentaFieldSpecified tracks whether the element was present.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' Follows the XmlSerializer Specified convention. When serializing, puntoVenta is written
        ''' only if this flag is True. When deserializing, the serializer sets the flag to True when
        ''' the puntoVenta element is present. If the element is missing, the flag stays False and
        ''' puntoVenta keeps 0.
        ''' </summary>
        Private puntoVentaFieldSpecified As Boolean
        
        Private tipoComprobanteField As Integer
        
        Private tipoComprobanteFieldSpecified As Boolean
        
        Private nroComprobanteField As Integer
        
        Private nroComprobanteFieldSpecified As Boolean
        
        Private codCaracterField As Integer
        
        Private codCaracterFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stores only a date. The xs:date mapping on the property drops any time part, so a value
        ''' of 5 March 2010 14:30 is written as 2010-03-05.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        ''' <summary>
        ''' Works like the other Specified flags. While it is False, the Date default (year 1) held
        ''' in the field is never written.
        ''' </summary>
        Private fechaInicioActividadesFieldSpecified As Boolean
        
        Private razonSocialField As String
        
        Private iibbField As String
        
        Private domicilioPuntoVentaField As String
        
        Private situacionIVAField As String
        
        ''' <summary>
        ''' In this reply type the value is an Integer. In ReceptorOperadorSolicitud the element of
        ''' the same name is a Long, so copying from that class into this one needs a narrowing
        ''' conversion, which throws OverflowException for values above Int32.MaxValue.
        ''' </summary>
        Private nroRUCAField As Integer
        
        Private nroRUCAFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
        ''' <summary>
        ''' A Long, so values past the Integer range fit. It is only written when
        ''' cuitAutorizadoFieldSpecified is True.
        ''' </summary>
        Private cuitAutorizadoField As Long
        
        Private cuitAutorizadoFieldSpecified As Boolean
        
        Private nombreAutorizadoField As String
        
        ''' <summary>
        ''' Form Unqualified writes the child element without a namespace, even though the type sits
        ''' in the service namespace. A reply whose child elements carried the namespace would not
        ''' match, and the property would keep its default.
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
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. XmlSerializer still finds it by name, as
        ''' puntoVenta plus "Specified", and uses it to decide whether puntoVenta is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoVentaSpecified() As Boolean
            Get
                Return Me.puntoVentaFieldSpecified
            End Get
            Set
                ' Setting puntoVenta alone does not change this flag. A caller who builds an
                ' instance by hand must also set puntoVentaSpecified to True, or the value is
                ' silently left out of the XML.
                Me.puntoVentaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional like puntoVenta. Its presence is tracked by tipoComprobanteSpecified.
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
        ''' Optional Integer. nroComprobanteSpecified records whether the element came in the reply.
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
        ''' An Integer here. ReceptorSolicitud.codCaracter is a Short, so moving a value from this
        ''' class into that one narrows it, and a value above 32767 overflows.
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
        ''' DataType "date" maps to xs:date and reads and writes only the calendar date. A reply
        ''' value such as 2015-07-01 arrives with a midnight time.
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
        ''' False when the reply left out fechaInicioActividades. In that case the Date property
        ''' returns its default (year 1) rather than a real date, so check this flag before reading
        ''' it.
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
        ''' Has no Specified partner. An absent element leaves the property Nothing, and a Nothing
        ''' value is not written at all.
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
        
        ''' <summary>
        ''' Strings in this class carry whatever text the element held, unchanged. No trimming or
        ''' format check is done here.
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
        ''' Optional. Read nroRUCASpecified before trusting the value, because a missing element
        ''' still shows 0.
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
        ''' Kept as a String rather than a number, so any leading zeros in the element text are
        ''' preserved.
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
        
        ''' <summary>
        ''' Its presence is tracked by cuitAutorizadoSpecified. A missing element leaves 0 here.
        ''' </summary>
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
        
        ''' <summary>
        ''' Has no Specified flag. Absence shows up as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreAutorizado() As String
            Get
                Return Me.nombreAutorizadoField
            End Get
            Set
                Me.nombreAutorizadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply type with only reference-typed members, so it needs no Specified flags. Each member is
    ''' Nothing when its element is absent. comprobanteAjustado nests a whole ComprobanteAAjustar
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class AjusteRespuesta
        
        Private tipoAjusteField As String
        
        Private modoAjusteField As String
        
        ''' <summary>
        ''' Holds a ComprobanteAAjustar object, read and written as a nested child element named
        ''' comprobanteAjustado.
        ''' </summary>
        Private comprobanteAjustadoField As ComprobanteAAjustar
        
        ''' <summary>
        ''' Both strings hold the element text exactly as received. This class does not check them
        ''' against any code list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoAjuste() As String
            Get
                Return Me.tipoAjusteField
            End Get
            Set
                Me.tipoAjusteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property modoAjuste() As String
            Get
                Return Me.modoAjusteField
            End Get
            Set
                Me.modoAjusteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when the reply has no comprobanteAjustado element. Callers must check for
        ''' Nothing before reading its members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comprobanteAjustado() As ComprobanteAAjustar
            Get
                Return Me.comprobanteAjustadoField
            End Get
            Set
                Me.comprobanteAjustadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Top-level reply type that gathers the header, adjustment, issuer, receiver, settlement data,
    ''' supporting document lists, detail items, charges, taxes, totals, the PDF, errors and
    ''' metadata. Single-valued parts are nested child elements. Lists marked with
    ''' XmlElementAttribute appear as flat repeated elements, and errores uses a wrapper element.
    ''' Any absent part is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class LiquidacionDetalleRespuesta
        
        Private cabeceraField As CabeceraLiquidacionRespuesta
        
        Private ajusteField As AjusteRespuesta
        
        Private emisorField As EmisorRespuesta
        
        Private receptorField As ReceptorRespuesta
        
        Private datosLiquidacionField As DatosLiquidacionRespuesta
        
        ''' <summary>
        ''' Arrays such as this one are filled from repeated sibling elements named guia, with no
        ''' wrapper. Three guia elements in a row become a three-item array. With no such elements
        ''' the field can stay Nothing, so callers should test for Nothing before looping.
        ''' </summary>
        Private guiaField() As GuiaRespuesta
        
        Private dteField() As DTERespuesta
        
        Private remitoField() As RemitoRespuesta
        
        Private itemDetalleLiquidacionField() As ItemDetalleLiquidacionRespuesta
        
        Private gastoField() As GastoRespuesta
        
        Private tributoField() As TributoRespuesta
        
        ''' <summary>
        ''' Plain text for datosAdicionales. Nothing when the element is absent.
        ''' </summary>
        Private datosAdicionalesField As String
        
        Private resumenTotalesField As ResumenTotalesRespuesta
        
        ''' <summary>
        ''' Raw bytes decoded from the base64 text of the pdf element. Nothing when the reply
        ''' carries no PDF.
        ''' </summary>
        Private pdfField() As Byte
        
        ''' <summary>
        ''' Unlike the lists above, this array comes from a wrapper element errores that contains
        ''' error items. It holds one CodigoDescripcion per error element.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        Private metadataField As Metadata
        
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
        Public Property ajuste() As AjusteRespuesta
            Get
                Return Me.ajusteField
            End Get
            Set
                Me.ajusteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property emisor() As EmisorRespuesta
            Get
                Return Me.emisorField
            End Get
            Set
                Me.emisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property receptor() As ReceptorRespuesta
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosLiquidacion() As DatosLiquidacionRespuesta
            Get
                Return Me.datosLiquidacionField
            End Get
            Set
                Me.datosLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The explicit element name "guia" plus the array type tells XmlSerializer to write one
        ''' guia element per array item and to read them the same way. An empty array writes
        ''' nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("guia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property guia() As GuiaRespuesta()
            Get
                Return Me.guiaField
            End Get
            Set
                Me.guiaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same flat repeated mapping as guia, with each item read or written as a dte element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("dte", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dte() As DTERespuesta()
            Get
                Return Me.dteField
            End Get
            Set
                Me.dteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each remito element becomes one RemitoRespuesta. The items keep the order they have in
        ''' the XML.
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
        ''' Detail items arrive as repeated itemDetalleLiquidacion siblings. The array length equals
        ''' the number of such elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("itemDetalleLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property itemDetalleLiquidacion() As ItemDetalleLiquidacionRespuesta()
            Get
                Return Me.itemDetalleLiquidacionField
            End Get
            Set
                Me.itemDetalleLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Repeated gasto elements map to this array, one GastoRespuesta each.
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
        ''' Repeated tributo elements map to this array, one TributoRespuesta each.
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
        ''' Nested totals element. Nothing when the reply leaves it out.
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
        ''' base64Binary tells XmlSerializer to encode the bytes as base64 text and to decode them
        ''' on read. Three bytes become four characters, so the XML text is about a third larger
        ''' than the PDF.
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
        ''' XmlArray names the wrapper element errores, and XmlArrayItem names each child error.
        ''' IsNullable false means a Nothing item is skipped when writing instead of being sent as a
        ''' nil element.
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
        ''' Nested metadata element. Its type is the Metadata class of the same name.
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
    ''' Request line item. Several required value fields have no Specified flag, so they are always
    ''' written even if never set: codCategoria, tipoLiquidacion, cantidad and precioUnitario then
    ''' go out as 0. Optional numeric fields go out only when their Specified flags are True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ItemDetalleLiquidacionSolicitud
        
        ''' <summary>
        ''' Optional Long. It reaches the XML only when cuitClienteFieldSpecified is True.
        ''' </summary>
        Private cuitClienteField As Long
        
        Private cuitClienteFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified partner, so this value is always serialized. A forgotten assignment sends 0
        ''' rather than leaving the element out.
        ''' </summary>
        Private codCategoriaField As Long
        
        ''' <summary>
        ''' Short, so only -32768 to 32767 fit. It is always written.
        ''' </summary>
        Private tipoLiquidacionField As Short
        
        ''' <summary>
        ''' Always written. An unset quantity goes out as 0.
        ''' </summary>
        Private cantidadField As Integer
        
        ''' <summary>
        ''' Decimal is written through XmlConvert in invariant form, so 1234.5 becomes "1234.5"
        ''' whatever the machine's culture.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        ''' <summary>
        ''' Optional rate. It is written only when alicuotaIVAFieldSpecified is True, so setting the
        ''' rate without the flag sends nothing.
        ''' </summary>
        Private alicuotaIVAField As Decimal
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        ''' <summary>
        ''' Its own Specified flag controls whether tipoIVANulo is written, in the same way as
        ''' alicuotaIVA.
        ''' </summary>
        Private tipoIVANuloField As TipoIVANulo
        
        Private tipoIVANuloFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer, gated by cantidadCabezasFieldSpecified.
        ''' </summary>
        Private cantidadCabezasField As Integer
        
        Private cantidadCabezasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified partner, so XmlSerializer writes raza whenever the property holds a
        ''' value.
        ''' </summary>
        Private razaField As Raza
        
        ''' <summary>
        ''' Optional Long, gated by nroTropaFieldSpecified.
        ''' </summary>
        Private nroTropaField As Long
        
        Private nroTropaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Short, gated by codCorteFieldSpecified.
        ''' </summary>
        Private codCorteField As Short
        
        Private codCorteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer, gated by cantidadKgVivoFieldSpecified.
        ''' </summary>
        Private cantidadKgVivoField As Integer
        
        Private cantidadKgVivoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer, gated by cantidadPorCorteFieldSpecified.
        ''' </summary>
        Private cantidadPorCorteField As Integer
        
        Private cantidadPorCorteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Decimal, gated by precioRecuperoFieldSpecified. Like precioUnitario it is
        ''' written in invariant form.
        ''' </summary>
        Private precioRecuperoField As Decimal
        
        Private precioRecuperoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each array item is written as its own liquidacionCompraAsociada element directly inside
        ''' the item. Nothing writes no element.
        ''' </summary>
        Private liquidacionCompraAsociadaField() As LiquidacionCompraAsociada
        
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
        ''' Set this to True together with cuitCliente when building a request. Otherwise the value
        ''' is dropped from the XML.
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
        Public Property codCategoria() As Long
            Get
                Return Me.codCategoriaField
            End Get
            Set
                Me.codCategoriaField = value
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
        Public Property cantidad() As Integer
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always serialized, with no Specified gate. Decimal keeps exact base-10 digits, so a
        ''' value such as 0.1 is written exactly.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIVA() As Decimal
            Get
                Return Me.alicuotaIVAField
            End Get
            Set
                Me.alicuotaIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML while XmlSerializer still uses it, by name, to
        ''' decide whether alicuotaIVA is written.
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
        ''' Gates tipoIVANulo. When False, the property's default is not sent.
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
        ''' Gates cantidadCabezas, following the same Specified rule as the other flags.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property raza() As Raza
            Get
                Return Me.razaField
            End Get
            Set
                Me.razaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroTropa() As Long
            Get
                Return Me.nroTropaField
            End Get
            Set
                Me.nroTropaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates nroTropa. A tropa number set without this flag is never serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroTropaSpecified() As Boolean
            Get
                Return Me.nroTropaFieldSpecified
            End Get
            Set
                Me.nroTropaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codCorte() As Short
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioRecupero() As Decimal
            Get
                Return Me.precioRecuperoField
            End Get
            Set
                Me.precioRecuperoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates precioRecupero. Deserialization sets it to True only when the element is present.
        ''' </summary>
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
        ''' Flat repeated mapping, like the array lists in LiquidacionDetalleRespuesta: two items
        ''' produce two liquidacionCompraAsociada siblings.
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
    ''' Request reference to a document, with two string members. Either one left as Nothing is
    ''' omitted from the XML, and no check here makes either one required.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DTESolicitud
        
        Private nroDTEField As String
        
        Private nroRenspaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroDTE() As String
            Get
                Return Me.nroDTEField
            End Get
            Set
                Me.nroDTEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String, so its format and any leading zeros pass through unchanged.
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
    ''' Holds a single nroGuia string. A Nothing value writes an empty guia container with no
    ''' nroGuia child.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class GuiaSolicitud
        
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
    ''' Both members are value types with no Specified flags, so cuit and nroPlanta are always
    ''' written. An instance left unfilled sends 0 for both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class FrigorificoSolicitud
        
        Private cuitField As Long
        
        Private nroPlantaField As Integer
        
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
        Public Property nroPlanta() As Integer
            Get
                Return Me.nroPlantaField
            End Get
            Set
                Me.nroPlantaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request settlement data. fechaComprobante, fechaOperacion and codMotivo are always written.
    ''' fechaRecepcion and fechaFaena go out only when their flags are set. lugarRealizacion and
    ''' frigorifico go out only when they are not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DatosLiquidacionSolicitud
        
        ''' <summary>
        ''' No Specified partner, so this date is always sent. If it is never assigned, the Date
        ''' default (year 1) is serialized as 0001-01-01.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        ''' <summary>
        ''' Always written, like fechaComprobante. Only the date part survives the xs:date mapping.
        ''' </summary>
        Private fechaOperacionField As Date
        
        Private lugarRealizacionField As String
        
        ''' <summary>
        ''' Short and always written. A missing assignment sends 0.
        ''' </summary>
        Private codMotivoField As Short
        
        ''' <summary>
        ''' Optional date. It is sent only when fechaRecepcionFieldSpecified is True.
        ''' </summary>
        Private fechaRecepcionField As Date
        
        Private fechaRecepcionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional date. It is sent only when fechaFaenaFieldSpecified is True.
        ''' </summary>
        Private fechaFaenaField As Date
        
        Private fechaFaenaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nested FrigorificoSolicitud. When Nothing, no frigorifico element is written at all, and
        ''' its cuit and nroPlanta are not sent as zeros.
        ''' </summary>
        Private frigorificoField As FrigorificoSolicitud
        
        ''' <summary>
        ''' xs:date mapping drops the time part, so any time of day in the assigned Date is lost.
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
        Public Property lugarRealizacion() As String
            Get
                Return Me.lugarRealizacionField
            End Get
            Set
                Me.lugarRealizacionField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaRecepcion() As Date
            Get
                Return Me.fechaRecepcionField
            End Get
            Set
                Me.fechaRecepcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True along with fechaRecepcion, or the date is left out of the request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaRecepcionSpecified() As Boolean
            Get
                Return Me.fechaRecepcionFieldSpecified
            End Get
            Set
                Me.fechaRecepcionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaFaena() As Date
            Get
                Return Me.fechaFaenaField
            End Get
            Set
                Me.fechaFaenaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True along with fechaFaena, or the date is left out of the request.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaFaenaSpecified() As Boolean
            Get
                Return Me.fechaFaenaFieldSpecified
            End Get
            Set
                Me.fechaFaenaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property frigorifico() As FrigorificoSolicitud
            Get
                Return Me.frigorificoField
            End Get
            Set
                Me.frigorificoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request operator details. cuit is always written. nroRUCA and cuitAutorizado depend on their
    ''' Specified flags, and the string members are written only when they are not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ReceptorOperadorSolicitud
        
        ''' <summary>
        ''' No Specified flag, so cuit is always written, as 0 if unset.
        ''' </summary>
        Private cuitField As Long
        
        Private iibbField As String
        
        ''' <summary>
        ''' A Long here, while EmisorRespuesta uses an Integer for the element of the same name.
        ''' Values up to Int64.MaxValue fit in this class.
        ''' </summary>
        Private nroRUCAField As Long
        
        Private nroRUCAFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
        Private cuitAutorizadoField As Long
        
        Private cuitAutorizadoFieldSpecified As Boolean
        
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
        ''' Gates nroRUCA. Assigning a number without setting this flag sends nothing.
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
        ''' Gates cuitAutorizado in the same way.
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
    ''' Request receiver, pairing a Short codCaracter, which is always written, with a nested
    ''' operador element. operador is written only when it is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ReceptorSolicitud
        
        ''' <summary>
        ''' A Short here, but the same element is an Integer in EmisorRespuesta. A value above 32767
        ''' cannot be held in this class.
        ''' </summary>
        Private codCaracterField As Short
        
        Private operadorField As ReceptorOperadorSolicitud
        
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
        ''' Leaving operador as Nothing writes no operador element, so none of the
        ''' ReceptorOperadorSolicitud fields reach the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property operador() As ReceptorOperadorSolicitud
            Get
                Return Me.operadorField
            End Get
            Set
                Me.operadorField = value
            End Set
        End Property
    End Class
    
End Namespace
