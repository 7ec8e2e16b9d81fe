' Maps the elements of an XML web service's request and response messages to .NET objects through
' XmlSerializer, and defines the event-argument classes that deliver the results of its
' asynchronous calls. Each data class keeps private fields behind plain get/set properties whose
' attributes decide element names, namespaces, date formats and array wrappers. No property checks
' or transforms its value, so what a caller assigns is exactly what gets written, and what arrives
' is exactly what gets read. Optional value-type elements are paired with Boolean ...Specified
' properties that the serializer reads when writing and sets when reading. Each
' ...CompletedEventArgs class stores the raw result array, and on each read of Result it first
' rethrows any stored error or cancellation and then casts the first element to that call's return
' type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismoTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ComprobanteAsociadoType
        
        ''' <summary>
        ''' Every field of this class is a value type with no matching Specified flag, so the
        ''' serializer writes all three elements every time, and any field that was never set goes
        ''' out as 0.
        ''' </summary>
        Private codigoTipoComprobanteField As Short
        
        ''' <summary>
        ''' As a Short this holds only -32768 to 32767; with Option Strict Off, assigning an Integer
        ''' such as 40000 compiles but throws OverflowException at run time when the value is
        ''' narrowed.
        ''' </summary>
        Private numeroPuntoVentaField As Short
        
        ''' <summary>
        ''' Unlike the two Short fields beside it, this is a Long, so it has room for up to 19
        ''' digits without narrowing.
        ''' </summary>
        Private numeroComprobanteField As Long
        
        ''' <summary>
        ''' Form Unqualified writes this element without a namespace, while the enclosing type sits
        ''' in the namespace given by XmlTypeAttribute. The element name comes from the property
        ''' name exactly as written, so renaming the property changes the XML the service receives.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoTipoComprobante() As Short
            Get
                Return Me.codigoTipoComprobanteField
            End Get
            Set
                ' The setter stores the value as given, with no range or sign check, so 0 or a
                ' negative number is serialized unchanged.
                Me.codigoTipoComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroPuntoVenta() As Short
            Get
                Return Me.numeroPuntoVentaField
            End Get
            Set
                Me.numeroPuntoVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroComprobante() As Long
            Get
                Return Me.numeroComprobanteField
            End Get
            Set
                Me.numeroComprobanteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class OtroTributoType
        
        ''' <summary>
        ''' Only baseImponible is optional here: codigo and importe are always written, and
        ''' descripcion is left out only when it is Nothing.
        ''' </summary>
        Private codigoField As Short
        
        ''' <summary>
        ''' A String element with no IsNullable setting is omitted from the XML when the field is
        ''' Nothing, and on reading it stays Nothing if the element is absent.
        ''' </summary>
        Private descripcionField As String
        
        Private baseImponibleField As Decimal
        
        ''' <summary>
        ''' This flag defaults to False, so a new instance omits baseImponible from the XML even
        ''' after baseImponible has been given a value.
        ''' </summary>
        Private baseImponibleFieldSpecified As Boolean
        
        Private importeField As Decimal
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseImponible() As Decimal
            Get
                Return Me.baseImponibleField
            End Get
            Set
                ' This setter does not touch baseImponibleFieldSpecified. For example, setting
                ' baseImponible = 1000.5D alone still writes no baseImponible element; the caller
                ' must also set baseImponibleSpecified = True. On reading, the serializer sets the
                ' flag to True only when the element is present.
                Me.baseImponibleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to baseImponible
        ''' only through the name pattern property name plus "Specified", so renaming either
        ''' property silently breaks that link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseImponibleSpecified() As Boolean
            Get
                Return Me.baseImponibleFieldSpecified
            End Get
            Set
                Me.baseImponibleFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Specified partner, importe is always written, as 0 if it was never set.
        ''' XmlSerializer formats Decimal with the invariant culture, so 1234.56 is written with a
        ''' period whatever the thread culture is.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class SubtotalIVAType
        
        ''' <summary>
        ''' Both fields are value types without Specified flags, so each instance always produces
        ''' both elements.
        ''' </summary>
        Private codigoField As Short
        
        Private importeField As Decimal
        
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
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class TipoDatoAdicionalType
        
        ''' <summary>
        ''' t is a value type and is always written, while each of the six String fields is written
        ''' only when it is not Nothing. For example, leaving c4 as Nothing drops that element while
        ''' c1 to c3 and c5 to c6 still appear.
        ''' </summary>
        Private tField As Short
        
        Private c1Field As String
        
        Private c2Field As String
        
        Private c3Field As String
        
        Private c4Field As String
        
        Private c5Field As String
        
        Private c6Field As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property t() As Short
            Get
                Return Me.tField
            End Get
            Set
                Me.tField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c1() As String
            Get
                Return Me.c1Field
            End Get
            Set
                Me.c1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c2() As String
            Get
                Return Me.c2Field
            End Get
            Set
                Me.c2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c3() As String
            Get
                Return Me.c3Field
            End Get
            Set
                Me.c3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c4() As String
            Get
                Return Me.c4Field
            End Get
            Set
                Me.c4Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c5() As String
            Get
                Return Me.c5Field
            End Get
            Set
                Me.c5Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c6() As String
            Get
                Return Me.c6Field
            End Get
            Set
                Me.c6Field = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class FormaPagoType
        
        ''' <summary>
        ''' codigo is the only member that is always written. The four numeric fields below each
        ''' have their own Specified flag, and swiftCode is dropped when it is Nothing.
        ''' </summary>
        Private codigoField As Short
        
        Private tipoTarjetaField As Short
        
        ''' <summary>
        ''' The flags are independent of one another. Setting tipoTarjetaSpecified to True while
        ''' numeroTarjetaSpecified stays False writes tipoTarjeta but no numeroTarjeta element.
        ''' </summary>
        Private tipoTarjetaFieldSpecified As Boolean
        
        ''' <summary>
        ''' numeroTarjeta is a Long, which caps it at 19 digits, while numeroCuenta below is a
        ''' Decimal, which can hold up to 28 to 29 significant digits.
        ''' </summary>
        Private numeroTarjetaField As Long
        
        Private numeroTarjetaFieldSpecified As Boolean
        
        Private swiftCodeField As String
        
        Private tipoCuentaField As Short
        
        Private tipoCuentaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Because the type is Decimal, nothing here stops a fractional value from being assigned
        ''' and serialized with its fraction.
        ''' </summary>
        Private numeroCuentaField As Decimal
        
        Private numeroCuentaFieldSpecified As Boolean
        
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
        Public Property tipoTarjeta() As Short
            Get
                Return Me.tipoTarjetaField
            End Get
            Set
                ' As with the other optional values in this class, assigning tipoTarjeta does not
                ' set tipoTarjetaSpecified, so both must be set for the element to be written.
                Me.tipoTarjetaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoTarjetaSpecified() As Boolean
            Get
                Return Me.tipoTarjetaFieldSpecified
            End Get
            Set
                Me.tipoTarjetaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroTarjeta() As Long
            Get
                Return Me.numeroTarjetaField
            End Get
            Set
                ' After deserialization, a numeroTarjeta of 0 with numeroTarjetaSpecified False
                ' means the element was absent, not that the XML held 0.
                Me.numeroTarjetaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroTarjetaSpecified() As Boolean
            Get
                Return Me.numeroTarjetaFieldSpecified
            End Get
            Set
                Me.numeroTarjetaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' swiftCode is a reference type, so whether it is Nothing decides if it is written, and it
        ''' needs no Specified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property swiftCode() As String
            Get
                Return Me.swiftCodeField
            End Get
            Set
                Me.swiftCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCuenta() As Short
            Get
                Return Me.tipoCuentaField
            End Get
            Set
                ' tipoCuenta is a Short like tipoTarjeta, so values outside -32768 to 32767 fail
                ' when narrowed before they ever reach this setter.
                Me.tipoCuentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoCuentaSpecified() As Boolean
            Get
                Return Me.tipoCuentaFieldSpecified
            End Get
            Set
                Me.tipoCuentaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroCuenta() As Decimal
            Get
                Return Me.numeroCuentaField
            End Get
            Set
                ' The value is stored as assigned; whether numeroCuenta is written depends only on
                ' numeroCuentaSpecified.
                Me.numeroCuentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroCuentaSpecified() As Boolean
            Get
                Return Me.numeroCuentaFieldSpecified
            End Get
            Set
                Me.numeroCuentaFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ConsultarUltimoComprobanteAutorizadoReturnType
        
        ''' <summary>
        ''' Both scalar results are optional, so after a response is read,
        ''' numeroComprobanteSpecified and fechaEmisionSpecified tell a real value apart from the
        ''' defaults 0 and Date.MinValue. Each error array stays Nothing when its wrapper element is
        ''' absent.
        ''' </summary>
        Private numeroComprobanteField As Long
        
        Private numeroComprobanteFieldSpecified As Boolean
        
        ''' <summary>
        ''' This field is paired with fechaEmisionFieldSpecified below. Without that flag, an absent
        ''' date would read back as Date.MinValue.
        ''' </summary>
        Private fechaEmisionField As Date
        
        Private fechaEmisionFieldSpecified As Boolean
        
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' These format errors are kept in a separate array from arrayErroresField, with a
        ''' different element type, so callers that report errors must look at both.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroComprobante() As Long
            Get
                Return Me.numeroComprobanteField
            End Get
            Set
                ' The setter leaves numeroComprobanteSpecified unchanged, so code that builds an
                ' instance by hand must set the flag itself for the value to be written.
                Me.numeroComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroComprobanteSpecified() As Boolean
            Get
                Return Me.numeroComprobanteFieldSpecified
            End Get
            Set
                Me.numeroComprobanteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "date" writes only the calendar date in xs:date form. Any time of day is
        ''' dropped when writing, and a value read back always has a midnight time.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaEmisionSpecified() As Boolean
            Get
                Return Me.fechaEmisionFieldSpecified
            End Get
            Set
                Me.fechaEmisionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray writes a wrapper element named arrayErrores with one codigoDescripcion child
        ''' per array item. A Nothing array writes no wrapper, while an empty array writes an empty
        ''' one. On reading, a missing wrapper leaves the property Nothing, so test for Nothing
        ''' before looping or reading Length.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The items here use the element name codigoDescripcionString and a different item type
        ''' from arrayErrores. The two lists are filled separately and either one may be Nothing
        ''' while the other is set.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class ComprobanteResponseType
        
        ''' <summary>
        ''' Every field is a value type with no Specified flag. A response missing any of these
        ''' elements therefore reads back as 0 or Date.MinValue, and the code cannot tell that apart
        ''' from a real 0.
        ''' </summary>
        Private cuitField As Long
        
        Private codigoTipoComprobanteField As Short
        
        Private numeroPuntoVentaField As Short
        
        Private numeroComprobanteField As Long
        
        Private fechaEmisionField As Date
        
        ''' <summary>
        ''' A Long allows 19 digits, and the value is stored as a number, so any leading zeros in
        ''' the XML text are not kept.
        ''' </summary>
        Private cAEField As Long
        
        Private fechaVencimientoCAEField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoTipoComprobante() As Short
            Get
                Return Me.codigoTipoComprobanteField
            End Get
            Set
                Me.codigoTipoComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroPuntoVenta() As Short
            Get
                Return Me.numeroPuntoVentaField
            End Get
            Set
                Me.numeroPuntoVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroComprobante() As Long
            Get
                Return Me.numeroComprobanteField
            End Get
            Set
                Me.numeroComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like the other "date" members, only the date part survives serialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes from the property name, so it is "CAE" in upper case, while the
        ''' backing field is spelled cAEField. XML names are case-sensitive, so only the property
        ''' spelling matters to the serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CAE() As Long
            Get
                Return Me.cAEField
            End Get
            Set
                Me.cAEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads as Date.MinValue when the element is missing, because no Specified flag records
        ''' its absence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimientoCAE() As Date
            Get
                Return Me.fechaVencimientoCAEField
            End Get
            Set
                Me.fechaVencimientoCAEField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class AutorizarComprobanteReturnType
        
        ''' <summary>
        ''' All five fields are reference types or arrays, so any element absent from a response
        ''' leaves its field Nothing. Callers must check comprobanteResponse for Nothing before
        ''' reading CAE or the other values inside it.
        ''' </summary>
        Private comprobanteResponseField As ComprobanteResponseType
        
        ''' <summary>
        ''' arrayObservaciones and arrayErrores share both the item element name codigoDescripcion
        ''' and the item type. Only their wrapper element names keep them apart in the XML.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        Private resultadoField As ResultadoSimpleType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comprobanteResponse() As ComprobanteResponseType
            Get
                Return Me.comprobanteResponseField
            End Get
            Set
                Me.comprobanteResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Renaming this property would rename its wrapper element, and items sent under the old
        ''' wrapper name would then no longer land in this array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is read from and written to a single element named resultado. How that
        ''' element's text maps to ResultadoSimpleType depends on that type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Partial Public Class AuthRequestType
        
        ''' <summary>
        ''' token and sign are written only when they are not Nothing. cuitRepresentada is a value
        ''' type without a flag, so it is always written, as 0 if never set.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        Private cuitRepresentadaField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRepresentada() As Long
            Get
                ' The value is returned exactly as stored; no digit count or check is applied
                ' here.
                Return Me.cuitRepresentadaField
            End Get
            Set
                Me.cuitRepresentadaField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array given to the constructor. Result reads only its first element and
        ''' ignores any others.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in the same assembly. The constructor keeps a
        ''' reference to the caller's array rather than a copy, so later changes to that array show
        ''' through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the exception, the cancelled flag and the user state, which
            ' back the Error, Cancelled and UserState properties that handlers can test before
            ' reading Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' Error is set, or an InvalidOperationException when Cancelled is True. So a
                ' failed or cancelled call never reaches the indexing below.
                Me.RaiseExceptionIfNecessary
                ' CType returns Nothing when the first element is Nothing, throws
                ' InvalidCastException when it is another type, and an empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class autorizarComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This has the same shape as dummyCompletedEventArgs, and only the type that Result casts
        ''' to differs.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AutorizarComprobanteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Result does no caching: each read checks the error state again and recasts the
                ' first element.
                Return CType(Me.results(0),AutorizarComprobanteReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarUltimoComprobanteAutorizadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array is kept as Object(), so the element's type is checked only when Result casts
        ''' it.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarUltimoComprobanteAutorizadoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result in a completion handler for a failed call throws. Test e.Error
                ' first to handle the failure without an exception.
                Return CType(Me.results(0),ConsultarUltimoComprobanteAutorizadoReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarComprobanteTipoPVentaNroCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The class name and its return type are worded differently, so the pairing is fixed only
        ''' by this cast and not by any naming pattern.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarComprobanteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' An element of any type other than ConsultarComprobanteReturnType makes this cast
                ' throw InvalidCastException.
                Return CType(Me.results(0),ConsultarComprobanteReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarPuntosVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarPuntosVentaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Cancelled is checked through the base class before the cast, so reading Result
                ' after a cancellation throws InvalidOperationException.
                Return CType(Me.results(0),ConsultarPuntosVentaReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposComprobantesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposComprobantesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' The result is cast, not converted, so the first element must already be a
                ' ConsultarTiposComprobantesReturnType or Nothing.
                Return CType(Me.results(0),ConsultarTiposComprobantesReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarMonedasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result has no setter, and the stored array can only be supplied through the Friend
        ''' constructor.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarMonedasReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarMonedasReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarCotizacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCotizacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' The same error-then-cast order applies here: the state checks always come before
                ' the array is indexed.
                Return CType(Me.results(0),ConsultarCotizacionReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposDocumentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposDocumentoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' If the first element is Nothing, Result returns Nothing without throwing, so
                ' callers should test the value before using it.
                Return CType(Me.results(0),ConsultarTiposDocumentoReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarPaisesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Because Result indexes element 0 on every read, calling it repeatedly returns
                ' the same object instance.
                Return CType(Me.results(0),ConsultarPaisesReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarCUITsPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The class spells CUITs while the return type spells Cuit; the link between them is fixed
        ''' by this cast and does not depend on the names.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarCuitPaisesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCuitPaisesReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposIVACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposIVAReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Errors surface only when Result is read: the constructor never throws on a
                ' failed call, it just records the exception.
                Return CType(Me.results(0),ConsultarTiposIVAReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposDatosAdicionalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposDatosAdicionalesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, this explicit CType still checks the type at run time,
                ' so a mismatch fails here and not later.
                Return CType(Me.results(0),ConsultarTiposDatosAdicionalesReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarTiposTributoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposTributoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' The user state passed to the constructor is returned unchanged through
                ' UserState, separately from Result.
                Return CType(Me.results(0),ConsultarTiposTributoReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarCondicionesIVACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCondicionesIVAReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Result is read-only, and its value is fixed by the first element of the array
                ' captured at construction.
                Return CType(Me.results(0),ConsultarCondicionesIVAReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarNovedadesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarNovedadesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Any exception from RaiseExceptionIfNecessary carries the original failure as its
                ' inner exception, so handlers should inspect InnerException for the cause.
                Return CType(Me.results(0),ConsultarNovedadesReturnType)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarFormasPagoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' This is the last of the event-argument classes; all of them share the same read order of
        ''' state checks first and then the cast of element 0.
        ''' </summary>
        Public ReadOnly Property Result() As ConsultarFormasPagoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarFormasPagoReturnType)
            End Get
        End Property
    End Class
End Namespace
