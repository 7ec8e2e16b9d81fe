' Declares data-only classes that the .NET XmlSerializer maps to and from XML elements in the
' wslpg service namespace, for adjustment requests and for the unified adjustment reply. Each
' class is private backing fields behind public properties with no other logic, so the XML shape
' comes entirely from the serialization attributes. Collections become a wrapper element with one
' named child per item. Optional numeric elements are controlled by a companion Boolean
' ...Specified property, which the caller must set before the value is sent. Types used here but
' declared elsewhere, such as LpgCodigoDescripcionType, are nested as child elements.
Namespace lpgAFIP

    ''' <summary>
    ''' XmlType puts this type in the service namespace, while Form Unqualified on every property
    ''' writes its child elements without a namespace. Changing either changes the element names the
    ''' remote side receives. Serializable also lets runtime formatters copy every private field,
    ''' including the Specified flags.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjustePorImporteType

        ''' <summary>
        ''' A Nothing string is left out of the XML rather than sent as an empty element. An empty
        ''' string is written as an empty element instead.
        ''' </summary>
        Private datosAdicionalesField As String

        ''' <summary>
        ''' Holds the items written under the opcionales wrapper. Nothing omits the wrapper, while a
        ''' zero-length array writes an empty wrapper element.
        ''' </summary>
        Private opcionalesField() As LpgCodigoDescripcionType

        Private conceptoImporteIva0Field As String

        ''' <summary>
        ''' Decimal is a value type, so it can never be Nothing. Whether the element is written
        ''' depends only on the companion flag on the next field.
        ''' </summary>
        Private importeAjustarIva0Field As Decimal

        ''' <summary>
        ''' Companion flag for importeAjustarIva0Field. XmlSerializer writes the amount only when
        ''' this is True, and it sets the flag to True on read when the element was present.
        ''' </summary>
        Private importeAjustarIva0FieldSpecified As Boolean

        ''' <summary>
        ''' The Iva105 group follows the same pattern as the Iva0 group above: a concept string that
        ''' is omitted when Nothing, plus an amount gated by its own flag.
        ''' </summary>
        Private conceptoImporteIva105Field As String

        Private importeAjustarIva105Field As Decimal

        Private importeAjustarIva105FieldSpecified As Boolean

        ''' <summary>
        ''' Same concept, amount and flag triple as the two groups above, for the Iva21 elements.
        ''' </summary>
        Private conceptoImporteIva21Field As String

        Private importeAjustarIva21Field As Decimal

        Private importeAjustarIva21FieldSpecified As Boolean

        ''' <summary>
        ''' The deductions and retentions arrays follow the same wrapper rules as opcionales:
        ''' Nothing drops the wrapper, and an empty array sends an empty one.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionType

        Private retencionesField() As LpgRetencionType

        ''' <summary>
        ''' With no name given, the element name is the property name, so renaming the property
        ''' renames the XML element.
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
        ''' Example: an array of two items serializes as
        ''' &lt;opcionales&gt;&lt;opcional&gt;…&lt;/opcional&gt;&lt;opcional&gt;…&lt;/opcional&gt;&lt;/opcionales&gt;.
        ''' Because IsNullable is false, a Nothing entry inside the array is skipped rather than
        ''' written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("opcional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
        ''' Setting only this amount sends nothing. For example, importeAjustarIva0 = 150.5 with
        ''' importeAjustarIva0Specified still False leaves the element out, and setting the flag
        ''' True produces &lt;importeAjustarIva0&gt;150.5&lt;/importeAjustarIva0&gt;.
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
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer links it to
        ''' importeAjustarIva0 purely by the "Specified" name suffix, so renaming either property
        ''' silently breaks the link and the amount is then always written.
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
        ''' Gated by importeAjustarIva105Specified. After deserialization, a value of 0 with the
        ''' flag True means the element was present with zero, while the flag False means it was
        ''' absent.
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
        ''' Decimals are written with the invariant culture, so the decimal separator is always a
        ''' point whatever the thread culture.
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
        ''' Element order in the output follows the order in which the properties are declared.
        ''' Moving a property changes where its element appears.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property deducciones() As LpgDeduccionType()
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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
    ''' Every scalar here except cuitCorredor has no Specified flag, so it is always written. A
    ''' fresh instance therefore sends 0 for each unset Long and Decimal, and omits only the unset
    ''' strings and arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteContratoBaseType

        ''' <summary>
        ''' A Long element with no companion flag is always present in the output, so the caller
        ''' must assign it explicitly; an unassigned value goes out as 0.
        ''' </summary>
        Private ptoEmisionField As Long

        Private nroOrdenField As Long

        ''' <summary>
        ''' Backs an element typed as xs:integer but held as a String. This keeps the number's
        ''' digits as text, so their count is not limited by the range of Long.
        ''' </summary>
        Private nroContratoField As String

        ''' <summary>
        ''' Items are written as certificado children under a certificados wrapper. Attribute order
        ''' in the declaration does not affect the output.
        ''' </summary>
        Private certificadosField() As LpgCertType

        Private actividadField As Long

        Private codGranoField As Long

        ''' <summary>
        ''' cuitVendedor and cuitComprador are always written, unlike cuitCorredor below, which can
        ''' be left out.
        ''' </summary>
        Private cuitVendedorField As Long

        Private cuitCorredorField As Long

        ''' <summary>
        ''' The only optional scalar in this class. With it False, cuitCorredor is omitted even when
        ''' it holds a non-zero value.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean

        Private cuitCompradorField As Long

        ''' <summary>
        ''' The price, grade value and freight Decimals are always written, using a point as the
        ''' decimal separator.
        ''' </summary>
        Private precioRefTnField As Decimal

        ''' <summary>
        ''' The grade code is a String, so leaving it Nothing omits the element, while its numeric
        ''' partner valGradoEnt is still written as 0.
        ''' </summary>
        Private codGradoEntField As String

        Private valGradoEntField As Decimal

        Private precioFleteTnField As Decimal

        Private codPuertoField As Long

        Private desPuertoLocalidadField As String

        Private codLocalidadField As Long

        ''' <summary>
        ''' Short holds -32768 to 32767. A larger number in incoming XML makes deserialization throw
        ''' instead of truncating the value.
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
        ''' DataType "integer" tells XmlSerializer how to type the element for a property that is
        ''' declared as String.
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
    ''' Describes one certificate item nested in LpgAjusteContratoBaseType.certificados. The same
    ''' flag and wrapper rules apply as in the classes above.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LpgCertType

        Private tipoCertificadoDepositoField As String

        ''' <summary>
        ''' The certificate number and net weights are Long, so they are always written and never
        ''' fractional.
        ''' </summary>
        Private nroCertificadoDepositoField As Long

        Private pesoNetoField As Long

        ''' <summary>
        ''' The only optional element in this class. It is sent only when the flag on the next field
        ''' is True.
        ''' </summary>
        Private pesoNetoTotalCertificadoField As Long

        ''' <summary>
        ''' Set True together with pesoNetoTotalCertificado. Otherwise the total is dropped even
        ''' when assigned.
        ''' </summary>
        Private pesoNetoTotalCertificadoFieldSpecified As Boolean

        Private codLocalidadProcedenciaField As Long

        ''' <summary>
        ''' Short, as in codProv above, so out-of-range incoming values fail deserialization.
        ''' </summary>
        Private codProvProcedenciaField As Short

        Private campaniaField As Long

        ''' <summary>
        ''' Always written because it has no Specified flag. An unassigned value goes out as
        ''' Date.MinValue, that is 0001-01-01.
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoTotalCertificado() As Long
            Get
                Return Me.pesoNetoTotalCertificadoField
            End Get
            Set
                Me.pesoNetoTotalCertificadoField = value
            End Set
        End Property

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
        ''' DataType "date" writes only the calendar part, yyyy-MM-dd. A value holding 15:30 loses
        ''' the time on the wire, and a value read back carries midnight.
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
    ''' The reply shape. Every property is a reference type, so any element missing from the
    ''' response leaves its property Nothing after deserialization, and callers must check for
    ''' Nothing before indexing or looping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteUnificadoReturnType

        ''' <summary>
        ''' Holds the nested LpgAjusteUnificadoRespType element; it is Nothing when the reply does
        ''' not include it.
        ''' </summary>
        Private ajusteUnificadoField As LpgAjusteUnificadoRespType

        ''' <summary>
        ''' errores and erroresFormato both use "error" as the item name. They are told apart only
        ''' by their wrapper elements, so the two lists must not be merged by item name.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType

        Private erroresFormatoField() As LpgCodigoDescripcionType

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
        ''' When the errores wrapper is present but has no children, the property gets an empty
        ''' array rather than Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errores() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Reads items from the erroresFormato wrapper, kept separate from the errores list even
        ''' though their items share one element name.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property erroresFormato() As LpgCodigoDescripcionType()
            Get
                Return Me.erroresFormatoField
            End Get
            Set
                Me.erroresFormatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Items arrive as evento children under the eventos wrapper, with the same
        ''' Nothing-versus-empty rules as the error lists.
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
    ''' Repeats every member of LpgAjustePorImporteType from datosAdicionales onward, ahead of its
    ''' own certificate and difference fields. It does not inherit them, so a change to either class
    ''' is not reflected in the other, and each copy has its own Specified flags.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LpgAjusteDebitoType

        ''' <summary>
        ''' Holds LpgCertPesoAjusteType items, each a coe with a pesoAjustado, written as
        ''' certificado children. This differs from the LpgCertType items that use the same element
        ''' name in the contract base class.
        ''' </summary>
        Private certificadosField() As LpgCertPesoAjusteType

        ''' <summary>
        ''' The weight and price differences are always written, so leaving them unassigned sends 0
        ''' rather than omitting them.
        ''' </summary>
        Private diferenciaPesoNetoField As Long

        Private diferenciaPrecioOperacionField As Decimal

        Private codGradoField As String

        Private valGradoField As Decimal

        ''' <summary>
        ''' valGrado is written only when this is True. codGrado, by contrast, is a String and is
        ''' omitted only when Nothing.
        ''' </summary>
        Private valGradoFieldSpecified As Boolean

        Private factorField As Decimal

        ''' <summary>
        ''' Companion flag for factor. Both valGrado and factor can be left out independently of
        ''' each other.
        ''' </summary>
        Private factorFieldSpecified As Boolean

        ''' <summary>
        ''' Always written, like the other two difference fields. It has no flag to suppress it.
        ''' </summary>
        Private diferenciaPrecioFleteTnField As Decimal

        Private datosAdicionalesField As String

        ''' <summary>
        ''' Same opcionales wrapper as in the amount class, and the same IsNullable rule that skips
        ''' Nothing entries.
        ''' </summary>
        Private opcionalesField() As LpgCodigoDescripcionType

        Private conceptoImporteIva0Field As String

        Private importeAjustarIva0Field As Decimal

        ''' <summary>
        ''' Each of the Iva0, Iva105 and Iva21 amounts in this class needs its own flag set True.
        ''' Setting the flag in one class does not affect the same-named flag in the other.
        ''' </summary>
        Private importeAjustarIva0FieldSpecified As Boolean

        Private conceptoImporteIva105Field As String

        Private importeAjustarIva105Field As Decimal

        Private importeAjustarIva105FieldSpecified As Boolean

        Private conceptoImporteIva21Field As String

        Private importeAjustarIva21Field As Decimal

        Private importeAjustarIva21FieldSpecified As Boolean

        ''' <summary>
        ''' Same deduccion and retencion arrays as the amount class. Nothing drops the wrapper, and
        ''' an empty array sends an empty one.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionType

        Private retencionesField() As LpgRetencionType

        <System.Xml.Serialization.XmlArrayItemAttribute("certificado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property valGrado() As Decimal
            Get
                Return Me.valGradoField
            End Get
            Set
                Me.valGradoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property valGradoSpecified() As Boolean
            Get
                Return Me.valGradoFieldSpecified
            End Get
            Set
                Me.valGradoFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property factor() As Decimal
            Get
                Return Me.factorField
            End Get
            Set
                Me.factorField = value
            End Set
        End Property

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
        ''' Here XmlArray is listed before XmlArrayItem, unlike in the amount class. The order of
        ''' attributes has no effect on the XML produced.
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
        ''' The serializer links this flag to importeAjustarIva0 by name, as in the amount class.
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustarIva105() As Decimal
            Get
                Return Me.importeAjustarIva105Field
            End Get
            Set
                Me.importeAjustarIva105Field = value
            End Set
        End Property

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
        ''' The last of the three amount flags. All three default to False, so a new instance sends
        ''' none of the three amounts until each flag is set.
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

        <System.Xml.Serialization.XmlArrayItemAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property deducciones() As LpgDeduccionType()
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property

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
    ''' One item of LpgAjusteDebitoType.certificados. It has two Long elements, both always written,
    ''' in the order coe then pesoAjustado.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class LpgCertPesoAjusteType

        ''' <summary>
        ''' Always present in the output. An unassigned instance sends 0.
        ''' </summary>
        Private coeField As Long

        ''' <summary>
        ''' A whole-number weight, always written, 0 if unassigned.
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

        ''' <summary>
        ''' No Specified flag exists for this value, so an item cannot omit its adjusted weight.
        ''' </summary>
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
