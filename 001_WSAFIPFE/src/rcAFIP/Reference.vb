' Defines the serializable data classes that XmlSerializer maps to and from the XML of a carne
' remito web service, all in that service's XML namespace. A consultation reply carries an
' optional request id, the remito, a QR image, an event and three message lists. The remito in
' turn nests a trip (ViajeType and its VehiculoType), goods lines (MercaderiaType), issue data
' (DatosEmisionType) and contingencies. Optional value-type elements are controlled by paired
' Boolean XxxSpecified flags, which callers must set or read together with the value. Option
' Strict Off here allows implicit narrowing conversions and late binding throughout the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class DummyResponseType
        
        ''' <summary>
        ''' Holds the nested reply of the dummy operation. While it is Nothing, XmlSerializer omits
        ''' the dummyReturn element, because XmlElementAttribute leaves IsNullable false.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        ''' <summary>
        ''' Form Unqualified writes and expects the child element without a namespace prefix. This
        ''' matches the other local elements in this file, so every member of the
        ''' namespace-qualified type still reads as plain element names.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dummyReturn() As DummyReturnType
            Get
                Return Me.dummyReturnField
            End Get
            Set
                Me.dummyReturnField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class DummyReturnType
        
        ''' <summary>
        ''' The three server strings are simply carried as text, with no parsing or validation. An
        ''' unset string is Nothing, and its element is then left out of the XML rather than written
        ''' empty.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        ''' <summary>
        ''' XmlSerializer writes appserver, authserver and dbserver in their declaration order.
        ''' Reordering these properties therefore reorders the emitted elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class consultarReceptoresValidosReturnType
        
        ''' <summary>
        ''' Holds the result indicator of the receptor query. Its type is declared elsewhere, so
        ''' what values it takes is not fixed by this class.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' The three message arrays stay Nothing when the reply has no wrapper element for them.
        ''' Any caller must test for Nothing before looping, or it will raise a
        ''' NullReferenceException on a reply with no messages.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray names the wrapper element after the property, and XmlArrayItem names each entry
        ''' codigoDescripcion. A reply shaped as arrayObservaciones containing two codigoDescripcion
        ''' elements therefore yields a two-item array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Errors use the same codigoDescripcion item shape as observations, with a numeric code.
        ''' IsNullable false means entries are never written with xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors use the string-coded item type codigoDescripcionString instead. Each
        ''' item's code is kept as text and not converted to a number.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class CodigoDescripcionType
        
        ''' <summary>
        ''' Short limits the code to the range -32768 to 32767. A reply whose codigo element falls
        ''' outside that range, or is not numeric, makes deserialization fail for the whole message.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class CodigoDescripcionStringType
        
        ''' <summary>
        ''' Unlike CodigoDescripcionType, the code is a String. Any text the service returns is
        ''' accepted as-is, including leading zeros or letters, with no numeric range check.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ReceptoresType
        
        ''' <summary>
        ''' Long is needed because 11-digit identifiers exceed Integer's maximum of 2,147,483,647.
        ''' The element has no Specified flag, so an unset value is written as 0.
        ''' </summary>
        Private cuitReceptorField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ConsultarRemitoImporteReturnType
        
        ''' <summary>
        ''' The request id is optional in the XML. When idReqSpecified is False the element is
        ''' omitted on output, and on input an absent element leaves idReq at 0.
        ''' </summary>
        Private idReqField As Long
        
        ''' <summary>
        ''' Backing flag for idReqSpecified. XmlSerializer pairs it with idReq by the Specified
        ''' naming convention.
        ''' </summary>
        Private idReqFieldSpecified As Boolean
        
        Private remitoField As RemitoImporteType
        
        ''' <summary>
        ''' Raw bytes of the QR image. On the wire they travel as base64 text and are decoded back
        ''' to a byte array on reading.
        ''' </summary>
        Private qrField() As Byte
        
        ''' <summary>
        ''' Holds a single event as a numeric code with a description. When the reply has no evento
        ''' element it stays Nothing.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idReq() As Long
            Get
                Return Me.idReqField
            End Get
            Set
                Me.idReqField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag from becoming an element of its own. XmlSerializer uses it
        ''' only to decide whether idReq is written, and sets it True when idReq is read. Check it
        ''' before trusting idReq, since 0 is also the value of a missing id.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqSpecified() As Boolean
            Get
                Return Me.idReqFieldSpecified
            End Get
            Set
                Me.idReqFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoImporteType
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary makes the serializer encode the array as base64 text. A Nothing
        ''' array omits the element entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property qr() As Byte()
            Get
                Return Me.qrField
            End Get
            Set
                Me.qrField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same CodigoDescripcionType as the message arrays, so its codigo carries the
        ''' same Short range limit.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper and item layout as in consultarReceptoresValidosReturnType. Code that reads
        ''' messages can treat both reply types alike.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class RemitoImporteType
        
        ''' <summary>
        ''' Value-typed optional elements in this class each come with a Specified flag. Without
        ''' that flag, a default of 0 could not be told apart from an element that was absent.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' Backing flag for codRemitoSpecified. It stays False on a new instance, so codRemito is
        ''' not written until a caller sets the flag.
        ''' </summary>
        Private codRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' There is no Specified flag, so tipoComprobante is always serialized. An instance that
        ''' never had it assigned sends 0.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' Also written on every serialization, because it has no Specified flag. Its type is
        ''' declared elsewhere.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' Pairs with categoriaEmisorSpecified in the same way as codRemito. For example,
        ''' categoriaEmisor = 2 with the flag False produces no categoriaEmisor element.
        ''' </summary>
        Private categoriaEmisorField As Short
        
        Private categoriaEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Integer-typed optional element, controlled by puntoEmisionSpecified.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private puntoEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Identifiers of the goods owner and the depositary are Long for the same 11-digit reason
        ''' as cuitReceptor. Each is emitted only when its own Specified flag is True.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike tipoMovimiento, this field is optional. Whether it is written depends on
        ''' tipoReceptorSpecified.
        ''' </summary>
        Private tipoReceptorField As TipoReceptorSimpleType
        
        Private tipoReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the same Short type and Specified pattern as categoriaEmisor.
        ''' </summary>
        Private categoriaReceptorField As Short
        
        Private categoriaReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional receptor identifier, emitted only when cuitReceptorSpecified is True. The flag
        ''' is independent of the tipoReceptor and categoriaReceptor flags, so each one must be set
        ''' on its own.
        ''' </summary>
        Private cuitReceptorField As Long
        
        Private cuitReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Codes for the origin and destination domiciles are Integers, and each has its own
        ''' Specified flag.
        ''' </summary>
        Private codDomOrigenField As Integer
        
        Private codDomOrigenFieldSpecified As Boolean
        
        Private codDomDestinoField As Integer
        
        Private codDomDestinoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The nested trip object is serialized only when it is not Nothing. Its own rules on
        ''' required and optional elements then apply inside the viaje element.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Goods lines of the remito. This stays Nothing when the arrayMercaderias wrapper is
        ''' absent from the XML.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' State is kept as free text, and this class does not restrict its values.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' Issue data, including the number, authorization and dates, is a nested object. It is
        ''' omitted on output while it is Nothing.
        ''' </summary>
        Private datosEmisionField As DatosEmisionType
        
        ''' <summary>
        ''' Optional Long code, written only when codRemRedestinadoSpecified is True.
        ''' </summary>
        Private codRemRedestinadoField As Long
        
        Private codRemRedestinadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' List of contingencies, each item serialized as a contingencia element. It stays Nothing
        ''' when the wrapper element is missing.
        ''' </summary>
        Private arrayContingenciasField() As ContingenciaType
        
        ''' <summary>
        ''' The amount is carried as a String, not a Decimal. No numeric parsing or culture
        ''' conversion happens here, so the text passes through exactly as sent or received.
        ''' </summary>
        Private importeCotField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this to True together with codRemito. Setting codRemito to, say, 123 while leaving
        ''' the flag False still omits the element, and the service then receives no code at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemitoSpecified() As Boolean
            Get
                Return Me.codRemitoFieldSpecified
            End Get
            Set
                Me.codRemitoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoMovimiento() As TipoMovimientoSimpleType
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaEmisor() As Short
            Get
                Return Me.categoriaEmisorField
            End Get
            Set
                Me.categoriaEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaEmisorSpecified() As Boolean
            Get
                Return Me.categoriaEmisorFieldSpecified
            End Get
            Set
                Me.categoriaEmisorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoEmisionSpecified() As Boolean
            Get
                Return Me.puntoEmisionFieldSpecified
            End Get
            Set
                Me.puntoEmisionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularMercaderia() As Long
            Get
                Return Me.cuitTitularMercaderiaField
            End Get
            Set
                Me.cuitTitularMercaderiaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularMercaderiaSpecified() As Boolean
            Get
                Return Me.cuitTitularMercaderiaFieldSpecified
            End Get
            Set
                Me.cuitTitularMercaderiaFieldSpecified = value
            End Set
        End Property
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoReceptor() As TipoReceptorSimpleType
            Get
                Return Me.tipoReceptorField
            End Get
            Set
                Me.tipoReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoReceptorSpecified() As Boolean
            Get
                Return Me.tipoReceptorFieldSpecified
            End Get
            Set
                Me.tipoReceptorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaReceptor() As Short
            Get
                Return Me.categoriaReceptorField
            End Get
            Set
                Me.categoriaReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaReceptorSpecified() As Boolean
            Get
                Return Me.categoriaReceptorFieldSpecified
            End Get
            Set
                Me.categoriaReceptorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitReceptorSpecified() As Boolean
            Get
                Return Me.cuitReceptorFieldSpecified
            End Get
            Set
                Me.cuitReceptorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set
                Me.codDomOrigenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomDestino() As Integer
            Get
                Return Me.codDomDestinoField
            End Get
            Set
                Me.codDomDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomDestinoSpecified() As Boolean
            Get
                Return Me.codDomDestinoFieldSpecified
            End Get
            Set
                Me.codDomDestinoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set
                Me.viajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each array entry becomes a mercaderia element inside the arrayMercaderias wrapper.
        ''' IsNullable false means entries are never written as xsi:nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                Return Me.arrayMercaderiasField
            End Get
            Set
                Me.arrayMercaderiasField = value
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
        Public Property datosEmision() As DatosEmisionType
            Get
                Return Me.datosEmisionField
            End Get
            Set
                Me.datosEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinado() As Long
            Get
                Return Me.codRemRedestinadoField
            End Get
            Set
                Me.codRemRedestinadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinadoSpecified() As Boolean
            Get
                Return Me.codRemRedestinadoFieldSpecified
            End Get
            Set
                Me.codRemRedestinadoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("contingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayContingencias() As ContingenciaType()
            Get
                Return Me.arrayContingenciasField
            End Get
            Set
                Me.arrayContingenciasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Being a reference type, a Nothing value omits the element. An empty string instead
        ''' writes an empty importeCot element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCot() As String
            Get
                Return Me.importeCotField
            End Get
            Set
                Me.importeCotField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ViajeType
        
        ''' <summary>
        ''' The carrier identifier has no Specified flag, so it is always written, as 0 if unset. By
        ''' contrast, cuitConductor below can be left out.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' Optional driver identifier. It is emitted only when cuitConductorSpecified is True.
        ''' </summary>
        Private cuitConductorField As Long
        
        Private cuitConductorFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Date that is never assigned keeps its default value of 1 January year 1, and because
        ''' there is no Specified flag it is still written as 0001-01-01.
        ''' </summary>
        Private fechaInicioViajeField As Date
        
        ''' <summary>
        ''' Decimal keeps the distance exact in base ten, for example 12.5 round-trips as 12.5. It
        ''' is always written, as 0 if unset.
        ''' </summary>
        Private distanciaKmField As Decimal
        
        ''' <summary>
        ''' Vehicle data nested inside the trip. It is omitted while it is Nothing.
        ''' </summary>
        Private vehiculoField As VehiculoType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitConductor() As Long
            Get
                Return Me.cuitConductorField
            End Get
            Set
                Me.cuitConductorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitConductorSpecified() As Boolean
            Get
                Return Me.cuitConductorFieldSpecified
            End Get
            Set
                Me.cuitConductorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the calendar part, in yyyy-MM-dd form. Any time of day held in
        ''' the value is dropped on output, and values read back carry midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioViaje() As Date
            Get
                Return Me.fechaInicioViajeField
            End Get
            Set
                Me.fechaInicioViajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property distanciaKm() As Decimal
            Get
                Return Me.distanciaKmField
            End Get
            Set
                Me.distanciaKmField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vehiculo() As VehiculoType
            Get
                Return Me.vehiculoField
            End Get
            Set
                Me.vehiculoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class VehiculoType
        
        ''' <summary>
        ''' Both domain values are plain strings with no format check. A Nothing dominioAcoplado
        ''' leaves that element out of the XML.
        ''' </summary>
        Private dominioVehiculoField As String
        
        Private dominioAcopladoField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioVehiculo() As String
            Get
                Return Me.dominioVehiculoField
            End Get
            Set
                Me.dominioVehiculoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioAcoplado() As String
            Get
                Return Me.dominioAcopladoField
            End Get
            Set
                Me.dominioAcopladoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class MercaderiaType
        
        ''' <summary>
        ''' The line order number is required in the XML shape, since it has no Specified flag.
        ''' Every mercaderia entry therefore writes an orden element, 0 if it was never set.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' The product type code is kept as text. A Nothing value omits the element.
        ''' </summary>
        Private codTipoProdField As String
        
        ''' <summary>
        ''' Optional Long value, emitted only with tropaSpecified True.
        ''' </summary>
        Private tropaField As Long
        
        Private tropaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Kilos and units each have their own flag, so a line can carry either one, both or
        ''' neither. For example, kilos = 1500.5 with kilosSpecified True and unidadesSpecified
        ''' False writes only kilos.
        ''' </summary>
        Private kilosField As Decimal
        
        Private kilosFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Decimal value, controlled by unidadesSpecified.
        ''' </summary>
        Private unidadesField As Decimal
        
        Private unidadesFieldSpecified As Boolean
        
        ''' <summary>
        ''' The Rec pair follows the same rule as kilos and unidades. Each value is written only
        ''' when its own Specified flag is True, and is set True when read from a reply.
        ''' </summary>
        Private kilosRecField As Decimal
        
        Private kilosRecFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Decimal value, controlled by unidadesRecSpecified.
        ''' </summary>
        Private unidadesRecField As Decimal
        
        Private unidadesRecFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoProd() As String
            Get
                Return Me.codTipoProdField
            End Get
            Set
                Me.codTipoProdField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tropa() As Long
            Get
                Return Me.tropaField
            End Get
            Set
                Me.tropaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tropaSpecified() As Boolean
            Get
                Return Me.tropaFieldSpecified
            End Get
            Set
                Me.tropaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kilos() As Decimal
            Get
                Return Me.kilosField
            End Get
            Set
                Me.kilosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kilosSpecified() As Boolean
            Get
                Return Me.kilosFieldSpecified
            End Get
            Set
                Me.kilosFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidades() As Decimal
            Get
                Return Me.unidadesField
            End Get
            Set
                Me.unidadesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unidadesSpecified() As Boolean
            Get
                Return Me.unidadesFieldSpecified
            End Get
            Set
                Me.unidadesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kilosRec() As Decimal
            Get
                Return Me.kilosRecField
            End Get
            Set
                Me.kilosRecField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kilosRecSpecified() As Boolean
            Get
                Return Me.kilosRecFieldSpecified
            End Get
            Set
                Me.kilosRecFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadesRec() As Decimal
            Get
                Return Me.unidadesRecField
            End Get
            Set
                Me.unidadesRecField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unidadesRecSpecified() As Boolean
            Get
                Return Me.unidadesRecFieldSpecified
            End Get
            Set
                Me.unidadesRecFieldSpecified = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class DatosEmisionType
        
        ''' <summary>
        ''' Number and authorization code are Long values with no Specified flags. When datosEmision
        ''' is present they are always written, as 0 if unset.
        ''' </summary>
        Private nroRemitoField As Long
        
        Private codAutorizacionField As Long
        
        ''' <summary>
        ''' The issue date is serialized as date-only text through the DataType on fechaEmision.
        ''' </summary>
        Private fechaEmisionField As Date
        
        ''' <summary>
        ''' The due date follows the same date-only rule. It is always written when the parent
        ''' object is present, even when left at its default.
        ''' </summary>
        Private fechaVencimientoField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRemito() As Long
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codAutorizacion() As Long
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only yyyy-MM-dd is written. Two values on the same day at different times serialize
        ''' identically.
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
        ''' The time part is lost on a round trip, so any comparison against fechaEmision after
        ''' reading is a comparison of whole days.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Partial Public Class ContingenciaType
        
        ''' <summary>
        ''' The contingency type is held as a Long without a Specified flag, so it is written as 0
        ''' when unset.
        ''' </summary>
        Private tipoContingenciaField As Long
        
        ''' <summary>
        ''' Free-text observation. It is omitted when Nothing.
        ''' </summary>
        Private observacionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoContingencia() As Long
            Get
                Return Me.tipoContingenciaField
            End Get
            Set
                Me.tipoContingenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
            End Set
        End Property
    End Class
    
End Namespace
