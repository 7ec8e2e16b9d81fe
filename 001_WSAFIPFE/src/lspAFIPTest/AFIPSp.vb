' Holds record shapes as plain property bags with no logic of their own;
' System.Xml.Serialization.XmlSerializer turns each property into a child element of a record in
' the service namespace named on every type, and reading XML fills the same properties back. Data
' takes one path: a caller assigns properties, the serializer writes them, and on input it
' restores them. Most value-typed members have a paired Boolean ...Specified property. That flag
' decides whether the element is written and records whether it was read, so a value and its flag
' must always be set together. LiquidacionDetalleRespuesta, DatosLiquidacionSolicitud and
' ReceptorSolicitud nest other types from this namespace as child elements.
Imports System.ServiceModel

Namespace lspAFIPTest
    ''' <summary>
    ''' Every class below repeats this attribute set. XmlType puts the type's elements in the
    ''' service namespace. Serializable lets runtime serializers copy instances. DebuggerStepThrough
    ''' makes the debugger step over the trivial accessors, and DesignerCategory("code") makes the
    ''' IDE open the class as code rather than as a designer surface. Changing the namespace string
    ''' on one class alone would move its elements into a different namespace from all the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class EmisorRespuesta
        
        ''' <summary>
        ''' Being an Integer, this can never be Nothing. Whether the element appears is decided by
        ''' puntoVentaFieldSpecified, not by this value being 0.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' XmlSerializer writes puntoVenta only when this is True, and sets it True on reading when
        ''' the element is present. If the element is absent, puntoVenta stays 0, which cannot be
        ''' told apart from a sent 0 unless this flag is checked.
        ''' </summary>
        Private puntoVentaFieldSpecified As Boolean
        
        Private tipoComprobanteField As Integer
        
        Private tipoComprobanteFieldSpecified As Boolean
        
        Private nroComprobanteField As Integer
        
        Private nroComprobanteFieldSpecified As Boolean
        
        Private codCaracterField As Integer
        
        Private codCaracterFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Date defaults to Date.MinValue, so the companion flag is the only way to tell a
        ''' missing start date from a real one.
        ''' </summary>
        Private fechaInicioActividadesField As Date
        
        Private fechaInicioActividadesFieldSpecified As Boolean
        
        ''' <summary>
        ''' String members carry no ...Specified companion. A Nothing value makes the serializer
        ''' omit the element, while an empty string still produces an empty element, so the two are
        ''' not interchangeable.
        ''' </summary>
        Private razonSocialField As String
        
        Private iibbField As String
        
        Private domicilioPuntoVentaField As String
        
        Private situacionIVAField As String
        
        ''' <summary>
        ''' As an Integer this holds at most 2147483647. ReceptorOperadorSolicitud declares its
        ''' nroRUCA as Long, so a large value from there would not fit in this field.
        ''' </summary>
        Private nroRUCAField As Integer
        
        Private nroRUCAFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Long holds values past Integer.MaxValue (2147483647). An 11-digit number such as
        ''' 20000000001 fits here but would overflow an Integer.
        ''' </summary>
        Private cuitAutorizadoField As Long
        
        Private cuitAutorizadoFieldSpecified As Boolean
        
        Private nombreAutorizadoField As String
        
        ''' <summary>
        ''' Form Unqualified writes the child as &lt;puntoVenta&gt; in no namespace, even though the
        ''' enclosing type sits in the service namespace. Every element-mapped property in these
        ''' classes uses the same setting, so a reader must match children by local name without a
        ''' namespace.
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still pairs it with
        ''' puntoVenta through the ...Specified naming convention, so renaming it would silently
        ''' make puntoVenta always written.
        ''' </summary>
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
        ''' Same optional pattern as puntoVenta: the value reaches the XML only when
        ''' tipoComprobanteSpecified is True.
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
        ''' codCaracter is an Integer here, but ReceptorSolicitud declares a member of the same name
        ''' as Short. Values above 32767 that are legal here cannot be copied there.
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
        ''' DataType "date" writes only the calendar part in yyyy-MM-dd form, so any time of day is
        ''' dropped on a round trip. If the flag is set with no value assigned, Date.MinValue goes
        ''' out as 0001-01-01.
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
        ''' Set this True together with fechaInicioActividades or the date is not written. After
        ''' reading, False means the element was absent and the property still holds Date.MinValue.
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
        ''' Omitted when Nothing; no length or content check happens here, so any string assigned is
        ''' written as given.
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
        
        ''' <summary>
        ''' Written only when cuitAutorizadoSpecified is True. With the flag left False, an assigned
        ''' number is dropped from the output without any error.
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
    ''' Three members, none with a ...Specified flag. The two strings are omitted when Nothing, and
    ''' comprobanteAjustado is written as a nested element of type ComprobanteAAjustar under this
    ''' one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class AjusteRespuesta
        
        Private tipoAjusteField As String
        
        Private modoAjusteField As String
        
        Private comprobanteAjustadoField As ComprobanteAAjustar
        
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
        ''' The nested element takes the property name comprobanteAjustado, not the type name
        ''' ComprobanteAAjustar.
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
    ''' Gathers a whole record into one element. Single-valued parts become nested child elements,
    ''' repeated parts are arrays written as runs of sibling elements, the pdf travels as base64
    ''' text and errors sit inside a wrapper list. No member has a ...Specified flag; for the
    ''' arrays, strings and the EmisorRespuesta and AjusteRespuesta members, a Nothing value leaves
    ''' the element out.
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
        ''' Arrays mapped with XmlElement rather than XmlArray get no wrapper element. Each entry
        ''' becomes its own element placed directly under this record's element.
        ''' </summary>
        Private guiaField() As GuiaRespuesta
        
        Private dteField() As DTERespuesta
        
        Private remitoField() As RemitoRespuesta
        
        Private itemDetalleLiquidacionField() As ItemDetalleLiquidacionRespuesta
        
        Private gastoField() As GastoRespuesta
        
        Private tributoField() As TributoRespuesta
        
        ''' <summary>
        ''' Free text with no companion flag; Nothing omits it and an empty string writes an empty
        ''' element.
        ''' </summary>
        Private datosAdicionalesField As String
        
        Private resumenTotalesField As ResumenTotalesRespuesta
        
        ''' <summary>
        ''' Raw bytes in memory. Serialization turns them into base64 text, which is about a third
        ''' larger than the byte count.
        ''' </summary>
        Private pdfField() As Byte
        
        ''' <summary>
        ''' Unlike the other arrays in this class, this one is written inside its own wrapper
        ''' element.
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
        ''' The string "guia" here, not the property name, sets the element name. A three-entry
        ''' array becomes three consecutive &lt;guia&gt; elements, and an array that is Nothing
        ''' writes none.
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
        ''' Same inline-array mapping as guia, producing one &lt;dte&gt; element per entry.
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
        ''' Each entry becomes an &lt;itemDetalleLiquidacion&gt; sibling. Their order in the array
        ''' is the order written.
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
        
        <System.Xml.Serialization.XmlElementAttribute("gasto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property gasto() As GastoRespuesta()
            Get
                Return Me.gastoField
            End Get
            Set
                Me.gastoField = value
            End Set
        End Property
        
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
        ''' base64Binary example: the bytes 1, 2 and 3 are written as the text AQID and decode back
        ''' to the same three bytes on reading.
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
        ''' Produces &lt;errores&gt;&lt;error&gt;…&lt;/error&gt;…&lt;/errores&gt;. XmlArray names
        ''' the wrapper after the property and XmlArrayItem names each entry error. IsNullable False
        ''' means a Nothing entry inside the array is skipped rather than written as an xsi:nil
        ''' element.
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
    ''' Four numeric members (codCategoria, tipoLiquidacion, cantidad, precioUnitario) have no
    ''' ...Specified flag, so they are always written, even when left at 0; they must be assigned
    ''' before serializing. raza has no flag either. The other numeric members are written only when
    ''' their flags are True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ItemDetalleLiquidacionSolicitud
        
        ''' <summary>
        ''' Optional: written only when cuitClienteFieldSpecified is True.
        ''' </summary>
        Private cuitClienteField As Long
        
        Private cuitClienteFieldSpecified As Boolean
        
        ''' <summary>
        ''' With no companion flag, a codCategoria left at 0 is still written as
        ''' &lt;codCategoria&gt;0&lt;/codCategoria&gt;.
        ''' </summary>
        Private codCategoriaField As Long
        
        ''' <summary>
        ''' Short limits tipoLiquidacion to -32768..32767. Converting a wider value outside that
        ''' range into it raises an OverflowException.
        ''' </summary>
        Private tipoLiquidacionField As Short
        
        Private cantidadField As Integer
        
        ''' <summary>
        ''' Decimal keeps base-10 fractions exact, so a price such as 0.1 round-trips without the
        ''' binary rounding a Double would add.
        ''' </summary>
        Private precioUnitarioField As Decimal
        
        ''' <summary>
        ''' alicuotaIVA and tipoIVANulo each have their own flag, so either, both or neither can be
        ''' sent. Nothing in this class limits which combination is set.
        ''' </summary>
        Private alicuotaIVAField As Decimal
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        Private tipoIVANuloField As TipoIVANulo
        
        Private tipoIVANuloFieldSpecified As Boolean
        
        Private cantidadCabezasField As Integer
        
        Private cantidadCabezasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike tipoIVANulo, raza has no ...Specified companion, so no flag here can suppress it.
        ''' </summary>
        Private razaField As Raza
        
        ''' <summary>
        ''' Long with an optional flag; a value assigned without setting nroTropaFieldSpecified is
        ''' not written.
        ''' </summary>
        Private nroTropaField As Long
        
        Private nroTropaFieldSpecified As Boolean
        
        Private codCorteField As Short
        
        Private codCorteFieldSpecified As Boolean
        
        Private cantidadKgVivoField As Integer
        
        Private cantidadKgVivoFieldSpecified As Boolean
        
        Private cantidadPorCorteField As Integer
        
        Private cantidadPorCorteFieldSpecified As Boolean
        
        Private precioRecuperoField As Decimal
        
        Private precioRecuperoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written as repeated &lt;liquidacionCompraAsociada&gt; elements inside the item element.
        ''' Nothing writes no such elements.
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
        ''' XmlSerializer formats Decimal independently of culture, with a dot separator. 1234.5 is
        ''' written as 1234.5 even on a machine whose regional settings display 1234,5.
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
        ''' The element is written only when tipoIVANuloSpecified is True, so assigning a value
        ''' alone is not enough.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoIVANulo() As TipoIVANulo
            Get
                Return Me.tipoIVANuloField
            End Get
            Set
                Me.tipoIVANuloField = value
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' nroTropa is a Long while codCorte below is a Short, so the two accept very different
        ''' ranges despite both being optional codes.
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
        
        ''' <summary>
        ''' Decimal with an optional flag; on reading, an absent element leaves this at 0 with
        ''' precioRecuperoSpecified False.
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
    ''' Two string members, so no flags. Each element is written when its string is not Nothing, and
    ''' an instance with both left Nothing serializes as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DTESolicitud
        
        ''' <summary>
        ''' Kept as a String, so leading zeros and non-digit characters pass through serialization
        ''' unchanged.
        ''' </summary>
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
    ''' Wraps a single string. Like nroDTE, nroGuia is a String rather than a number, so its exact
    ''' text is preserved.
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
    ''' Both members are value types without flags, so cuit and nroPlanta are always written
    ''' whenever an instance is attached. An instance never filled in sends 0 for each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class FrigorificoSolicitud
        
        ''' <summary>
        ''' Long, so identifiers beyond Integer.MaxValue (2147483647) fit.
        ''' </summary>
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
    ''' Mixes required and optional members. fechaComprobante, fechaOperacion and codMotivo have no
    ''' flag and are always written. fechaRecepcion and fechaFaena are written only when their flags
    ''' are True. The nested frigorifico element appears only when it is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class DatosLiquidacionSolicitud
        
        ''' <summary>
        ''' If left unassigned, this is still written rather than omitted, as Date.MinValue in date
        ''' form (0001-01-01).
        ''' </summary>
        Private fechaComprobanteField As Date
        
        Private fechaOperacionField As Date
        
        Private lugarRealizacionField As String
        
        ''' <summary>
        ''' Short with no flag: always written, 0 when never assigned, and limited to -32768..32767.
        ''' </summary>
        Private codMotivoField As Short
        
        ''' <summary>
        ''' Optional: the value is ignored on output unless fechaRecepcionFieldSpecified is True.
        ''' </summary>
        Private fechaRecepcionField As Date
        
        Private fechaRecepcionFieldSpecified As Boolean
        
        Private fechaFaenaField As Date
        
        Private fechaFaenaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the FrigorificoSolicitud child. Assigning any instance sends both of its numeric
        ''' members along with it.
        ''' </summary>
        Private frigorificoField As FrigorificoSolicitud
        
        ''' <summary>
        ''' Only the calendar date is written; a time component set on the value is lost.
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
        ''' Written only when fechaFaenaSpecified is True. On reading, an absent element leaves this
        ''' at Date.MinValue.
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
    ''' cuit is a Long without a flag, so it is always written, and iibb is written when not
    ''' Nothing. nroRUCA and cuitAutorizado go out only with their flags set. ReceptorSolicitud
    ''' embeds this type as its operador child.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ReceptorOperadorSolicitud
        
        Private cuitField As Long
        
        Private iibbField As String
        
        ''' <summary>
        ''' nroRUCA here is a Long, wider than the Integer used for the same-named member of
        ''' EmisorRespuesta. Copying from here into that type narrows the value and overflows above
        ''' 2147483647.
        ''' </summary>
        Private nroRUCAField As Long
        
        Private nroRUCAFieldSpecified As Boolean
        
        Private nroRenspaField As String
        
        ''' <summary>
        ''' Optional: written only when cuitAutorizadoFieldSpecified is True, even if a nonzero
        ''' value has been assigned.
        ''' </summary>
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
    ''' Pairs a code with a nested operator record. codCaracter has no flag and is always written;
    ''' operador is written only when it is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")>  _
    Public Class ReceptorSolicitud
        
        ''' <summary>
        ''' Short here but Integer on EmisorRespuesta. Moving a value from that type into this one
        ''' narrows it, which overflows for values outside -32768..32767.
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
        ''' Serialized as an &lt;operador&gt; child carrying ReceptorOperadorSolicitud's members,
        ''' each following its own flag rules.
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
