' Defines the XML-serializable data shapes used with the wslpg namespace. Callers fill an
' LpgLiquidacionBaseType to be written out, and replies are read back into an
' LpgLiquidacionRespType, whose percepciones array holds LpgPercepcionReturnType items. The
' classes contain no logic. XmlSerializer reads their attributes to choose element names, array
' wrappers, date and integer formats, and which elements to omit. All three classes share the
' XxxSpecified convention: an optional value-type member is written only while its flag is True,
' and after reading, the flag tells a missing element apart from a real zero.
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
    Partial Public Class LpgLiquidacionBaseType
        
        ''' <summary>
        ''' There is no ptoEmisionSpecified companion, so this Long is written on every
        ''' serialization. An instance whose setter was never called still sends a ptoEmision
        ''' element containing 0 instead of leaving it out. Partial on the class allows other
        ''' declarations to add members to the same type.
        ''' </summary>
        Private ptoEmisionField As Long
        
        ''' <summary>
        ''' Like ptoEmisionField, this is always written. No range check exists anywhere in this
        ''' class, so a negative number is serialized exactly as stored.
        ''' </summary>
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' Stored as a String although the element is typed xs:integer, which lets the digits
        ''' exceed the Long range. As a reference type with no Specified flag, a value of Nothing
        ''' makes XmlSerializer leave the element out, unlike the Long fields around it.
        ''' </summary>
        Private numeroContratoField As String
        
        ''' <summary>
        ''' cuitComprador, nroActComprador and nroIngBrutoComprador are Longs with no flag, so all
        ''' three are always sent. A caller that forgets one sends 0 rather than an absent element.
        ''' </summary>
        Private cuitCompradorField As Long
        
        Private nroActCompradorField As Long
        
        Private nroIngBrutoCompradorField As Long
        
        ''' <summary>
        ''' A String code. The element is omitted only when the value is Nothing, so there is no
        ''' separate flag to manage.
        ''' </summary>
        Private codTipoOperacionField As String
        
        ''' <summary>
        ''' An enum whose element is governed by esLiquidacionPropiaFieldSpecified below. While that
        ''' flag is False, whatever this field holds never reaches the XML.
        ''' </summary>
        Private esLiquidacionPropiaField As LpgSiNoType
        
        ''' <summary>
        ''' XmlSerializer links this flag to esLiquidacionPropia purely by the name pattern member
        ''' plus Specified. When writing, False suppresses the element; when reading, the serializer
        ''' sets it True if the element was present. If either property is renamed, the link breaks
        ''' silently, and the enum element is then written every time.
        ''' </summary>
        Private esLiquidacionPropiaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the same optional-enum pattern as esLiquidacionPropia. Assigning esCanje alone does
        ''' not set esCanjeFieldSpecified. For example, if esCanje is assigned but the flag is left
        ''' False, the output has no esCanje element at all.
        ''' </summary>
        Private esCanjeField As LpgEsCanjeType
        
        Private esCanjeFieldSpecified As Boolean
        
        ''' <summary>
        ''' codPuerto and codGrano are Longs with no flag, so they are written even when 0.
        ''' desPuertoLocalidad, declared between them, is a String that is dropped only when it is
        ''' Nothing.
        ''' </summary>
        Private codPuertoField As Long
        
        Private desPuertoLocalidadField As String
        
        Private codGranoField As Long
        
        ''' <summary>
        ''' The three SinCertificado fields each have their own Specified flag, independent of one
        ''' another and of the certificados array, and nothing here makes them appear together.
        ''' Setting pesoNetoSinCertificado to 30000 with its flag True, while the locality and
        ''' province flags stay False, sends only the weight element.
        ''' </summary>
        Private pesoNetoSinCertificadoField As Long
        
        Private pesoNetoSinCertificadoFieldSpecified As Boolean
        
        Private codLocalidadProcedenciaSinCertificadoField As Long
        
        Private codLocalidadProcedenciaSinCertificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Short holds only -32768 to 32767. Assigning a wider Integer such as 40000 through the
        ''' property raises OverflowException under Visual Basic's default checked conversions, and
        ''' an XML value outside that range makes deserialization throw.
        ''' </summary>
        Private codProvProcedenciaSinCertificadoField As Short
        
        Private codProvProcedenciaSinCertificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' cuitVendedor and nroIngBrutoVendedor mirror the comprador fields: they are Longs with no
        ''' Specified flag and are always written.
        ''' </summary>
        Private cuitVendedorField As Long
        
        Private nroIngBrutoVendedorField As Long
        
        ''' <summary>
        ''' actuaCorredor is optional through actuaCorredorFieldSpecified, but the liquidaCorredor
        ''' enum two fields below has no flag of its own.
        ''' </summary>
        Private actuaCorredorField As LpgSiNoType
        
        Private actuaCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' With no Specified companion, liquidaCorredor is written on every serialization. If it
        ''' was never assigned, it carries the enum's zero value, so the XML always states some
        ''' choice even when the caller made none.
        ''' </summary>
        Private liquidaCorredorField As LpgSiNoType
        
        ''' <summary>
        ''' cuitCorredor, comisionCorredor and nroIngBrutoCorredor each have an independent flag.
        ''' Nothing here ties them to actuaCorredor, so every flag must be set on its own for its
        ''' element to be sent.
        ''' </summary>
        Private cuitCorredorField As Long
        
        Private cuitCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps the commission exact. XmlSerializer writes numbers in invariant culture,
        ''' so 1.5 is sent as 1.5 whatever the machine's regional decimal separator is.
        ''' </summary>
        Private comisionCorredorField As Decimal
        
        Private comisionCorredorFieldSpecified As Boolean
        
        Private nroIngBrutoCorredorField As Long
        
        Private nroIngBrutoCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Serialized with DataType date, so only the calendar day is written and any time of day
        ''' on the Date is dropped; after reading, the time part is midnight. There is no flag, so
        ''' an unassigned field sends Date's minimum value.
        ''' </summary>
        Private fechaPrecioOperacionField As Date
        
        ''' <summary>
        ''' precioRefTn and precioFleteTn are Decimals with no flag, so they are sent as 0 when
        ''' unset. This differs from valGradoEnt, factorEnt, contProteico and alicIvaOperacion,
        ''' which can be left out.
        ''' </summary>
        Private precioRefTnField As Decimal
        
        ''' <summary>
        ''' codGradoRef and codGradoEnt are Strings and are omitted only when Nothing.
        ''' </summary>
        Private codGradoRefField As String
        
        Private codGradoEntField As String
        
        ''' <summary>
        ''' A Decimal cannot be Nothing, so the flag is the only way to tell "not sent" from a real
        ''' 0. A value of 0 with the flag True writes a valGradoEnt element containing 0; a value of
        ''' 0 with the flag False writes nothing. factorEnt below follows the same pattern.
        ''' </summary>
        Private valGradoEntField As Decimal
        
        Private valGradoEntFieldSpecified As Boolean
        
        Private factorEntField As Decimal
        
        Private factorEntFieldSpecified As Boolean
        
        Private precioFleteTnField As Decimal
        
        ''' <summary>
        ''' contProteico is another optional Decimal; its element exists in the XML only while
        ''' contProteicoFieldSpecified is True.
        ''' </summary>
        Private contProteicoField As Decimal
        
        Private contProteicoFieldSpecified As Boolean
        
        ''' <summary>
        ''' alicIvaOperacion is optional too. The class performs no computation with it or with
        ''' precioRefTn, so any rate given is passed through unchanged.
        ''' </summary>
        Private alicIvaOperacionField As Decimal
        
        Private alicIvaOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' campaniaPPal, codLocalidadProcedencia and codProvProcedencia have no flags and are
        ''' always written. The Short range limit noted for codProvProcedenciaSinCertificado also
        ''' applies to codProvProcedencia.
        ''' </summary>
        Private campaniaPPalField As Long
        
        Private codLocalidadProcedenciaField As Long
        
        Private codProvProcedenciaField As Short
        
        ''' <summary>
        ''' A free-text String; Nothing omits the element.
        ''' </summary>
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' Serialized as a certificados wrapper holding one certificado element per array entry.
        ''' Nothing omits the wrapper entirely. IsNullable:=false on the items means no xsi:nil
        ''' placeholder is written for an entry that is Nothing.
        ''' </summary>
        Private certificadosField() As LpgCertType
        
        ''' <summary>
        ''' Uses the same wrapper-and-items scheme, with opcional as the item element name. The
        ''' setter stores the array reference itself, so changes made to its entries after
        ''' assignment appear when the object is serialized.
        ''' </summary>
        Private opcionalesField() As LpgCodigoDescripcionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                ' Each accessor in these classes returns or stores its backing field with no
                ' checks, so no range or format rule is enforced here. The Unqualified form on
                ' every element means child elements are written without a namespace, even though
                ' the type itself belongs to the wslpg namespace. DebuggerStepThrough makes the
                ' debugger step over these accessors.
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property numeroContrato() As String
            Get
                ' Returns the text as stored. DataType integer only tells XmlSerializer the XML
                ' type; the String itself is not checked by this class.
                Return Me.numeroContratoField
            End Get
            Set
                Me.numeroContratoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitComprador() As Long
            Get
                Return Me.cuitCompradorField
            End Get
            Set
                Me.cuitCompradorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroActComprador() As Long
            Get
                Return Me.nroActCompradorField
            End Get
            Set
                Me.nroActCompradorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoComprador() As Long
            Get
                Return Me.nroIngBrutoCompradorField
            End Get
            Set
                Me.nroIngBrutoCompradorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoOperacion() As String
            Get
                Return Me.codTipoOperacionField
            End Get
            Set
                Me.codTipoOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esLiquidacionPropia() As LpgSiNoType
            Get
                Return Me.esLiquidacionPropiaField
            End Get
            Set
                ' Setting esLiquidacionPropia leaves esLiquidacionPropiaFieldSpecified untouched;
                ' the two setters are independent, so both must be called.
                Me.esLiquidacionPropiaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esLiquidacionPropiaSpecified() As Boolean
            Get
                Return Me.esLiquidacionPropiaFieldSpecified
            End Get
            Set
                ' During deserialization, XmlSerializer assigns True here when the element was
                ' found and leaves it False otherwise.
                Me.esLiquidacionPropiaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esCanje() As LpgEsCanjeType
            Get
                Return Me.esCanjeField
            End Get
            Set
                ' Storing an esCanje value does not make it serializable by itself;
                ' esCanjeSpecified must also be True.
                Me.esCanjeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esCanjeSpecified() As Boolean
            Get
                Return Me.esCanjeFieldSpecified
            End Get
            Set
                Me.esCanjeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPuerto() As Long
            Get
                Return Me.codPuertoField
            End Get
            Set
                Me.codPuertoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property desPuertoLocalidad() As String
            Get
                Return Me.desPuertoLocalidadField
            End Get
            Set
                Me.desPuertoLocalidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGrano() As Long
            Get
                Return Me.codGranoField
            End Get
            Set
                Me.codGranoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoSinCertificado() As Long
            Get
                Return Me.pesoNetoSinCertificadoField
            End Get
            Set
                ' Storing a weight here leaves pesoNetoSinCertificadoSpecified as it was, so a
                ' value set without its flag is silently not sent.
                Me.pesoNetoSinCertificadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property pesoNetoSinCertificadoSpecified() As Boolean
            Get
                Return Me.pesoNetoSinCertificadoFieldSpecified
            End Get
            Set
                Me.pesoNetoSinCertificadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidadProcedenciaSinCertificado() As Long
            Get
                Return Me.codLocalidadProcedenciaSinCertificadoField
            End Get
            Set
                Me.codLocalidadProcedenciaSinCertificadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codLocalidadProcedenciaSinCertificadoSpecified() As Boolean
            Get
                Return Me.codLocalidadProcedenciaSinCertificadoFieldSpecified
            End Get
            Set
                Me.codLocalidadProcedenciaSinCertificadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvProcedenciaSinCertificado() As Short
            Get
                Return Me.codProvProcedenciaSinCertificadoField
            End Get
            Set
                Me.codProvProcedenciaSinCertificadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codProvProcedenciaSinCertificadoSpecified() As Boolean
            Get
                Return Me.codProvProcedenciaSinCertificadoFieldSpecified
            End Get
            Set
                Me.codProvProcedenciaSinCertificadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitVendedor() As Long
            Get
                Return Me.cuitVendedorField
            End Get
            Set
                Me.cuitVendedorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoVendedor() As Long
            Get
                Return Me.nroIngBrutoVendedorField
            End Get
            Set
                Me.nroIngBrutoVendedorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actuaCorredor() As LpgSiNoType
            Get
                Return Me.actuaCorredorField
            End Get
            Set
                Me.actuaCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property actuaCorredorSpecified() As Boolean
            Get
                Return Me.actuaCorredorFieldSpecified
            End Get
            Set
                Me.actuaCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidaCorredor() As LpgSiNoType
            Get
                Return Me.liquidaCorredorField
            End Get
            Set
                ' Whatever is stored here is always written, because liquidaCorredor has no
                ' Specified property.
                Me.liquidaCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCorredor() As Long
            Get
                Return Me.cuitCorredorField
            End Get
            Set
                Me.cuitCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCorredorSpecified() As Boolean
            Get
                Return Me.cuitCorredorFieldSpecified
            End Get
            Set
                Me.cuitCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comisionCorredor() As Decimal
            Get
                Return Me.comisionCorredorField
            End Get
            Set
                Me.comisionCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property comisionCorredorSpecified() As Boolean
            Get
                Return Me.comisionCorredorFieldSpecified
            End Get
            Set
                Me.comisionCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoCorredor() As Long
            Get
                Return Me.nroIngBrutoCorredorField
            End Get
            Set
                Me.nroIngBrutoCorredorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroIngBrutoCorredorSpecified() As Boolean
            Get
                Return Me.nroIngBrutoCorredorFieldSpecified
            End Get
            Set
                Me.nroIngBrutoCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaPrecioOperacion() As Date
            Get
                Return Me.fechaPrecioOperacionField
            End Get
            Set
                ' Stores the full Date, including its time. Truncation to a day happens only at
                ' serialization time.
                Me.fechaPrecioOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioRefTn() As Decimal
            Get
                Return Me.precioRefTnField
            End Get
            Set
                Me.precioRefTnField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGradoRef() As String
            Get
                Return Me.codGradoRefField
            End Get
            Set
                Me.codGradoRefField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGradoEnt() As String
            Get
                Return Me.codGradoEntField
            End Get
            Set
                Me.codGradoEntField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property valGradoEnt() As Decimal
            Get
                Return Me.valGradoEntField
            End Get
            Set
                Me.valGradoEntField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property valGradoEntSpecified() As Boolean
            Get
                Return Me.valGradoEntFieldSpecified
            End Get
            Set
                Me.valGradoEntFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property factorEnt() As Decimal
            Get
                Return Me.factorEntField
            End Get
            Set
                Me.factorEntField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property factorEntSpecified() As Boolean
            Get
                Return Me.factorEntFieldSpecified
            End Get
            Set
                Me.factorEntFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioFleteTn() As Decimal
            Get
                Return Me.precioFleteTnField
            End Get
            Set
                Me.precioFleteTnField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property contProteico() As Decimal
            Get
                Return Me.contProteicoField
            End Get
            Set
                Me.contProteicoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property contProteicoSpecified() As Boolean
            Get
                Return Me.contProteicoFieldSpecified
            End Get
            Set
                Me.contProteicoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicIvaOperacion() As Decimal
            Get
                Return Me.alicIvaOperacionField
            End Get
            Set
                Me.alicIvaOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicIvaOperacionSpecified() As Boolean
            Get
                Return Me.alicIvaOperacionFieldSpecified
            End Get
            Set
                Me.alicIvaOperacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property campaniaPPal() As Long
            Get
                Return Me.campaniaPPalField
            End Get
            Set
                Me.campaniaPPalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocalidadProcedencia() As Long
            Get
                Return Me.codLocalidadProcedenciaField
            End Get
            Set
                Me.codLocalidadProcedenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvProcedencia() As Short
            Get
                Return Me.codProvProcedenciaField
            End Get
            Set
                Me.codProvProcedenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("certificado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certificados() As LpgCertType()
            Get
                ' Returns the same array instance the setter received, so mutating it changes this
                ' object's contents.
                Return Me.certificadosField
            End Get
            Set
                Me.certificadosField = value
            End Set
        End Property
        
        '''<remarks/>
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LpgLiquidacionRespType
        
        ''' <summary>
        ''' In the response shape, ptoEmision and nroOrden have no flags. If the reply lacks them,
        ''' deserialization leaves them at 0, and nothing reveals the absence.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' codTipoOperacion and codTipoAjuste are Strings; a value of Nothing after reading means
        ''' the element was absent.
        ''' </summary>
        Private codTipoOperacionField As String
        
        Private codTipoAjusteField As String
        
        ''' <summary>
        ''' nroOpComercial is optional, so check nroOpComercialSpecified before trusting its value.
        ''' </summary>
        Private nroOpComercialField As Long
        
        Private nroOpComercialFieldSpecified As Boolean
        
        ''' <summary>
        ''' An optional date that is read as a day only. If the reply omits it,
        ''' fechaLiquidacionSpecified stays False and the field holds Date's default value, which
        ''' must not be presented as a real day.
        ''' </summary>
        Private fechaLiquidacionField As Date
        
        Private fechaLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' precioOperacion through operacionConIva are optional Decimals. For example, a reply with
        ''' subTotal 1000 and no importeIva gives subTotal = 1000 with its flag True, and importeIva
        ''' = 0 with its flag False. Summing the fields without checking the flags treats the
        ''' missing amount as zero.
        ''' </summary>
        Private precioOperacionField As Decimal
        
        Private precioOperacionFieldSpecified As Boolean
        
        Private subTotalField As Decimal
        
        Private subTotalFieldSpecified As Boolean
        
        Private importeIvaField As Decimal
        
        Private importeIvaFieldSpecified As Boolean
        
        Private operacionConIvaField As Decimal
        
        Private operacionConIvaFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Long weight with its own flag; when the element is missing, it reads as 0 with
        ''' totalPesoNetoSpecified False.
        ''' </summary>
        Private totalPesoNetoField As Long
        
        Private totalPesoNetoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Filled from a percepciones wrapper of percepcion elements, each read into an
        ''' LpgPercepcionReturnType. When the wrapper is absent, the array stays Nothing, so a loop
        ''' over it needs a Nothing check first.
        ''' </summary>
        Private percepcionesField() As LpgPercepcionReturnType
        
        ''' <summary>
        ''' totalPercepcion is read independently of the percepciones array. Nothing here sums the
        ''' items, so the total and the item amounts are exactly what the XML supplied.
        ''' </summary>
        Private totalPercepcionField As Decimal
        
        Private totalPercepcionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Items arrive as deduccionReturn elements, a name that differs from the property name.
        ''' Changing the XmlArrayItem name would stop the items from being read.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionReturnType
        
        Private totalDeduccionField As Decimal
        
        Private totalDeduccionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Items arrive as retencionReturn elements, under the same wrapper rule as percepciones:
        ''' an absent wrapper leaves Nothing.
        ''' </summary>
        Private retencionesField() As LpgRetencionReturnType
        
        ''' <summary>
        ''' totalRetencion, totalRetencionAfip and totalOtrasRetenciones are three separately
        ''' flagged Decimals; each flag reports only its own element's presence.
        ''' </summary>
        Private totalRetencionField As Decimal
        
        Private totalRetencionFieldSpecified As Boolean
        
        Private totalRetencionAfipField As Decimal
        
        Private totalRetencionAfipFieldSpecified As Boolean
        
        Private totalOtrasRetencionesField As Decimal
        
        Private totalOtrasRetencionesFieldSpecified As Boolean
        
        ''' <summary>
        ''' totalNetoAPagar is optional like the other totals; a False flag means the reply had no
        ''' such element, not that the amount was zero.
        ''' </summary>
        Private totalNetoAPagarField As Decimal
        
        Private totalNetoAPagarFieldSpecified As Boolean
        
        ''' <summary>
        ''' The property name matches the XML element name exactly, digits included. Renaming it
        ''' would break reading unless an XmlElement ElementName keeps the old name.
        ''' </summary>
        Private totalIvaRg4310_18Field As Decimal
        
        Private totalIvaRg4310_18FieldSpecified As Boolean
        
        ''' <summary>
        ''' totalPagoSegunCondicion is an optional Decimal under the same flag rule.
        ''' </summary>
        Private totalPagoSegunCondicionField As Decimal
        
        Private totalPagoSegunCondicionFieldSpecified As Boolean
        
        ''' <summary>
        ''' coe and coeAjustado are flagged Longs. A reply value beyond the Long range makes
        ''' XmlSerializer throw, and the whole reply object fails to deserialize.
        ''' </summary>
        Private coeField As Long
        
        Private coeFieldSpecified As Boolean
        
        Private coeAjustadoField As Long
        
        Private coeAjustadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' numeroContrato uses the same String-for-xs:integer representation as in
        ''' LpgLiquidacionBaseType, so it keeps digits beyond the Long range.
        ''' </summary>
        Private numeroContratoField As String
        
        ''' <summary>
        ''' A String without a flag; Nothing means the reply carried no estado element.
        ''' </summary>
        Private estadoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoOperacion() As String
            Get
                Return Me.codTipoOperacionField
            End Get
            Set
                Me.codTipoOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoAjuste() As String
            Get
                Return Me.codTipoAjusteField
            End Get
            Set
                Me.codTipoAjusteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOpComercial() As Long
            Get
                Return Me.nroOpComercialField
            End Get
            Set
                Me.nroOpComercialField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroOpComercialSpecified() As Boolean
            Get
                Return Me.nroOpComercialFieldSpecified
            End Get
            Set
                ' XmlSerializer assigns True through this setter when nroOpComercial is present in
                ' the reply.
                Me.nroOpComercialFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaLiquidacion() As Date
            Get
                ' After reading, the time-of-day part is midnight, because only the day exists in
                ' the XML.
                Return Me.fechaLiquidacionField
            End Get
            Set
                Me.fechaLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaLiquidacionSpecified() As Boolean
            Get
                Return Me.fechaLiquidacionFieldSpecified
            End Get
            Set
                Me.fechaLiquidacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioOperacion() As Decimal
            Get
                Return Me.precioOperacionField
            End Get
            Set
                Me.precioOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioOperacionSpecified() As Boolean
            Get
                Return Me.precioOperacionFieldSpecified
            End Get
            Set
                Me.precioOperacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subTotal() As Decimal
            Get
                Return Me.subTotalField
            End Get
            Set
                Me.subTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property subTotalSpecified() As Boolean
            Get
                Return Me.subTotalFieldSpecified
            End Get
            Set
                Me.subTotalFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIva() As Decimal
            Get
                Return Me.importeIvaField
            End Get
            Set
                Me.importeIvaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIvaSpecified() As Boolean
            Get
                Return Me.importeIvaFieldSpecified
            End Get
            Set
                Me.importeIvaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property operacionConIva() As Decimal
            Get
                Return Me.operacionConIvaField
            End Get
            Set
                Me.operacionConIvaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property operacionConIvaSpecified() As Boolean
            Get
                Return Me.operacionConIvaFieldSpecified
            End Get
            Set
                Me.operacionConIvaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPesoNeto() As Long
            Get
                Return Me.totalPesoNetoField
            End Get
            Set
                Me.totalPesoNetoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPesoNetoSpecified() As Boolean
            Get
                Return Me.totalPesoNetoFieldSpecified
            End Get
            Set
                Me.totalPesoNetoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("percepcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property percepciones() As LpgPercepcionReturnType()
            Get
                ' Returns the array built by the deserializer, or Nothing when the wrapper was
                ' missing.
                Return Me.percepcionesField
            End Get
            Set
                Me.percepcionesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPercepcion() As Decimal
            Get
                Return Me.totalPercepcionField
            End Get
            Set
                Me.totalPercepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPercepcionSpecified() As Boolean
            Get
                Return Me.totalPercepcionFieldSpecified
            End Get
            Set
                Me.totalPercepcionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("deduccionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property deducciones() As LpgDeduccionReturnType()
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalDeduccion() As Decimal
            Get
                Return Me.totalDeduccionField
            End Get
            Set
                Me.totalDeduccionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalDeduccionSpecified() As Boolean
            Get
                Return Me.totalDeduccionFieldSpecified
            End Get
            Set
                Me.totalDeduccionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("retencionReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property retenciones() As LpgRetencionReturnType()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalRetencion() As Decimal
            Get
                Return Me.totalRetencionField
            End Get
            Set
                Me.totalRetencionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRetencionSpecified() As Boolean
            Get
                Return Me.totalRetencionFieldSpecified
            End Get
            Set
                Me.totalRetencionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalRetencionAfip() As Decimal
            Get
                Return Me.totalRetencionAfipField
            End Get
            Set
                Me.totalRetencionAfipField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalRetencionAfipSpecified() As Boolean
            Get
                Return Me.totalRetencionAfipFieldSpecified
            End Get
            Set
                Me.totalRetencionAfipFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalOtrasRetenciones() As Decimal
            Get
                Return Me.totalOtrasRetencionesField
            End Get
            Set
                Me.totalOtrasRetencionesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalOtrasRetencionesSpecified() As Boolean
            Get
                Return Me.totalOtrasRetencionesFieldSpecified
            End Get
            Set
                Me.totalOtrasRetencionesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalNetoAPagar() As Decimal
            Get
                Return Me.totalNetoAPagarField
            End Get
            Set
                Me.totalNetoAPagarField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalNetoAPagarSpecified() As Boolean
            Get
                Return Me.totalNetoAPagarFieldSpecified
            End Get
            Set
                Me.totalNetoAPagarFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalIvaRg4310_18() As Decimal
            Get
                Return Me.totalIvaRg4310_18Field
            End Get
            Set
                Me.totalIvaRg4310_18Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalIvaRg4310_18Specified() As Boolean
            Get
                Return Me.totalIvaRg4310_18FieldSpecified
            End Get
            Set
                Me.totalIvaRg4310_18FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPagoSegunCondicion() As Decimal
            Get
                Return Me.totalPagoSegunCondicionField
            End Get
            Set
                Me.totalPagoSegunCondicionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPagoSegunCondicionSpecified() As Boolean
            Get
                Return Me.totalPagoSegunCondicionFieldSpecified
            End Get
            Set
                Me.totalPagoSegunCondicionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coe() As Long
            Get
                Return Me.coeField
            End Get
            Set
                Me.coeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property coeSpecified() As Boolean
            Get
                ' False after reading means no coe element came back; coe then holds 0.
                Return Me.coeFieldSpecified
            End Get
            Set
                Me.coeFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coeAjustado() As Long
            Get
                Return Me.coeAjustadoField
            End Get
            Set
                Me.coeAjustadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property coeAjustadoSpecified() As Boolean
            Get
                Return Me.coeAjustadoFieldSpecified
            End Get
            Set
                Me.coeAjustadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property numeroContrato() As String
            Get
                Return Me.numeroContratoField
            End Get
            Set
                Me.numeroContratoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgPercepcionReturnType
        
        ''' <summary>
        ''' descripcion is Nothing when the element is missing. SerializableAttribute lets
        ''' formatters copy private fields, so values and their Specified flags travel together.
        ''' </summary>
        Private descripcionField As String
        
        ''' <summary>
        ''' A Single keeps only about 7 significant digits. For example, a base of 12345678.9 in the
        ''' XML is read as 12345679, so this value can differ from the exact amount behind
        ''' importeFinal.
        ''' </summary>
        Private baseCalculoField As Single
        
        Private baseCalculoFieldSpecified As Boolean
        
        ''' <summary>
        ''' alicuota is also a Single. In Visual Basic, multiplying a Single by a Decimal yields a
        ''' Single, so products with Decimal amounts lose precision unless converted with CDec
        ''' first.
        ''' </summary>
        Private alicuotaField As Single
        
        Private alicuotaFieldSpecified As Boolean
        
        ''' <summary>
        ''' importeFinal is a Decimal and keeps exact cents, unlike the two Single members above.
        ''' </summary>
        Private importeFinalField As Decimal
        
        ''' <summary>
        ''' Like the flags for baseCalculo and alicuota, this is False after reading when the
        ''' element is missing, leaving importeFinal at 0.
        ''' </summary>
        Private importeFinalFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseCalculo() As Single
            Get
                ' Returns the Single as stored; any rounding already happened when the XML text
                ' was parsed.
                Return Me.baseCalculoField
            End Get
            Set
                Me.baseCalculoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseCalculoSpecified() As Boolean
            Get
                Return Me.baseCalculoFieldSpecified
            End Get
            Set
                Me.baseCalculoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuota() As Single
            Get
                Return Me.alicuotaField
            End Get
            Set
                Me.alicuotaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaSpecified() As Boolean
            Get
                ' False after reading means no alicuota element came back; alicuota then holds 0.
                Return Me.alicuotaFieldSpecified
            End Get
            Set
                Me.alicuotaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeFinal() As Decimal
            Get
                Return Me.importeFinalField
            End Get
            Set
                Me.importeFinalField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeFinalSpecified() As Boolean
            Get
                Return Me.importeFinalFieldSpecified
            End Get
            Set
                ' XmlSerializer sets this True when importeFinal was present. Code that builds an
                ' instance by hand must set it itself for importeFinal to be written.
                Me.importeFinalFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
