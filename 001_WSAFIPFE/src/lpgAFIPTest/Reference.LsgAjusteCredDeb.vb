' Declares the data classes that XmlSerializer uses to read and write the XML of the web service
' named in each class's XmlType namespace. Each class is a plain set of private fields behind
' get/set properties with no logic of its own, so attributes alone decide element names, wrapping,
' namespace qualification and which values are written. The return types pair their payload with
' three lists of code/description entries: errors, format errors and events. The
' contract-adjustment result nests two credit/debit blocks and a unified-totals block, and those
' blocks nest amount and perception rows. Optional value members follow the XmlSerializer
' Specified pattern, so each value and its flag must be set together.
Option Strict On
Option Explicit On


Namespace lpgAFIPTest
    
    ''' <summary>
    ''' Result of a certificate search: repeated certificado elements plus optional errores,
    ''' erroresFormato and eventos wrappers. XmlType puts the type in the service namespace, and
    ''' Form Unqualified on every member writes the child elements with no namespace. XmlSerializer
    ''' ignores elements it cannot match, so changing either setting leaves properties at Nothing
    ''' without raising an error. Serializable also allows runtime binary serialization, and
    ''' DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgBuscarCertConSaldoDisponibleReturnType
        
        ''' <summary>
        ''' Starts as Nothing and stays so until the serializer or a caller assigns it, so test for
        ''' Nothing before looping over it.
        ''' </summary>
        Private certificadoField() As CgCertificadoType
        
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        Private eventosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' XmlElement on an array property writes one certificado element per item directly under
        ''' the parent, with no wrapper; a three-item array gives three sibling certificado
        ''' elements. Nothing or an empty array writes none, and on reading, a response with no
        ''' certificado element leaves the property Nothing rather than an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("certificado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certificado() As CgCertificadoType()
            Get
                ' Returns the stored array itself, not a copy, so a caller who replaces an item
                ' changes this object and what a later serialization writes.
                Return Me.certificadoField
            End Get
            Set
                Me.certificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray plus XmlArrayItem wraps the list: one errores element holding one error element
        ''' per entry. With IsNullable false, a Nothing entry in the array is skipped rather than
        ''' written as a nil element.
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
        ''' Uses the same item name, error, as errores; only the wrapper, which defaults to the
        ''' property name, keeps the two lists apart. Renaming this property would stop incoming
        ''' format errors from landing here.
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
        ''' Items here are named evento, not error. An evento inside an errores wrapper, or an error
        ''' inside eventos, is not matched and is dropped on reading.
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
    ''' One record for each ctg element of CgBuscarCtgReturnType. Apart from cuitRemitenteComercial,
    ''' every member is a value type with no Specified flag. Those members are therefore written on
    ''' every serialization even when never set: 0 for numbers, and the year-one default for the
    ''' date. On reading, a missing element leaves the same default, which cannot be told apart from
    ''' a real zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgCartaDePorteType
        
        Private campaniaField As Long
        
        Private nroPlantaField As Integer
        
        Private nroCtgField As Long
        
        Private tipoCtgField As CgTipoCtgType
        
        ''' <summary>
        ''' The only reference-typed member: Nothing omits the nroCartaPorte element, while the
        ''' numeric members around it are written regardless.
        ''' </summary>
        Private nroCartaPorteField As String
        
        Private kilosConfirmadosField As Long
        
        ''' <summary>
        ''' Holds a full Date, but the property's DataType date setting serializes only the calendar
        ''' day.
        ''' </summary>
        Private fechaConfirmacionCtgField As Date
        
        Private codGranoField As Long
        
        Private cuitRemitenteComercialField As Long
        
        ''' <summary>
        ''' Companion flag for cuitRemitenteComercialField; the flag, not the number, decides
        ''' whether the element appears.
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
        ''' DataType date writes an xs:date. A value of 2:30 PM on a given day goes out as that day
        ''' alone, and reading it back gives midnight, so the time of day does not survive a round
        ''' trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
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
        
        ''' <summary>
        ''' Optional: written only when cuitRemitenteComercialSpecified is True. Setting this
        ''' property does not set the flag, so a value of 5 assigned without the flag is left out of
        ''' the XML.
        ''' </summary>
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
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer finds it by the
        ''' member-plus-Specified naming pattern and sets it True when it reads a
        ''' cuitRemitenteComercial element, so False after reading means the element was absent.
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
        ''' Unlike cuitRemitenteComercial, this value has no flag, so it is written every time, as 0
        ''' if never set.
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
    ''' Result of a CTG search. It has the same layout as CgBuscarCertConSaldoDisponibleReturnType,
    ''' but its payload is repeated ctg elements read into CgCartaDePorteType records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgBuscarCtgReturnType
        
        ''' <summary>
        ''' Remains Nothing when the response holds no ctg element, so no match shows up as Nothing,
        ''' not as an empty array.
        ''' </summary>
        Private ctgField() As CgCartaDePorteType
        
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        Private eventosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Each CgCartaDePorteType in the array becomes its own ctg element at this level; order in
        ''' the array is the order written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ctg", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ctg() As CgCartaDePorteType()
            Get
                ' Hands back the live array; replacing an item in it changes what this result
                ' holds.
                Return Me.ctgField
            End Get
            Set
                Me.ctgField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One errores wrapper holding one error element per entry; Nothing omits the wrapper, and
        ''' an empty array writes an empty wrapper.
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
        ''' Shares the item name error with errores, so the wrapper name alone separates the two
        ''' lists when reading.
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
        ''' Items named evento; a Nothing entry is skipped because IsNullable is false.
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
    ''' Result of an authorization call: a single autorizacion element rather than an array,
    ''' followed by the same three message lists as the search results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgAutorizarReturnType
        
        ''' <summary>
        ''' A single reference, left Nothing when the response carries no autorizacion element;
        ''' check it before reading its members.
        ''' </summary>
        Private autorizacionField As CgAutorizacionType
        
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        Private eventosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' With no explicit name, the element takes the property name, autorizacion. A Nothing
        ''' value writes no element.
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
        
        ''' <summary>
        ''' XmlSerializer writes members in declaration order, so errores precedes erroresFormato
        ''' and eventos in the output. Moving these properties changes the element order.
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
        ''' Same error item name as errores; only the erroresFormato wrapper distinguishes them.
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
        ''' Event entries, written and read under their own eventos wrapper with evento items.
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
    ''' Four-member record with no arrays and no Specified flags. Every member is a value type, so
    ''' all four elements are written on each serialization, as 0 or the default date when not set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgAutorizarPreexistenteFusionType
        
        Private nroPlantaField As Integer
        
        Private nroCertificadoDepositoPreexistenteField As Long
        
        ''' <summary>
        ''' Stored as a whole Date; the property's DataType date setting drops the time part on
        ''' output.
        ''' </summary>
        Private fechaEmisionCertificadoDepositoPreexistenteField As Date
        
        ''' <summary>
        ''' Decimal keeps exact decimal digits, so a pesoNeto of 1234.56 is written as 1234.56 with
        ''' no binary rounding.
        ''' </summary>
        Private pesoNetoField As Decimal
        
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
        Public Property nroCertificadoDepositoPreexistente() As Long
            Get
                Return Me.nroCertificadoDepositoPreexistenteField
            End Get
            Set
                Me.nroCertificadoDepositoPreexistenteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as an xs:date, so any time of day assigned here is lost when written and read
        ''' back.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmisionCertificadoDepositoPreexistente() As Date
            Get
                Return Me.fechaEmisionCertificadoDepositoPreexistenteField
            End Get
            Set
                Me.fechaEmisionCertificadoDepositoPreexistenteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNeto() As Decimal
            Get
                Return Me.pesoNetoField
            End Get
            Set
                Me.pesoNetoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One credit or debit block of a contract adjustment; LsgAjustarXCoeContratoReturnType holds
    ''' one instance for each side. Every scalar is optional and paired with a Specified flag, so an
    ''' instance built by hand writes only the members whose flag was set. The importe and
    ''' percepcion arrays appear under it as repeated sibling elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LsgAjusteCredDebRespType
        
        Private nroOpComercialField As Long
        
        ''' <summary>
        ''' Each FieldSpecified flag in this class backs the matching XmlIgnore property below and
        ''' starts False, so a new instance serializes to an element with no scalar children.
        ''' </summary>
        Private nroOpComercialFieldSpecified As Boolean
        
        Private fechaLiquidacionField As Date
        
        Private fechaLiquidacionFieldSpecified As Boolean
        
        Private precioOperacionField As Decimal
        
        Private precioOperacionFieldSpecified As Boolean
        
        Private subTotalField As Decimal
        
        Private subTotalFieldSpecified As Boolean
        
        Private importeIVAField As Decimal
        
        Private importeIVAFieldSpecified As Boolean
        
        Private totalPesoNetoField As Long
        
        Private totalPesoNetoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Rows of LpgImportesNetoAjustadoType. Nothing in this class links these rows to subTotal
        ''' or importeIVA, so the totals are not recomputed when rows change.
        ''' </summary>
        Private importeField() As LpgImportesNetoAjustadoType
        
        ''' <summary>
        ''' Perception rows. As with importe, totalPercepcion is a separate stored value, not
        ''' derived from them here.
        ''' </summary>
        Private percepcionField() As LsgPercepcionType
        
        Private totalPercepcionField As Decimal
        
        Private totalPercepcionFieldSpecified As Boolean
        
        Private totalNetoAPagarField As Decimal
        
        Private totalNetoAPagarFieldSpecified As Boolean
        
        Private totalPagoSegunCondicionField As Decimal
        
        Private totalPagoSegunCondicionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written only when nroOpComercialSpecified is True. For example, nroOpComercial = 7 with
        ''' the flag left False gives no nroOpComercial element at all.
        ''' </summary>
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
        ''' Set True by XmlSerializer when it reads the element. False after reading means the
        ''' response left the member out, and nroOpComercial then reads 0.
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
        ''' Optional date: the flag decides whether it is written, and DataType date trims the value
        ''' to its day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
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
        
        ''' <summary>
        ''' With precioOperacionSpecified False the element is left out even when the value is
        ''' non-zero; with the flag True, a zero is written as 0.
        ''' </summary>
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
        
        ''' <summary>
        ''' Written only with subTotalSpecified True; the value is stored as assigned and not
        ''' checked against the importe rows.
        ''' </summary>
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
        
        ''' <summary>
        ''' Same optional pattern: importeIVASpecified must be True for this amount to appear in the
        ''' XML.
        ''' </summary>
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
        
        ''' <summary>
        ''' A Long, unlike the Decimal money members, so a fractional weight cannot be held here.
        ''' </summary>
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
        ''' Repeated importe elements directly under the block, with no wrapper; an empty array
        ''' writes nothing, the same as Nothing.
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
        ''' Repeated percepcion elements with no wrapper, placed after the importe elements in
        ''' declaration order.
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
        ''' A stored figure that no code in this class sums from the percepcion rows; it is written
        ''' only with totalPercepcionSpecified True.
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
        ''' Like the other totals, written only when totalNetoAPagarSpecified is True.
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
        ''' Optional like the rest; its flag is separate from totalNetoAPagarSpecified, so each
        ''' total must be flagged on its own.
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
        
        ''' <summary>
        ''' Becomes True on reading only if a totalPagoSegunCondicion element was present in the
        ''' response.
        ''' </summary>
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
    ''' One amount row holding importe, concepto, alicuota and ivaCalculado. No member has a
    ''' Specified flag, so the three Decimal members are always written, as 0 when unset, and
    ''' concepto is omitted when Nothing. ivaCalculado is stored as given, and no relation among the
    ''' three numbers is enforced here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgImportesNetoAjustadoType
        
        ''' <summary>
        ''' Decimal keeps the scale it was given; 100.10 is written as 100.10, not 100.1.
        ''' </summary>
        Private importeField As Decimal
        
        ''' <summary>
        ''' The only reference member; Nothing drops the concepto element from the row.
        ''' </summary>
        Private conceptoField As String
        
        Private alicuotaField As Decimal
        
        ''' <summary>
        ''' Stored rather than computed; changing importe or alicuota leaves this value untouched.
        ''' </summary>
        Private ivaCalculadoField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property concepto() As String
            Get
                Return Me.conceptoField
            End Get
            Set
                Me.conceptoField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ivaCalculado() As Decimal
            Get
                Return Me.ivaCalculadoField
            End Get
            Set
                Me.ivaCalculadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Perception row with a text detail, a calculation base and a rate. Like
    ''' LpgImportesNetoAjustadoType, it has no Specified flags, so both Decimal members are always
    ''' written and detalleAclaratoria is dropped when Nothing. No result of baseCalculo and
    ''' alicuota is stored in the row.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LsgPercepcionType
        
        ''' <summary>
        ''' Nothing omits the detalleAclaratoria element; an empty string writes an empty element
        ''' instead.
        ''' </summary>
        Private detalleAclaratoriaField As String
        
        ''' <summary>
        ''' Always written, so an unset base goes out as 0 rather than being left out.
        ''' </summary>
        Private baseCalculoField As Decimal
        
        Private alicuotaField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleAclaratoria() As String
            Get
                Return Me.detalleAclaratoriaField
            End Get
            Set
                Me.detalleAclaratoriaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseCalculo() As Decimal
            Get
                Return Me.baseCalculoField
            End Get
            Set
                Me.baseCalculoField = value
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
    End Class
    
    ''' <summary>
    ''' Result of a contract adjustment. It holds the three message lists, the optional identifiers
    ''' ptoEmision, nroOrden, coeAjustado and coe, the contract number as text, one
    ''' LsgAjusteCredDebRespType block each for credit and debit, a LsgTotalesUnificadosType block
    ''' and an estado string. Here the message lists come first, unlike the other return types, and
    ''' the XML follows this declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LsgAjustarXCoeContratoReturnType
        
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        Private eventosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Each optional Long in this class has its own flag field right after it; the flag starts
        ''' False, so the identifier is not written until its flag is set.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private ptoEmisionFieldSpecified As Boolean
        
        Private nroOrdenField As Long
        
        Private nroOrdenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held as a String because the property serializes it as xs:integer, which has no size
        ''' limit; the text passes through as the element content.
        ''' </summary>
        Private nroContratoField As String
        
        Private coeAjustadoField As Long
        
        Private coeAjustadoFieldSpecified As Boolean
        
        Private coeField As Long
        
        Private coeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Both blocks share LsgAjusteCredDebRespType; only the element name, ajusteCredito or
        ''' ajusteDebito, tells the two sides apart when reading.
        ''' </summary>
        Private ajusteCreditoField As LsgAjusteCredDebRespType
        
        Private ajusteDebitoField As LsgAjusteCredDebRespType
        
        ''' <summary>
        ''' Nothing omits the totalesUnificados element; the block itself may also be present with
        ''' none of its flags set.
        ''' </summary>
        Private totalesUnificadosField As LsgTotalesUnificadosType
        
        ''' <summary>
        ''' A free string; nothing in this class limits its values.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' Message lists sit at the top of this response, before the identifiers, because of their
        ''' declaration position.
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
        ''' Optional: needs ptoEmisionSpecified True to be written; on reading, an absent element
        ''' leaves 0 and the flag False.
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
        
        ''' <summary>
        ''' Same pattern as ptoEmision, with its own flag in nroOrdenSpecified.
        ''' </summary>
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
        ''' A contract number with more digits than a Long can hold is kept whole in the string, and
        ''' the setter accepts any text without parsing it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property nroContrato() As String
            Get
                Return Me.nroContratoField
            End Get
            Set
                Me.nroContratoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With coeAjustadoSpecified False this element is omitted. On reading, a missing element
        ''' leaves 0 and the flag False, so test the flag rather than comparing with 0.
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
        ''' Separate from coeAjustado, with its own flag; either can be present without the other.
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
        ''' Omitted when Nothing. Because the block's members carry their own Specified flags, a
        ''' non-Nothing block can still be written with no children.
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
        ''' Same type and rules as ajusteCredito; assigning the same instance to both properties
        ''' would write identical credit and debit blocks.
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
        ''' Written as an estado element when not Nothing, after every other member of the result.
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
    ''' Unified totals across the credit and debit blocks; every member is an optional Decimal with
    ''' its own Specified flag. The class only holds the values and does not compute
    ''' subtotalGeneral, importeNeto or pagoSegunCondicion from the other members. A caller that
    ''' changes one figure must keep the rest consistent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LsgTotalesUnificadosType
        
        Private subtotalCredDebField As Decimal
        
        Private subtotalCredDebFieldSpecified As Boolean
        
        Private subtotalGeneralField As Decimal
        
        Private subtotalGeneralFieldSpecified As Boolean
        
        ''' <summary>
        ''' iva105 and iva21 are separate stored amounts with separate flags; setting one flag has
        ''' no effect on the other.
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
        ''' Written only when subtotalCredDebSpecified is True. For example, subtotalCredDeb =
        ''' 150.25 writes 150.25 with the flag True and nothing with it False.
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
        ''' XmlSerializer sets this to True when it reads a subtotalCredDeb element, so False after
        ''' reading means the response had none.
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
        
        ''' <summary>
        ''' Not derived from subtotalCredDeb or the blocks; holds whatever was read or assigned.
        ''' </summary>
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
        ''' Needs iva105Specified True to be written, even when the value is non-zero.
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
        ''' Needs iva21Specified True; a zero with the flag set is written as 0.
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
        ''' Stored independently of the percepcion rows in the credit and debit blocks.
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
        ''' Optional like every member here; importeNetoSpecified decides whether the element is
        ''' written.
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
        ''' Last element in declaration order, so it follows importeNeto in the serialized block.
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
        ''' Final Specified flag, hidden from the XML by XmlIgnore. XmlSerializer sets it on
        ''' reading, and callers must set it by hand when building a request.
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
