' Declares plain data classes that XmlSerializer maps to and from elements of one web service XML
' namespace. They only hold values and do no validation or calculation. LsgConsultaReturnType is
' the top of the graph: its liquidaciones array holds LsgLiquidacionesType items, and each of
' those bundles an LsgBaseType, an LsgResp2Type and an LsgAjusteBaseRespType. Those in turn nest
' deductions, a paper-invoice block and an adjustment request. Each optional numeric or date
' element is paired with an XmlIgnore'd Specified flag that the serializer reads when writing and
' sets when reading. A caller who assigns such a value must also set its flag to True, or the
' element is left out.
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
    Partial Public Class LsgFusionType
        
        ''' <summary>
        ''' Neither Long in this class has a Specified flag, so XmlSerializer always emits both. An
        ''' instance that is never filled in still produces two elements, each holding 0.
        ''' </summary>
        Private nroIngBrutosField As Long
        
        Private nroActividadField As Long
        
        ''' <summary>
        ''' Form Unqualified makes the element, named after the property, appear without a namespace
        ''' prefix even though the class type belongs to the service namespace. The reader expects
        ''' the same unqualified name, so an incoming element qualified with the namespace would not
        ''' bind to this property.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutos() As Long
            Get
                Return Me.nroIngBrutosField
            End Get
            Set
                ' The setter stores any Long unchecked, including negative numbers; nothing in
                ' this class limits the range before serialization.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LsgAjusteBaseReqType
        
        ''' <summary>
        ''' The three rate groups share one shape: a String concept, a Decimal amount and a Boolean
        ''' that tells XmlSerializer whether to write that amount. The String members need no flag,
        ''' because a Nothing reference is simply left out of the XML.
        ''' </summary>
        Private conceptoIva0Field As String
        
        Private importeAjustar0Field As Decimal
        
        ''' <summary>
        ''' Stays False until set. An importeAjustar0 of 1500.00 assigned without also setting this
        ''' flag to True is dropped from the outgoing XML. When reading, the serializer sets the
        ''' flag True only if the element was present, which lets a caller tell an absent amount
        ''' from an explicit 0.
        ''' </summary>
        Private importeAjustar0FieldSpecified As Boolean
        
        Private conceptoIva10Field As String
        
        Private importeAjustar10Field As Decimal
        
        ''' <summary>
        ''' Independent of the 0 and 21 flags. Each amount is switched on or off on its own, so the
        ''' written XML may hold any subset of the three amounts.
        ''' </summary>
        Private importeAjustar10FieldSpecified As Boolean
        
        Private conceptoIva21Field As String
        
        Private importeAjustar21Field As Decimal
        
        Private importeAjustar21FieldSpecified As Boolean
        
        ''' <summary>
        ''' The array is stored and handed back by reference, not copied. Items a caller changes
        ''' after assigning the array still show up in what is serialized later.
        ''' </summary>
        Private percepcionField() As LsgPercepcionType
        
        ''' <summary>
        ''' A String with no flag: Nothing omits the element, while an empty string is written as an
        ''' empty element.
        ''' </summary>
        Private datosAdicionalesField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoIva0() As String
            Get
                Return Me.conceptoIva0Field
            End Get
            Set
                Me.conceptoIva0Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' No DataType is given, so the Decimal is written in the culture-invariant xsd:decimal
        ''' form, for example 1234.5 with a dot, whatever the machine's regional settings.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustar0() As Decimal
            Get
                Return Me.importeAjustar0Field
            End Get
            Set
                Me.importeAjustar0Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag from becoming an element of its own. XmlSerializer still finds
        ''' it by name, the property name plus Specified, and consults it for importeAjustar0.
        ''' Renaming either member silently breaks that pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustar0Specified() As Boolean
            Get
                Return Me.importeAjustar0FieldSpecified
            End Get
            Set
                Me.importeAjustar0FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoIva10() As String
            Get
                Return Me.conceptoIva10Field
            End Get
            Set
                Me.conceptoIva10Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustar10() As Decimal
            Get
                Return Me.importeAjustar10Field
            End Get
            Set
                Me.importeAjustar10Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Works like importeAjustar0Specified, but for importeAjustar10. To send only the 10
        ''' amount, set this flag to True and leave the 0 and 21 flags False; the output then
        ''' carries importeAjustar10 and no other amount element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustar10Specified() As Boolean
            Get
                Return Me.importeAjustar10FieldSpecified
            End Get
            Set
                Me.importeAjustar10FieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoIva21() As String
            Get
                Return Me.conceptoIva21Field
            End Get
            Set
                Me.conceptoIva21Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeAjustar21() As Decimal
            Get
                Return Me.importeAjustar21Field
            End Get
            Set
                Me.importeAjustar21Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' With the flag True, an importeAjustar21 of 0 is written as an element holding 0. With
        ''' the flag False, the element is omitted whatever the amount holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeAjustar21Specified() As Boolean
            Get
                Return Me.importeAjustar21FieldSpecified
            End Get
            Set
                Me.importeAjustar21FieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement on an array, rather than XmlArray, writes the items as repeated percepcion
        ''' elements directly inside this type, with no wrapper element, in array order. A Nothing
        ''' or empty array produces no percepcion elements.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LsgAjusteBaseRespType
        
        ''' <summary>
        ''' Pairs an adjustment request with the values returned for it. The nested req element is
        ''' written through LsgAjusteBaseReqType's own mapping, so that class's Specified flags
        ''' decide which amounts appear inside req.
        ''' </summary>
        Private tipoAjusteField As String
        
        Private reqField As LsgAjusteBaseReqType
        
        Private coeAjustadoField As Long
        
        ''' <summary>
        ''' coeAjustado, codLocalidad and codProvincia are each optional in the XML and need their
        ''' own flag set to True to be sent; tipoAjuste and estado are Strings and are omitted only
        ''' when Nothing.
        ''' </summary>
        Private coeAjustadoFieldSpecified As Boolean
        
        Private codLocalidadField As Long
        
        Private codLocalidadFieldSpecified As Boolean
        
        ''' <summary>
        ''' codProvincia is a Short, so it only holds values from -32768 to 32767. An incoming
        ''' element outside that range makes deserialization fail instead of wrapping around.
        ''' </summary>
        Private codProvinciaField As Short
        
        Private codProvinciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Nothing reference leaves the totalesUnificados element out entirely; an assigned
        ''' object is written as a nested element.
        ''' </summary>
        Private totalesUnificadosField As LsgTotalesUnificadosType
        
        Private estadoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoAjuste() As String
            Get
                Return Me.tipoAjusteField
            End Get
            Set
                Me.tipoAjusteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property req() As LsgAjusteBaseReqType
            Get
                ' Returns the same instance that was assigned, so several responses given one
                ' LsgAjusteBaseReqType share its state, and a change made through one is seen
                ' through all.
                Return Me.reqField
            End Get
            Set
                Me.reqField = value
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
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property coeAjustadoSpecified() As Boolean
            Get
                Return Me.coeAjustadoFieldSpecified
            End Get
            Set
                Me.coeAjustadoFieldSpecified = value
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
        Public Property totalesUnificados() As LsgTotalesUnificadosType
            Get
                Return Me.totalesUnificadosField
            End Get
            Set
                Me.totalesUnificadosField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LsgResp2Type
        
        ''' <summary>
        ''' ptoEmision and nroOrden have no flag and are always written, even as 0. Every value-type
        ''' member after them is paired with a Specified flag and is optional.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' A Date defaults to its minimum value. If fechaLiquidacionSpecified were set True without
        ''' a date being assigned, the element would carry 0001-01-01.
        ''' </summary>
        Private fechaLiquidacionField As Date
        
        Private fechaLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' precioOperacion, subtotal, importeIva and operacionConIva are independent fields, and
        ''' nothing here derives one from another. A caller who fills them must keep any relation
        ''' between them itself, such as a total that matches its parts.
        ''' </summary>
        Private precioOperacionField As Decimal
        
        Private precioOperacionFieldSpecified As Boolean
        
        Private subtotalField As Decimal
        
        Private subtotalFieldSpecified As Boolean
        
        Private importeIvaField As Decimal
        
        Private importeIvaFieldSpecified As Boolean
        
        Private operacionConIvaField As Decimal
        
        Private operacionConIvaFieldSpecified As Boolean
        
        ''' <summary>
        ''' coe and coeAjustado are separate Long values with separate flags, so either can be sent
        ''' or received without the other.
        ''' </summary>
        Private coeField As Long
        
        Private coeFieldSpecified As Boolean
        
        Private coeAjustadoField As Long
        
        Private coeAjustadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike the numbers above, this String is optional simply by being Nothing.
        ''' </summary>
        Private datosAdicionalesField As String
        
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
        ''' DataType date writes only the calendar day in year-month-day form. A value that also
        ''' holds a time such as 15:30 loses the time when written, and a value read back comes in
        ''' at midnight.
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
        ''' Only the serializer's presence switch for fechaLiquidacion; it neither checks nor
        ''' changes the date itself.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subtotal() As Decimal
            Get
                Return Me.subtotalField
            End Get
            Set
                Me.subtotalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property subtotalSpecified() As Boolean
            Get
                Return Me.subtotalFieldSpecified
            End Get
            Set
                Me.subtotalFieldSpecified = value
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
        
        ''' <summary>
        ''' Stored exactly as assigned; it is not recomputed from subtotal and importeIva when
        ''' either of those changes.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LsgBaseType
        
        ''' <summary>
        ''' Holds the parties, grain, price, deductions, perceptions and totals of the liquidacion
        ''' element that LsgLiquidacionesType wraps. Only the members paired with a Specified flag,
        ''' the arrays, the nested facturaPapel and the Strings can be left out of the XML.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' The buyer and seller number fields are plain Longs with no flag, so each is always
        ''' serialized; one left unset is sent as 0 instead of being omitted.
        ''' </summary>
        Private cuitCompradorField As Long
        
        Private nroIngBrutoCompradorField As Long
        
        Private cuitVendedorField As Long
        
        Private nroActVendedorField As Long
        
        Private nroIngBrutoVendedorField As Long
        
        Private actuaCorredorField As LpgSiNoType
        
        ''' <summary>
        ''' actuaCorredor is paired with this flag, but liquidaCorredor below has no such flag, so
        ''' the serializer has no switch for leaving liquidaCorredor out the way it can for
        ''' actuaCorredor.
        ''' </summary>
        Private actuaCorredorFieldSpecified As Boolean
        
        Private liquidaCorredorField As LpgSiNoType
        
        Private cuitCorredorField As Long
        
        ''' <summary>
        ''' cuitCorredor and nroIngBrutoCorredor are optional together with actuaCorredor. Each of
        ''' the three has its own flag, so filling only some of them is possible, and the flags must
        ''' be set one by one.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean
        
        Private nroIngBrutoCorredorField As Long
        
        Private nroIngBrutoCorredorFieldSpecified As Boolean
        
        Private codGranoField As Long
        
        ''' <summary>
        ''' A Decimal keeps its scale on the wire, so a weight of 30.500 is written as 30.500, not
        ''' 30.5.
        ''' </summary>
        Private pesoNetoEnTnField As Decimal
        
        Private campaniaField As Long
        
        ''' <summary>
        ''' fechaPrecioOperacion has no Specified flag, so it is always written. If never set, it
        ''' goes out as 0001-01-01, the date form of the Date default.
        ''' </summary>
        Private fechaPrecioOperacionField As Date
        
        Private codPuertoField As Long
        
        ''' <summary>
        ''' descripcionPuertoLocalidad and otraLocalidad are free Strings, separate from the numeric
        ''' codPuerto; nothing here keeps them consistent with each other.
        ''' </summary>
        Private descripcionPuertoLocalidadField As String
        
        Private otraLocalidadField As String
        
        ''' <summary>
        ''' precioReferenciaTn, precioOperacionTn and alicuotaIvaOperacion are stored as given. This
        ''' class computes nothing from pesoNetoEnTn and the prices, so any product or tax amount
        ''' has to be worked out and placed by the caller.
        ''' </summary>
        Private precioReferenciaTnField As Decimal
        
        Private precioOperacionTnField As Decimal
        
        Private alicuotaIvaOperacionField As Decimal
        
        ''' <summary>
        ''' deduccion and percepcion are each written as repeated sibling elements directly inside
        ''' this element, items in array order, and both are held by reference like the other arrays
        ''' in this file.
        ''' </summary>
        Private deduccionField() As LsgDeduccionType
        
        Private percepcionField() As LsgPercepcionType
        
        ''' <summary>
        ''' The totals are not summed from the deduccion and percepcion arrays. For example, two
        ''' deductions with amounts of 100 and 50 leave totalDeducciones at 0, and absent from the
        ''' XML, until it is set to 150 and its flag to True.
        ''' </summary>
        Private totalDeduccionesField As Decimal
        
        Private totalDeduccionesFieldSpecified As Boolean
        
        Private todalPercepcionesField As Decimal
        
        Private todalPercepcionesFieldSpecified As Boolean
        
        ''' <summary>
        ''' codProvinciaOperacion and codLocalidadOperacion have no flag and are always sent.
        ''' codProvinciaOperacion, a Short, is limited to the Short range when read back.
        ''' </summary>
        Private codProvinciaOperacionField As Short
        
        Private codLocalidadOperacionField As Long
        
        Private localidadEmisionField As String
        
        Private nroContratoField As String
        
        ''' <summary>
        ''' Nothing omits the whole facturaPapel block. An assigned LsgFacturaPapelBaseType always
        ''' writes its two Long numbers and its date, because none of them has a Specified flag.
        ''' </summary>
        Private facturaPapelField As LsgFacturaPapelBaseType
        
        Private estadoField As String
        
        Private datosAdicionalesField As String
        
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
        Public Property cuitComprador() As Long
            Get
                Return Me.cuitCompradorField
            End Get
            Set
                Me.cuitCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoComprador() As Long
            Get
                Return Me.nroIngBrutoCompradorField
            End Get
            Set
                Me.nroIngBrutoCompradorField = value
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
        Public Property nroActVendedor() As Long
            Get
                Return Me.nroActVendedorField
            End Get
            Set
                Me.nroActVendedorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoVendedor() As Long
            Get
                Return Me.nroIngBrutoVendedorField
            End Get
            Set
                Me.nroIngBrutoVendedorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actuaCorredor() As LpgSiNoType
            Get
                Return Me.actuaCorredorField
            End Get
            Set
                Me.actuaCorredorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property actuaCorredorSpecified() As Boolean
            Get
                Return Me.actuaCorredorFieldSpecified
            End Get
            Set
                Me.actuaCorredorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidaCorredor() As LpgSiNoType
            Get
                Return Me.liquidaCorredorField
            End Get
            Set
                Me.liquidaCorredorField = value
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
        Public Property nroIngBrutoCorredor() As Long
            Get
                Return Me.nroIngBrutoCorredorField
            End Get
            Set
                Me.nroIngBrutoCorredorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroIngBrutoCorredorSpecified() As Boolean
            Get
                Return Me.nroIngBrutoCorredorFieldSpecified
            End Get
            Set
                Me.nroIngBrutoCorredorFieldSpecified = value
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
        Public Property pesoNetoEnTn() As Decimal
            Get
                Return Me.pesoNetoEnTnField
            End Get
            Set
                Me.pesoNetoEnTnField = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaPrecioOperacion() As Date
            Get
                Return Me.fechaPrecioOperacionField
            End Get
            Set
                Me.fechaPrecioOperacionField = value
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
        Public Property descripcionPuertoLocalidad() As String
            Get
                Return Me.descripcionPuertoLocalidadField
            End Get
            Set
                Me.descripcionPuertoLocalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property otraLocalidad() As String
            Get
                Return Me.otraLocalidadField
            End Get
            Set
                Me.otraLocalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioReferenciaTn() As Decimal
            Get
                Return Me.precioReferenciaTnField
            End Get
            Set
                Me.precioReferenciaTnField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioOperacionTn() As Decimal
            Get
                Return Me.precioOperacionTnField
            End Get
            Set
                Me.precioOperacionTnField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIvaOperacion() As Decimal
            Get
                Return Me.alicuotaIvaOperacionField
            End Get
            Set
                Me.alicuotaIvaOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The explicit name deduccion fixes the repeated element's name even if the property is
        ''' later renamed.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property deduccion() As LsgDeduccionType()
            Get
                Return Me.deduccionField
            End Get
            Set
                Me.deduccionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("percepcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property percepcion() As LsgPercepcionType()
            Get
                Return Me.percepcionField
            End Get
            Set
                Me.percepcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalDeducciones() As Decimal
            Get
                Return Me.totalDeduccionesField
            End Get
            Set
                Me.totalDeduccionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalDeduccionesSpecified() As Boolean
            Get
                Return Me.totalDeduccionesFieldSpecified
            End Get
            Set
                Me.totalDeduccionesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes straight from this property name, so it is written and matched as
        ''' todalPercepciones. Renaming the property would change the name used on the wire unless
        ''' an explicit element name is added to the attribute.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property todalPercepciones() As Decimal
            Get
                Return Me.todalPercepcionesField
            End Get
            Set
                Me.todalPercepcionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property todalPercepcionesSpecified() As Boolean
            Get
                Return Me.todalPercepcionesFieldSpecified
            End Get
            Set
                Me.todalPercepcionesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvinciaOperacion() As Short
            Get
                Return Me.codProvinciaOperacionField
            End Get
            Set
                Me.codProvinciaOperacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidadOperacion() As Long
            Get
                Return Me.codLocalidadOperacionField
            End Get
            Set
                Me.codLocalidadOperacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidadEmision() As String
            Get
                Return Me.localidadEmisionField
            End Get
            Set
                Me.localidadEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as a String but mapped as an xs:integer, so it can carry digit strings longer than
        ''' a Long allows. Nothing leaves the element out.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property facturaPapel() As LsgFacturaPapelBaseType
            Get
                Return Me.facturaPapelField
            End Get
            Set
                Me.facturaPapelField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LsgDeduccionType
        
        ''' <summary>
        ''' One deduccion entry: a free-text detail plus two Decimal values, both always written
        ''' because neither has a Specified flag.
        ''' </summary>
        Private detalleAclaratoriaField As String
        
        Private baseCalculoField As Decimal
        
        Private alicuotaIVAField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalleAclaratoria() As String
            Get
                Return Me.detalleAclaratoriaField
            End Get
            Set
                Me.detalleAclaratoriaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' baseCalculo and alicuotaIVA sit side by side but are never multiplied here. A base of
        ''' 1000 and a rate of 10.5 produce no tax amount in this class, and no such amount is
        ''' stored on this type.
        ''' </summary>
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
        Public Property alicuotaIVA() As Decimal
            Get
                Return Me.alicuotaIVAField
            End Get
            Set
                Me.alicuotaIVAField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LsgFacturaPapelBaseType
        
        ''' <summary>
        ''' No member has a Specified flag, so once this object is attached to facturaPapel, nroCAI
        ''' and nroFacturaPapel are written even when 0.
        ''' </summary>
        Private nroCAIField As Long
        
        Private nroFacturaPapelField As Long
        
        Private fechaFacturaField As Date
        
        Private tipoComprobanteField As LsgTipoComprobanteFacturaType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroCAI() As Long
            Get
                Return Me.nroCAIField
            End Get
            Set
                Me.nroCAIField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroFacturaPapel() As Long
            Get
                Return Me.nroFacturaPapelField
            End Get
            Set
                Me.nroFacturaPapelField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a date without time, like the other date-typed members in this file. An unset
        ''' value goes out as 0001-01-01.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaFactura() As Date
            Get
                Return Me.fechaFacturaField
            End Get
            Set
                Me.fechaFacturaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As LsgTipoComprobanteFacturaType
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LsgLiquidacionesType
        
        ''' <summary>
        ''' The three references are independent, so any of them may be Nothing, and a Nothing one
        ''' is simply omitted from the liquidaciones element.
        ''' </summary>
        Private liquidacionField As LsgBaseType
        
        Private autorizacionField As LsgResp2Type
        
        Private ajusteField As LsgAjusteBaseRespType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacion() As LsgBaseType
            Get
                ' Returns the stored instance itself; changes made to it afterwards change what
                ' this item serializes.
                Return Me.liquidacionField
            End Get
            Set
                Me.liquidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property autorizacion() As LsgResp2Type
            Get
                Return Me.autorizacionField
            End Get
            Set
                Me.autorizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajuste() As LsgAjusteBaseRespType
            Get
                Return Me.ajusteField
            End Get
            Set
                Me.ajusteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LsgConsultaReturnType
        
        ''' <summary>
        ''' XmlElement on this array writes the items as repeated liquidaciones elements with no
        ''' wrapper, unlike the three code and description lists below, which each get a wrapper
        ''' element.
        ''' </summary>
        Private liquidacionesField() As LsgLiquidacionesType
        
        ''' <summary>
        ''' Travels as base64 text inside a single element and is decoded back to raw bytes on
        ''' reading. Nothing leaves the element out.
        ''' </summary>
        Private pdfField() As Byte
        
        Private erroresField() As LpgCodigoDescripcionType
        
        Private erroresFormatoField() As LpgCodigoDescripcionType
        
        Private eventosField() As LpgCodigoDescripcionType
        
        <System.Xml.Serialization.XmlElementAttribute("liquidaciones", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidaciones() As LsgLiquidacionesType()
            Get
                Return Me.liquidacionesField
            End Get
            Set
                Me.liquidacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property pdf() As Byte()
            Get
                ' Returns the stored array, not a copy, so editing the returned bytes edits this
                ' object's content.
                Return Me.pdfField
            End Get
            Set
                Me.pdfField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray plus XmlArrayItem produce an errores wrapper holding one error child per item.
        ''' IsNullable False means a Nothing item is skipped instead of being written as a nil
        ''' element.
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
        ''' Uses the same child name, error, as errores, but inside its own erroresFormato wrapper,
        ''' so the two lists stay apart both when writing and when reading.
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
        ''' Same wrapper layout with evento children. An empty array writes an empty eventos
        ''' element, while Nothing writes no eventos element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("evento", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property eventos() As LpgCodigoDescripcionType()
            Get
                Return Me.eventosField
            End Get
            Set
                ' When reading, the setter is reached only if the wrapper element is present, so
                ' eventos, errores and erroresFormato stay Nothing when their wrappers are absent.
                ' Callers should check for Nothing before looping over them.
                Me.eventosField = value
            End Set
        End Property
    End Class
    
End Namespace
