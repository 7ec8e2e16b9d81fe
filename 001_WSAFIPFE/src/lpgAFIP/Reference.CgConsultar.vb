' Defines data classes that XmlSerializer maps to and from XML elements in the service's wslpg
' namespace. Each property only reads or writes its own private backing field, so instances share
' no state. CgConsultarReturnType sits at the top: it nests a CgAutorizacionType (holding
' CgPesosResumenType, CgServiciosResumenType and CgPlantaType), a CgCabeceraAutorizarType, further
' typed sections, plain values, a base64 byte array and three code and description arrays.
' Optional value members follow XmlSerializer's Specified convention: a value is written only when
' its paired Boolean flag is True, and on reading the flag becomes True only if the element was
' present. Callers must therefore assign a value and then set its flag, or the value is silently
' left out of the outgoing XML.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    ''' <summary>
    ''' Flat record of string, Decimal, Long and Date members with no nested types. Four value
    ''' members are optional through Specified flags, while alicuota has none and is written on
    ''' every serialization, even as its default 0. DebuggerStepThrough makes the debugger step over
    ''' these accessors, so breakpoints belong in calling code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgRetencionType
        
        ''' <summary>
        ''' String members need no flag. XmlSerializer leaves out an element whose string is
        ''' Nothing, so an unassigned codigoConcepto produces no element at all, whereas an empty
        ''' string produces an empty element.
        ''' </summary>
        Private codigoConceptoField As String
        
        Private detalleAclaratorioField As String
        
        Private baseCalculoField As Decimal
        
        ''' <summary>
        ''' Pairs with baseCalculoField by name, and while it is False the base is dropped. For
        ''' example, baseCalculo = 1500.25 with this flag still False sends no baseCalculo element.
        ''' </summary>
        Private baseCalculoFieldSpecified As Boolean
        
        ''' <summary>
        ''' No companion flag, so the rate always travels, and a record whose alicuota was never set
        ''' sends 0 rather than omitting it.
        ''' </summary>
        Private alicuotaField As Decimal
        
        ''' <summary>
        ''' The Long default of 0 is sent only when nroCertificadoRetencionSpecified is True.
        ''' </summary>
        Private nroCertificadoRetencionField As Long
        
        Private nroCertificadoRetencionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Starts as Date.MinValue. Through the date-typed property, only its calendar part is ever
        ''' written or read.
        ''' </summary>
        Private fechaCertificadoRetencionField As Date
        
        Private fechaCertificadoRetencionFieldSpecified As Boolean
        
        Private importeCertificadoRetencionField As Decimal
        
        Private importeCertificadoRetencionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unqualified form writes the child element with no namespace, even though the type itself
        ''' is bound to the service namespace. Every element member in these classes uses this form,
        ''' so incoming children are matched by local name alone.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoConcepto() As String
            Get
                Return Me.codigoConceptoField
            End Get
            Set
                ' Set without a parameter list receives the implicit value parameter. No
                ' validation runs, so any string, including Nothing, is stored as given.
                Me.codigoConceptoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleAclaratorio() As String
            Get
                Return Me.detalleAclaratorioField
            End Get
            Set
                Me.detalleAclaratorioField = value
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
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML itself. XmlSerializer still finds it through the
        ''' member-name-plus-Specified pattern, consults it when writing baseCalculo, and sets it to
        ''' True when that element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseCalculoSpecified() As Boolean
            Get
                Return Me.baseCalculoFieldSpecified
            End Get
            Set
                Me.baseCalculoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written unconditionally: to send a rate of 5.5, assign 5.5 here with no flag step,
        ''' unlike baseCalculo.
        ''' </summary>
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
        Public Property nroCertificadoRetencion() As Long
            Get
                Return Me.nroCertificadoRetencionField
            End Get
            Set
                Me.nroCertificadoRetencionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Renaming nroCertificadoRetencion or this flag breaks the name pairing. After that the
        ''' number would be written every time, including when it is 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroCertificadoRetencionSpecified() As Boolean
            Get
                Return Me.nroCertificadoRetencionFieldSpecified
            End Get
            Set
                Me.nroCertificadoRetencionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date maps to xs:date, so only the year-month-day part is written and any time
        ''' of day on the assigned value is lost.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaCertificadoRetencion() As Date
            Get
                Return Me.fechaCertificadoRetencionField
            End Get
            Set
                Me.fechaCertificadoRetencionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assign fechaCertificadoRetencion first and then set this to True. While it stays False,
        ''' the stored Date.MinValue is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaCertificadoRetencionSpecified() As Boolean
            Get
                Return Me.fechaCertificadoRetencionFieldSpecified
            End Get
            Set
                Me.fechaCertificadoRetencionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A 0 amount and a missing element look identical through this property. After
        ''' deserialization, check importeCertificadoRetencionSpecified to tell them apart.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCertificadoRetencion() As Decimal
            Get
                Return Me.importeCertificadoRetencionField
            End Get
            Set
                Me.importeCertificadoRetencionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeCertificadoRetencionSpecified() As Boolean
            Get
                Return Me.importeCertificadoRetencionFieldSpecified
            End Get
            Set
                Me.importeCertificadoRetencionFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Flat record built like LpgRetencionType. diasAlmacenaje, precioPKGdiario, comisionGastosAdm
    ''' and baseCalculo are optional through flags, codigoConcepto and detalleAclaratorio drop out
    ''' when Nothing, and alicuotaIva is always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgDeduccionType
        
        Private codigoConceptoField As String
        
        Private detalleAclaratorioField As String
        
        ''' <summary>
        ''' Day count held as Long. With diasAlmacenajeSpecified False, the default 0 is not sent
        ''' and cannot be told apart from an absent element on read.
        ''' </summary>
        Private diasAlmacenajeField As Long
        
        Private diasAlmacenajeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps fractional prices exact, so a value like 0.0125 round-trips without binary
        ''' rounding.
        ''' </summary>
        Private precioPKGdiarioField As Decimal
        
        Private precioPKGdiarioFieldSpecified As Boolean
        
        Private comisionGastosAdmField As Decimal
        
        Private comisionGastosAdmFieldSpecified As Boolean
        
        Private baseCalculoField As Decimal
        
        Private baseCalculoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Named alicuotaIva here but alicuotaIVA in CgConsultarReturnType. Element names come from
        ''' property names case-sensitively, so each spelling must stay as is to match its XML.
        ''' </summary>
        Private alicuotaIvaField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoConcepto() As String
            Get
                Return Me.codigoConceptoField
            End Get
            Set
                Me.codigoConceptoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleAclaratorio() As String
            Get
                Return Me.detalleAclaratorioField
            End Get
            Set
                Me.detalleAclaratorioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting diasAlmacenaje = 30 and diasAlmacenajeSpecified = True writes a diasAlmacenaje
        ''' element holding 30. With the flag False, nothing is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diasAlmacenaje() As Long
            Get
                Return Me.diasAlmacenajeField
            End Get
            Set
                Me.diasAlmacenajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer reads this flag for diasAlmacenaje. Assigning the value from code never
        ''' sets it automatically.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property diasAlmacenajeSpecified() As Boolean
            Get
                Return Me.diasAlmacenajeFieldSpecified
            End Get
            Set
                Me.diasAlmacenajeFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPKGdiario() As Decimal
            Get
                Return Me.precioPKGdiarioField
            End Get
            Set
                Me.precioPKGdiarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pairing rule for precioPKGdiario: set the value, then this flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPKGdiarioSpecified() As Boolean
            Get
                Return Me.precioPKGdiarioFieldSpecified
            End Get
            Set
                Me.precioPKGdiarioFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comisionGastosAdm() As Decimal
            Get
                Return Me.comisionGastosAdmField
            End Get
            Set
                Me.comisionGastosAdmField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Governs only comisionGastosAdm. The flags in this class are independent, so any subset
        ''' of the optional members can be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property comisionGastosAdmSpecified() As Boolean
            Get
                Return Me.comisionGastosAdmFieldSpecified
            End Get
            Set
                Me.comisionGastosAdmFieldSpecified = value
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
        
        ''' <summary>
        ''' Becomes True after reading any XML that contained baseCalculo, even when its value was
        ''' 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseCalculoSpecified() As Boolean
            Get
                Return Me.baseCalculoFieldSpecified
            End Get
            Set
                Me.baseCalculoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' No flag, so an unassigned alicuotaIva is sent as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIva() As Decimal
            Get
                Return Me.alicuotaIvaField
            End Get
            Set
                Me.alicuotaIvaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Top container tying the sections together. autorizacion and cabecera are omitted when
    ''' Nothing, seven value members carry Specified flags, pdf holds raw bytes, and three arrays
    ''' collect code and description entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgConsultarReturnType
        
        ''' <summary>
        ''' Stays Nothing when the incoming XML has no autorizacion element, so readers must check
        ''' it before reaching into pesosResumen or planta.
        ''' </summary>
        Private autorizacionField As CgAutorizacionType
        
        Private cabeceraField As CgCabeceraAutorizarType
        
        Private primariaField As CgAutorizarPrimariaType
        
        Private retiroTransferenciaField As CgAutorizarRetiroTransferenciaType
        
        Private preexistenteField As CgAutorizarPreexistenteType
        
        ''' <summary>
        ''' Same Integer width as CgPlantaType.nroPlanta, so values move between the two without
        ''' conversion.
        ''' </summary>
        Private nroPlantaField As Integer
        
        Private nroPlantaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long holds values beyond Integer's limit of 2147483647. This member is optional through
        ''' cuitDepositarioSpecified.
        ''' </summary>
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        Private alicuotaIVAField As Decimal
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        Private cuitRemitenteComercialField As Long
        
        Private cuitRemitenteComercialFieldSpecified As Boolean
        
        Private codLocalidadField As Long
        
        Private codLocalidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' Short holds only -32768 to 32767. A larger incoming number makes deserialization throw,
        ''' and a narrowing CShort from Integer or Long throws OverflowException when out of range.
        ''' </summary>
        Private codProvinciaField As Short
        
        Private codProvinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps fractional kilos exact; for example, 1234.567 round-trips unchanged.
        ''' </summary>
        Private kilosDisponibleField As Decimal
        
        Private kilosDisponibleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds decoded bytes, since base64 applies only at the XML boundary. Nothing means no pdf
        ''' element is written.
        ''' </summary>
        Private pdfField() As Byte
        
        ''' <summary>
        ''' An array is Nothing when its wrapper element is absent and zero-length when the wrapper
        ''' is present but empty, so loops need a null check first.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Uses the same error item name as errores; only the wrapper name erroresFormato separates
        ''' the two lists.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Entries of this list are written as evento elements inside an eventos wrapper.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Unlike the value members, this section needs no flag: a non-Nothing object is written
        ''' and Nothing is skipped.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cabecera() As CgCabeceraAutorizarType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Specified flag pairs with primaria, retiroTransferencia or preexistente, so whether
        ''' each appears in output depends only on the value it holds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property primaria() As CgAutorizarPrimariaType
            Get
                Return Me.primariaField
            End Get
            Set
                Me.primariaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property retiroTransferencia() As CgAutorizarRetiroTransferenciaType
            Get
                Return Me.retiroTransferenciaField
            End Get
            Set
                Me.retiroTransferenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property preexistente() As CgAutorizarPreexistenteType
            Get
                Return Me.preexistenteField
            End Get
            Set
                Me.preexistenteField = value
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
        
        ''' <summary>
        ''' A response without nroPlanta leaves nroPlanta at 0 and this flag False, so test the flag
        ''' instead of comparing with 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPlantaSpecified() As Boolean
            Get
                Return Me.nroPlantaFieldSpecified
            End Get
            Set
                Me.nroPlantaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with cuitDepositarioSpecified below. The flag decides output, not whether the
        ''' value is nonzero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositario() As Long
            Get
                Return Me.cuitDepositarioField
            End Get
            Set
                Me.cuitDepositarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The casing alicuotaIVA is the element name; LpgDeduccionType.alicuotaIva uses the other
        ''' spelling.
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
        Public Property cuitRemitenteComercial() As Long
            Get
                Return Me.cuitRemitenteComercialField
            End Get
            Set
                Me.cuitRemitenteComercialField = value
            End Set
        End Property
        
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
        ''' codLocalidad is a Long while codProvincia below is a Short, so copying from this member
        ''' to that one needs an explicit narrowing conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidad() As Long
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
        Public Property kilosDisponible() As Decimal
            Get
                Return Me.kilosDisponibleField
            End Get
            Set
                Me.kilosDisponibleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kilosDisponibleSpecified() As Boolean
            Get
                Return Me.kilosDisponibleFieldSpecified
            End Get
            Set
                Me.kilosDisponibleFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' base64Binary encoding means a three-byte array {1, 2, 3} is written as the text AQID and
        ''' decoded back to the same bytes on read.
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
        ''' XmlArray writes a wrapper element named errores with one error child per entry.
        ''' IsNullable False means a Nothing entry yields no child instead of an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                ' Returns the stored array reference itself, so changing its elements changes this
                ' object's state.
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter replaces the whole array; nothing merges new entries with the old list.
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
        ''' The item name here is evento, unlike the error name used by the two lists above, and
        ''' deserialization matches children only by that name.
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
    ''' Identification plus three summary sections. ptoEmision, nroOrden, coe and fechaCertificacion
    ''' have no flags and are always written, as 0 or Date.MinValue if never set, while
    ''' pesosResumen, serviciosResumen and planta are omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgAutorizacionType
        
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        Private coeField As Long
        
        Private estadoField As LpgEstadoCertificadoType
        
        ''' <summary>
        ''' No Specified flag, so an unassigned instance sends Date.MinValue in date form rather
        ''' than omitting the element.
        ''' </summary>
        Private fechaCertificacionField As Date
        
        ''' <summary>
        ''' pesosResumen, serviciosResumen and planta are classes, so each stays Nothing unless it
        ''' is assigned or read from XML.
        ''' </summary>
        Private pesosResumenField As CgPesosResumenType
        
        Private serviciosResumenField As CgServiciosResumenType
        
        Private plantaField As CgPlantaType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coe() As Long
            Get
                Return Me.coeField
            End Get
            Set
                Me.coeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As LpgEstadoCertificadoType
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' xs:date mapping again: the time-of-day part of fechaCertificacion is not kept across
        ''' serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaCertificacion() As Date
            Get
                Return Me.fechaCertificacionField
            End Get
            Set
                Me.fechaCertificacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a section stores the reference, so later changes to that object show up when
        ''' this one is serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesosResumen() As CgPesosResumenType
            Get
                Return Me.pesosResumenField
            End Get
            Set
                Me.pesosResumenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property serviciosResumen() As CgServiciosResumenType
            Get
                Return Me.serviciosResumenField
            End Get
            Set
                Me.serviciosResumenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property planta() As CgPlantaType
            Get
                Return Me.plantaField
            End Get
            Set
                Me.plantaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Five Decimal members, each always present in output: with no Specified flags, each is
    ''' written on every serialization and is 0 when unset. The class stores each value as assigned
    ''' and enforces no relation among them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgPesosResumenType
        
        Private pesoBrutoCertificadoField As Decimal
        
        Private pesoMermaVolatilField As Decimal
        
        Private pesoMermaSecadoField As Decimal
        
        Private pesoMermaZarandeoField As Decimal
        
        ''' <summary>
        ''' Stored as given; it is not computed from the four members above.
        ''' </summary>
        Private pesoNetoCertificadoField As Decimal
        
        ''' <summary>
        ''' Decimals are written in invariant form with a dot separator, so 1500.75 travels as
        ''' 1500.75 whatever the machine's culture.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoBrutoCertificado() As Decimal
            Get
                Return Me.pesoBrutoCertificadoField
            End Get
            Set
                Me.pesoBrutoCertificadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoMermaVolatil() As Decimal
            Get
                Return Me.pesoMermaVolatilField
            End Get
            Set
                Me.pesoMermaVolatilField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoMermaSecado() As Decimal
            Get
                Return Me.pesoMermaSecadoField
            End Get
            Set
                Me.pesoMermaSecadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoMermaZarandeo() As Decimal
            Get
                Return Me.pesoMermaZarandeoField
            End Get
            Set
                Me.pesoMermaZarandeoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoCertificado() As Decimal
            Get
                Return Me.pesoNetoCertificadoField
            End Get
            Set
                Me.pesoNetoCertificadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Six Decimal amounts, each always written. servicioTotal is stored as assigned, not derived
    ''' from the other five.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgServiciosResumenType
        
        Private servicioSecadoField As Decimal
        
        Private servicioZarandeoField As Decimal
        
        Private servicioOtrosField As Decimal
        
        Private servicioGastosGeneralesField As Decimal
        
        ''' <summary>
        ''' The element name follows this exact casing, importeIVA.
        ''' </summary>
        Private importeIVAField As Decimal
        
        Private servicioTotalField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioSecado() As Decimal
            Get
                Return Me.servicioSecadoField
            End Get
            Set
                Me.servicioSecadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioZarandeo() As Decimal
            Get
                Return Me.servicioZarandeoField
            End Get
            Set
                Me.servicioZarandeoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioOtros() As Decimal
            Get
                Return Me.servicioOtrosField
            End Get
            Set
                Me.servicioOtrosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioGastosGenerales() As Decimal
            Get
                Return Me.servicioGastosGeneralesField
            End Get
            Set
                Me.servicioGastosGeneralesField = value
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
        
        ''' <summary>
        ''' Writing a total does not adjust the component amounts, and changing a component does not
        ''' adjust the total.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property servicioTotal() As Decimal
            Get
                Return Me.servicioTotalField
            End Get
            Set
                Me.servicioTotalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Two flagged numeric members and one string. With nothing set, a CgPlantaType held by
    ''' CgAutorizacionType serializes as an empty planta element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgPlantaType
        
        Private nroPlantaField As Integer
        
        ''' <summary>
        ''' Same pairing rule as elsewhere: nroPlanta is sent only while this is True.
        ''' </summary>
        Private nroPlantaFieldSpecified As Boolean
        
        Private cuitTitularPlantaField As Long
        
        Private cuitTitularPlantaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Omitted when Nothing, whereas an empty string writes an empty element.
        ''' </summary>
        Private razonSocialTitularPlantaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPlanta() As Integer
            Get
                Return Me.nroPlantaField
            End Get
            Set
                Me.nroPlantaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPlantaSpecified() As Boolean
            Get
                Return Me.nroPlantaFieldSpecified
            End Get
            Set
                Me.nroPlantaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long widens from Integer implicitly, so assigning an Integer source needs no conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularPlanta() As Long
            Get
                Return Me.cuitTitularPlantaField
            End Get
            Set
                Me.cuitTitularPlantaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularPlantaSpecified() As Boolean
            Get
                Return Me.cuitTitularPlantaFieldSpecified
            End Get
            Set
                Me.cuitTitularPlantaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialTitularPlanta() As String
            Get
                Return Me.razonSocialTitularPlantaField
            End Get
            Set
                Me.razonSocialTitularPlantaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header section. ptoEmision, nroOrden, nroIngBrutoDepositario, codGrano and campania have no
    ''' flags and are always written; cuitDepositante, nroIngBrutoDepositante and cuitCorredor are
    ''' optional through flags; datosAdicionales drops out when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class CgCabeceraAutorizarType
        
        Private tipoCertificadoField As CgTipoCertificadoType
        
        ''' <summary>
        ''' Shares its name and Long type with CgAutorizacionType.ptoEmision, but the two are stored
        ''' separately and nothing here keeps them in step.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        Private nroIngBrutoDepositarioField As Long
        
        Private titularGranoField As CgTipoTitularGranoType
        
        Private cuitDepositanteField As Long
        
        ''' <summary>
        ''' Set this True after assigning cuitDepositante. For example, cuitDepositante =
        ''' 12345678901 is sent only once this flag is True.
        ''' </summary>
        Private cuitDepositanteFieldSpecified As Boolean
        
        Private nroIngBrutoDepositanteField As Long
        
        Private nroIngBrutoDepositanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' No flag, so a header built without codGrano still sends codGrano with the value 0.
        ''' </summary>
        Private codGranoField As Long
        
        ''' <summary>
        ''' campania is always written, like codGrano.
        ''' </summary>
        Private campaniaField As Long
        
        Private cuitCorredorField As Long
        
        Private cuitCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free text omitted when Nothing; this class enforces no length limit.
        ''' </summary>
        Private datosAdicionalesField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCertificado() As CgTipoCertificadoType
            Get
                Return Me.tipoCertificadoField
            End Get
            Set
                Me.tipoCertificadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoDepositario() As Long
            Get
                Return Me.nroIngBrutoDepositarioField
            End Get
            Set
                Me.nroIngBrutoDepositarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property titularGrano() As CgTipoTitularGranoType
            Get
                Return Me.titularGranoField
            End Get
            Set
                Me.titularGranoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositante() As Long
            Get
                Return Me.cuitDepositanteField
            End Get
            Set
                Me.cuitDepositanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositanteSpecified() As Boolean
            Get
                Return Me.cuitDepositanteFieldSpecified
            End Get
            Set
                Me.cuitDepositanteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional like cuitDepositante, with its own independent flag, so either can be sent
        ''' without the other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoDepositante() As Long
            Get
                Return Me.nroIngBrutoDepositanteField
            End Get
            Set
                Me.nroIngBrutoDepositanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroIngBrutoDepositanteSpecified() As Boolean
            Get
                Return Me.nroIngBrutoDepositanteFieldSpecified
            End Get
            Set
                Me.nroIngBrutoDepositanteFieldSpecified = value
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
        Public Property campania() As Long
            Get
                Return Me.campaniaField
            End Get
            Set
                Me.campaniaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' cuitCorredor reaches the XML only while cuitCorredorSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCorredor() As Long
            Get
                Return Me.cuitCorredorField
            End Get
            Set
                Me.cuitCorredorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCorredorSpecified() As Boolean
            Get
                Return Me.cuitCorredorFieldSpecified
            End Get
            Set
                Me.cuitCorredorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any string is stored unchanged, and XmlSerializer escapes characters such as &lt; and
        ''' &amp; when writing it.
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
    
End Namespace
