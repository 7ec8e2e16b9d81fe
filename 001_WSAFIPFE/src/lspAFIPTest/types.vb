' Defines the XML shapes that XmlSerializer maps to and from elements in the service's namespace,
' as private fields behind public properties with no logic of their own.
' GenerarAjusteAvicolaSolicitud is the root of a tree. It holds an EmisorAjusteSolicitud pointing
' at a ComprobanteAAjustar, arrays of ItemDetalleAjusteAvicolaSolicitud and
' BonificacionPenalizacionAvicola, and an AjusteFinancieroSolicitud with arrays of GastoSolicitud
' and TributoSolicitud. Optional numbers follow the serializer's Specified convention: a value is
' written only while its Boolean flag is True, and reading sets that flag when the element is
' present. Members of reference type are simply left out while they are Nothing.
Imports System.Xml.Serialization

Namespace lspAFIPTest

''' <summary>
''' Wraps one respuesta element. XmlType puts the type itself in the service namespace, while every
''' child element here is unqualified. DebuggerStepThrough makes the debugger step over these
''' accessors, so breakpoints inside them are not reached by stepping.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class DummyResponse

    ''' <summary>
    ''' Stays Nothing until it is set or read from XML. While it is Nothing the serializer writes no
    ''' respuesta element, so a reply without one leaves this Nothing and callers must check before
    ''' reading its strings.
    ''' </summary>
    Private respuestaField As DummyRespuesta

    ''' <summary>
    ''' Unqualified form writes the child element without a namespace prefix. A reply that puts
    ''' respuesta in the service namespace instead would not match, and the property would stay
    ''' Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property respuesta() As DummyRespuesta
        Get
            Return Me.respuestaField
        End Get
        Set(ByVal value As DummyRespuesta)
            Me.respuestaField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds three free-text strings and nothing else. Because all three are reference types, no
''' Specified flags are needed: an element that is absent simply leaves its string as Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class DummyRespuesta

    ''' <summary>
    ''' Nothing until assigned. A Nothing value produces no appserver element at all, rather than an
    ''' empty one.
    ''' </summary>
    Private appserverField As String

    Private authserverField As String

    Private dbserverField As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property appserver() As String
        Get
            Return Me.appserverField
        End Get
        Set(ByVal value As String)
            Me.appserverField = value
        End Set
    End Property

    ''' <summary>
    ''' Behaves like appserver: an empty string is written as an empty element, while Nothing is
    ''' omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property authserver() As String
        Get
            Return Me.authserverField
        End Get
        Set(ByVal value As String)
            Me.authserverField = value
        End Set
    End Property

    ''' <summary>
    ''' Reading leaves this Nothing when the element is missing, so code that concatenates or
    ''' compares it must allow for Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property dbserver() As String
        Get
            Return Me.dbserverField
        End Get
        Set(ByVal value As String)
            Me.dbserverField = value
        End Set
    End Property
End Class

''' <summary>
''' Carries one Decimal with no Specified flag, so precioUnitario is written every time the object
''' is serialized. An instance that was never assigned still sends
''' &lt;precioUnitario&gt;0&lt;/precioUnitario&gt;, so the object itself should be left Nothing when
''' no monetary part is meant.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class AjusteAvicolaMonetarioSolicitud

    ''' <summary>
    ''' Decimal keeps its scale, so a value assigned as 12.50D is written with both decimal places.
    ''' </summary>
    Private precioUnitarioField As Decimal

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property precioUnitario() As Decimal
        Get
            Return Me.precioUnitarioField
        End Get
        Set(ByVal value As Decimal)
            Me.precioUnitarioField = value
        End Set
    End Property
End Class

