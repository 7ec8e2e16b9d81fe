' Maps plain data classes to and from XML in the web service's namespace through XmlSerializer: a
' credit adjustment record, a base record for unified adjustments that nests LpgFusionType, and
' three result shapes carrying coe, nroOrden or a liquidation together with error and event lists.
' None of the classes holds logic. Each property only reads or writes one private backing field,
' and all behaviour comes from the serialization attributes. Optional numeric values are paired
' with a Boolean XxxSpecified flag that the serializer checks, so a caller must set both the value
' and its flag for the element to appear. Arrays become a wrapper element with one child per item.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    ''' <summary>
    ''' XmlType places this type in the service namespace, while every member uses Form Unqualified,
    ''' so the child elements are written with no namespace prefix. Serializable allows runtime
    ''' serialization of the private fields, and DebuggerStepThrough makes the debugger skip over
    ''' these trivial accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteCreditoType
        
        ''' <summary>
        ''' Backing array for the certificados wrapper. When it is Nothing, no wrapper element is
        ''' written at all. When it is an empty array, an empty &lt;certificados/&gt; wrapper is
        ''' written instead.
        ''' </summary>
        Private certificadosField() As LpgCertPesoAjusteType
        
        ''' <summary>
        ''' Value type with no Specified companion, so the element is always serialized, as 0 when
        ''' never assigned. A caller cannot leave it out of the XML.
        ''' </summary>
        Private diferenciaPesoNetoField As Long
        
        ''' <summary>
        ''' Always serialized like diferenciaPesoNeto. An unset value goes out as 0 rather than
        ''' being omitted.
        ''' </summary>
        Private diferenciaPrecioOperacionField As Decimal
        
        ''' <summary>
        ''' As a reference type, a Nothing value makes the serializer omit the codGrado element, and
        ''' an empty string writes an empty element.
        ''' </summary>
        Private codGradoField As String
        
        Private valGradoField As Decimal
        
        ''' <summary>
        ''' The serializer writes valGrado only while this flag is True, and it sets the flag to
        ''' True when it reads a valGrado element. A nonzero valGrado with this flag left False is
        ''' silently dropped.
        ''' </summary>
        Private valGradoFieldSpecified As Boolean
        
        Private factorField As Decimal
        
        ''' <summary>
        ''' Same gate for factor. For example, factor = 1.5 with this flag still False produces no
        ''' &lt;factor&gt; element.
        ''' </summary>
        Private factorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always serialized, even when zero, because it has no Specified flag.
        ''' </summary>
        Private diferenciaPrecioFleteTnField As Decimal
        
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' Optional wrapper list of LpgCodigoDescripcionType entries. Nothing omits the whole
        ''' opcionales element.
        ''' </summary>
        Private opcionalesField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' The three VAT-rate groups that follow each pair a concept string with an amount. Only
        ''' the amount is gated by a Specified flag, so the concept string is written whenever it is
        ''' not Nothing, whatever the flag says.
        ''' </summary>
        Private conceptoImporteIva0Field As String
        
        Private importeAjustarIva0Field As Decimal
        
        ''' <summary>
        ''' Must be set to True alongside importeAjustarIva0 for the amount to be sent.
        ''' </summary>
        Private importeAjustarIva0FieldSpecified As Boolean
        
        Private conceptoImporteIva105Field As String
        
        Private importeAjustarIva105Field As Decimal
        
        ''' <summary>
        ''' Gates importeAjustarIva105 the same way. A value of 0 with the flag True is still
        ''' written as an element.
        ''' </summary>
        Private importeAjustarIva105FieldSpecified As Boolean
        
        Private conceptoImporteIva21Field As String
        
        Private importeAjustarIva21Field As Decimal
        
        ''' <summary>
        ''' Gates importeAjustarIva21. After deserialization, a False value means the element was
        ''' absent, not that it was zero.
        ''' </summary>
        Private importeAjustarIva21FieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing omits the deducciones wrapper. Otherwise one deduccion child is written per
        ''' array item.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionType
        
        ''' <summary>
        ''' Nothing omits the retenciones wrapper. Otherwise one retencion child is written per
        ''' array item.
        ''' </summary>
        Private retencionesField() As LpgRetencionType
        
        ''' <summary>
        ''' XmlArray names the wrapper after the property and XmlArrayItem names each child, giving
        ''' &lt;certificados&gt;&lt;certificado&gt;…&lt;/certificado&gt;&lt;/certificados&gt;.
        ''' Because IsNullable is false, null entries are not emitted as nil elements.
        ''' </summary>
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
        
        ''' <summary>
        ''' XmlSerializer emits elements in property declaration order, so moving properties in this
        ''' class changes the element order on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property diferenciaPesoNeto() As Long
            Get
                Return Me.diferenciaPesoNetoField
            End Get
            Set
                Me.diferenciaPesoNetoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal is written in invariant XML number format, for example 1234.50, regardless of
        ''' the machine's culture.
        ''' </summary>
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
        ''' The stored value is only sent when valGradoSpecified is True.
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by the
        ''' name pattern propertyName plus Specified.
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
        ''' Set factorSpecified as well, or this value is ignored when writing.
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
        ''' Excluded from the XML and paired with factor by naming convention.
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
        
        ''' <summary>
        ''' A Nothing value omits the element, independently of importeAjustarIva0Specified.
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
        ''' Renaming either this property or importeAjustarIva0 breaks the pairing, and the amount
        ''' would then be written unconditionally.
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
        
        ''' <summary>
        ''' Controls whether importeAjustarIva105 is written, and reports on read whether it was
        ''' present.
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
        ''' Controls whether importeAjustarIva21 is written, and reports on read whether it was
        ''' present.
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
        ''' Each array item becomes a &lt;deduccion&gt; element inside &lt;deducciones&gt;.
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
        
        ''' <summary>
        ''' Each array item becomes a &lt;retencion&gt; element inside &lt;retenciones&gt;.
        ''' </summary>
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
    ''' Pair of 64-bit numbers nested under LpgAjusteUnifBaseType.fusion. Neither has a Specified
    ''' flag, so both are always written once the fusion object exists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgFusionType
        
        ''' <summary>
        ''' Serialized even when 0.
        ''' </summary>
        Private nroIngBrutosField As Long
        
        ''' <summary>
        ''' Serialized even when 0.
        ''' </summary>
        Private nroActividadField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutos() As Long
            Get
                Return Me.nroIngBrutosField
            End Get
            Set
                Me.nroIngBrutosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroActividad() As Long
            Get
                Return Me.nroActividadField
            End Get
            Set
                Me.nroActividadField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base record that references LpgCertType certificates and an optional LpgFusionType. Its four
    ''' numeric fields are value types with no Specified flags, so all of them appear in every
    ''' serialized instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAjusteUnifBaseType
        
        ''' <summary>
        ''' Written as 0 if never assigned.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' Written on every serialization, since no flag can suppress it.
        ''' </summary>
        Private coeAjustadoField As Long
        
        ''' <summary>
        ''' Nothing omits the certificados wrapper. Otherwise each LpgCertType item becomes a
        ''' &lt;certificado&gt; child.
        ''' </summary>
        Private certificadosField() As LpgCertType
        
        Private codLocalidadField As Long
        
        ''' <summary>
        ''' Short limits the value to -32768..32767. An incoming number outside that range makes
        ''' deserialization fail.
        ''' </summary>
        Private codProvField As Short
        
        Private fusionField As LpgFusionType
        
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
        Public Property coeAjustado() As Long
            Get
                Return Me.coeAjustadoField
            End Get
            Set
                Me.coeAjustadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The attributes are listed in the other order than in LpgAjusteCreditoType, but the
        ''' result is the same, a &lt;certificados&gt; wrapper with &lt;certificado&gt; items.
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
        
        ''' <summary>
        ''' A Nothing value omits the &lt;fusion&gt; element. Assigning an LpgFusionType instance
        ''' writes both of its numbers.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fusion() As LpgFusionType
            Get
                Return Me.fusionField
            End Get
            Set
                Me.fusionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result shape holding an optional coe, a resultado string, a byte payload and three
    ''' code/description lists. After XmlSerializer fills it, absent elements leave Nothing or, for
    ''' coe, a False flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAnulacionReturnType
        
        Private coeField As Long
        
        ''' <summary>
        ''' Set to True by the serializer only when a &lt;coe&gt; element was read. Check it before
        ''' trusting coe, because an absent element also leaves coe at 0.
        ''' </summary>
        Private coeFieldSpecified As Boolean
        
        Private resultadoField As String
        
        ''' <summary>
        ''' Stays Nothing when no pdf element is present.
        ''' </summary>
        Private pdfField() As Byte
        
        ''' <summary>
        ''' Nothing when the errores wrapper is missing. An empty array means the wrapper was
        ''' present with no children.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Filled from the erroresFormato wrapper, kept apart from errores even though both use the
        ''' same item name.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        Private eventosField() As LpgCodigoDescripcionType
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary makes the serializer decode the element text from base64 into
        ''' bytes, and encode the bytes back when writing.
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
        ''' Items are named "error".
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
        ''' Uses the same "error" item name as errores. Only the wrapper element, erroresFormato,
        ''' decides which array receives each entry.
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
        ''' Each &lt;evento&gt; child inside the eventos wrapper becomes one
        ''' LpgCodigoDescripcionType.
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
    ''' Result shape whose only scalar is nroOrden, with the same three lists as
    ''' LpgAnulacionReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgLiqUltNroOrdenReturnType
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' True only when the nroOrden element was read. A caller that reads nroOrden without
        ''' checking this flag cannot tell a missing value from 0.
        ''' </summary>
        Private nroOrdenFieldSpecified As Boolean
        
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        Private eventosField() As LpgCodigoDescripcionType
        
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
        ''' Excluded from the XML and matched to nroOrden by its name.
        ''' </summary>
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
        ''' Nothing when the errores wrapper element is absent.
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
        ''' Separated from errores only by its wrapper name, since the items are again named
        ''' "error".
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
    ''' Result shape combining a nested LpgLiquidacionBaseType and LpgLiquidacionRespType with a
    ''' byte payload and the usual error and event lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgLiqConsReturnType
        
        ''' <summary>
        ''' Reference type, so it stays Nothing when the liquidacion element is absent.
        ''' </summary>
        Private liquidacionField As LpgLiquidacionBaseType
        
        ''' <summary>
        ''' Stays Nothing unless an autorizacion element is read.
        ''' </summary>
        Private autorizacionField As LpgLiquidacionRespType
        
        Private pdfField() As Byte
        
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        Private eventosField() As LpgCodigoDescripcionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacion() As LpgLiquidacionBaseType
            Get
                Return Me.liquidacionField
            End Get
            Set
                Me.liquidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property autorizacion() As LpgLiquidacionRespType
            Get
                Return Me.autorizacionField
            End Get
            Set
                Me.autorizacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decoded from base64 text into raw bytes. It is Nothing when the element is missing.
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
        ''' The error lists here use the same wrapper and item names as in the other result types.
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
        ''' Each &lt;evento&gt; child becomes one array item.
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
End Namespace
