' Defines the classes that System.Xml.Serialization.XmlSerializer uses to read and write
' LsgConsultaReturnType and every type it nests, each class bound to a type in the wslpg service
' namespace. Data enters at LsgConsultaReturnType. Each of its liquidaciones entries nests a
' liquidacion (LsgBaseType), an autorizacion (LsgResp2Type) and an ajuste (LsgAjusteBaseRespType),
' and the ajuste wraps an LsgAjusteBaseReqType. No member holds logic: every property only reads
' or writes its backing field, so the serializer's conventions decide the XML. A value member
' paired with an ignored XxxSpecified flag is written only when that flag is True, and the flag is
' set to True when the member is read; other value members are always written.
Option Explicit On
Option Strict On
Imports System.Xml.Serialization

Namespace lpgAFIP

    ''' <summary>
    ''' Holds the Long pair nroIngBrutos and nroActividad with no Specified flags, so both elements
    ''' are always written; an instance whose properties were never assigned serializes as two
    ''' elements containing 0, and a reader cannot tell that apart from a real 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgFusionType

        ''' <summary>
        ''' Long holds up to 19 digits; an incoming value such as 3000000000 exceeds Integer's
        ''' maximum of 2147483647 but still reads here without overflow.
        ''' </summary>
        Private nroIngBrutosField As Long

        Private nroActividadField As Long

        ''' <summary>
        ''' Unqualified form means the element is written without a namespace prefix and is matched
        ''' on read by local name with an empty namespace; an element that arrives qualified with
        ''' the service namespace is treated as unknown and skipped, leaving the property at 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroIngBrutos() As Long
            Get
                Return Me.nroIngBrutosField
            End Get
            Set(value As Long)
                ' The setter stores any Long without checking, including negatives and 0, and the
                ' serializer writes exactly what was stored.
                Me.nroIngBrutosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroActividad() As Long
            Get
                Return Me.nroActividadField
            End Get
            Set(value As Long)
                Me.nroActividadField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries adjustment amounts as three independent concept/amount pairs suffixed 0, 10 and 21,
    ''' a repeated percepcion list and free text in datosAdicionales. Each Decimal amount has its
    ''' own Specified flag, while each concept string is written only when it is not Nothing;
    ''' nothing ties a pair together, so setting conceptoIva10 alone sends the concept without any
    ''' importeAjustar10 element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgAjusteBaseReqType

        ''' <summary>
        ''' Reference-typed, so no Specified flag is needed: the conceptoIva0 element is left out
        ''' whenever this field is Nothing.
        ''' </summary>
        Private conceptoIva0Field As String

        ''' <summary>
        ''' Decimal defaults to 0, which cannot be told apart from a real zero amount;
        ''' importeAjustar0FieldSpecified is what records whether the element exists.
        ''' </summary>
        Private importeAjustar0Field As Decimal

        ''' <summary>
        ''' Starts False, so a new instance omits importeAjustar0 from the XML until the flag is set
        ''' to True.
        ''' </summary>
        Private importeAjustar0FieldSpecified As Boolean

        Private conceptoIva10Field As String

        Private importeAjustar10Field As Decimal

        Private importeAjustar10FieldSpecified As Boolean

        Private conceptoIva21Field As String

        Private importeAjustar21Field As Decimal

        Private importeAjustar21FieldSpecified As Boolean

        Private percepcionField() As LsgPercepcionType

        Private datosAdicionalesField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property conceptoIva0() As String
            Get
                Return Me.conceptoIva0Field
            End Get
            Set(value As String)
                Me.conceptoIva0Field = value
            End Set
        End Property

        ''' <summary>
        ''' Assigning this property does not change importeAjustar0Specified. For example,
        ''' importeAjustar0 = 150.25 with the flag still False writes no importeAjustar0 element at
        ''' all; after importeAjustar0Specified = True it writes the element with text 150.25.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property importeAjustar0() As Decimal
            Get
                Return Me.importeAjustar0Field
            End Get
            Set(value As Decimal)
                Me.importeAjustar0Field = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to its value
        ''' purely by the name importeAjustar0 followed by Specified, so renaming either property
        ''' silently breaks the pairing and the amount is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property importeAjustar0Specified() As Boolean
            Get
                Return Me.importeAjustar0FieldSpecified
            End Get
            Set(value As Boolean)
                Me.importeAjustar0FieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property conceptoIva10() As String
            Get
                Return Me.conceptoIva10Field
            End Get
            Set(value As String)
                Me.conceptoIva10Field = value
            End Set
        End Property

        ''' <summary>
        ''' Decimals are written through invariant formatting, so 1234.5 goes out as 1234.5 with a
        ''' period even when the thread culture uses a comma, and incoming text is parsed the same
        ''' way.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property importeAjustar10() As Decimal
            Get
                Return Me.importeAjustar10Field
            End Get
            Set(value As Decimal)
                Me.importeAjustar10Field = value
            End Set
        End Property

        ''' <summary>
        ''' After deserialization this flag is True exactly when an importeAjustar10 element was
        ''' present; test it to tell an absent amount from a transmitted 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property importeAjustar10Specified() As Boolean
            Get
                Return Me.importeAjustar10FieldSpecified
            End Get
            Set(value As Boolean)
                Me.importeAjustar10FieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property conceptoIva21() As String
            Get
                Return Me.conceptoIva21Field
            End Get
            Set(value As String)
                Me.conceptoIva21Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property importeAjustar21() As Decimal
            Get
                Return Me.importeAjustar21Field
            End Get
            Set(value As Decimal)
                Me.importeAjustar21Field = value
            End Set
        End Property

        ''' <summary>
        ''' Same pairing rule as the other two flags: when building a request, set it to True
        ''' together with importeAjustar21 or the amount is dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property importeAjustar21Specified() As Boolean
            Get
                Return Me.importeAjustar21FieldSpecified
            End Get
            Set(value As Boolean)
                Me.importeAjustar21FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A named XmlElement on an array writes one percepcion element per item directly inside
        ''' the parent, with no wrapping list element. When no percepcion element is read, the
        ''' property stays Nothing rather than becoming an empty array, so callers must test it
        ''' before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("percepcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property percepcion() As LsgPercepcionType()
            Get
                Return Me.percepcionField
            End Get
            Set(value As LsgPercepcionType())
                Me.percepcionField = value
            End Set
        End Property

        ''' <summary>
        ''' Omitted from the XML when Nothing; the text is written as-is, with no length or content
        ''' check here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set(value As String)
                Me.datosAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one adjustment as returned: tipoAjuste, the request data it was based on in req,
    ''' the Long reference coeAjustado, location codes, totalesUnificados and estado. Only
    ''' coeAjustado, codLocalidad and codProvincia carry Specified flags, so after reading, a False
    ''' flag means the element was absent rather than zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgAjusteBaseRespType

        Private tipoAjusteField As String

        ''' <summary>
        ''' Nested object. When the XML has no req element this stays Nothing, so code that reads
        ''' req.importeAjustar0 must test req first.
        ''' </summary>
        Private reqField As LsgAjusteBaseReqType

        Private coeAjustadoField As Long

        Private coeAjustadoFieldSpecified As Boolean

        Private codLocalidadField As Long

        Private codLocalidadFieldSpecified As Boolean

        ''' <summary>
        ''' Short covers -32768 to 32767; an incoming codProvincia outside that range makes
        ''' deserialization throw instead of truncating the value.
        ''' </summary>
        Private codProvinciaField As Short

        Private codProvinciaFieldSpecified As Boolean

        Private totalesUnificadosField As LsgTotalesUnificadosType

        Private estadoField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property tipoAjuste() As String
            Get
                Return Me.tipoAjusteField
            End Get
            Set(value As String)
                Me.tipoAjusteField = value
            End Set
        End Property

        ''' <summary>
        ''' The nested object is serialized through LsgAjusteBaseReqType's own mapping, so its
        ''' amounts follow the Specified rules declared on that class, not on this one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property req() As LsgAjusteBaseReqType
            Get
                Return Me.reqField
            End Get
            Set(value As LsgAjusteBaseReqType)
                Me.reqField = value
            End Set
        End Property

        ''' <summary>
        ''' As a Long, a value such as 330100012345 fits even though it is above Integer's maximum
        ''' of 2147483647.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property coeAjustado() As Long
            Get
                Return Me.coeAjustadoField
            End Get
            Set(value As Long)
                Me.coeAjustadoField = value
            End Set
        End Property

        ''' <summary>
        ''' When building an object to send, leaving this False drops coeAjustado even if a non-zero
        ''' value was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property coeAjustadoSpecified() As Boolean
            Get
                Return Me.coeAjustadoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.coeAjustadoFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property codLocalidad() As Long
            Get
                Return Me.codLocalidadField
            End Get
            Set(value As Long)
                Me.codLocalidadField = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of codProvinciaSpecified; either location code may arrive without the other,
        ''' so check each flag on its own.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property codLocalidadSpecified() As Boolean
            Get
                Return Me.codLocalidadFieldSpecified
            End Get
            Set(value As Boolean)
                Me.codLocalidadFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property codProvincia() As Short
            Get
                Return Me.codProvinciaField
            End Get
            Set(value As Short)
                Me.codProvinciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property codProvinciaSpecified() As Boolean
            Get
                Return Me.codProvinciaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.codProvinciaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Left out of the XML when Nothing and stays Nothing after reading when the element is
        ''' missing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property totalesUnificados() As LsgTotalesUnificadosType
            Get
                Return Me.totalesUnificadosField
            End Get
            Set(value As LsgTotalesUnificadosType)
                Me.totalesUnificadosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set(value As String)
                Me.estadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the autorizacion data for one entry: ptoEmision and nroOrden, which have no flags and
    ''' are always written, a group of optional date, Decimal and Long values each guarded by its
    ''' own Specified flag, and free text. Nothing here computes one amount from another; every
    ''' value is transmitted exactly as assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgResp2Type

        ''' <summary>
        ''' Always written, so a value left unassigned goes out as 0 alongside nroOrden.
        ''' </summary>
        Private ptoEmisionField As Long

        Private nroOrdenField As Long

        ''' <summary>
        ''' Defaults to Date.MinValue; since fechaLiquidacionSpecified guards it, that default
        ''' reaches the XML only if the flag is set.
        ''' </summary>
        Private fechaLiquidacionField As Date

        Private fechaLiquidacionFieldSpecified As Boolean

        Private precioOperacionField As Decimal

        Private precioOperacionFieldSpecified As Boolean

        Private subtotalField As Decimal

        Private subtotalFieldSpecified As Boolean

        Private importeIvaField As Decimal

        Private importeIvaFieldSpecified As Boolean

        Private operacionConIvaField As Decimal

        Private operacionConIvaFieldSpecified As Boolean

        Private coeField As Long

        Private coeFieldSpecified As Boolean

        Private coeAjustadoField As Long

        Private coeAjustadoFieldSpecified As Boolean

        Private datosAdicionalesField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set(value As Long)
                Me.ptoEmisionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set(value As Long)
                Me.nroOrdenField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType date writes only the calendar part in yyyy-MM-dd form and drops the time, so a
        ''' value carrying 14:30 is sent as its date alone and reads back at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> _
        Public Property fechaLiquidacion() As Date
            Get
                Return Me.fechaLiquidacionField
            End Get
            Set(value As Date)
                Me.fechaLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' True after reading only when a fechaLiquidacion element was present; otherwise
        ''' fechaLiquidacion holds Date.MinValue, which is not a real value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property fechaLiquidacionSpecified() As Boolean
            Get
                Return Me.fechaLiquidacionFieldSpecified
            End Get
            Set(value As Boolean)
                Me.fechaLiquidacionFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' precioOperacion, subtotal, importeIva and operacionConIva are independent fields; the
        ''' class checks no sum or ratio between them, so consistency is up to whoever fills them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property precioOperacion() As Decimal
            Get
                Return Me.precioOperacionField
            End Get
            Set(value As Decimal)
                Me.precioOperacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property precioOperacionSpecified() As Boolean
            Get
                Return Me.precioOperacionFieldSpecified
            End Get
            Set(value As Boolean)
                Me.precioOperacionFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property subtotal() As Decimal
            Get
                Return Me.subtotalField
            End Get
            Set(value As Decimal)
                Me.subtotalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property subtotalSpecified() As Boolean
            Get
                Return Me.subtotalFieldSpecified
            End Get
            Set(value As Boolean)
                Me.subtotalFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Like every Decimal here, it keeps the scale it was given; 10.50 and 10.5 are equal
        ''' values but may be written with a different number of digits.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property importeIva() As Decimal
            Get
                Return Me.importeIvaField
            End Get
            Set(value As Decimal)
                Me.importeIvaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property importeIvaSpecified() As Boolean
            Get
                Return Me.importeIvaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.importeIvaFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property operacionConIva() As Decimal
            Get
                Return Me.operacionConIvaField
            End Get
            Set(value As Decimal)
                Me.operacionConIvaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property operacionConIvaSpecified() As Boolean
            Get
                Return Me.operacionConIvaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.operacionConIvaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' coe and coeAjustado have separate flags, so a response may carry either, both or
        ''' neither; read each Specified flag before trusting the value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property coe() As Long
            Get
                Return Me.coeField
            End Get
            Set(value As Long)
                Me.coeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property coeSpecified() As Boolean
            Get
                Return Me.coeFieldSpecified
            End Get
            Set(value As Boolean)
                Me.coeFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property coeAjustado() As Long
            Get
                Return Me.coeAjustadoField
            End Get
            Set(value As Long)
                Me.coeAjustadoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore plus the naming pattern pair this flag with coeAjustado; the matching flag
        ''' inside LsgAjusteBaseRespType is a separate member on a separate object.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property coeAjustadoSpecified() As Boolean
            Get
                Return Me.coeAjustadoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.coeAjustadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Omitted when Nothing; no length limit is enforced in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set(value As String)
                Me.datosAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes a liquidacion in full: cuit and nroIngBruto values for the comprador, vendedor and
    ''' corredor sides, codGrano and pesoNetoEnTn, prices and the IVA rate, repeated deduccion and
    ''' percepcion lists with their totals, location codes, nroContrato, facturaPapel, estado and
    ''' free text. Most value members have no flag and are always written; only actuaCorredor,
    ''' cuitCorredor, nroIngBrutoCorredor, totalDeducciones and todalPercepciones can be left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgBaseType

        ''' <summary>
        ''' ptoEmision and nroOrden together identify the liquidacion here, as they do in
        ''' LsgResp2Type; both are always written, so 0 is sent when unassigned.
        ''' </summary>
        Private ptoEmisionField As Long

        Private nroOrdenField As Long

        Private cuitCompradorField As Long

        Private nroIngBrutoCompradorField As Long

        Private cuitVendedorField As Long

        Private nroActVendedorField As Long

        Private nroIngBrutoVendedorField As Long

        ''' <summary>
        ''' Enum-typed, with a flag, so the element is left out unless actuaCorredorSpecified is
        ''' True, regardless of which enum value is stored.
        ''' </summary>
        Private actuaCorredorField As LpgSiNoType

        Private actuaCorredorFieldSpecified As Boolean

        ''' <summary>
        ''' Unlike actuaCorredor, this enum has no Specified flag, so it is always written; if never
        ''' assigned it holds the enum's zero value, and that is what the serializer writes.
        ''' </summary>
        Private liquidaCorredorField As LpgSiNoType

        ''' <summary>
        ''' Optional together with nroIngBrutoCorredor through separate flags; setting cuitCorredor
        ''' alone without its flag sends nothing for it.
        ''' </summary>
        Private cuitCorredorField As Long

        Private cuitCorredorFieldSpecified As Boolean

        Private nroIngBrutoCorredorField As Long

        Private nroIngBrutoCorredorFieldSpecified As Boolean

        Private codGranoField As Long

        ''' <summary>
        ''' Always written. Together with precioOperacionTn it is stored as given; no total such as
        ''' pesoNetoEnTn times precioOperacionTn is computed or kept in this class.
        ''' </summary>
        Private pesoNetoEnTnField As Decimal

        Private campaniaField As Long

        ''' <summary>
        ''' Has no Specified flag, so it is always written; left unassigned it goes out as the date
        ''' part of Date.MinValue.
        ''' </summary>
        Private fechaPrecioOperacionField As Date

        Private codPuertoField As Long

        Private descripcionPuertoLocalidadField As String

        Private otraLocalidadField As String

        Private precioReferenciaTnField As Decimal

        Private precioOperacionTnField As Decimal

        Private alicuotaIvaOperacionField As Decimal

        ''' <summary>
        ''' Repeated deduccion elements with no wrapper; stays Nothing when none are read, and a
        ''' Nothing array writes no deduccion element at all.
        ''' </summary>
        Private deduccionField() As LsgDeduccionType

        Private percepcionField() As LsgPercepcionType

        ''' <summary>
        ''' totalDeducciones is not derived from the deduccion items and nothing here keeps the two
        ''' in step; a caller that changes the list has to update this total and its Specified flag
        ''' too.
        ''' </summary>
        Private totalDeduccionesField As Decimal

        Private totalDeduccionesFieldSpecified As Boolean

        ''' <summary>
        ''' Paired by name with todalPercepcionesSpecified; the element name on the wire is
        ''' todalPercepciones exactly as spelled here, and renaming the property changes that
        ''' element name.
        ''' </summary>
        Private todalPercepcionesField As Decimal

        Private todalPercepcionesFieldSpecified As Boolean

        ''' <summary>
        ''' Short, like codProvincia in LsgAjusteBaseRespType; an incoming value outside -32768 to
        ''' 32767 makes deserialization throw.
        ''' </summary>
        Private codProvinciaOperacionField As Short

        Private codLocalidadOperacionField As Long

        Private localidadEmisionField As String

        Private nroContratoField As String

        Private facturaPapelField As LsgFacturaPapelBaseType

        Private estadoField As String

        Private datosAdicionalesField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set(value As Long)
                Me.ptoEmisionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set(value As Long)
                Me.nroOrdenField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cuitComprador() As Long
            Get
                Return Me.cuitCompradorField
            End Get
            Set(value As Long)
                Me.cuitCompradorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroIngBrutoComprador() As Long
            Get
                Return Me.nroIngBrutoCompradorField
            End Get
            Set(value As Long)
                Me.nroIngBrutoCompradorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cuitVendedor() As Long
            Get
                Return Me.cuitVendedorField
            End Get
            Set(value As Long)
                Me.cuitVendedorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroActVendedor() As Long
            Get
                Return Me.nroActVendedorField
            End Get
            Set(value As Long)
                Me.nroActVendedorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroIngBrutoVendedor() As Long
            Get
                Return Me.nroIngBrutoVendedorField
            End Get
            Set(value As Long)
                Me.nroIngBrutoVendedorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property actuaCorredor() As LpgSiNoType
            Get
                Return Me.actuaCorredorField
            End Get
            Set(value As LpgSiNoType)
                Me.actuaCorredorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property actuaCorredorSpecified() As Boolean
            Get
                Return Me.actuaCorredorFieldSpecified
            End Get
            Set(value As Boolean)
                Me.actuaCorredorFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property liquidaCorredor() As LpgSiNoType
            Get
                Return Me.liquidaCorredorField
            End Get
            Set(value As LpgSiNoType)
                Me.liquidaCorredorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property cuitCorredor() As Long
            Get
                Return Me.cuitCorredorField
            End Get
            Set(value As Long)
                Me.cuitCorredorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property cuitCorredorSpecified() As Boolean
            Get
                Return Me.cuitCorredorFieldSpecified
            End Get
            Set(value As Boolean)
                Me.cuitCorredorFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroIngBrutoCorredor() As Long
            Get
                Return Me.nroIngBrutoCorredorField
            End Get
            Set(value As Long)
                Me.nroIngBrutoCorredorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property nroIngBrutoCorredorSpecified() As Boolean
            Get
                Return Me.nroIngBrutoCorredorFieldSpecified
            End Get
            Set(value As Boolean)
                Me.nroIngBrutoCorredorFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property codGrano() As Long
            Get
                Return Me.codGranoField
            End Get
            Set(value As Long)
                Me.codGranoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property pesoNetoEnTn() As Decimal
            Get
                Return Me.pesoNetoEnTnField
            End Get
            Set(value As Decimal)
                Me.pesoNetoEnTnField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property campania() As Long
            Get
                Return Me.campaniaField
            End Get
            Set(value As Long)
                Me.campaniaField = value
            End Set
        End Property

        ''' <summary>
        ''' Date only on the wire: any time component is dropped when written and the read value has
        ''' a time of midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> _
        Public Property fechaPrecioOperacion() As Date
            Get
                Return Me.fechaPrecioOperacionField
            End Get
            Set(value As Date)
                Me.fechaPrecioOperacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property codPuerto() As Long
            Get
                Return Me.codPuertoField
            End Get
            Set(value As Long)
                Me.codPuertoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property descripcionPuertoLocalidad() As String
            Get
                Return Me.descripcionPuertoLocalidadField
            End Get
            Set(value As String)
                Me.descripcionPuertoLocalidadField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property otraLocalidad() As String
            Get
                Return Me.otraLocalidadField
            End Get
            Set(value As String)
                Me.otraLocalidadField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property precioReferenciaTn() As Decimal
            Get
                Return Me.precioReferenciaTnField
            End Get
            Set(value As Decimal)
                Me.precioReferenciaTnField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property precioOperacionTn() As Decimal
            Get
                Return Me.precioOperacionTnField
            End Get
            Set(value As Decimal)
                Me.precioOperacionTnField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property alicuotaIvaOperacion() As Decimal
            Get
                Return Me.alicuotaIvaOperacionField
            End Get
            Set(value As Decimal)
                Me.alicuotaIvaOperacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property deduccion() As LsgDeduccionType()
            Get
                Return Me.deduccionField
            End Get
            Set(value As LsgDeduccionType())
                Me.deduccionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute("percepcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property percepcion() As LsgPercepcionType()
            Get
                Return Me.percepcionField
            End Get
            Set(value As LsgPercepcionType())
                Me.percepcionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property totalDeducciones() As Decimal
            Get
                Return Me.totalDeduccionesField
            End Get
            Set(value As Decimal)
                Me.totalDeduccionesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property totalDeduccionesSpecified() As Boolean
            Get
                Return Me.totalDeduccionesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.totalDeduccionesFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property todalPercepciones() As Decimal
            Get
                Return Me.todalPercepcionesField
            End Get
            Set(value As Decimal)
                Me.todalPercepcionesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property todalPercepcionesSpecified() As Boolean
            Get
                Return Me.todalPercepcionesFieldSpecified
            End Get
            Set(value As Boolean)
                Me.todalPercepcionesFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property codProvinciaOperacion() As Short
            Get
                Return Me.codProvinciaOperacionField
            End Get
            Set(value As Short)
                Me.codProvinciaOperacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property codLocalidadOperacion() As Long
            Get
                Return Me.codLocalidadOperacionField
            End Get
            Set(value As Long)
                Me.codLocalidadOperacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property localidadEmision() As String
            Get
                Return Me.localidadEmisionField
            End Get
            Set(value As String)
                Me.localidadEmisionField = value
            End Set
        End Property

        ''' <summary>
        ''' Mapped to xs:integer but held as a String, so the digits are carried as text and are not
        ''' limited by Long's range; this class checks nothing about their content.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> _
        Public Property nroContrato() As String
            Get
                Return Me.nroContratoField
            End Get
            Set(value As String)
                Me.nroContratoField = value
            End Set
        End Property

        ''' <summary>
        ''' Nested object written only when not Nothing; when present, all four of its members are
        ''' always written because none has a flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property facturaPapel() As LsgFacturaPapelBaseType
            Get
                Return Me.facturaPapelField
            End Get
            Set(value As LsgFacturaPapelBaseType)
                Me.facturaPapelField = value
            End Set
        End Property

        ''' <summary>
        ''' Returned as plain text; this class attaches no meaning to particular values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set(value As String)
                Me.estadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set(value As String)
                Me.datosAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One deduccion entry: detalleAclaratoria text, a baseCalculo amount and an alicuotaIVA rate,
    ''' all written whenever the entry exists. No amount derived from baseCalculo and alicuotaIVA is
    ''' stored here, so any such figure is computed outside this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgDeduccionType

        Private detalleAclaratoriaField As String

        ''' <summary>
        ''' Always written, so an entry created without assigning it sends 0.
        ''' </summary>
        Private baseCalculoField As Decimal

        Private alicuotaIVAField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property detalleAclaratoria() As String
            Get
                Return Me.detalleAclaratoriaField
            End Get
            Set(value As String)
                Me.detalleAclaratoriaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property baseCalculo() As Decimal
            Get
                Return Me.baseCalculoField
            End Get
            Set(value As Decimal)
                Me.baseCalculoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property alicuotaIVA() As Decimal
            Get
                Return Me.alicuotaIVAField
            End Get
            Set(value As Decimal)
                Me.alicuotaIVAField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds facturaPapel data: nroCAI, nroFacturaPapel, fechaFactura and tipoComprobante. None has
    ''' a Specified flag, so attaching an instance to LsgBaseType.facturaPapel sends all four, with
    ''' 0, Date.MinValue or the enum's zero value for any left unassigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgFacturaPapelBaseType

        Private nroCAIField As Long

        Private nroFacturaPapelField As Long

        Private fechaFacturaField As Date

        Private tipoComprobanteField As LsgTipoComprobanteFacturaType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroCAI() As Long
            Get
                Return Me.nroCAIField
            End Get
            Set(value As Long)
                Me.nroCAIField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property nroFacturaPapel() As Long
            Get
                Return Me.nroFacturaPapelField
            End Get
            Set(value As Long)
                Me.nroFacturaPapelField = value
            End Set
        End Property

        ''' <summary>
        ''' Written in yyyy-MM-dd form with the time dropped, the same as the other date members in
        ''' this namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> _
        Public Property fechaFactura() As Date
            Get
                Return Me.fechaFacturaField
            End Get
            Set(value As Date)
                Me.fechaFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Always written; an unassigned value is the enum's zero value, which the serializer
        ''' writes as that member's name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property tipoComprobante() As LsgTipoComprobanteFacturaType
            Get
                Return Me.tipoComprobanteField
            End Get
            Set(value As LsgTipoComprobanteFacturaType)
                Me.tipoComprobanteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups one liquidacion with its autorizacion and its ajuste. Each of the three is a
    ''' reference written only when not Nothing, so a reader may find any combination present and
    ''' must test each before use.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgLiquidacionesType

        ''' <summary>
        ''' LsgBaseType instance; its own flags, not this class, decide which of its optional
        ''' members appear.
        ''' </summary>
        Private liquidacionField As LsgBaseType

        Private autorizacionField As LsgResp2Type

        ''' <summary>
        ''' Adjustment data for the same entry; may be Nothing when the XML holds no ajuste element.
        ''' </summary>
        Private ajusteField As LsgAjusteBaseRespType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property liquidacion() As LsgBaseType
            Get
                Return Me.liquidacionField
            End Get
            Set(value As LsgBaseType)
                Me.liquidacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property autorizacion() As LsgResp2Type
            Get
                Return Me.autorizacionField
            End Get
            Set(value As LsgResp2Type)
                Me.autorizacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property ajuste() As LsgAjusteBaseRespType
            Get
                Return Me.ajusteField
            End Get
            Set(value As LsgAjusteBaseRespType)
                Me.ajusteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Top-level result: liquidaciones entries, an optional pdf, and three lists of
    ''' code/description items for errores, erroresFormato and eventos. Each list is Nothing when
    ''' its element is absent, so a caller checks liquidaciones and the error lists for Nothing
    ''' before reading them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")> _
    <System.SerializableAttribute()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/")> _
    Public Class LsgConsultaReturnType

        ''' <summary>
        ''' Unwrapped list: each entry is a liquidaciones element directly under the result, and the
        ''' array stays Nothing when none arrive.
        ''' </summary>
        Private liquidacionesField() As LsgLiquidacionesType

        Private pdfField() As Byte

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        <System.Xml.Serialization.XmlElementAttribute("liquidaciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property liquidaciones() As LsgLiquidacionesType()
            Get
                Return Me.liquidacionesField
            End Get
            Set(value As LsgLiquidacionesType())
                Me.liquidacionesField = value
            End Set
        End Property

        ''' <summary>
        ''' base64Binary turns every 3 bytes into 4 characters, so a 300-byte document travels as
        ''' 400 characters of text and is decoded back into a byte array on read; Nothing writes no
        ''' pdf element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")> _
        Public Property pdf() As Byte()
            Get
                Return Me.pdfField
            End Get
            Set(value As Byte())
                Me.pdfField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArray plus XmlArrayItem give a wrapper element named errores holding one error child
        ''' per item; IsNullable False means items are not written with xsi:nil. An absent errores
        ''' element leaves the property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set(value As LpgCodigoDescripcionType())
                Me.erroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same item name error as errores; only the wrapper element name erroresFormato
        ''' tells the two lists apart, so changing either wrapper name mixes or loses entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set(value As LpgCodigoDescripcionType())
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper pattern, with each item written as an evento element inside eventos; the
        ''' items share the code/description type used by both error lists.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=False)> _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set(value As LpgCodigoDescripcionType())
                Me.eventosField = value
            End Set
        End Property
    End Class

End Namespace