''' <summary>
''' Mixes one mandatory count with two optional ones. cantidad is always written; cantidadCabezas
''' and cantidadKgVivo appear only when their flags are set, so either, both or neither can be sent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class AjusteAvicolaFisicoSolicitud

    ''' <summary>
    ''' Integer, so whole units only. A fractional value in incoming XML fails to parse as Integer,
    ''' and the whole read fails.
    ''' </summary>
    Private cantidadField As Integer

    Private cantidadCabezasField As Integer

    ''' <summary>
    ''' Defaults to False, so cantidadCabezas is left out until the caller sets this flag to True.
    ''' </summary>
    Private cantidadCabezasFieldSpecified As Boolean

    Private cantidadKgVivoField As Integer

    Private cantidadKgVivoFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidad() As Integer
        Get
            Return Me.cantidadField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadField = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a value is not enough. With cantidadCabezas = 500 and cantidadCabezasSpecified
    ''' still False, nothing is written; once the flag is True,
    ''' &lt;cantidadCabezas&gt;500&lt;/cantidadCabezas&gt; appears.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidadCabezas() As Integer
        Get
            Return Me.cantidadCabezasField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadCabezasField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag from being written as an element of its own. The serializer still
    ''' finds it by its name, the property name plus Specified, and uses it to decide whether
    ''' cantidadCabezas is written.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property cantidadCabezasSpecified() As Boolean
        Get
            Return Me.cantidadCabezasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' When reading, the serializer calls this setter with True if a cantidadCabezas
            ' element was present. A False flag after a read therefore means absent, even though
            ' the value reads as 0 either way.
            Me.cantidadCabezasFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Works like cantidadCabezas: 0 with the flag set sends an explicit zero, while 0 with the
    ''' flag clear sends nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidadKgVivo() As Integer
        Get
            Return Me.cantidadKgVivoField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadKgVivoField = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of cantidadCabezasSpecified; each optional element is governed only by its own
    ''' flag.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property cantidadKgVivoSpecified() As Boolean
        Get
            Return Me.cantidadKgVivoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cantidadKgVivoFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Adjusts one item, identified by nroItemAjustar. It can carry a physical part, a monetary part
''' and any number of LiquidacionCompraAsociada links. Each nested object is omitted while it is
''' Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class ItemDetalleAjusteAvicolaSolicitud

    ''' <summary>
    ''' Short limits the item number to -32768 through 32767. A larger number in XML fails the read,
    ''' and a larger number in code does not compile into this field without an overflow.
    ''' </summary>
    Private nroItemAjustarField As Short

    Private ajusteFisicoField As AjusteAvicolaFisicoSolicitud

    Private ajusteMonetarioField As AjusteAvicolaMonetarioSolicitud

    ''' <summary>
    ''' The array field is Nothing by default, in which case no ajusteCompraAsociada elements are
    ''' written.
    ''' </summary>
    Private ajusteCompraAsociadaField() As LiquidacionCompraAsociada

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property nroItemAjustar() As Short
        Get
            Return Me.nroItemAjustarField
        End Get
        Set(ByVal value As Short)
            Me.nroItemAjustarField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property ajusteFisico() As AjusteAvicolaFisicoSolicitud
        Get
            Return Me.ajusteFisicoField
        End Get
        Set(ByVal value As AjusteAvicolaFisicoSolicitud)
            Me.ajusteFisicoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property ajusteMonetario() As AjusteAvicolaMonetarioSolicitud
        Get
            Return Me.ajusteMonetarioField
        End Get
        Set(ByVal value As AjusteAvicolaMonetarioSolicitud)
            Me.ajusteMonetarioField = value
        End Set
    End Property

    ''' <summary>
    ''' The explicit element name without an array wrapper makes each array entry its own sibling
    ''' element. With two entries, two consecutive &lt;ajusteCompraAsociada&gt; elements are written
    ''' directly inside the item, with no enclosing list element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ajusteCompraAsociada", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property ajusteCompraAsociada() As LiquidacionCompraAsociada()
        Get
            ' Returns the stored array itself, not a copy. Changing an entry through the returned
            ' reference changes what will be serialized.
            Return Me.ajusteCompraAsociadaField
        End Get
        Set(ByVal value As LiquidacionCompraAsociada())
            Me.ajusteCompraAsociadaField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies one item of another voucher: type, sales point, number and item number, plus an
