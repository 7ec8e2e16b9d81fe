' Defines plain data classes that XmlSerializer maps to and from the XML messages of a remote web
' service. Each class keeps private backing fields behind get/set properties, and the attributes
' on those properties fix element names, nesting, namespaces and which values may be left out. The
' ...ReturnType classes pair a payload (certificates, waybill entries, one authorization, or
' adjustment results) with three wrapped lists: errores, erroresFormato and eventos. The
' adjustment response nests two LsgAjusteCredDebRespType objects and one LsgTotalesUnificadosType,
' and each LsgAjusteCredDebRespType holds arrays of LpgImportesNetoAjustadoType and
' LsgPercepcionType. No member validates or computes anything: every value is stored and returned
' exactly as it was set or read.
Namespace lpgAFIP

    ''' <summary>
    ''' XmlType places this class in the service's XML namespace, and Form Unqualified on every
    ''' property leaves the child elements with no namespace. If either setting changes, the
    ''' serializer no longer recognises the incoming elements and the properties stay at their
    ''' defaults. Serializable also lets the fields, including any Specified flags, pass through
    ''' runtime serialization. DebuggerStepThrough makes the debugger step over these trivial
    ''' accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CgBuscarCertConSaldoDisponibleReturnType

        ''' <summary>
        ''' Backing store for the certificado items. It is Nothing until the caller assigns an array
        ''' or the deserializer reads certificado elements, so code that loops over the response
        ''' must test for Nothing first.
        ''' </summary>
        Private certificadoField() As CgCertificadoType

        ''' <summary>
        ''' The errores and erroresFormato lists use the same item type and the same item element
        ''' name. Only the wrapper element tells them apart.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' XmlElement on an array, with no XmlArray, writes one certificado element per item
        ''' directly inside the parent, with no wrapper. Two certificates therefore appear as two
        ''' sibling certificado elements next to the errores block.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("certificado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certificado() As CgCertificadoType()
            Get
                Return Me.certificadoField
            End Get
            Set
                ' The array reference is stored as given, not copied. Changes the caller later
                ' makes to the same array show through this property.
                Me.certificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlArray plus XmlArrayItem produce a wrapper element, named errores after the property,
        ''' that holds one error element per item. IsNullable false means a Nothing entry in the
        ''' array is skipped rather than written as a nil element, so fewer error elements can be
        ''' written than the array holds.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property

        ''' <summary>
        ''' The wrapper name comes from the property name because XmlArray gives none. Renaming this
        ''' VB property would rename the wire element, and it would then no longer match the
        ''' erroresFormato block that the service sends.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Items here are named evento, not error. If the response carries no eventos element, the
        ''' property keeps its Nothing default.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one waybill entry as returned inside a ctg element of the search response. Only
    ''' cuitRemitenteComercial has a Specified flag. Every other scalar is always written, so unset
    ''' numbers go out as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CgCartaDePorteType

        ''' <summary>
        ''' Long backing fields default to 0. With no Specified companion, a 0 here cannot be told
        ''' apart from an element that carried 0.
        ''' </summary>
        Private campaniaField As Long

        Private nroPlantaField As Integer

        Private nroCtgField As Long

        ''' <summary>
        ''' Element typed by CgTipoCtgType. Its value is stored exactly as received.
        ''' </summary>
        Private tipoCtgField As CgTipoCtgType

        ''' <summary>
        ''' Kept as String, so leading zeros and any non-digit characters survive a round trip. When
        ''' the value is Nothing, the element is left out on write.
        ''' </summary>
        Private nroCartaPorteField As String

        Private kilosConfirmadosField As Long

        ''' <summary>
        ''' Date defaults to Date.MinValue. Because this field has no Specified flag, that default
        ''' is written out when no value is assigned.
        ''' </summary>
        Private fechaConfirmacionCtgField As Date

        Private codGranoField As Long

        ''' <summary>
        ''' The one optional value in this class. It is paired with the flag below, which decides
        ''' whether the element exists in the XML.
        ''' </summary>
        Private cuitRemitenteComercialField As Long

        ''' <summary>
        ''' False by default, so cuitRemitenteComercial stays out of the XML unless the flag is set
        ''' or the element was present on read.
        ''' </summary>
        Private cuitRemitenteComercialFieldSpecified As Boolean

        Private cuitLiquidaField As Long

        Private cuitCertificaField As Long

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property campania() As Long
            Get
                Return Me.campaniaField
            End Get
            Set
                Me.campaniaField = value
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCtg() As Long
            Get
                Return Me.nroCtgField
            End Get
            Set
                Me.nroCtgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCtg() As CgTipoCtgType
            Get
                Return Me.tipoCtgField
            End Get
            Set
                Me.tipoCtgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCartaPorte() As String
            Get
                Return Me.nroCartaPorteField
            End Get
            Set
                Me.nroCartaPorteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kilosConfirmados() As Long
            Get
                Return Me.kilosConfirmadosField
            End Get
            Set
                Me.kilosConfirmadosField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType date writes only the calendar day, in xs:date form. Any time of day is dropped
        ''' on write and comes back as midnight on read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaConfirmacionCtg() As Date
            Get
                Return Me.fechaConfirmacionCtgField
            End Get
            Set
                Me.fechaConfirmacionCtgField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGrano() As Long
            Get
                Return Me.codGranoField
            End Get
            Set
                Me.codGranoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRemitenteComercial() As Long
            Get
                Return Me.cuitRemitenteComercialField
            End Get
            Set
                Me.cuitRemitenteComercialField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag itself out of the XML. The serializer pairs it with
        ''' cuitRemitenteComercial through the Specified name suffix. If a caller sets
        ''' cuitRemitenteComercial but leaves this False, the element is not written at all. On
        ''' read, the flag becomes True only when the element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitRemitenteComercialSpecified() As Boolean
            Get
                Return Me.cuitRemitenteComercialFieldSpecified
            End Get
            Set
                Me.cuitRemitenteComercialFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' No Specified companion, so this element is always written, and an unset value goes out
        ''' as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitLiquida() As Long
            Get
                Return Me.cuitLiquidaField
            End Get
            Set
                Me.cuitLiquidaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCertifica() As Long
            Get
                Return Me.cuitCertificaField
            End Get
            Set
                Me.cuitCertificaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response to a waybill search: any number of ctg entries, followed by the same three
    ''' diagnostic lists that the other ...ReturnType classes carry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CgBuscarCtgReturnType

        ''' <summary>
        ''' Nothing until assigned or read. A response that carries only errors leaves this at
        ''' Nothing.
        ''' </summary>
        Private ctgField() As CgCartaDePorteType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' Unwrapped like certificado above. Each CgCartaDePorteType becomes its own ctg element
        ''' directly under the response element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ctg", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As CgCartaDePorteType()
            Get
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property

        ''' <summary>
        ''' Same layout as errores in the certificate response. Error entries sit in an errores
        ''' wrapper as error items, and Nothing entries in the array are skipped on write.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Items are written as evento elements inside an eventos wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response carrying a single authorization object rather than an array, plus the three
    ''' diagnostic lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CgAutorizarReturnType

        ''' <summary>
        ''' A reference field. It stays Nothing when the autorizacion element is absent, for example
        ''' when only errors came back, so check it before reading its members.
        ''' </summary>
        Private autorizacionField As CgAutorizacionType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' XmlElement without an explicit name uses the property name autorizacion as the element
        ''' name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property autorizacion() As CgAutorizacionType
            Get
                Return Me.autorizacionField
            End Get
            Set
                Me.autorizacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Four required values with no Specified flags and no error lists, unlike the ...ReturnType
    ''' classes. All four elements are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CgAutorizarPreexistenteFusionType

        ''' <summary>
        ''' Integer backing field, while the other numeric identifiers in this class are Long. The
        ''' XML text is written the same way for both types.
        ''' </summary>
        Private nroPlantaField As Integer

        ''' <summary>
        ''' Defaults to 0, which is written as-is when the caller does not assign a value.
        ''' </summary>
        Private nroCertificadoDepositoPreexistenteField As Long

        ''' <summary>
        ''' The time part of this Date is discarded by the date DataType on the property below.
        ''' </summary>
        Private fechaEmisionCertificadoDepositoPreexistenteField As Date

        ''' <summary>
        ''' Decimal keeps its exact scale, with no binary rounding.
        ''' </summary>
        Private pesoNetoField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPlanta As Integer
            Get
                Return Me.nroPlantaField
            End Get
            Set
                Me.nroPlantaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCertificadoDepositoPreexistente As Long
            Get
                Return Me.nroCertificadoDepositoPreexistenteField
            End Get
            Set
                Me.nroCertificadoDepositoPreexistenteField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as a plain xs:date. A Date.MinValue left in place is sent as the first day of
        ''' year 1.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaEmisionCertificadoDepositoPreexistente As Date
            Get
                Return Me.fechaEmisionCertificadoDepositoPreexistenteField
            End Get
            Set
                Me.fechaEmisionCertificadoDepositoPreexistenteField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer formats Decimal with invariant rules, so a value such as 1234.5 is written
        ''' with a period regardless of the thread culture.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNeto As Decimal
            Get
                Return Me.pesoNetoField
            End Get
            Set
                Me.pesoNetoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds one side of a settlement adjustment. LsgAjustarXCoeContratoReturnType uses this same
    ''' type for both its ajusteCredito and ajusteDebito members. Every scalar here has a Specified
    ''' flag, so any of them may be absent. The two arrays are written unwrapped, and a Nothing
    ''' array writes no elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LsgAjusteCredDebRespType

        ''' <summary>
        ''' Value and flag are separate fields. The value keeps whatever was assigned even while the
        ''' flag is False, but it is then neither written nor meaningful.
        ''' </summary>
        Private nroOpComercialField As Long

        ''' <summary>
        ''' Set True by the deserializer only when nroOpComercial is present. Callers should read
        ''' nroOpComercial only after checking this flag.
        ''' </summary>
        Private nroOpComercialFieldSpecified As Boolean

        Private fechaLiquidacionField As Date

        ''' <summary>
        ''' Guards fechaLiquidacion. If this flag is False, the Date value holds Date.MinValue or a
        ''' stale assignment and should not be shown.
        ''' </summary>
        Private fechaLiquidacionFieldSpecified As Boolean

        Private precioOperacionField As Decimal

        Private precioOperacionFieldSpecified As Boolean

        Private subTotalField As Decimal

        Private subTotalFieldSpecified As Boolean

        Private importeIVAField As Decimal

        Private importeIVAFieldSpecified As Boolean

        ''' <summary>
        ''' totalPesoNeto is a Long, unlike the Decimal amounts around it, so a fractional weight in
        ''' the XML would fail to deserialize.
        ''' </summary>
        Private totalPesoNetoField As Long

        Private totalPesoNetoFieldSpecified As Boolean

        ''' <summary>
        ''' Array of adjusted amount lines, with no Specified flag. Absence is signalled by Nothing.
        ''' </summary>
        Private importeField() As LpgImportesNetoAjustadoType

        Private percepcionField() As LsgPercepcionType

        Private totalPercepcionField As Decimal

        Private totalPercepcionFieldSpecified As Boolean

        Private totalNetoAPagarField As Decimal

        Private totalNetoAPagarFieldSpecified As Boolean

        Private totalPagoSegunCondicionField As Decimal

        Private totalPagoSegunCondicionFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOpComercial() As Long
            Get
                Return Me.nroOpComercialField
            End Get
            Set
                Me.nroOpComercialField = value
            End Set
        End Property

        ''' <summary>
        ''' Same Specified pattern as every optional scalar in this class: XmlIgnore hides the flag,
        ''' and the name suffix links it to nroOpComercial.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroOpComercialSpecified() As Boolean
            Get
                Return Me.nroOpComercialFieldSpecified
            End Get
            Set
                Me.nroOpComercialFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' xs:date element. Only the day is kept, and it is sent only when
        ''' fechaLiquidacionSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaLiquidacion() As Date
            Get
                Return Me.fechaLiquidacionField
            End Get
            Set
                Me.fechaLiquidacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaLiquidacionSpecified() As Boolean
            Get
                Return Me.fechaLiquidacionFieldSpecified
            End Get
            Set
                Me.fechaLiquidacionFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioOperacion() As Decimal
            Get
                Return Me.precioOperacionField
            End Get
            Set
                Me.precioOperacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioOperacionSpecified() As Boolean
            Get
                Return Me.precioOperacionFieldSpecified
            End Get
            Set
                Me.precioOperacionFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subTotal() As Decimal
            Get
                Return Me.subTotalField
            End Get
            Set
                Me.subTotalField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property subTotalSpecified() As Boolean
            Get
                Return Me.subTotalFieldSpecified
            End Get
            Set
                Me.subTotalFieldSpecified = value
            End Set
        End Property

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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPesoNeto() As Long
            Get
                Return Me.totalPesoNetoField
            End Get
            Set
                Me.totalPesoNetoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPesoNetoSpecified() As Boolean
            Get
                Return Me.totalPesoNetoFieldSpecified
            End Get
            Set
                Me.totalPesoNetoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Each LpgImportesNetoAjustadoType item is written as an importe element directly here.
        ''' That item type also has a child element named importe, so the XML shows importe nested
        ''' inside importe, and a reader of the raw message must not confuse the two levels.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("importe", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As LpgImportesNetoAjustadoType()
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

        ''' <summary>
        ''' Unwrapped percepcion items, one element per array entry, with no enclosing percepciones
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("percepcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property percepcion() As LsgPercepcionType()
            Get
                Return Me.percepcionField
            End Get
            Set
                Me.percepcionField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored as received. Nothing here checks it against the sum of the percepcion entries.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPercepcion() As Decimal
            Get
                Return Me.totalPercepcionField
            End Get
            Set
                Me.totalPercepcionField = value
            End Set
        End Property

        ''' <summary>
        ''' When False, totalPercepcion is left out even if percepcion items are present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPercepcionSpecified() As Boolean
            Get
                Return Me.totalPercepcionFieldSpecified
            End Get
            Set
                Me.totalPercepcionFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' An independent optional value. It is not derived from subTotal, importeIVA or
        ''' totalPercepcion anywhere in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalNetoAPagar() As Decimal
            Get
                Return Me.totalNetoAPagarField
            End Get
            Set
                Me.totalNetoAPagarField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalNetoAPagarSpecified() As Boolean
            Get
                Return Me.totalNetoAPagarFieldSpecified
            End Get
            Set
                Me.totalNetoAPagarFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Like the other totals, it is written only when its Specified flag below is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPagoSegunCondicion() As Decimal
            Get
                Return Me.totalPagoSegunCondicionField
            End Get
            Set
                Me.totalPagoSegunCondicionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPagoSegunCondicionSpecified() As Boolean
            Get
                Return Me.totalPagoSegunCondicionFieldSpecified
            End Get
            Set
                Me.totalPagoSegunCondicionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One adjusted amount line. None of its members has a Specified flag, so all four elements are
    ''' always written: unset decimals go out as 0, and a Nothing concepto is left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LpgImportesNetoAjustadoType

        ''' <summary>
        ''' Its element name importe is the same as the name of the array element that wraps each
        ''' instance of this class.
        ''' </summary>
        Private importeField As Decimal

        Private conceptoField As String

        ''' <summary>
        ''' alicuota and ivaCalculado are held as separate values. No code here computes
        ''' ivaCalculado from importe and alicuota, so a mismatch between them is passed through
        ''' unchanged.
        ''' </summary>
        Private alicuotaField As Decimal

        Private ivaCalculadoField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property

        ''' <summary>
        ''' String element. When it is Nothing, the element is left out instead of being written
        ''' empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property concepto As String
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuota As Decimal
            Get
                Return Me.alicuotaField
            End Get
            Set
                Me.alicuotaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written even when it is 0, because there is no companion flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ivaCalculado As Decimal
            Get
                Return Me.ivaCalculadoField
            End Get
            Set
                Me.ivaCalculadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One perception entry with a text note and two required decimals. There are no Specified
    ''' flags, so baseCalculo and alicuota are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LsgPercepcionType

        ''' <summary>
        ''' Left out of the XML when Nothing. An empty string would instead produce an empty
        ''' element.
        ''' </summary>
        Private detalleAclaratoriaField As String

        Private baseCalculoField As Decimal

        Private alicuotaField As Decimal

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleAclaratoria As String
            Get
                Return Me.detalleAclaratoriaField
            End Get
            Set
                Me.detalleAclaratoriaField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as received. Nothing here multiplies baseCalculo by alicuota.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseCalculo As Decimal
            Get
                Return Me.baseCalculoField
            End Get
            Set
                Me.baseCalculoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuota As Decimal
            Get
                Return Me.alicuotaField
            End Get
            Set
                Me.alicuotaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response to an adjustment request. Here the three diagnostic lists are declared before the
    ''' payload, while the other ...ReturnType classes declare them after. With no Order values set,
    ''' the serializer in practice writes elements in declaration order, so moving these properties
    ''' changes the element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LsgAjustarXCoeContratoReturnType

        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

        Private eventosField() As LpgCodigoDescripcionType

        ''' <summary>
        ''' ptoEmision and nroOrden are both optional and each has its own flag. One can be present
        ''' while the other is absent.
        ''' </summary>
        Private ptoEmisionField As Long

        Private ptoEmisionFieldSpecified As Boolean

        Private nroOrdenField As Long

        Private nroOrdenFieldSpecified As Boolean

        ''' <summary>
        ''' Kept as String even though its element type is integer, so the text is not limited to
        ''' the range of Long. It has no Specified flag, and a Nothing value simply leaves the
        ''' element out.
        ''' </summary>
        Private nroContratoField As String

        Private coeAjustadoField As Long

        Private coeAjustadoFieldSpecified As Boolean

        Private coeField As Long

        Private coeFieldSpecified As Boolean

        ''' <summary>
        ''' Credit and debit adjustments share one type and are independent. Either can be Nothing
        ''' when its element is missing, so test each before use.
        ''' </summary>
        Private ajusteCreditoField As LsgAjusteCredDebRespType

        Private ajusteDebitoField As LsgAjusteCredDebRespType

        ''' <summary>
        ''' Nothing when the response carries no totalesUnificados element.
        ''' </summary>
        Private totalesUnificadosField As LsgTotalesUnificadosType

        ''' <summary>
        ''' Plain status text, stored as received. No set of allowed values is enforced here.
        ''' </summary>
        Private estadoField As String

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set
                Me.eventosField = value
            End Set
        End Property

        ''' <summary>
        ''' Read this value only when ptoEmisionSpecified is True, because a missing element leaves
        ''' it at 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ptoEmisionSpecified() As Boolean
            Get
                Return Me.ptoEmisionFieldSpecified
            End Get
            Set
                Me.ptoEmisionFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroOrdenSpecified() As Boolean
            Get
                Return Me.nroOrdenFieldSpecified
            End Get
            Set
                Me.nroOrdenFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' DataType integer sets the XML schema type of the element while the VB property stays a
        ''' String. A caller should put only an integer literal here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroContrato() As String
            Get
                Return Me.nroContratoField
            End Get
            Set
                Me.nroContratoField = value
            End Set
        End Property

        ''' <summary>
        ''' coeAjustado and coe are separate optional values, each with its own flag. A response may
        ''' carry either one, both, or neither.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coeAjustado() As Long
            Get
                Return Me.coeAjustadoField
            End Get
            Set
                Me.coeAjustadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property coeAjustadoSpecified() As Boolean
            Get
                Return Me.coeAjustadoFieldSpecified
            End Get
            Set
                Me.coeAjustadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Like coeAjustado, this defaults to 0 and is meaningful only when coeSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coe() As Long
            Get
                Return Me.coeField
            End Get
            Set
                Me.coeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property coeSpecified() As Boolean
            Get
                Return Me.coeFieldSpecified
            End Get
            Set
                Me.coeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the credit side, read from the ajusteCredito element. It is Nothing when that
        ''' element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteCredito() As LsgAjusteCredDebRespType
            Get
                Return Me.ajusteCreditoField
            End Get
            Set
                Me.ajusteCreditoField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the debit side, of the same type as ajusteCredito, read from the ajusteDebito
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteDebito() As LsgAjusteCredDebRespType
            Get
                Return Me.ajusteDebitoField
            End Get
            Set
                Me.ajusteDebitoField = value
            End Set
        End Property

        ''' <summary>
        ''' Combined totals. They are stored as sent and are not recomputed from ajusteCredito or
        ''' ajusteDebito.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalesUnificados() As LsgTotalesUnificadosType
            Get
                Return Me.totalesUnificadosField
            End Get
            Set
                Me.totalesUnificadosField = value
            End Set
        End Property

        ''' <summary>
        ''' Last element declared in this class, and so written after totalesUnificados.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Combined totals for an adjustment. Each of its seven Decimal values is optional, and each
    ''' has its own Specified flag that controls whether the element is written and records whether
    ''' it was read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LsgTotalesUnificadosType

        ''' <summary>
        ''' Defaults to 0 with its flag False, so a freshly created instance writes none of its
        ''' elements.
        ''' </summary>
        Private subtotalCredDebField As Decimal

        Private subtotalCredDebFieldSpecified As Boolean

        Private subtotalGeneralField As Decimal

        Private subtotalGeneralFieldSpecified As Boolean

        ''' <summary>
        ''' iva105 and iva21 are separate optional values. Setting one flag does not affect the
        ''' other.
        ''' </summary>
        Private iva105Field As Decimal

        Private iva105FieldSpecified As Boolean

        Private iva21Field As Decimal

        Private iva21FieldSpecified As Boolean

        Private totalBasePercepcionesField As Decimal

        Private totalBasePercepcionesFieldSpecified As Boolean

        Private importeNetoField As Decimal

        Private importeNetoFieldSpecified As Boolean

        Private pagoSegunCondicionField As Decimal

        Private pagoSegunCondicionFieldSpecified As Boolean

        ''' <summary>
        ''' Decimal element, formatted with invariant rules when written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subtotalCredDeb() As Decimal
            Get
                Return Me.subtotalCredDebField
            End Get
            Set
                Me.subtotalCredDebField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore hides this flag. The serializer uses it, through the Specified suffix, to
        ''' decide whether subtotalCredDeb is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property subtotalCredDebSpecified() As Boolean
            Get
                Return Me.subtotalCredDebFieldSpecified
            End Get
            Set
                Me.subtotalCredDebFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subtotalGeneral() As Decimal
            Get
                Return Me.subtotalGeneralField
            End Get
            Set
                Me.subtotalGeneralField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property subtotalGeneralSpecified() As Boolean
            Get
                Return Me.subtotalGeneralFieldSpecified
            End Get
            Set
                Me.subtotalGeneralFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Not derived from any other total in this class. The value is whatever was set or read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iva105() As Decimal
            Get
                Return Me.iva105Field
            End Get
            Set
                Me.iva105Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property iva105Specified() As Boolean
            Get
                Return Me.iva105FieldSpecified
            End Get
            Set
                Me.iva105FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when iva21Specified is True, even if the value is not 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iva21() As Decimal
            Get
                Return Me.iva21Field
            End Get
            Set
                Me.iva21Field = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property iva21Specified() As Boolean
            Get
                Return Me.iva21FieldSpecified
            End Get
            Set
                Me.iva21FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Unrelated in code to any percepcion array. This class holds only totals.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalBasePercepciones() As Decimal
            Get
                Return Me.totalBasePercepcionesField
            End Get
            Set
                Me.totalBasePercepcionesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalBasePercepcionesSpecified() As Boolean
            Get
                Return Me.totalBasePercepcionesFieldSpecified
            End Get
            Set
                Me.totalBasePercepcionesFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Check importeNetoSpecified before using this value. A missing element leaves it at 0,
        ''' which is indistinguishable from a real 0 without the flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeNeto() As Decimal
            Get
                Return Me.importeNetoField
            End Get
            Set
                Me.importeNetoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeNetoSpecified() As Boolean
            Get
                Return Me.importeNetoFieldSpecified
            End Get
            Set
                Me.importeNetoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Last element of the totals block, and likewise optional.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pagoSegunCondicion() As Decimal
            Get
                Return Me.pagoSegunCondicionField
            End Get
            Set
                Me.pagoSegunCondicionField = value
            End Set
        End Property

        ''' <summary>
        ''' Set True on read only if a pagoSegunCondicion element was present. Set it True before
        ''' writing, or the value is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pagoSegunCondicionSpecified() As Boolean
            Get
                Return Me.pagoSegunCondicionFieldSpecified
            End Get
            Set
                Me.pagoSegunCondicionFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
