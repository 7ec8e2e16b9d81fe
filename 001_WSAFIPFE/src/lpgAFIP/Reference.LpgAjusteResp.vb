' Maps the service's adjustment responses onto plain objects that XmlSerializer reads from and
' writes to XML. Every child element is unqualified, and each type sits in the service namespace
' named in its XmlTypeAttribute. LpgAjusteCreditoRespType and LpgAjusteDebitoRespType carry the
' same members: scalar totals, each paired with an XmlIgnore'd Specified flag, plus arrays of the
' LpgDeduccionReturnType and LpgRetencionReturnType items declared here.
' LpgAjusteContratoReturnType wraps one adjustment together with error, format-error and event
' lists. No member computes anything; each property reads or writes its backing field.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgAjusteCreditoRespType
        
        ''' <summary>
        ''' Backing field for nroOpComercial. Like every scalar in this class, it starts at its
        ''' type's default (0 for a Long), and it keeps that default when the element is absent from
        ''' the XML. Check nroOpComercialFieldSpecified before trusting a 0.
        ''' </summary>
        Private nroOpComercialField As Long
        
        ''' <summary>
        ''' XmlSerializer pairs a public Boolean named XSpecified with property X. When this flag is
        ''' False, the nroOpComercial element is left out of the output. When the element is present
        ''' in XML being read, the serializer sets the flag to True.
        ''' </summary>
        Private nroOpComercialFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Date defaults to Date.MinValue, so without fechaLiquidacionFieldSpecified an absent
        ''' date would look like a real, very early one.
        ''' </summary>
        Private fechaLiquidacionField As Date
        
        Private fechaLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each Decimal total below has a Specified partner. A value set in code is dropped on
        ''' serialization unless its flag is also set: precioOperacion = 100.5 with
        ''' precioOperacionSpecified left False writes no precioOperacion element at all.
        ''' </summary>
        Private precioOperacionField As Decimal
        
        Private precioOperacionFieldSpecified As Boolean
        
        Private subTotalField As Decimal
        
        Private subTotalFieldSpecified As Boolean
        
        Private importeIvaField As Decimal
        
        Private importeIvaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored exactly as received. Nothing in this class checks it against subTotal or
        ''' importeIva.
        ''' </summary>
        Private operacionConIvaField As Decimal
        
        Private operacionConIvaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long holds whole numbers only. Under Option Strict Off, a fractional value assigned
        ''' here is converted implicitly with banker's rounding instead of being rejected at compile
        ''' time, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Private totalPesoNetoField As Long
        
        Private totalPesoNetoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Array fields have no Specified flag. A Nothing array makes the serializer omit the whole
        ''' importes wrapper. Reading a response without that wrapper leaves the field Nothing,
        ''' while an empty wrapper gives a zero-length array, so test for Nothing before looping.
        ''' </summary>
        Private importesField() As LpgImportesNetoAjustadoType
        
        ''' <summary>
        ''' Holds LpgDeduccionReturnType items. totalDeduccion below is a separate field, and
        ''' nothing here recomputes it from these items.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionReturnType
        
        Private totalDeduccionField As Decimal
        
        Private totalDeduccionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds retention items. totalRetencion, totalRetencionAfip and totalOtrasRetenciones are
        ''' carried as independent fields and are never checked against this array.
        ''' </summary>
        Private retencionesField() As LpgRetencionReturnType
        
        Private totalRetencionField As Decimal
        
        Private totalRetencionFieldSpecified As Boolean
        
        Private totalRetencionAfipField As Decimal
        
        Private totalRetencionAfipFieldSpecified As Boolean
        
        Private totalOtrasRetencionesField As Decimal
        
        Private totalOtrasRetencionesFieldSpecified As Boolean
        
        Private totalNetoAPagarField As Decimal
        
        Private totalNetoAPagarFieldSpecified As Boolean
        
        ''' <summary>
        ''' The digits and underscore are part of the name. Because the property's
        ''' XmlElementAttribute gives no ElementName, the property name itself becomes the element
        ''' name on the wire.
        ''' </summary>
        Private totalIvaRg4310_18Field As Decimal
        
        Private totalIvaRg4310_18FieldSpecified As Boolean
        
        Private totalPagoSegunCondicionField As Decimal
        
        Private totalPagoSegunCondicionFieldSpecified As Boolean
        
        ''' <summary>
        ''' With no ElementName given, the element is named after the property, so renaming this
        ''' property changes the XML it reads and writes. Unqualified form writes the child element
        ''' without a namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOpComercial() As Long
            Get
                ' The accessors do no validation or conversion. Zero, negative or any other value
                ' passes straight between the field and the caller.
                Return Me.nroOpComercialField
            End Get
            Set
                Me.nroOpComercialField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnoreAttribute keeps the flag itself from becoming an element. The serializer still
        ''' finds it by name to decide whether nroOpComercial is written, so the name must stay
        ''' exactly the property name plus Specified.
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
        ''' DataType date writes only the calendar part as xs:date. Any time of day on the Date
        ''' value is lost on output and comes back as midnight when read.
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
        
        ''' <summary>
        ''' When building an instance by hand, set this to True after assigning fechaLiquidacion, or
        ''' the date is not written.
        ''' </summary>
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
        
        ''' <summary>
        ''' Decimal is written in xs:decimal form with invariant formatting. The output therefore
        ''' uses a period as the decimal separator whatever the machine's regional settings are.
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
        ''' Although it shares its element name with importeIva on LpgDeduccionReturnType, this is a
        ''' distinct member. Element names are resolved within their enclosing type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIva() As Decimal
            Get
                Return Me.importeIvaField
            End Get
            Set
                Me.importeIvaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIvaSpecified() As Boolean
            Get
                Return Me.importeIvaFieldSpecified
            End Get
            Set
                Me.importeIvaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property operacionConIva() As Decimal
            Get
                Return Me.operacionConIvaField
            End Get
            Set
                Me.operacionConIvaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operacionConIvaSpecified() As Boolean
            Get
                Return Me.operacionConIvaFieldSpecified
            End Get
            Set
                Me.operacionConIvaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as xs:long. It is subject to the same Specified rule as the Decimal totals.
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
        ''' XmlArray plus XmlArrayItem produce a wrapper element named importes holding one
        ''' importeReturn element per item. IsNullable false means a Nothing entry inside the array
        ''' is not written as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("importeReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property importes() As LpgImportesNetoAjustadoType()
            Get
                ' Returns the stored array reference itself, so element changes made through the
                ' returned array are seen by this instance.
                Return Me.importesField
            End Get
            Set
                Me.importesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same wrapper pattern with deduccionReturn items. The item element name comes
        ''' from the attribute, not from the item class name.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("deduccionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property deducciones() As LpgDeduccionReturnType()
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalDeduccion() As Decimal
            Get
                Return Me.totalDeduccionField
            End Get
            Set
                Me.totalDeduccionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leave this False to omit totalDeduccion. Set it True to write the total even when it is
        ''' 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalDeduccionSpecified() As Boolean
            Get
                Return Me.totalDeduccionFieldSpecified
            End Get
            Set
                Me.totalDeduccionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper retenciones holds retencionReturn items. A Nothing entry is skipped rather than
        ''' written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("retencionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property retenciones() As LpgRetencionReturnType()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalRetencion() As Decimal
            Get
                Return Me.totalRetencionField
            End Get
            Set
                Me.totalRetencionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired by name with totalRetencion. Reading a response sets it only when that element is
        ''' present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRetencionSpecified() As Boolean
            Get
                Return Me.totalRetencionFieldSpecified
            End Get
            Set
                Me.totalRetencionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalRetencionAfip() As Decimal
            Get
                Return Me.totalRetencionAfipField
            End Get
            Set
                Me.totalRetencionAfipField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRetencionAfipSpecified() As Boolean
            Get
                Return Me.totalRetencionAfipFieldSpecified
            End Get
            Set
                Me.totalRetencionAfipFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalOtrasRetenciones() As Decimal
            Get
                Return Me.totalOtrasRetencionesField
            End Get
            Set
                Me.totalOtrasRetencionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalOtrasRetencionesSpecified() As Boolean
            Get
                Return Me.totalOtrasRetencionesFieldSpecified
            End Get
            Set
                Me.totalOtrasRetencionesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A response with a totalNetoAPagar element of value 0 yields 0 with
        ''' totalNetoAPagarSpecified True. A response lacking the element also yields 0, but with
        ''' the flag False. Only the flag tells the two apart.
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
        ''' The case here (Rg) differs from ivaRG4310_18 on LpgTotalesUnifcadosType. Element names
        ''' follow property names exactly, so these are different XML elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalIvaRg4310_18() As Decimal
            Get
                Return Me.totalIvaRg4310_18Field
            End Get
            Set
                Me.totalIvaRg4310_18Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalIvaRg4310_18Specified() As Boolean
            Get
                Return Me.totalIvaRg4310_18FieldSpecified
            End Get
            Set
                Me.totalIvaRg4310_18FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last element of this type. Like the others, it is written only when
        ''' totalPagoSegunCondicionSpecified is True.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgDeduccionReturnType
        
        ''' <summary>
        ''' Each instance is one deduccionReturn item. deduccion is a reference and stays Nothing
        ''' when its element is missing. The two Decimal amounts below have no Specified flags, so
        ''' they are always written, as 0 if never set.
        ''' </summary>
        Private deduccionField As LpgDeduccionType
        
        ''' <summary>
        ''' Per-item amount. On input, a missing element leaves 0, which cannot be told apart from a
        ''' real 0.
        ''' </summary>
        Private importeIvaField As Decimal
        
        Private importeDeduccionField As Decimal
        
        ''' <summary>
        ''' The nested LpgDeduccionType is serialized as a child element, using that type's own
        ''' mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property deduccion() As LpgDeduccionType
            Get
                Return Me.deduccionField
            End Get
            Set
                Me.deduccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIva() As Decimal
            Get
                Return Me.importeIvaField
            End Get
            Set
                Me.importeIvaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeDeduccion() As Decimal
            Get
                ' Returned as stored. No sum with importeIva is formed here.
                Return Me.importeDeduccionField
            End Get
            Set
                Me.importeDeduccionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgRetencionReturnType
        
        ''' <summary>
        ''' Each instance is one retencionReturn item. retencion stays Nothing when its element is
        ''' absent.
        ''' </summary>
        Private retencionField As LpgRetencionType
        
        ''' <summary>
        ''' Has no Specified partner, so it is always emitted, as 0 when unset.
        ''' </summary>
        Private importeRetencionField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property retencion() As LpgRetencionType
            Get
                Return Me.retencionField
            End Get
            Set
                Me.retencionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeRetencion() As Decimal
            Get
                Return Me.importeRetencionField
            End Get
            Set
                Me.importeRetencionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgAjusteDebitoRespType
        
        ''' <summary>
        ''' Mirrors LpgAjusteCreditoRespType member for member, with the same element names and
        ''' flags. The two share no base type or interface, so code handling both must handle each
        ''' separately, and a change to one leaves the other untouched.
        ''' </summary>
        Private nroOpComercialField As Long
        
        ''' <summary>
        ''' Same Specified pairing as in the credit class: False suppresses nroOpComercial on
        ''' output, and reading sets it True when the element is present.
        ''' </summary>
        Private nroOpComercialFieldSpecified As Boolean
        
        Private fechaLiquidacionField As Date
        
        ''' <summary>
        ''' Distinguishes an absent fechaLiquidacion from the Date.MinValue default.
        ''' </summary>
        Private fechaLiquidacionFieldSpecified As Boolean
        
        Private precioOperacionField As Decimal
        
        Private precioOperacionFieldSpecified As Boolean
        
        Private subTotalField As Decimal
        
        Private subTotalFieldSpecified As Boolean
        
        Private importeIvaField As Decimal
        
        Private importeIvaFieldSpecified As Boolean
        
        Private operacionConIvaField As Decimal
        
        Private operacionConIvaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long total, converted with banker's rounding if a fractional value is assigned under
        ''' Option Strict Off.
        ''' </summary>
        Private totalPesoNetoField As Long
        
        Private totalPesoNetoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing when the importes wrapper is absent from the response, and zero-length when it
        ''' is present but empty.
        ''' </summary>
        Private importesField() As LpgImportesNetoAjustadoType
        
        Private deduccionesField() As LpgDeduccionReturnType
        
        Private totalDeduccionField As Decimal
        
        Private totalDeduccionFieldSpecified As Boolean
        
        Private retencionesField() As LpgRetencionReturnType
        
        Private totalRetencionField As Decimal
        
        Private totalRetencionFieldSpecified As Boolean
        
        Private totalRetencionAfipField As Decimal
        
        Private totalRetencionAfipFieldSpecified As Boolean
        
        Private totalOtrasRetencionesField As Decimal
        
        Private totalOtrasRetencionesFieldSpecified As Boolean
        
        Private totalNetoAPagarField As Decimal
        
        Private totalNetoAPagarFieldSpecified As Boolean
        
        Private totalIvaRg4310_18Field As Decimal
        
        Private totalIvaRg4310_18FieldSpecified As Boolean
        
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
        ''' xs:date output, so any time component is discarded.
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
        ''' Written only if precioOperacionSpecified is True. Assigning the value alone does not set
        ''' the flag.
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
        Public Property importeIva() As Decimal
            Get
                Return Me.importeIvaField
            End Get
            Set
                Me.importeIvaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIvaSpecified() As Boolean
            Get
                Return Me.importeIvaFieldSpecified
            End Get
            Set
                Me.importeIvaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property operacionConIva() As Decimal
            Get
                Return Me.operacionConIvaField
            End Get
            Set
                Me.operacionConIvaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operacionConIvaSpecified() As Boolean
            Get
                Return Me.operacionConIvaFieldSpecified
            End Get
            Set
                Me.operacionConIvaFieldSpecified = value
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
        ''' Wrapper importes with importeReturn items, the same element layout the credit class
        ''' uses.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("importeReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property importes() As LpgImportesNetoAjustadoType()
            Get
                Return Me.importesField
            End Get
            Set
                Me.importesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' deduccionReturn items. The deducciones and totalDeduccion properties are not kept
        ''' consistent by this class.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("deduccionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property deducciones() As LpgDeduccionReturnType()
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalDeduccion() As Decimal
            Get
                Return Me.totalDeduccionField
            End Get
            Set
                Me.totalDeduccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalDeduccionSpecified() As Boolean
            Get
                Return Me.totalDeduccionFieldSpecified
            End Get
            Set
                Me.totalDeduccionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' retencionReturn items, matching the credit class layout.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("retencionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property retenciones() As LpgRetencionReturnType()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalRetencion() As Decimal
            Get
                Return Me.totalRetencionField
            End Get
            Set
                Me.totalRetencionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for totalRetencion to be written. It is set automatically only by
        ''' deserialization.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRetencionSpecified() As Boolean
            Get
                Return Me.totalRetencionFieldSpecified
            End Get
            Set
                Me.totalRetencionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalRetencionAfip() As Decimal
            Get
                Return Me.totalRetencionAfipField
            End Get
            Set
                Me.totalRetencionAfipField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRetencionAfipSpecified() As Boolean
            Get
                Return Me.totalRetencionAfipFieldSpecified
            End Get
            Set
                Me.totalRetencionAfipFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalOtrasRetenciones() As Decimal
            Get
                Return Me.totalOtrasRetencionesField
            End Get
            Set
                Me.totalOtrasRetencionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalOtrasRetencionesSpecified() As Boolean
            Get
                Return Me.totalOtrasRetencionesFieldSpecified
            End Get
            Set
                Me.totalOtrasRetencionesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as received. This class does not derive it from the totals and lists above.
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
        ''' Same element name as in the credit class, with the Rg casing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalIvaRg4310_18() As Decimal
            Get
                Return Me.totalIvaRg4310_18Field
            End Get
            Set
                Me.totalIvaRg4310_18Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalIvaRg4310_18Specified() As Boolean
            Get
                Return Me.totalIvaRg4310_18FieldSpecified
            End Get
            Set
                Me.totalIvaRg4310_18FieldSpecified = value
            End Set
        End Property
        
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
        ''' The final flag. False omits totalPagoSegunCondicion from the output.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgTotalesUnifcadosType
        
        ''' <summary>
        ''' Unlike the adjustment classes, no amount here has a Specified partner. All twelve
        ''' Decimal elements are always written, as 0 when never assigned, and a missing element on
        ''' input simply leaves 0.
        ''' </summary>
        Private subTotalDebCredField As Decimal
        
        Private totalBaseDeduccionesField As Decimal
        
        Private subTotalGeneralField As Decimal
        
        Private ivaDeduccionesField As Decimal
        
        ''' <summary>
        ''' iva105 and iva21 are stored as separate amounts. No rate or sum is applied to them here.
        ''' </summary>
        Private iva105Field As Decimal
        
        Private iva21Field As Decimal
        
        Private retencionesGananciasField As Decimal
        
        Private retencionesIVAField As Decimal
        
        Private importeOtrasRetencionesField As Decimal
        
        Private importeNetoField As Decimal
        
        ''' <summary>
        ''' Spelled ivaRG4310_18 here but totalIvaRg4310_18 on the adjustment classes. Since element
        ''' names follow property names, the two are distinct XML elements.
        ''' </summary>
        Private ivaRG4310_18Field As Decimal
        
        Private pagoSCondicionField As Decimal
        
        ''' <summary>
        ''' Decimal round-trips through XML text without binary floating-point error, so 1234.56 is
        ''' written and read back as exactly 1234.56.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subTotalDebCred() As Decimal
            Get
                Return Me.subTotalDebCredField
            End Get
            Set
                Me.subTotalDebCredField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalBaseDeducciones() As Decimal
            Get
                Return Me.totalBaseDeduccionesField
            End Get
            Set
                Me.totalBaseDeduccionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subTotalGeneral() As Decimal
            Get
                Return Me.subTotalGeneralField
            End Get
            Set
                Me.subTotalGeneralField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ivaDeducciones() As Decimal
            Get
                Return Me.ivaDeduccionesField
            End Get
            Set
                Me.ivaDeduccionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iva105() As Decimal
            Get
                Return Me.iva105Field
            End Get
            Set
                Me.iva105Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iva21() As Decimal
            Get
                Return Me.iva21Field
            End Get
            Set
                Me.iva21Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property retencionesGanancias() As Decimal
            Get
                Return Me.retencionesGananciasField
            End Get
            Set
                Me.retencionesGananciasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property retencionesIVA() As Decimal
            Get
                Return Me.retencionesIVAField
            End Get
            Set
                Me.retencionesIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeOtrasRetenciones() As Decimal
            Get
                Return Me.importeOtrasRetencionesField
            End Get
            Set
                Me.importeOtrasRetencionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as received. This class does not calculate it from the subtotals and retentions
        ''' above.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ivaRG4310_18() As Decimal
            Get
                Return Me.ivaRG4310_18Field
            End Get
            Set
                Me.ivaRG4310_18Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pagoSCondicion() As Decimal
            Get
                Return Me.pagoSCondicionField
            End Get
            Set
                Me.pagoSCondicionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgAjusteContratoReturnType
        
        ''' <summary>
        ''' A reference that stays Nothing when the response has no ajusteContrato element, so check
        ''' it before reading its members.
        ''' </summary>
        Private ajusteContratoField As LpgAjusteUnificadoRespType
        
        ''' <summary>
        ''' errores and erroresFormato both use the item element name error. They are told apart
        ''' only by their wrapper names, which come from the property names, so those names must not
        ''' change.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Holds evento items. Like the other lists, it is Nothing when the wrapper is absent and
        ''' zero-length when the wrapper is present but empty.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajusteContrato() As LpgAjusteUnificadoRespType
            Get
                Return Me.ajusteContratoField
            End Get
            Set
                Me.ajusteContratoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable false on the items means a Nothing placed in errores is skipped on output
        ''' rather than written as a nil error element.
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
                ' Stores the caller's array reference directly, with no copy or check for Nothing.
                Me.eventosField = value
            End Set
        End Property
    End Class
    
End Namespace