''' associated quantity. None of the five values has a Specified flag, so all five are always
''' written, as 0 when left unset.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class LiquidacionCompraAsociada

    ''' <summary>
    ''' Short range applies, as for nroItemAjustar: -32768 through 32767.
    ''' </summary>
    Private tipoComprobanteField As Short

    ''' <summary>
    ''' Integer, like nroComprobante below. Together with tipoComprobante they match the first three
    ''' members of ComprobanteAAjustar, in the same types.
    ''' </summary>
    Private puntoVentaField As Integer

    Private nroComprobanteField As Integer

    Private nroItemField As Short

    ''' <summary>
    ''' Always written; 0 is sent explicitly if the caller never assigns it.
    ''' </summary>
    Private cantidadAsociadaField As Integer

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tipoComprobante() As Short
        Get
            Return Me.tipoComprobanteField
        End Get
        Set(ByVal value As Short)
            Me.tipoComprobanteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property puntoVenta() As Integer
        Get
            Return Me.puntoVentaField
        End Get
        Set(ByVal value As Integer)
            Me.puntoVentaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property nroComprobante() As Integer
        Get
            Return Me.nroComprobanteField
        End Get
        Set(ByVal value As Integer)
            Me.nroComprobanteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property nroItem() As Short
        Get
            Return Me.nroItemField
        End Get
        Set(ByVal value As Short)
            Me.nroItemField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidadAsociada() As Integer
        Get
            Return Me.cantidadAsociadaField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadAsociadaField = value
        End Set
    End Property
End Class

