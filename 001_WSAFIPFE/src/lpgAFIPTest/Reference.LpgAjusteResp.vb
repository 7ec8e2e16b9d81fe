' Defines plain data classes that System.Xml.Serialization.XmlSerializer maps to and from the XML
' of adjustment responses. They cover credit and debit adjustment results that carry scalar totals
' plus arrays of amounts, deductions and withholdings, a block of unified totals, and a
' contract-adjustment result that pairs its payload with error, format-error and event lists.
' Every class is only private fields behind get/set properties. All mapping behaviour comes from
' the serialization attributes: unqualified child elements, wrapper-plus-item arrays, an xs:date
' mapping, and Specified flags that decide whether optional value-type elements exist. Nothing
' here validates or computes, so any agreement between totals and their detail arrays depends on
' whoever fills the object. Option Strict Off permits implicit narrowing conversions and late
' binding in this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgAjusteCreditoRespType
        
        ''' <summary>
        ''' Backing field of the credit-side response. Each scalar in this class is an optional
        ''' value-type element, so each one has a Boolean Specified companion; without it a default
        ''' 0 could not be told apart from a missing element. The type is Long, so values beyond
        ''' Integer range still fit.
        ''' </summary>
        Private nroOpComercialField As Long
        
        ''' <summary>
        ''' XmlSerializer sets this to True when it reads a nroOpComercial element, and it writes
        ''' the element only while this is True. A reply that lacks the element leaves 0/False. The
        ''' reply &lt;nroOpComercial&gt;0&lt;/nroOpComercial&gt; gives 0/True.
        ''' </summary>
        Private nroOpComercialFieldSpecified As Boolean
        
        ''' <summary>
        ''' When the element is absent, this keeps Date's default (Date.MinValue). Read
        ''' fechaLiquidacionSpecified, not the value, to know whether a date arrived.
        ''' </summary>
        Private fechaLiquidacionField As Date
        
        ''' <summary>
        ''' This flag is paired with fechaLiquidacionField. While it is False, the date is left out
        ''' on write even if a real date was assigned.
        ''' </summary>
        Private fechaLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps the exact value read from the XML text, with no binary floating-point
        ''' rounding. That matters when amounts are compared or summed.
        ''' </summary>
        Private precioOperacionField As Decimal
        
        ''' <summary>
        ''' This flag works like the other Specified flags: a precioOperacion of 0 counts as sent
        ''' only when this is True.
        ''' </summary>
        Private precioOperacionFieldSpecified As Boolean
        
        Private subTotalField As Decimal
        
        Private subTotalFieldSpecified As Boolean
        
        Private importeIvaField As Decimal
        
        Private importeIvaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The value is stored as received. No code here checks that it equals subTotal plus
        ''' importeIva.
        ''' </summary>
        Private operacionConIvaField As Decimal
        
        Private operacionConIvaFieldSpecified As Boolean
        
        ''' <summary>
        ''' This is a whole-number Long. A fractional value in the XML makes deserialization fail
        ''' rather than being rounded.
        ''' </summary>
        Private totalPesoNetoField As Long
        
        Private totalPesoNetoFieldSpecified As Boolean
        
        ''' <summary>
        ''' This array is not paired with a Specified flag. A missing wrapper element leaves it
        ''' Nothing, so callers must check for Nothing before iterating.
        ''' </summary>
        Private importesField() As LpgImportesNetoAjustadoType
        
        ''' <summary>
        ''' Each entry is an LpgDeduccionReturnType, whose amounts are always present in the XML
        ''' because that class has no Specified flags.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionReturnType
        
        ''' <summary>
        ''' This is a separate total with its own presence flag. It is not derived from
        ''' deduccionesField, and the two can disagree without any error here.
        ''' </summary>
        Private totalDeduccionField As Decimal
        
        Private totalDeduccionFieldSpecified As Boolean
        
        ''' <summary>
        ''' This follows the same Nothing-when-absent rule as the other array fields. An empty
        ''' wrapper element yields a zero-length array instead.
        ''' </summary>
        Private retencionesField() As LpgRetencionReturnType
        
        Private totalRetencionField As Decimal
        
        Private totalRetencionFieldSpecified As Boolean
        
        Private totalRetencionAfipField As Decimal
        
        Private totalRetencionAfipFieldSpecified As Boolean
        
        Private totalOtrasRetencionesField As Decimal
        
        Private totalOtrasRetencionesFieldSpecified As Boolean
        
        ''' <summary>
        ''' This is only a received or assigned figure. Nothing in this class computes it from the
        ''' other totals.
        ''' </summary>
        Private totalNetoAPagarField As Decimal
        
        Private totalNetoAPagarFieldSpecified As Boolean
        
        Private totalIvaRg4310_18Field As Decimal
        
        Private totalIvaRg4310_18FieldSpecified As Boolean
        
        Private totalPagoSegunCondicionField As Decimal
        
        Private totalPagoSegunCondicionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Form Unqualified writes and reads this child element without a namespace prefix, even
        ''' though the enclosing type belongs to the namespace in XmlTypeAttribute. An incoming
        ''' element that carries the namespace would not bind here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOpComercial() As Long
            Get
                ' This returns the stored value regardless of the Specified flag. A 0 here may
                ' mean the element was absent.
                Return Me.nroOpComercialField
            End Get
            Set
                ' Assigning a value does not set nroOpComercialSpecified. When you build this
                ' object for serialization, also set that flag to True or the element is silently
                ' omitted.
                Me.nroOpComercialField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore stops the flag from becoming an XML element of its own. XmlSerializer still
        ''' finds it by the "&lt;property&gt;Specified" naming convention and uses it as the
        ''' presence switch.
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
        ''' DataType "date" maps the value to xs:date. Only the year-month-day part is written, and
        ''' any time-of-day is lost. A value read back has a midnight time.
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
        ''' This flag must be True for the date element to appear on output. Otherwise a set
        ''' fechaLiquidacion is not sent.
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
        
        ''' <summary>
        ''' XmlSerializer formats and parses Decimal with invariant rules, using a period as the
        ''' decimal separator whatever the machine's locale is. For example, 1234.5 is written as
        ''' 1234.5, never 1234,5.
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
        ''' Like every scalar here, the element name is the property name, so renaming the property
        ''' changes the XML contract.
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
        ''' This importeIva is the response-level figure. Each deduction entry carries its own
        ''' importeIva in LpgDeduccionReturnType.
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
        
        ''' <summary>
        ''' This has the same optional-element pattern. Its value only counts when
        ''' operacionConIvaSpecified is True.
        ''' </summary>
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
        ''' This is serialized as an integer element. It is paired with totalPesoNetoSpecified like
        ''' the decimals.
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
        ''' XmlArray plus XmlArrayItem produce a wrapper &lt;importes&gt; holding one
        ''' &lt;importeReturn&gt; per entry. A Nothing array omits the wrapper, an empty array
        ''' writes an empty wrapper, and IsNullable false skips Nothing entries instead of marking
        ''' them nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("importeReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property importes() As LpgImportesNetoAjustadoType()
            Get
                ' This returns the field's array reference itself, so changes to its elements are
                ' visible through this object.
                Return Me.importesField
            End Get
            Set
                Me.importesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This produces the wrapper &lt;deducciones&gt; with one &lt;deduccionReturn&gt; child per
        ''' entry. Nothing entries are dropped on write because IsNullable is false.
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
        
        ''' <summary>
        ''' This is a standalone optional total. Its presence is governed by
        ''' totalDeduccionSpecified, not by whether deducciones has entries.
        ''' </summary>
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
        ''' This produces the wrapper &lt;retenciones&gt; with &lt;retencionReturn&gt; items. Absent
        ''' on read means Nothing, not an empty array.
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
        
        ''' <summary>
        ''' The overall withholding total. totalRetencionAfip and totalOtrasRetenciones are kept as
        ''' separate elements, and no sum is checked between them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalRetencion() As Decimal
            Get
                Return Me.totalRetencionField
            End Get
            Set
                Me.totalRetencionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRetencionSpecified() As Boolean
            Get
                Return Me.totalRetencionFieldSpecified
            End Get
            Set
                Me.totalRetencionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' This total has its own Specified flag, so it can be present while totalRetencion is
        ''' absent, or the other way round.
        ''' </summary>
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
        
        ''' <summary>
        ''' This is optional and independent of the retenciones array contents.
        ''' </summary>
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
        ''' The amount exactly as supplied. When reading, check totalNetoAPagarSpecified before
        ''' treating 0 as a real net amount.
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
        ''' The element name contains an underscore and must match exactly; XML names are case- and
        ''' character-sensitive. LpgTotalesUnifcadosType spells its similar element ivaRG4310_18,
        ''' with different casing.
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
        ''' This is optional like the other totals. It defaults to 0 with the flag False when
        ''' missing.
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
        ''' This is the last presence flag of the credit type. Each Decimal or Long element above
        ''' has exactly one such flag, while the three arrays have none.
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
    Partial Public Class LpgDeduccionReturnType
        
        ''' <summary>
        ''' A deduction entry holds a reference to its deduction detail plus two amounts. If
        ''' deduccion is Nothing, the element is omitted on write and stays Nothing when missing on
        ''' read.
        ''' </summary>
        Private deduccionField As LpgDeduccionType
        
        ''' <summary>
        ''' There is no Specified companion, so this element is always written, even as 0. On read,
        ''' a missing element and an explicit 0 both end up as 0.
        ''' </summary>
        Private importeIvaField As Decimal
        
        ''' <summary>
        ''' This follows the always-written rule of the other amount in this class. Decimal's
        ''' default of 0 is sent when nothing is assigned.
        ''' </summary>
        Private importeDeduccionField As Decimal
        
        ''' <summary>
        ''' This is a nested complex element. Its inner layout is defined by LpgDeduccionType's own
        ''' serialization attributes.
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
        ''' A withholding entry pairs its detail object with one amount. Like the deduction entry,
        ''' it has no presence flags.
        ''' </summary>
        Private retencionField As LpgRetencionType
        
        ''' <summary>
        ''' This is always serialized, including a 0 value, because no importeRetencionSpecified
        ''' exists.
        ''' </summary>
        Private importeRetencionField As Decimal
        
        ''' <summary>
        ''' A Nothing value leaves the retencion element out of the output.
        ''' </summary>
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
        ''' The debit-side response has the same fields, element names and array item names as
        ''' LpgAjusteCreditoRespType, so the same child XML binds to either one. A change made to
        ''' only one of the two makes them diverge.
        ''' </summary>
        Private nroOpComercialField As Long
        
        ''' <summary>
        ''' This has the same presence rule as the credit type: a read element sets it True, and a
        ''' False value suppresses the element on write.
        ''' </summary>
        Private nroOpComercialFieldSpecified As Boolean
        
        ''' <summary>
        ''' This holds Date.MinValue when the element is absent. Rely on the flag below, not on the
        ''' value.
        ''' </summary>
        Private fechaLiquidacionField As Date
        
        Private fechaLiquidacionFieldSpecified As Boolean
        
        Private precioOperacionField As Decimal
        
        Private precioOperacionFieldSpecified As Boolean
        
        Private subTotalField As Decimal
        
        Private subTotalFieldSpecified As Boolean
        
        Private importeIvaField As Decimal
        
        Private importeIvaFieldSpecified As Boolean
        
        Private operacionConIvaField As Decimal
        
        Private operacionConIvaFieldSpecified As Boolean
        
        Private totalPesoNetoField As Long
        
        Private totalPesoNetoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each importeReturn item deserializes into LpgImportesNetoAjustadoType, the same element
        ''' type the credit response uses.
        ''' </summary>
        Private importesField() As LpgImportesNetoAjustadoType
        
        ''' <summary>
        ''' This holds the same LpgDeduccionReturnType entries as the credit side, each with
        ''' always-present amounts.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionReturnType
        
        Private totalDeduccionField As Decimal
        
        Private totalDeduccionFieldSpecified As Boolean
        
        ''' <summary>
        ''' This is Nothing when the retenciones wrapper is missing from the reply.
        ''' </summary>
        Private retencionesField() As LpgRetencionReturnType
        
        Private totalRetencionField As Decimal
        
        Private totalRetencionFieldSpecified As Boolean
        
        Private totalRetencionAfipField As Decimal
        
        Private totalRetencionAfipFieldSpecified As Boolean
        
        Private totalOtrasRetencionesField As Decimal
        
        Private totalOtrasRetencionesFieldSpecified As Boolean
        
        ''' <summary>
        ''' This is not computed from the arrays or the other totals. It is whatever was
        ''' deserialized or assigned.
        ''' </summary>
        Private totalNetoAPagarField As Decimal
        
        Private totalNetoAPagarFieldSpecified As Boolean
        
        Private totalIvaRg4310_18Field As Decimal
        
        Private totalIvaRg4310_18FieldSpecified As Boolean
        
        Private totalPagoSegunCondicionField As Decimal
        
        Private totalPagoSegunCondicionFieldSpecified As Boolean
        
        ''' <summary>
        ''' The element is unqualified: written without a namespace prefix inside the type's
        ''' namespaced parent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOpComercial() As Long
            Get
                Return Me.nroOpComercialField
            End Get
            Set
                ' The setter leaves nroOpComercialSpecified untouched. Set both when you want the
                ' value emitted.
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
        ''' This is mapped as xs:date, so the time-of-day is dropped on output, as on the credit
        ''' side.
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
        ''' Decimals are written in invariant format. A thousands separator in incoming text would
        ''' make parsing fail.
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
        ''' This produces the wrapper &lt;importes&gt; with &lt;importeReturn&gt; items. A Nothing
        ''' array writes nothing, and an empty array writes an empty wrapper.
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
        ''' Nothing items inside the array are skipped on write, because IsNullable is false on the
        ''' item attribute.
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
        ''' This has the same wrapper/item layout as the credit response's retenciones.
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
        ''' The element name must keep this exact casing and underscore to match incoming XML.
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
        ''' This is the final presence flag. With it False, totalPagoSegunCondicion is left out even
        ''' when non-zero.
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
        ''' The type name is used as it stands. All twelve fields here are Decimals without
        ''' Specified companions, so every element is always written, defaulting to 0. On read, a
        ''' missing element is indistinguishable from 0.
        ''' </summary>
        Private subTotalDebCredField As Decimal
        
        ''' <summary>
        ''' This is stored independently of subTotalDebCred and subTotalGeneral. No arithmetic links
        ''' them in this class.
        ''' </summary>
        Private totalBaseDeduccionesField As Decimal
        
        Private subTotalGeneralField As Decimal
        
        ''' <summary>
        ''' This is always present in serialized output. When unassigned it is sent as 0.
        ''' </summary>
        Private ivaDeduccionesField As Decimal
        
        ''' <summary>
        ''' The element name equals the property name exactly, digits included.
        ''' </summary>
        Private iva105Field As Decimal
        
        Private iva21Field As Decimal
        
        ''' <summary>
        ''' This is a plain always-emitted amount. There is no flag to leave it out.
        ''' </summary>
        Private retencionesGananciasField As Decimal
        
        Private retencionesIVAField As Decimal
        
        Private importeOtrasRetencionesField As Decimal
        
        ''' <summary>
        ''' This is not calculated from the other fields. It holds the received or assigned figure
        ''' only.
        ''' </summary>
        Private importeNetoField As Decimal
        
        ''' <summary>
        ''' Note the uppercase "RG" here versus "Rg" in the credit and debit responses. Each casing
        ''' must match its own element name in the XML.
        ''' </summary>
        Private ivaRG4310_18Field As Decimal
        
        ''' <summary>
        ''' This is always serialized like the rest of this class, so it cannot be omitted from the
        ''' output.
        ''' </summary>
        Private pagoSCondicionField As Decimal
        
        ''' <summary>
        ''' This is an unqualified child element. It has no optional flag, unlike the scalars of the
        ''' credit and debit responses.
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
        ''' The top-level result of a contract adjustment. It holds the adjustment payload plus
        ''' three code/description lists. The payload stays Nothing when the reply has no
        ''' ajusteContrato element, for example when only errors come back.
        ''' </summary>
        Private ajusteContratoField As LpgAjusteUnificadoRespType
        
        ''' <summary>
        ''' This is a list of code/description entries. It stays Nothing when the reply has no
        ''' errores wrapper, so test for Nothing before reading its Length.
        ''' </summary>
        Private erroresField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' This also uses "error" as its item element name. Only the wrapper element name,
        ''' erroresFormato versus errores, decides which array an entry lands in.
        ''' </summary>
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Event entries use the "evento" item name inside an &lt;eventos&gt; wrapper. They are
        ''' Nothing when the wrapper is absent.
        ''' </summary>
        Private eventosField() As LpgCodigoDescripcionType
        
        ''' <summary>
        ''' A nested complex element. If the value is Nothing, the element is simply not written.
        ''' </summary>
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
        ''' This produces the wrapper &lt;errores&gt; containing one &lt;error&gt; per entry.
        ''' Nothing entries are skipped because IsNullable is false.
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
        ''' This shares the &lt;error&gt; item name with errores. Renaming either wrapper changes
        ''' which XML list fills which property.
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
        ''' This produces the wrapper &lt;eventos&gt; with &lt;evento&gt; items. An empty array
        ''' writes an empty wrapper, while Nothing writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set
                ' Assigning here stores the caller's array reference directly. Later changes to
                ' that array's elements show up in this object.
                Me.eventosField = value
            End Set
        End Property
    End Class
    
End Namespace
