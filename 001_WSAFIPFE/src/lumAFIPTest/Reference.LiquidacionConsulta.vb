' Defines the data shapes that XmlSerializer maps to and from the service's XML namespace for a
' liquidation query result and its adjustment data. LiquidacionDetalle is the root aggregate. It
' holds one EncabezadoLiquidacion header, which carries a CondicionVenta array, plus one
' TamberoDetalle, one balance record, two ConceptosBasicosMercadoConsulta instances, a
' BonificacionPenalizacionConsulta array, remito strings, PDF bytes and a
' LiquidacionAjustadaSolicitud. No class holds logic; each property only reads or writes its
' backing field. The rule shared across the classes is the Specified companion flag: an optional
' value-type element is written only when its flag is True, and the serializer sets the flag when
' it reads that element.
Imports System
Imports System.ServiceModel


Namespace lumAFIPTest
    
    ''' <summary>
    ''' Entry type for the repeated bonificacionPenalizacion elements of LiquidacionDetalle.
    ''' Serializable permits runtime field serialization, DebuggerStepThrough makes the debugger
    ''' step over the accessors, and XmlType places the type in the service namespace so it matches
    ''' the schema type on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class BonificacionPenalizacionConsulta
        
        ''' <summary>
        ''' The four string fields need no Specified flag because they are reference types: a
        ''' Nothing value is left out of the XML, and an absent element reads back as Nothing.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        Private detalleField As String
        
        Private resultadoField As String
        
        ''' <summary>
        ''' Single keeps about seven significant digits, so a percentage with more digits in the XML
        ''' is rounded when read and may not be written back identically.
        ''' </summary>
        Private porcentajeField As Single
        
        ''' <summary>
        ''' Companion flag for porcentajeField. False means the element was absent on read, or that
        ''' it should be omitted on write, whatever porcentajeField holds.
        ''' </summary>
        Private porcentajeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Double amount with binary floating-point rounding: a decimal value such as 0.1 is not
        ''' held exactly, so compare amounts with a tolerance rather than with equality.
        ''' </summary>
        Private importeField As Double
        
        Private importeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unqualified form writes and expects the child element without the type's namespace;
        ''' changing Form would change the element's name on the wire and break matching on read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property detalle() As String
            Get
                Return Me.detalleField
            End Get
            Set
                Me.detalleField = value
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
        ''' Setting this alone does not send it. With porcentajeSpecified still False, porcentaje =
        ''' 12.5 produces no porcentaje element, so callers must also set porcentajeSpecified =
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentaje() As Single
            Get
                Return Me.porcentajeField
            End Get
            Set
                Me.porcentajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer recognizes the name pattern
        ''' property + Specified, uses it to decide whether porcentaje is written, and sets it to
        ''' True when the element appears on read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeSpecified() As Boolean
            Get
                Return Me.porcentajeFieldSpecified
            End Get
            Set
                Me.porcentajeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading importe as 0 is ambiguous on its own: check importeSpecified to tell an explicit
        ''' zero from a missing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same rule as porcentajeSpecified. For example, importe = 0 with importeSpecified = True
        ''' writes an importe element holding 0, while False writes nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeSpecified() As Boolean
            Get
                Return Me.importeFieldSpecified
            End Get
            Set
                Me.importeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shared layout for the two market blocks of LiquidacionDetalle: conceptoBasicoMercadoInterno
    ''' and conceptoBasicoMercadoExterno both use this type. It holds a GB group and a PR group,
    ''' each of kg, price per kg and amount, and every value has its own Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConceptosBasicosMercadoConsulta
        
        ''' <summary>
        ''' The six values are stored independently; nothing here derives an importe from kg times
        ''' price, so each value and its flag must be set explicitly.
        ''' </summary>
        Private kgProduccionGBField As Double
        
        Private kgProduccionGBFieldSpecified As Boolean
        
        Private precioPorKgProduccionGBField As Double
        
        Private precioPorKgProduccionGBFieldSpecified As Boolean
        
        Private importeProduccionGBField As Double
        
        Private importeProduccionGBFieldSpecified As Boolean
        
        Private kgProduccionPRField As Double
        
        Private kgProduccionPRFieldSpecified As Boolean
        
        Private precioPorKgProduccionPRField As Double
        
        Private precioPorKgProduccionPRFieldSpecified As Boolean
        
        Private importeProduccionPRField As Double
        
        Private importeProduccionPRFieldSpecified As Boolean
        
        ''' <summary>
        ''' Every Double property in this class follows the pair rule. For example, kgProduccionGB =
        ''' 1500 with kgProduccionGBSpecified False yields no kgProduccionGB element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgProduccionGB() As Double
            Get
                Return Me.kgProduccionGBField
            End Get
            Set
                Me.kgProduccionGBField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set together with kgProduccionGB when building a request. After a read, True here is the
        ''' only reliable sign that the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgProduccionGBSpecified() As Boolean
            Get
                Return Me.kgProduccionGBFieldSpecified
            End Get
            Set
                Me.kgProduccionGBFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' An unset price reads back as 0 with its flag False, so a consumer that ignores the flag
        ''' sees a zero price rather than a missing one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPorKgProduccionGB() As Double
            Get
                Return Me.precioPorKgProduccionGBField
            End Get
            Set
                Me.precioPorKgProduccionGBField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPorKgProduccionGBSpecified() As Boolean
            Get
                Return Me.precioPorKgProduccionGBFieldSpecified
            End Get
            Set
                Me.precioPorKgProduccionGBFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The amount is not checked against kgProduccionGB times precioPorKgProduccionGB; whatever
        ''' the XML carries is kept as given, with Double rounding.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeProduccionGB() As Double
            Get
                Return Me.importeProduccionGBField
            End Get
            Set
                Me.importeProduccionGBField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeProduccionGBSpecified() As Boolean
            Get
                Return Me.importeProduccionGBFieldSpecified
            End Get
            Set
                Me.importeProduccionGBFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The PR group mirrors the GB group element for element. The serializer writes elements in
        ''' declaration order, so the GB elements come before the PR elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgProduccionPR() As Double
            Get
                Return Me.kgProduccionPRField
            End Get
            Set
                Me.kgProduccionPRField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flags are per value, so a PR group can be partly present. For example, kgProduccionPR
        ''' may be specified while precioPorKgProduccionPR is not.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgProduccionPRSpecified() As Boolean
            Get
                Return Me.kgProduccionPRFieldSpecified
            End Get
            Set
                Me.kgProduccionPRFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPorKgProduccionPR() As Double
            Get
                Return Me.precioPorKgProduccionPRField
            End Get
            Set
                Me.precioPorKgProduccionPRField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPorKgProduccionPRSpecified() As Boolean
            Get
                Return Me.precioPorKgProduccionPRFieldSpecified
            End Get
            Set
                Me.precioPorKgProduccionPRFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same independence as importeProduccionGB: the amount is stored as received, and no code
        ''' here recomputes it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeProduccionPR() As Double
            Get
                Return Me.importeProduccionPRField
            End Get
            Set
                Me.importeProduccionPRField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeProduccionPRSpecified() As Boolean
            Get
                Return Me.importeProduccionPRFieldSpecified
            End Get
            Set
                Me.importeProduccionPRFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Balance record of LiquidacionDetalle, with three Long litre counts, three Double kg values
    ''' and five Single percentages. Every one is optional through its own Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class BalanceLitrosPorcentajesSolidosConsulta
        
        ''' <summary>
        ''' Litres are Long, so only whole litres fit. An XML value such as 1234.5 fails to
        ''' deserialize instead of being rounded.
        ''' </summary>
        Private litrosRemitidosField As Long
        
        Private litrosRemitidosFieldSpecified As Boolean
        
        Private litrosDecomisadosField As Long
        
        Private litrosDecomisadosFieldSpecified As Boolean
        
        Private litrosNetosLiquidadosField As Long
        
        Private litrosNetosLiquidadosFieldSpecified As Boolean
        
        ''' <summary>
        ''' The kg values are Double and independent of the litre counts and percentages; no
        ''' relation between them is enforced here.
        ''' </summary>
        Private kgGrasaField As Double
        
        Private kgGrasaFieldSpecified As Boolean
        
        Private kgProteinaField As Double
        
        Private kgProteinaFieldSpecified As Boolean
        
        Private kgSolidosUtilesField As Double
        
        Private kgSolidosUtilesFieldSpecified As Boolean
        
        ''' <summary>
        ''' Percentages are Single, so values with more than about seven significant digits lose
        ''' precision when read.
        ''' </summary>
        Private porcentajeGrasaField As Single
        
        Private porcentajeGrasaFieldSpecified As Boolean
        
        Private porcentajeProteinaField As Single
        
        Private porcentajeProteinaFieldSpecified As Boolean
        
        Private porcentajeSolidosUtilesField As Single
        
        Private porcentajeSolidosUtilesFieldSpecified As Boolean
        
        ''' <summary>
        ''' The MI and ME percentages are separate Single values; nothing in this class ties them to
        ''' each other or to porcentajeSolidosUtiles.
        ''' </summary>
        Private porcentajeKgSolidosUtilesMIField As Single
        
        Private porcentajeKgSolidosUtilesMIFieldSpecified As Boolean
        
        Private porcentajeKgSolidosUtilesMEField As Single
        
        Private porcentajeKgSolidosUtilesMEFieldSpecified As Boolean
        
        ''' <summary>
        ''' For example, litrosRemitidos = 10000 is sent only when litrosRemitidosSpecified = True;
        ''' otherwise the element is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property litrosRemitidos() As Long
            Get
                Return Me.litrosRemitidosField
            End Get
            Set
                Me.litrosRemitidosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property litrosRemitidosSpecified() As Boolean
            Get
                Return Me.litrosRemitidosFieldSpecified
            End Get
            Set
                Me.litrosRemitidosFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' An absent litrosDecomisados element leaves the value at 0 and the flag False, which
        ''' differs from an explicit 0 sent with the flag True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property litrosDecomisados() As Long
            Get
                Return Me.litrosDecomisadosField
            End Get
            Set
                Me.litrosDecomisadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property litrosDecomisadosSpecified() As Boolean
            Get
                Return Me.litrosDecomisadosFieldSpecified
            End Get
            Set
                Me.litrosDecomisadosFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as received: the code does not compute this from litrosRemitidos and
        ''' litrosDecomisados, so consistency between the three counts is not checked.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property litrosNetosLiquidados() As Long
            Get
                Return Me.litrosNetosLiquidadosField
            End Get
            Set
                Me.litrosNetosLiquidadosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property litrosNetosLiquidadosSpecified() As Boolean
            Get
                Return Me.litrosNetosLiquidadosFieldSpecified
            End Get
            Set
                Me.litrosNetosLiquidadosFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' kgGrasa and kgGrasaSpecified work as a pair like all others here; read the flag before
        ''' trusting a zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgGrasa() As Double
            Get
                Return Me.kgGrasaField
            End Get
            Set
                Me.kgGrasaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgGrasaSpecified() As Boolean
            Get
                Return Me.kgGrasaFieldSpecified
            End Get
            Set
                Me.kgGrasaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgProteina() As Double
            Get
                Return Me.kgProteinaField
            End Get
            Set
                Me.kgProteinaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgProteinaSpecified() As Boolean
            Get
                Return Me.kgProteinaFieldSpecified
            End Get
            Set
                Me.kgProteinaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgSolidosUtiles() As Double
            Get
                Return Me.kgSolidosUtilesField
            End Get
            Set
                Me.kgSolidosUtilesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgSolidosUtilesSpecified() As Boolean
            Get
                Return Me.kgSolidosUtilesFieldSpecified
            End Get
            Set
                Me.kgSolidosUtilesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' porcentajeGrasa = 3.5 is exact in Single, but a value with many decimals, such as
        ''' 3.4567891, is rounded to about seven significant digits.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeGrasa() As Single
            Get
                Return Me.porcentajeGrasaField
            End Get
            Set
                Me.porcentajeGrasaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeGrasaSpecified() As Boolean
            Get
                Return Me.porcentajeGrasaFieldSpecified
            End Get
            Set
                Me.porcentajeGrasaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeProteina() As Single
            Get
                Return Me.porcentajeProteinaField
            End Get
            Set
                Me.porcentajeProteinaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeProteinaSpecified() As Boolean
            Get
                Return Me.porcentajeProteinaFieldSpecified
            End Get
            Set
                Me.porcentajeProteinaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeSolidosUtiles() As Single
            Get
                Return Me.porcentajeSolidosUtilesField
            End Get
            Set
                Me.porcentajeSolidosUtilesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeSolidosUtilesSpecified() As Boolean
            Get
                Return Me.porcentajeSolidosUtilesFieldSpecified
            End Get
            Set
                Me.porcentajeSolidosUtilesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing porcentajeKgSolidosUtilesMI element leaves it at 0 with its flag False; the ME
        ''' value is unaffected either way.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeKgSolidosUtilesMI() As Single
            Get
                Return Me.porcentajeKgSolidosUtilesMIField
            End Get
            Set
                Me.porcentajeKgSolidosUtilesMIField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeKgSolidosUtilesMISpecified() As Boolean
            Get
                Return Me.porcentajeKgSolidosUtilesMIFieldSpecified
            End Get
            Set
                Me.porcentajeKgSolidosUtilesMIFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeKgSolidosUtilesME() As Single
            Get
                Return Me.porcentajeKgSolidosUtilesMEField
            End Get
            Set
                Me.porcentajeKgSolidosUtilesMEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeKgSolidosUtilesMESpecified() As Boolean
            Get
                Return Me.porcentajeKgSolidosUtilesMEFieldSpecified
            End Get
            Set
                Me.porcentajeKgSolidosUtilesMEFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identity block for the tambero element of LiquidacionDetalle. All eight members are strings
    ''' with no Specified flags, so each element is written only when its value is not Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class TamberoDetalle
        
        Private razonSocialField As String
        
        Private domicilioFiscalField As String
        
        Private localidadField As String
        
        ''' <summary>
        ''' Kept as text, so leading zeros or letters in the postal code pass through unchanged in
        ''' both directions.
        ''' </summary>
        Private codPostalField As String
        
        Private provinciaField As String
        
        Private situacionIVAField As String
        
        ''' <summary>
        ''' Kept as a string: digits and any separators are preserved exactly as received, and no
        ''' format check happens here.
        ''' </summary>
        Private cuitField As String
        
        ''' <summary>
        ''' Also free text; an empty string is still written as an empty element, while Nothing
        ''' writes no element.
        ''' </summary>
        Private iibbField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioFiscal() As String
            Get
                Return Me.domicilioFiscalField
            End Get
            Set
                Me.domicilioFiscalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property localidad() As String
            Get
                Return Me.localidadField
            End Get
            Set
                Me.localidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPostal() As String
            Get
                Return Me.codPostalField
            End Get
            Set
                Me.codPostalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property situacionIVA() As String
            Get
                Return Me.situacionIVAField
            End Get
            Set
                Me.situacionIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As String
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iibb() As String
            Get
                Return Me.iibbField
            End Get
            Set
                Me.iibbField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header for LiquidacionDetalle. Optional value types (cae, nroComprobante and the four dates)
    ''' use Specified flags, while strings and the condicionVenta array are simply omitted when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class EncabezadoLiquidacion
        
        ''' <summary>
        ''' Long rather than Integer, so identifiers larger than 2,147,483,647 still fit.
        ''' </summary>
        Private caeField As Long
        
        Private caeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free text with no validation here; whatever the service sends is stored as is.
        ''' </summary>
        Private tipoComprobanteField As String
        
        ''' <summary>
        ''' Integer limits the number to 2,147,483,647; a larger value in the XML fails to
        ''' deserialize.
        ''' </summary>
        Private nroComprobanteField As Integer
        
        Private nroComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Date here is written in xs:date form because the property uses DataType date, so only
        ''' the calendar day survives serialization.
        ''' </summary>
        Private fechaComprobanteField As Date
        
        Private fechaComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kept as a plain string, so no date parsing or range check is applied to the period.
        ''' </summary>
        Private periodoField As String
        
        Private fechaVencimientoField As Date
        
        Private fechaVencimientoFieldSpecified As Boolean
        
        Private fechaField As Date
        
        Private fechaFieldSpecified As Boolean
        
        ''' <summary>
        ''' String rather than a number, so any leading zeros in the point of sale are preserved.
        ''' </summary>
        Private puntoVentaField As String
        
        Private iibbAdquirenteField As String
        
        Private cuitCompradorField As String
        
        Private razonSocialCompradorField As String
        
        Private domicilioCompradorField As String
        
        Private domicilioSedeField As String
        
        Private inscripcionRegistroPublicoField As String
        
        Private situacionIVACompradorField As String
        
        Private inicioActividadesCompradorField As Date
        
        Private inicioActividadesCompradorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing array for the repeated condicionVenta elements; it holds Nothing until assigned
        ''' or filled by the serializer.
        ''' </summary>
        Private condicionVentaField() As CondicionVenta
        
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' Sending a cae requires caeSpecified = True as well; cae = 0 with the flag False writes
        ''' nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cae() As Long
            Get
                Return Me.caeField
            End Get
            Set
                Me.caeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property caeSpecified() As Boolean
            Get
                Return Me.caeFieldSpecified
            End Get
            Set
                Me.caeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Specified flag, presence depends only on the value being Nothing or not.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As String
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with nroComprobanteSpecified: an absent element reads back as 0 with the flag
        ''' False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Integer
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroComprobanteSpecified() As Boolean
            Get
                Return Me.nroComprobanteFieldSpecified
            End Get
            Set
                Me.nroComprobanteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date makes the serializer write only the date part; any time of day on the
        ''' value is dropped on write, and values read back sit at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaComprobante() As Date
            Get
                Return Me.fechaComprobanteField
            End Get
            Set
                Me.fechaComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Date field cannot be Nothing, so this flag is the only way to mark fechaComprobante as
        ''' absent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaComprobanteSpecified() As Boolean
            Get
                Return Me.fechaComprobanteFieldSpecified
            End Get
            Set
                Me.fechaComprobanteFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As String
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same date-only handling as fechaComprobante; an absent element leaves the default Date
        ''' value with the flag False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimiento() As Date
            Get
                Return Me.fechaVencimientoField
            End Get
            Set
                Me.fechaVencimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaVencimientoSpecified() As Boolean
            Get
                Return Me.fechaVencimientoFieldSpecified
            End Get
            Set
                Me.fechaVencimientoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also date only. Setting fecha without fechaSpecified = True means the element is not
        ''' sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set
                Me.fechaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaSpecified() As Boolean
            Get
                Return Me.fechaFieldSpecified
            End Get
            Set
                Me.fechaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As String
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property iibbAdquirente() As String
            Get
                Return Me.iibbAdquirenteField
            End Get
            Set
                Me.iibbAdquirenteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored as text; no format check on the buyer identifier is done in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitComprador() As String
            Get
                Return Me.cuitCompradorField
            End Get
            Set
                Me.cuitCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocialComprador() As String
            Get
                Return Me.razonSocialCompradorField
            End Get
            Set
                Me.razonSocialCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioComprador() As String
            Get
                Return Me.domicilioCompradorField
            End Get
            Set
                Me.domicilioCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioSede() As String
            Get
                Return Me.domicilioSedeField
            End Get
            Set
                Me.domicilioSedeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property inscripcionRegistroPublico() As String
            Get
                Return Me.inscripcionRegistroPublicoField
            End Get
            Set
                Me.inscripcionRegistroPublicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property situacionIVAComprador() As String
            Get
                Return Me.situacionIVACompradorField
            End Get
            Set
                Me.situacionIVACompradorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date only, like the other dates here, with its own Specified flag controlling presence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property inicioActividadesComprador() As Date
            Get
                Return Me.inicioActividadesCompradorField
            End Get
            Set
                Me.inicioActividadesCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property inicioActividadesCompradorSpecified() As Boolean
            Get
                Return Me.inicioActividadesCompradorFieldSpecified
            End Get
            Set
                Me.inicioActividadesCompradorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Naming the element on an array makes each item a sibling condicionVenta element, with no
        ''' wrapper element around them. A Nothing array writes no condicionVenta elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("condicionVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property condicionVenta() As CondicionVenta()
            Get
                Return Me.condicionVentaField
            End Get
            Set
                Me.condicionVentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text written only when not Nothing, and placed last because the serializer follows
        ''' declaration order.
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
    
    ''' <summary>
    ''' Entry type for the condicionVenta array of EncabezadoLiquidacion. codigo has no Specified
    ''' flag, so it is always written, as 0 when never set, while descripcion is omitted when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class CondicionVenta
        
        ''' <summary>
        ''' Short holds -32768 to 32767; a larger code in the XML fails to deserialize.
        ''' </summary>
        Private codigoField As Short
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root aggregate of one liquidation: header, adjustment, tambero, tambo, balance, two market
    ''' blocks, repeated bonus/penalty and tax entries, two summaries, remito strings and PDF bytes.
    ''' Nested objects left as Nothing are omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class LiquidacionDetalle
        
        Private encabezadoField As EncabezadoLiquidacion
        
        Private ajusteField As LiquidacionAjustadaSolicitud
        
        Private tamberoField As TamberoDetalle
        
        Private tamboField As Tambo
        
        Private balanceLitrosPorcentajesSolidosField As BalanceLitrosPorcentajesSolidosConsulta
        
        ''' <summary>
        ''' The two market fields share a type, so assigning one object to both makes an edit
        ''' through either property visible through the other; use separate instances when their
        ''' values differ.
        ''' </summary>
        Private conceptoBasicoMercadoInternoField As ConceptosBasicosMercadoConsulta
        
        Private conceptoBasicoMercadoExternoField As ConceptosBasicosMercadoConsulta
        
        ''' <summary>
        ''' Each array below is written as repeated sibling elements with no wrapper, and a Nothing
        ''' array contributes no elements.
        ''' </summary>
        Private bonificacionPenalizacionField() As BonificacionPenalizacionConsulta
        
        Private otroImpuestoField() As OtroImpuestoConsulta
        
        Private resumenKgRemitidosField As ResumenKgRemitidos
        
        Private resumenTotalesField As ResumenTotalesLiquidacion
        
        ''' <summary>
        ''' Backing array for the repeated remito elements; each string becomes one remito element.
        ''' </summary>
        Private remitoField() As String
        
        ''' <summary>
        ''' Raw bytes of the pdf element, decoded from Base64 on read.
        ''' </summary>
        Private pdfField() As Byte
        
        ''' <summary>
        ''' The serializer writes these properties in declaration order, so encabezado comes first
        ''' and pdf comes last in the element sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property encabezado() As EncabezadoLiquidacion
            Get
                Return Me.encabezadoField
            End Get
            Set
                Me.encabezadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ajuste() As LiquidacionAjustadaSolicitud
            Get
                Return Me.ajusteField
            End Get
            Set
                Me.ajusteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tambero() As TamberoDetalle
            Get
                Return Me.tamberoField
            End Get
            Set
                Me.tamberoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tambo() As Tambo
            Get
                Return Me.tamboField
            End Get
            Set
                Me.tamboField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property balanceLitrosPorcentajesSolidos() As BalanceLitrosPorcentajesSolidosConsulta
            Get
                Return Me.balanceLitrosPorcentajesSolidosField
            End Get
            Set
                Me.balanceLitrosPorcentajesSolidosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value omits conceptoBasicoMercadoInterno entirely; a present but empty
        ''' instance writes the element with no children, because all of its flags are False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoBasicoMercadoInterno() As ConceptosBasicosMercadoConsulta
            Get
                Return Me.conceptoBasicoMercadoInternoField
            End Get
            Set
                Me.conceptoBasicoMercadoInternoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property conceptoBasicoMercadoExterno() As ConceptosBasicosMercadoConsulta
            Get
                Return Me.conceptoBasicoMercadoExternoField
            End Get
            Set
                Me.conceptoBasicoMercadoExternoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is given explicitly, so each array item is written as
        ''' bonificacionPenalizacion rather than under a wrapper name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("bonificacionPenalizacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bonificacionPenalizacion() As BonificacionPenalizacionConsulta()
            Get
                Return Me.bonificacionPenalizacionField
            End Get
            Set
                Me.bonificacionPenalizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("otroImpuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property otroImpuesto() As OtroImpuestoConsulta()
            Get
                Return Me.otroImpuestoField
            End Get
            Set
                Me.otroImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resumenKgRemitidos() As ResumenKgRemitidos
            Get
                Return Me.resumenKgRemitidosField
            End Get
            Set
                Me.resumenKgRemitidosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resumenTotales() As ResumenTotalesLiquidacion
            Get
                Return Me.resumenTotalesField
            End Get
            Set
                Me.resumenTotalesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, an array of three strings produces three consecutive remito elements; an
        ''' empty string is written as an empty remito element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("remito", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As String()
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' base64Binary makes the serializer encode the bytes as Base64 text, so a 3-byte array
        ''' becomes 4 characters and the XML grows by about a third of the PDF's size.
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
    End Class
    
    ''' <summary>
    ''' Adjustment data held in LiquidacionDetalle.ajuste. Only caeAAjustar is a flagged optional
    ''' value type; the other two members are written according to their own types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class LiquidacionAjustadaSolicitud
        
        Private tipoAjusteField As TipoAjuste
        
        Private formularioPapelField As LiquidacionAjustePapelSolicitud
        
        ''' <summary>
        ''' Long, like EncabezadoLiquidacion.cae, so values of the same size fit in both.
        ''' </summary>
        Private caeAAjustarField As Long
        
        Private caeAAjustarFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoAjuste() As TipoAjuste
            Get
                Return Me.tipoAjusteField
            End Get
            Set
                Me.tipoAjusteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property formularioPapel() As LiquidacionAjustePapelSolicitud
            Get
                Return Me.formularioPapelField
            End Get
            Set
                Me.formularioPapelField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, caeAAjustar = 0 with caeAAjustarSpecified True sends a 0, while the flag
        ''' False sends no caeAAjustar element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property caeAAjustar() As Long
            Get
                Return Me.caeAAjustarField
            End Get
            Set
                Me.caeAAjustarField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. The serializer reads it to decide whether
        ''' caeAAjustar is written and sets it when the element is present on read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property caeAAjustarSpecified() As Boolean
            Get
                Return Me.caeAAjustarFieldSpecified
            End Get
            Set
                Me.caeAAjustarFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