''' <summary>
''' Root of the adjustment request. Scalars come first, then the emitter, the repeated item and
''' bonificacionesPenalizaciones elements, the financial block and free text. Element order follows
''' the declared property order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class GenerarAjusteAvicolaSolicitud

    ''' <summary>
    ''' Has no Specified flag, so its current value is always written, including its default when
    ''' never assigned.
    ''' </summary>
    Private tipoAjusteField As TipoAjuste

    ''' <summary>
    ''' Date defaults to its minimum value, which is written as is if the caller never sets it.
    ''' </summary>
    Private fechaComprobanteField As Date

    Private emisorField As EmisorAjusteSolicitud

    ''' <summary>
    ''' Each entry becomes its own itemDetalleAjusteLiquidacion element, in array order.
    ''' nroItemAjustar inside each entry, not the position in the array, says which item is
    ''' adjusted.
    ''' </summary>
    Private itemDetalleAjusteLiquidacionField() As ItemDetalleAjusteAvicolaSolicitud

    Private bonificacionesPenalizacionesField() As BonificacionPenalizacionAvicola

    ''' <summary>
    ''' Nothing means no ajusteFinanciero element; an instance whose two arrays are Nothing is
    ''' written as an empty element.
    ''' </summary>
    Private ajusteFinancieroField As AjusteFinancieroSolicitud

    ''' <summary>
    ''' Free text, omitted while Nothing.
    ''' </summary>
    Private datosAdicionalesField As String

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tipoAjuste() As TipoAjuste
        Get
            Return Me.tipoAjusteField
        End Get
        Set(ByVal value As TipoAjuste)
            Me.tipoAjusteField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType date writes only the calendar date, so any time of day on the value is dropped when
    ''' it is sent. A value read back from XML has the time set to midnight.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> _
    Public Property fechaComprobante() As Date
        Get
            Return Me.fechaComprobanteField
        End Get
        Set(ByVal value As Date)
            Me.fechaComprobanteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property emisor() As EmisorAjusteSolicitud
        Get
            Return Me.emisorField
        End Get
        Set(ByVal value As EmisorAjusteSolicitud)
            Me.emisorField = value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing array and an empty array both write no item elements, so the request then carries
    ''' no item adjustments.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("itemDetalleAjusteLiquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property itemDetalleAjusteLiquidacion() As ItemDetalleAjusteAvicolaSolicitud()
        Get
            Return Me.itemDetalleAjusteLiquidacionField
        End Get
        Set(ByVal value As ItemDetalleAjusteAvicolaSolicitud())
            Me.itemDetalleAjusteLiquidacionField = value
        End Set
    End Property

    ''' <summary>
    ''' Same repeated-sibling layout as the items: one bonificacionesPenalizaciones element per
    ''' array entry, with no wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("bonificacionesPenalizaciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property bonificacionesPenalizaciones() As BonificacionPenalizacionAvicola()
        Get
            Return Me.bonificacionesPenalizacionesField
        End Get
        Set(ByVal value As BonificacionPenalizacionAvicola())
            Me.bonificacionesPenalizacionesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property ajusteFinanciero() As AjusteFinancieroSolicitud
        Get
            Return Me.ajusteFinancieroField
        End Get
        Set(ByVal value As AjusteFinancieroSolicitud)
            Me.ajusteFinancieroField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property datosAdicionales() As String
        Get
            Return Me.datosAdicionalesField
        End Get
        Set(ByVal value As String)
            Me.datosAdicionalesField = value
        End Set
    End Property
End Class

''' <summary>
''' Gives the new voucher's sales point and number and, through comprobanteAAjustar, the voucher
''' being adjusted. The two Integers are always written; the nested object is omitted while it is
''' Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class EmisorAjusteSolicitud

    Private puntoVentaField As Integer

    Private nroComprobanteField As Integer

    ''' <summary>
    ''' Must be assigned explicitly; a new EmisorAjusteSolicitud leaves it Nothing and the element
    ''' is then absent.
    ''' </summary>
    Private comprobanteAAjustarField As ComprobanteAAjustar

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property puntoVenta() As Integer
        Get
            Return Me.puntoVentaField
        End Get
        Set(ByVal value As Integer)
            Me.puntoVentaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property nroComprobante() As Integer
        Get
            Return Me.nroComprobanteField
        End Get
        Set(ByVal value As Integer)
            Me.nroComprobanteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property comprobanteAAjustar() As ComprobanteAAjustar
        Get
            Return Me.comprobanteAAjustarField
        End Get
        Set(ByVal value As ComprobanteAAjustar)
            Me.comprobanteAAjustarField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifies a voucher by type, sales point and number, all value types without Specified flags,
''' so each is written even when it is 0.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class ComprobanteAAjustar

    ''' <summary>
    ''' Short range, -32768 through 32767.
    ''' </summary>
    Private tipoComprobanteField As Short

    Private puntoVentaField As Integer

    Private nroComprobanteField As Integer

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tipoComprobante() As Short
        Get
            Return Me.tipoComprobanteField
        End Get
        Set(ByVal value As Short)
            Me.tipoComprobanteField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property puntoVenta() As Integer
        Get
            Return Me.puntoVentaField
        End Get
        Set(ByVal value As Integer)
            Me.puntoVentaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property nroComprobante() As Integer
        Get
            Return Me.nroComprobanteField
        End Get
        Set(ByVal value As Integer)
            Me.nroComprobanteField = value
        End Set
    End Property
End Class

''' <summary>
''' One coded line carrying text and an amount. codigo and importe are always written; detalle only
''' when it is not Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class BonificacionPenalizacionAvicola

    ''' <summary>
    ''' Integer code, unlike the Short codes on GastoSolicitud and TributoSolicitud.
    ''' </summary>
    Private codigoField As Integer

    Private detalleField As String

    ''' <summary>
    ''' No Specified flag, so an unassigned amount goes out as 0.
    ''' </summary>
    Private importeField As Decimal

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property codigo() As Integer
        Get
            Return Me.codigoField
        End Get
        Set(ByVal value As Integer)
            Me.codigoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property detalle() As String
        Get
            Return Me.detalleField
        End Get
        Set(ByVal value As String)
            Me.detalleField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property importe() As Decimal
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Decimal)
            Me.importeField = value
        End Set
    End Property
End Class

''' <summary>
''' Uses auto-implemented properties, so VB creates the hidden backing fields. The serializer sees
''' the same public properties and treats them exactly like the explicit field-backed ones
''' elsewhere.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class AjusteFinancieroSolicitud
    ''' <summary>
    ''' Each GastoSolicitud entry becomes one gasto element, with no wrapper; Nothing or empty
    ''' writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("gasto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property gasto() As GastoSolicitud()

    ''' <summary>
    ''' Each TributoSolicitud entry becomes one tributo element, written after all gasto elements
    ''' because of the declaration order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("tributo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tributo() As TributoSolicitud()
End Class

''' <summary>
''' Describes one charge. codGasto is always written and descripcion whenever it is not Nothing; the
''' other five values are each gated by their own Specified flag, so any mix of them can be sent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class GastoSolicitud

    ''' <summary>
    ''' Short code, always written, as 0 if never assigned.
    ''' </summary>
    Private codGastoField As Short

    Private descripcionField As String

    Private baseImponibleField As Decimal

    ''' <summary>
    ''' False by default, so baseImponible is not written until this is set True.
    ''' </summary>
    Private baseImponibleFieldSpecified As Boolean

    Private alicuotaField As Decimal

    Private alicuotaFieldSpecified As Boolean

    Private importeField As Decimal

    Private importeFieldSpecified As Boolean

    Private alicuotaIVAField As Decimal

    Private alicuotaIVAFieldSpecified As Boolean

    Private tipoIVANuloField As TipoIVANulo

    Private tipoIVANuloFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property codGasto() As Short
        Get
            Return Me.codGastoField
        End Get
        Set(ByVal value As Short)
            Me.codGastoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property descripcion() As String
        Get
            Return Me.descripcionField
        End Get
        Set(ByVal value As String)
            Me.descripcionField = value
        End Set
    End Property

    ''' <summary>
    ''' With baseImponible = 1000 and baseImponibleSpecified False, no element is written; setting
    ''' the flag True sends &lt;baseImponible&gt;1000&lt;/baseImponible&gt;.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property baseImponible() As Decimal
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As Decimal)
            Me.baseImponibleField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this out of the XML; the serializer only reads it to decide on
    ''' baseImponible, and sets it True on read when that element is present.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property baseImponibleSpecified() As Boolean
        Get
            Return Me.baseImponibleFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.baseImponibleFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of baseImponible; sending one does not require sending the other.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property alicuota() As Decimal
        Get
            Return Me.alicuotaField
        End Get
        Set(ByVal value As Decimal)
            Me.alicuotaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property alicuotaSpecified() As Boolean
        Get
            Return Me.alicuotaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.alicuotaFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Optional like the others; after a read, check importeSpecified before treating a 0 here as a
    ''' real amount.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property importe() As Decimal
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Decimal)
            Me.importeField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property importeSpecified() As Boolean
        Get
            Return Me.importeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.importeFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' A second rate, kept apart from alicuota and written only when alicuotaIVASpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property alicuotaIVA() As Decimal
        Get
            Return Me.alicuotaIVAField
        End Get
        Set(ByVal value As Decimal)
            Me.alicuotaIVAField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property alicuotaIVASpecified() As Boolean
        Get
            Return Me.alicuotaIVAFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.alicuotaIVAFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The value keeps its default until assigned, but it is only written when tipoIVANuloSpecified
    ''' is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property tipoIVANulo() As TipoIVANulo
        Get
            Return Me.tipoIVANuloField
        End Get
        Set(ByVal value As TipoIVANulo)
            Me.tipoIVANuloField = value
        End Set
    End Property

    ''' <summary>
    ''' Setting tipoIVANulo without this flag sends nothing, so both must be set together.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property tipoIVANuloSpecified() As Boolean
        Get
            Return Me.tipoIVANuloFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tipoIVANuloFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Same layout as GastoSolicitud, with codTributo in place of codGasto and without the two IVA
''' members. The three amounts are optional through their own flags.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class TributoSolicitud

    ''' <summary>
    ''' Short code, always written.
    ''' </summary>
    Private codTributoField As Short

    Private descripcionField As String

    Private baseImponibleField As Decimal

    Private baseImponibleFieldSpecified As Boolean

    Private alicuotaField As Decimal

    Private alicuotaFieldSpecified As Boolean

    Private importeField As Decimal

    Private importeFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property codTributo() As Short
        Get
            Return Me.codTributoField
        End Get
        Set(ByVal value As Short)
            Me.codTributoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property descripcion() As String
        Get
            Return Me.descripcionField
        End Get
        Set(ByVal value As String)
            Me.descripcionField = value
        End Set
    End Property

    ''' <summary>
    ''' Written only when baseImponibleSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property baseImponible() As Decimal
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As Decimal)
            Me.baseImponibleField = value
        End Set
    End Property

    ''' <summary>
    ''' On read this becomes True only if baseImponible was present in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property baseImponibleSpecified() As Boolean
        Get
            Return Me.baseImponibleFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.baseImponibleFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property alicuota() As Decimal
        Get
            Return Me.alicuotaField
        End Get
        Set(ByVal value As Decimal)
            Me.alicuotaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property alicuotaSpecified() As Boolean
        Get
            Return Me.alicuotaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.alicuotaFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal keeps its scale, so 250.00D is sent as 250.00 once importeSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property importe() As Decimal
        Get
            Return Me.importeField
        End Get
        Set(ByVal value As Decimal)
            Me.importeField = value
        End Set
    End Property

    ''' <summary>
    ''' Clearing this after a read stops importe from being written again if the object is
    ''' reserialized, even though its value remains.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property importeSpecified() As Boolean
        Get
            Return Me.importeFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.importeFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Holds fourteen figures, and every one has its own Specified flag. Any subset may be present in a
''' reply, so readers must check each flag before trusting the value. A missing element still reads
''' as 0 with its flag False, which is how absence is told apart from a real zero.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslsp/")> _
Public Class ResultadoProductivoAvicolaRespuesta

    ''' <summary>
    ''' Integer count; reads as 0 when absent.
    ''' </summary>
    Private bbIngresadosField As Integer

    ''' <summary>
    ''' True after a read only if bbIngresados was present.
    ''' </summary>
    Private bbIngresadosFieldSpecified As Boolean

    Private cantidadCabezasAvesVivasSalidasField As Integer

    Private cantidadCabezasAvesVivasSalidasFieldSpecified As Boolean

    Private cantidadKilosAvesVivasSalidasField As Integer

    Private cantidadKilosAvesVivasSalidasFieldSpecified As Boolean

    ''' <summary>
    ''' Decimal, unlike the Integer counts around it, so fractional values are kept exactly.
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
    ''' Decimal percentage; check porcentajeMortandadSpecified, since 0 is also what an absent
    ''' element yields.
    ''' </summary>
    Private porcentajeMortandadField As Decimal

    Private porcentajeMortandadFieldSpecified As Boolean

    Private edadField As Integer

    Private edadFieldSpecified As Boolean

    Private diferenciaAvesField As Integer

    Private diferenciaAvesFieldSpecified As Boolean

    Private porcentajeDiferenciaAvesField As Decimal

    Private porcentajeDiferenciaAvesFieldSpecified As Boolean

    Private kilosConsumoAlimentoBalanceadoField As Integer

    Private kilosConsumoAlimentoBalanceadoFieldSpecified As Boolean

    Private conversionField As Decimal

    Private conversionFieldSpecified As Boolean

    Private fepField As Decimal

    Private fepFieldSpecified As Boolean

    ''' <summary>
    ''' Written only when bbIngresadosSpecified is True; a value set without the flag is never sent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property bbIngresados() As Integer
        Get
            Return Me.bbIngresadosField
        End Get
        Set(ByVal value As Integer)
            Me.bbIngresadosField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property bbIngresadosSpecified() As Boolean
        Get
            Return Me.bbIngresadosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.bbIngresadosFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidadCabezasAvesVivasSalidas() As Integer
        Get
            Return Me.cantidadCabezasAvesVivasSalidasField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadCabezasAvesVivasSalidasField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property cantidadCabezasAvesVivasSalidasSpecified() As Boolean
        Get
            Return Me.cantidadCabezasAvesVivasSalidasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cantidadCabezasAvesVivasSalidasFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidadKilosAvesVivasSalidas() As Integer
        Get
            Return Me.cantidadKilosAvesVivasSalidasField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadKilosAvesVivasSalidasField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property cantidadKilosAvesVivasSalidasSpecified() As Boolean
        Get
            Return Me.cantidadKilosAvesVivasSalidasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cantidadKilosAvesVivasSalidasFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property pesoPromedio() As Decimal
        Get
            Return Me.pesoPromedioField
        End Get
        Set(ByVal value As Decimal)
            Me.pesoPromedioField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property pesoPromedioSpecified() As Boolean
        Get
            Return Me.pesoPromedioFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.pesoPromedioFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidadCabezasAvesFaenadas() As Integer
        Get
            Return Me.cantidadCabezasAvesFaenadasField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadCabezasAvesFaenadasField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property cantidadCabezasAvesFaenadasSpecified() As Boolean
        Get
            Return Me.cantidadCabezasAvesFaenadasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cantidadCabezasAvesFaenadasFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidadKilosAvesFaenadas() As Integer
        Get
            Return Me.cantidadKilosAvesFaenadasField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadKilosAvesFaenadasField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property cantidadKilosAvesFaenadasSpecified() As Boolean
        Get
            Return Me.cantidadKilosAvesFaenadasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cantidadKilosAvesFaenadasFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Paired with porcentajeMortandad, but each has its own flag and either may be present without
    ''' the other.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property cantidadCabezasMortandad() As Integer
        Get
            Return Me.cantidadCabezasMortandadField
        End Get
        Set(ByVal value As Integer)
            Me.cantidadCabezasMortandadField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property cantidadCabezasMortandadSpecified() As Boolean
        Get
            Return Me.cantidadCabezasMortandadFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cantidadCabezasMortandadFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property porcentajeMortandad() As Decimal
        Get
            Return Me.porcentajeMortandadField
        End Get
        Set(ByVal value As Decimal)
            Me.porcentajeMortandadField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property porcentajeMortandadSpecified() As Boolean
        Get
            Return Me.porcentajeMortandadFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.porcentajeMortandadFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Integer; an absent element and a real 0 look the same here, and only edadSpecified tells
    ''' them apart.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property edad() As Integer
        Get
            Return Me.edadField
        End Get
        Set(ByVal value As Integer)
            Me.edadField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property edadSpecified() As Boolean
        Get
            Return Me.edadFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.edadFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Integer, so it can also hold negative numbers if the XML carries them.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property diferenciaAves() As Integer
        Get
            Return Me.diferenciaAvesField
        End Get
        Set(ByVal value As Integer)
            Me.diferenciaAvesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property diferenciaAvesSpecified() As Boolean
        Get
            Return Me.diferenciaAvesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.diferenciaAvesFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property porcentajeDiferenciaAves() As Decimal
        Get
            Return Me.porcentajeDiferenciaAvesField
        End Get
        Set(ByVal value As Decimal)
            Me.porcentajeDiferenciaAvesField = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from diferenciaAvesSpecified; the count and the percentage may arrive
    ''' independently.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property porcentajeDiferenciaAvesSpecified() As Boolean
        Get
            Return Me.porcentajeDiferenciaAvesFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.porcentajeDiferenciaAvesFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Integer kilograms; a fractional value in the XML fails the read.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property kilosConsumoAlimentoBalanceado() As Integer
        Get
            Return Me.kilosConsumoAlimentoBalanceadoField
        End Get
        Set(ByVal value As Integer)
            Me.kilosConsumoAlimentoBalanceadoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property kilosConsumoAlimentoBalanceadoSpecified() As Boolean
        Get
            Return Me.kilosConsumoAlimentoBalanceadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.kilosConsumoAlimentoBalanceadoFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal figure; only meaningful when conversionSpecified is True.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property conversion() As Decimal
        Get
            Return Me.conversionField
        End Get
        Set(ByVal value As Decimal)
            Me.conversionField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property conversionSpecified() As Boolean
        Get
            Return Me.conversionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.conversionFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal figure, read as 0 when absent; check fepSpecified before using it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
    Public Property fep() As Decimal
        Get
            Return Me.fepField
        End Get
        Set(ByVal value As Decimal)
            Me.fepField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property fepSpecified() As Boolean
        Get
            ' Returns what the serializer set while reading: True only when a fep element was
            ' present.
            Return Me.fepFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.fepFieldSpecified = value
        End Set
    End Property
End Class

End Namespace
