' Plain data classes that XmlSerializer maps to and from XML elements in the namespace declared on
' each type, covering adjustment data by amount, by contract base and by debit with
' per-certificate weights, plus the combined adjustment reply. Each class only stores values in
' private fields behind pass-through properties, with no validation, computation or cross-field
' checks, so every rule on valid values lives in the schema and in calling code. Each optional
' value-type element is paired with an XmlIgnore Boolean ...Specified property: the serializer
' writes the element only when that flag is True and sets the flag when it reads the element.
' Arrays become a wrapper element named after the property, holding one child per item. A request
' is built by filling a tree of these objects, with certificates and weight adjustments hung off
' array properties, and passing the root object to the serializer.
Namespace lpgAFIPTest
    
    ''' <summary>
    ''' Adjustment given as amounts in three buckets (Iva0, Iva105, Iva21), plus free text, optional
    ''' code/description pairs, deductions and withholdings. Each bucket is a concept string, an
    ''' amount and the amount's Specified flag. An amount whose flag is False is left out of the XML
    ''' even if nonzero: importeAjustarIva21 = 1500.50 with importeAjustarIva21Specified = False
    ''' sends no importeAjustarIva21 element. LpgAjusteDebitoType repeats these members as its own
    ''' separate copy rather than inheriting them, so edits here must be made there as well.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjustePorImporteType
        
        ''' <summary>
        ''' Free text. When Nothing, no datosAdicionales element is written, because the XmlElement
        ''' attribute leaves IsNullable at its default of False.
        ''' </summary>
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' Backing array for the opcionales wrapper. The property hands out this same array
        ''' reference, so callers who edit its entries change this object directly.
        ''' </summary>
        Private opcionalesField() As LpgCodigoDescripcionType
        
        Private conceptoImporteIva0Field As String
        
        ''' <summary>
        ''' Decimal cannot be Nothing, so whether it is sent depends only on the flag below, never
        ''' on its value; 0 with the flag True is sent as 0.
        ''' </summary>
        Private importeAjustarIva0Field As Decimal
        
        ''' <summary>
        ''' Starts False, so a freshly built object omits importeAjustarIva0 until a caller sets the
        ''' flag.
        ''' </summary>
        Private importeAjustarIva0FieldSpecified As Boolean
        
        Private conceptoImporteIva105Field As String
        
        ''' <summary>
        ''' Same pairing as the Iva0 bucket: sent only while importeAjustarIva105FieldSpecified is
        ''' True.
        ''' </summary>
        Private importeAjustarIva105Field As Decimal
        
        Private importeAjustarIva105FieldSpecified As Boolean
        
        Private conceptoImporteIva21Field As String
        
        ''' <summary>
        ''' Same pairing as the Iva0 bucket: sent only while importeAjustarIva21FieldSpecified is
        ''' True.
        ''' </summary>
        Private importeAjustarIva21Field As Decimal
        
        Private importeAjustarIva21FieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing means no deducciones wrapper is written at all; an empty array still writes an
        ''' empty wrapper.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionType
        
        ''' <summary>
        ''' Handled like deduccionesField, with item elements named retencion.
        ''' </summary>
        Private retencionesField() As LpgRetencionType
        
        ''' <summary>
        ''' Form Unqualified writes this child element without a namespace, even though the
        ''' enclosing type sits in the namespace given on the class; every member in this document
        ''' uses the same setting.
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
        
        ''' <summary>
        ''' Serialized as an opcionales element containing one opcional element per entry.
        ''' IsNullable False on the items means a Nothing entry produces no child element, so the
        ''' written count can be smaller than the array length, e.g. an array of 3 with one Nothing
        ''' writes 2 opcional elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("opcional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property opcionales() As LpgCodigoDescripcionType()
            Get
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Concept text for the Iva0 bucket. It has no Specified flag of its own and is written
        ''' whenever it is not Nothing, whatever the state of importeAjustarIva0Specified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoImporteIva0() As String
            Get
                Return Me.conceptoImporteIva0Field
            End Get
            Set
                Me.conceptoImporteIva0Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this alone does not send it; importeAjustarIva0Specified must also be True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustarIva0() As Decimal
            Get
                Return Me.importeAjustarIva0Field
            End Get
            Set
                Me.importeAjustarIva0Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it by the name
        ''' pattern member name plus Specified and uses it to decide whether to write
        ''' importeAjustarIva0; on deserialization it becomes True when that element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustarIva0Specified() As Boolean
            Get
                Return Me.importeAjustarIva0FieldSpecified
            End Get
            Set
                Me.importeAjustarIva0FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Concept text for the Iva105 bucket, written whenever it is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoImporteIva105() As String
            Get
                Return Me.conceptoImporteIva105Field
            End Get
            Set
                Me.conceptoImporteIva105Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when importeAjustarIva105Specified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustarIva105() As Decimal
            Get
                Return Me.importeAjustarIva105Field
            End Get
            Set
                Me.importeAjustarIva105Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls emission of importeAjustarIva105 in the same way importeAjustarIva0Specified
        ''' controls its amount.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustarIva105Specified() As Boolean
            Get
                Return Me.importeAjustarIva105FieldSpecified
            End Get
            Set
                Me.importeAjustarIva105FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Concept text for the Iva21 bucket, written whenever it is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoImporteIva21() As String
            Get
                Return Me.conceptoImporteIva21Field
            End Get
            Set
                Me.conceptoImporteIva21Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when importeAjustarIva21Specified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustarIva21() As Decimal
            Get
                Return Me.importeAjustarIva21Field
            End Get
            Set
                Me.importeAjustarIva21Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls emission of importeAjustarIva21; defaults to False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustarIva21Specified() As Boolean
            Get
                Return Me.importeAjustarIva21FieldSpecified
            End Get
            Set
                Me.importeAjustarIva21FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a deducciones wrapper with one deduccion child per non-Nothing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property deducciones() As LpgDeduccionType()
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a retenciones wrapper with one retencion child per non-Nothing entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property retenciones() As LpgRetencionType()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Contract-level data for an adjustment: issue point and order number, contract number,
    ''' deposit certificates, activity and grain codes, the party identifiers, reference, grade and
    ''' freight prices, and port and location codes. cuitCorredor is the only numeric member with a
    ''' Specified flag. Every other Long, Decimal and Short is always written, so one left unset
    ''' goes out as 0 instead of being omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteContratoBaseType
        
        ''' <summary>
        ''' Always written; a value left unset is sent as 0.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' Kept as a String although the schema type is integer (see the attribute on nroContrato),
        ''' so it is not limited to the range of Long.
        ''' </summary>
        Private nroContratoField As String
        
        ''' <summary>
        ''' Entries are LpgCertType objects, each serialized as a certificado child of the
        ''' certificados wrapper.
        ''' </summary>
        Private certificadosField() As LpgCertType
        
        Private actividadField As Long
        
        Private codGranoField As Long
        
        Private cuitVendedorField As Long
        
        ''' <summary>
        ''' Optional, unlike cuitVendedor and cuitComprador; it is sent only while
        ''' cuitCorredorFieldSpecified is True.
        ''' </summary>
        Private cuitCorredorField As Long
        
        ''' <summary>
        ''' Starts False, so a contract without a value here omits cuitCorredor instead of sending
        ''' 0.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean
        
        Private cuitCompradorField As Long
        
        ''' <summary>
        ''' Decimal prices are written with culture-invariant formatting (a dot as decimal
        ''' separator), whatever the machine's locale.
        ''' </summary>
        Private precioRefTnField As Decimal
        
        ''' <summary>
        ''' String code that pairs with the numeric valGradoEntField; written only when not Nothing.
        ''' </summary>
        Private codGradoEntField As String
        
        Private valGradoEntField As Decimal
        
        Private precioFleteTnField As Decimal
        
        Private codPuertoField As Long
        
        Private desPuertoLocalidadField As String
        
        Private codLocalidadField As Long
        
        ''' <summary>
        ''' Short, so accepted values run from -32768 to 32767; a larger code cannot be stored here.
        ''' </summary>
        Private codProvField As Short
        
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
        
        ''' <summary>
        ''' DataType integer gives the element the schema type xs:integer while the value stays a
        ''' String. Nothing in this property checks its content, so callers must supply digits only.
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
        ''' Wrapper certificados with certificado children. The same item name is used in
        ''' LpgAjusteDebitoType, but there the entries are LpgCertPesoAjusteType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("certificado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property certificados() As LpgCertType()
            Get
                Return Me.certificadosField
            End Get
            Set
                Me.certificadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actividad() As Long
            Get
                Return Me.actividadField
            End Get
            Set
                Me.actividadField = value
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
        Public Property cuitVendedor() As Long
            Get
                Return Me.cuitVendedorField
            End Get
            Set
                Me.cuitVendedorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when cuitCorredorSpecified is True; setting a nonzero value alone is not
        ''' enough.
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
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; the serializer uses it to decide whether
        ''' cuitCorredor is written and sets it True when reading one.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCorredorSpecified() As Boolean
            Get
                Return Me.cuitCorredorFieldSpecified
            End Get
            Set
                Me.cuitCorredorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitComprador() As Long
            Get
                Return Me.cuitCompradorField
            End Get
            Set
                Me.cuitCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioRefTn() As Decimal
            Get
                Return Me.precioRefTnField
            End Get
            Set
                Me.precioRefTnField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGradoEnt() As String
            Get
                Return Me.codGradoEntField
            End Get
            Set
                Me.codGradoEntField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property valGradoEnt() As Decimal
            Get
                Return Me.valGradoEntField
            End Get
            Set
                Me.valGradoEntField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioFleteTn() As Decimal
            Get
                Return Me.precioFleteTnField
            End Get
            Set
                Me.precioFleteTnField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPuerto() As Long
            Get
                Return Me.codPuertoField
            End Get
            Set
                Me.codPuertoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property desPuertoLocalidad() As String
            Get
                Return Me.desPuertoLocalidadField
            End Get
            Set
                Me.desPuertoLocalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidad() As Long
            Get
                Return Me.codLocalidadField
            End Get
            Set
                Me.codLocalidadField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Short-typed province code, always written, 0 when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProv() As Short
            Get
                Return Me.codProvField
            End Get
            Set
                Me.codProvField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One deposit certificate inside LpgAjusteContratoBaseType.certificados: its type and number,
    ''' net weight, optional total net weight, origin location and province, campaign and closing
    ''' date. pesoNetoTotalCertificado is the only optional member. All the others are always
    ''' written, including fechaCierre, which has no flag and so is sent even when never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgCertType
        
        Private tipoCertificadoDepositoField As String
        
        ''' <summary>
        ''' Always written; a value left unset is sent as 0.
        ''' </summary>
        Private nroCertificadoDepositoField As Long
        
        Private pesoNetoField As Long
        
        ''' <summary>
        ''' Optional; written only while pesoNetoTotalCertificadoFieldSpecified is True.
        ''' </summary>
        Private pesoNetoTotalCertificadoField As Long
        
        ''' <summary>
        ''' Defaults to False, so a certificate omits pesoNetoTotalCertificado unless a caller sets
        ''' this.
        ''' </summary>
        Private pesoNetoTotalCertificadoFieldSpecified As Boolean
        
        Private codLocalidadProcedenciaField As Long
        
        ''' <summary>
        ''' Short, like codProv on the contract type, limiting the code to the Short range.
        ''' </summary>
        Private codProvProcedenciaField As Short
        
        Private campaniaField As Long
        
        ''' <summary>
        ''' Date value; only its date part reaches the XML (see the attribute on fechaCierre).
        ''' </summary>
        Private fechaCierreField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCertificadoDeposito() As String
            Get
                Return Me.tipoCertificadoDepositoField
            End Get
            Set
                Me.tipoCertificadoDepositoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCertificadoDeposito() As Long
            Get
                Return Me.nroCertificadoDepositoField
            End Get
            Set
                Me.nroCertificadoDepositoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNeto() As Long
            Get
                Return Me.pesoNetoField
            End Get
            Set
                Me.pesoNetoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when pesoNetoTotalCertificadoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoTotalCertificado() As Long
            Get
                Return Me.pesoNetoTotalCertificadoField
            End Get
            Set
                Me.pesoNetoTotalCertificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serializer-side presence flag for pesoNetoTotalCertificado; never itself written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoTotalCertificadoSpecified() As Boolean
            Get
                Return Me.pesoNetoTotalCertificadoFieldSpecified
            End Get
            Set
                Me.pesoNetoTotalCertificadoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidadProcedencia() As Long
            Get
                Return Me.codLocalidadProcedenciaField
            End Get
            Set
                Me.codLocalidadProcedenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvProcedencia() As Short
            Get
                Return Me.codProvProcedenciaField
            End Get
            Set
                Me.codProvProcedenciaField = value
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
        ''' DataType date writes the value as xs:date in year-month-day form and drops the time of
        ''' day, so 14:30 on a given day is sent as that day alone. An unset Date goes out as
        ''' 0001-01-01, because no Specified flag can suppress it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaCierre() As Date
            Get
                Return Me.fechaCierreField
            End Get
            Set
                Me.fechaCierreField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply wrapper holding the adjustment result plus three lists of code/description entries:
    ''' errors, format errors and events. Any list absent from the reply stays Nothing after
    ''' deserialization, so code reading it must check for Nothing before looping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteUnificadoReturnType
        
        ''' <summary>
        ''' Left Nothing when the reply carries no ajusteUnificado element.
        ''' </summary>
        Private ajusteUnificadoField As LpgAjusteUnificadoRespType
        
        ''' <summary>
        ''' Both this array and erroresFormatoField use the item name error, so only the wrapper
        ''' element name (errores or erroresFormato) tells the two lists apart.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Entries come from evento children of the eventos wrapper.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteUnificado() As LpgAjusteUnificadoRespType
            Get
                Return Me.ajusteUnificadoField
            End Get
            Set
                Me.ajusteUnificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper errores with error children; Nothing entries are skipped when writing.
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
        ''' Wrapper erroresFormato, again with error children; its item name must stay the same as
        ''' on errores to match the reply layout.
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
        ''' Wrapper eventos with evento children.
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
    ''' Debit adjustment: per-certificate adjusted weights, net-weight and operation-price
    ''' differences, grade code and value, factor and freight-price difference, then the same
    ''' amount-bucket block found in LpgAjustePorImporteType. valGrado and factor are optional.
    ''' diferenciaPesoNeto, diferenciaPrecioOperacion and diferenciaPrecioFleteTn have no flag and
    ''' are always written, as 0 when unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteDebitoType
        
        ''' <summary>
        ''' Entries are LpgCertPesoAjusteType, not LpgCertType, though both are written as
        ''' certificado items.
        ''' </summary>
        Private certificadosField() As LpgCertPesoAjusteType
        
        ''' <summary>
        ''' Long accepts negative values, and nothing here restricts the sign; it is always written.
        ''' </summary>
        Private diferenciaPesoNetoField As Long
        
        ''' <summary>
        ''' Always written; there is no flag to omit it.
        ''' </summary>
        Private diferenciaPrecioOperacionField As Decimal
        
        ''' <summary>
        ''' Grade code; written only when not Nothing, independently of valGradoFieldSpecified.
        ''' </summary>
        Private codGradoField As String
        
        Private valGradoField As Decimal
        
        ''' <summary>
        ''' Defaults to False, so valGrado is omitted unless a caller sets this.
        ''' </summary>
        Private valGradoFieldSpecified As Boolean
        
        Private factorField As Decimal
        
        ''' <summary>
        ''' Defaults to False, so factor is omitted unless a caller sets this.
        ''' </summary>
        Private factorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always written, as 0 when unset.
        ''' </summary>
        Private diferenciaPrecioFleteTnField As Decimal
        
        ''' <summary>
        ''' From here to the end of the class the members mirror LpgAjustePorImporteType one for
        ''' one, with identical element names and attributes.
        ''' </summary>
        Private datosAdicionalesField As String
        
        Private opcionalesField() As LpgCodigoDescripcionType
        
        Private conceptoImporteIva0Field As String
        
        Private importeAjustarIva0Field As Decimal
        
        ''' <summary>
        ''' Presence flag for importeAjustarIva0Field, as in LpgAjustePorImporteType.
        ''' </summary>
        Private importeAjustarIva0FieldSpecified As Boolean
        
        Private conceptoImporteIva105Field As String
        
        Private importeAjustarIva105Field As Decimal
        
        ''' <summary>
        ''' Presence flag for importeAjustarIva105Field.
        ''' </summary>
        Private importeAjustarIva105FieldSpecified As Boolean
        
        Private conceptoImporteIva21Field As String
        
        Private importeAjustarIva21Field As Decimal
        
        ''' <summary>
        ''' Presence flag for importeAjustarIva21Field.
        ''' </summary>
        Private importeAjustarIva21FieldSpecified As Boolean
        
        Private deduccionesField() As LpgDeduccionType
        
        Private retencionesField() As LpgRetencionType
        
        ''' <summary>
        ''' Wrapper certificados with one certificado child per non-Nothing LpgCertPesoAjusteType
        ''' entry.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("certificado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property certificados() As LpgCertPesoAjusteType()
            Get
                Return Me.certificadosField
            End Get
            Set
                Me.certificadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diferenciaPesoNeto() As Long
            Get
                Return Me.diferenciaPesoNetoField
            End Get
            Set
                Me.diferenciaPesoNetoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diferenciaPrecioOperacion() As Decimal
            Get
                Return Me.diferenciaPrecioOperacionField
            End Get
            Set
                Me.diferenciaPrecioOperacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGrado() As String
            Get
                Return Me.codGradoField
            End Get
            Set
                Me.codGradoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when valGradoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property valGrado() As Decimal
            Get
                Return Me.valGradoField
            End Get
            Set
                Me.valGradoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore presence flag for valGrado; the serializer sets it True when reading a
        ''' valGrado element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property valGradoSpecified() As Boolean
            Get
                Return Me.valGradoFieldSpecified
            End Get
            Set
                Me.valGradoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when factorSpecified is True; a factor of 0 with the flag True is still sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property factor() As Decimal
            Get
                Return Me.factorField
            End Get
            Set
                Me.factorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore presence flag for factor.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property factorSpecified() As Boolean
            Get
                Return Me.factorFieldSpecified
            End Get
            Set
                Me.factorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diferenciaPrecioFleteTn() As Decimal
            Get
                Return Me.diferenciaPrecioFleteTnField
            End Get
            Set
                Me.diferenciaPrecioFleteTnField = value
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
        ''' Wrapper opcionales with opcional children, as in LpgAjustePorImporteType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("opcional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property opcionales() As LpgCodigoDescripcionType()
            Get
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoImporteIva0() As String
            Get
                Return Me.conceptoImporteIva0Field
            End Get
            Set
                Me.conceptoImporteIva0Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when importeAjustarIva0Specified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustarIva0() As Decimal
            Get
                Return Me.importeAjustarIva0Field
            End Get
            Set
                Me.importeAjustarIva0Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for importeAjustarIva0; False by default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustarIva0Specified() As Boolean
            Get
                Return Me.importeAjustarIva0FieldSpecified
            End Get
            Set
                Me.importeAjustarIva0FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoImporteIva105() As String
            Get
                Return Me.conceptoImporteIva105Field
            End Get
            Set
                Me.conceptoImporteIva105Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when importeAjustarIva105Specified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustarIva105() As Decimal
            Get
                Return Me.importeAjustarIva105Field
            End Get
            Set
                Me.importeAjustarIva105Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for importeAjustarIva105; False by default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustarIva105Specified() As Boolean
            Get
                Return Me.importeAjustarIva105FieldSpecified
            End Get
            Set
                Me.importeAjustarIva105FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoImporteIva21() As String
            Get
                Return Me.conceptoImporteIva21Field
            End Get
            Set
                Me.conceptoImporteIva21Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when importeAjustarIva21Specified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustarIva21() As Decimal
            Get
                Return Me.importeAjustarIva21Field
            End Get
            Set
                Me.importeAjustarIva21Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for importeAjustarIva21; False by default.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustarIva21Specified() As Boolean
            Get
                Return Me.importeAjustarIva21FieldSpecified
            End Get
            Set
                Me.importeAjustarIva21FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper deducciones with deduccion children; Nothing writes no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property deducciones() As LpgDeduccionType()
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper retenciones with retencion children; Nothing writes no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property retenciones() As LpgRetencionType()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry in LpgAjusteDebitoType.certificados, pairing a coe number with an adjusted weight.
    ''' Neither member has a Specified flag, so both are always written, and an entry created
    ''' without values sends 0 for each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgCertPesoAjusteType
        
        Private coeField As Long
        
        ''' <summary>
        ''' Long, so it holds whole units only and can be negative; no check limits it.
        ''' </summary>
        Private pesoAjustadoField As Long
        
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
        Public Property pesoAjustado() As Long
            Get
                Return Me.pesoAjustadoField
            End Get
            Set
                Me.pesoAjustadoField = value
            End Set
        End Property
    End Class
    
End Namespace
