' Holds the XML-serializable data classes for the replies and voucher records of a SOAP service
' whose types all sit in one XML namespace, read and written by
' System.Xml.Serialization.XmlSerializer. Each Consultar...ReturnType reply pairs a payload (a
' code list, an exchange rate, a list of sale points or one voucher) with two error lists,
' arrayErrores and arrayErroresFormato, so callers should look at both before trusting the
' payload. ComprobanteType nests ItemType lines and other typed arrays, and PuntosVentaType
' entries fill ConsultarPuntosVentaReturnType. Optional value-type elements use the serializer's
' XxxSpecified convention: a Boolean companion decides whether the element is written, and is set
' to True when that element is read back.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismo
    
    ''' <summary>
    ''' Reply to the document-type query. The attributes mark it as serializable by both
    ''' XmlSerializer (under the service namespace) and the runtime's field-based serialization,
    ''' make the debugger step over its accessors, and open it in code view rather than a designer.
    ''' Its three arrays stay Nothing when their wrapper elements are missing from the reply, so
    ''' test each one for Nothing before looping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposDocumentoReturnType
        
        ''' <summary>
        ''' Payload list. It is Nothing when the reply has no wrapper element and a zero-length
        ''' array when the wrapper is present but empty; callers must handle both cases.
        ''' </summary>
        Private arrayTiposDocumentoField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Business errors returned in place of, or alongside, the payload. Each entry uses the
        ''' same CodigoDescripcionType as the payload list, so only the wrapper element tells them
        ''' apart.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors use a different element type, CodigoDescripcionStringType, so they cannot
        ''' go into the same array as arrayErrores.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Serialized as an unqualified wrapper element named after the property, with one
        ''' unqualified codigoDescripcion child per entry. IsNullable:=false means Nothing entries
        ''' are left out rather than written as nil, so an array of three with one Nothing produces
        ''' two children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayTiposDocumento() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposDocumentoField
            End Get
            Set
                Me.arrayTiposDocumentoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' These two attributes are listed in the reverse order from arrayTiposDocumento. The order
        ''' of attributes has no effect on the XML produced.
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
        ''' Each entry becomes a codigoDescripcionString child. Renaming that item name would stop
        ''' the serializer from matching the entries in a reply, leaving the array empty.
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
    
    ''' <summary>
    ''' Reply to the exchange-rate query. It carries one Decimal rate, plus the two error lists
    ''' every reply here has.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarCotizacionReturnType
        
        ''' <summary>
        ''' A Decimal cannot be Nothing, so on its own 0 cannot tell "no rate sent" apart from a
        ''' rate of zero; the Specified flag below settles that.
        ''' </summary>
        Private cotizacionMonedaField As Decimal
        
        ''' <summary>
        ''' Backing flag for cotizacionMonedaSpecified. It is False on a new object.
        ''' </summary>
        Private cotizacionMonedaFieldSpecified As Boolean
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Written only while cotizacionMonedaSpecified is True. Setting this property alone leaves
        ''' the flag False and the rate is silently left out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cotizacionMoneda() As Decimal
            Get
                Return Me.cotizacionMonedaField
            End Get
            Set
                Me.cotizacionMonedaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag from becoming an element of its own. The serializer finds it
        ''' through the "Specified" suffix, reads it on write and sets it to True when a
        ''' cotizacionMoneda element is read. After reading, False means the rate was absent and
        ''' cotizacionMoneda holds 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cotizacionMonedaSpecified() As Boolean
            Get
                Return Me.cotizacionMonedaFieldSpecified
            End Get
            Set
                Me.cotizacionMonedaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Business errors for the rate query. When this holds entries, the rate may be absent, so
        ''' check cotizacionMonedaSpecified rather than using cotizacionMoneda directly.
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
        ''' Format errors of the request, with string codes. Nothing when the reply has no such
        ''' wrapper.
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
    
    ''' <summary>
    ''' Reply to the currency query. Unlike the other lists here, the currencies use
    ''' CodigoDescripcionStringType, the same element type as the format errors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarMonedasReturnType
        
        ''' <summary>
        ''' Currency list. Nothing if the wrapper is missing.
        ''' </summary>
        Private arrayTiposMonedaField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Written as codigoDescripcionString children inside an arrayTiposMoneda wrapper. Both the
        ''' currency list and the format errors share this item name, so only their wrappers tell
        ''' them apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposMoneda() As CodigoDescripcionStringType()
            Get
                Return Me.arrayTiposMonedaField
            End Get
            Set
                Me.arrayTiposMonedaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Business errors with CodigoDescripcionType entries, distinct from the string-coded
        ''' currency list above.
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
    
    ''' <summary>
    ''' Reply to the voucher-type query. Its layout matches ConsultarTiposDocumentoReturnType apart
    ''' from the name of the payload wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposComprobantesReturnType
        
        ''' <summary>
        ''' Voucher-type list. Nothing when the reply has no arrayTiposComprobantes element.
        ''' </summary>
        Private arrayTiposComprobantesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Entries are read from codigoDescripcion children. Their codes are Short values in
        ''' CodigoDescripcionType, not strings.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposComprobantes() As CodigoDescripcionType()
            Get
                Return Me.arrayTiposComprobantesField
            End Get
            Set
                Me.arrayTiposComprobantesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Business errors for the voucher-type query, with codigoDescripcion children as well.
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
        ''' Format errors for the voucher-type query, with string codes.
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
    
    ''' <summary>
    ''' One sale point as listed by the sale-point query. Only fechaBaja is optional; the number and
    ''' the blocked flag have no Specified companion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class PuntosVentaType
        
        ''' <summary>
        ''' Short, so values outside -32768 to 32767 cannot be read into it; a number like 40000 in
        ''' a reply makes deserialization fail.
        ''' </summary>
        Private numeroPuntoVentaField As Short
        
        ''' <summary>
        ''' Carried as a SiNoSimpleType value. There is no Specified companion for it, so this class
        ''' gives no way to tell whether the element was present.
        ''' </summary>
        Private bloqueadoField As SiNoSimpleType
        
        ''' <summary>
        ''' Date has no Nothing value; on its own a new object holds Date.MinValue, which is why
        ''' fechaBajaSpecified exists.
        ''' </summary>
        Private fechaBajaField As Date
        
        ''' <summary>
        ''' Backing flag for fechaBajaSpecified; False until set or until a fechaBaja element is
        ''' read.
        ''' </summary>
        Private fechaBajaFieldSpecified As Boolean
        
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
        Public Property bloqueado() As SiNoSimpleType
            Get
                Return Me.bloqueadoField
            End Get
            Set
                Me.bloqueadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType:="date" writes only the calendar day, so any time of day on the value is
        ''' dropped when serialized and comes back as midnight. The element is written only when
        ''' fechaBajaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaBaja() As Date
            Get
                Return Me.fechaBajaField
            End Get
            Set
                Me.fechaBajaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' True after reading means the sale point carries a fechaBaja. When building one, set this
        ''' to True along with fechaBaja, or the date is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaBajaSpecified() As Boolean
            Get
                Return Me.fechaBajaFieldSpecified
            End Get
            Set
                Me.fechaBajaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to the sale-point query. Its payload is a list of PuntosVentaType rather than
    ''' code/description pairs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarPuntosVentaReturnType
        
        ''' <summary>
        ''' Sale points, one per puntoVenta element. Nothing when the reply has no list.
        ''' </summary>
        Private arrayPuntosVentaField() As PuntosVentaType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Each PuntosVentaType is written as an unqualified puntoVenta child whose own elements
        ''' follow PuntosVentaType's attributes.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("puntoVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayPuntosVenta() As PuntosVentaType()
            Get
                Return Me.arrayPuntosVentaField
            End Get
            Set
                Me.arrayPuntosVentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Business errors of the sale-point query.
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
        ''' Format errors of the sale-point query.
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
    
    ''' <summary>
    ''' Reply to the single-voucher query. Besides the voucher and the two error lists it has an
    ''' arrayObservaciones list, so a reply can carry a voucher together with observations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarComprobanteReturnType
        
        ''' <summary>
        ''' The voucher itself. Nothing when the reply has no comprobante element, for example when
        ''' only errors came back.
        ''' </summary>
        Private comprobanteField As ComprobanteType
        
        ''' <summary>
        ''' Observations, kept apart from the error lists.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comprobante() As ComprobanteType
            Get
                Return Me.comprobanteField
            End Get
            Set
                Me.comprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Observations use the same codigoDescripcion item name as arrayErrores, so moving an
        ''' entry between the two lists in XML depends only on the wrapper element name.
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
        
        ''' <summary>
        ''' Business errors of the voucher query; check these before using comprobante.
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
        ''' Format errors of the voucher query, with string codes.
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
    
    ''' <summary>
    ''' One voucher as sent to or returned by the service: identity, receiver, amounts, currency and
    ''' nested lists. Each optional value-type field has a Specified companion; Strings and arrays
    ''' are left out when Nothing. Value-type fields with no companion (voucher type, sale point,
    ''' number, document type, relation code and total) are written on every serialization, even as
    ''' 0. When they are missing from XML being read, they simply stay 0 with no error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ComprobanteType
        
        ''' <summary>
        ''' Voucher type code. It is Short and has no Specified flag, so an unset value is sent as
        ''' 0.
        ''' </summary>
        Private codigoTipoComprobanteField As Short
        
        ''' <summary>
        ''' Sale point number, matching PuntosVentaType.numeroPuntoVenta in type and range.
        ''' </summary>
        Private numeroPuntoVentaField As Short
        
        ''' <summary>
        ''' Voucher number. It is Long, wider than the Short sale point and type codes.
        ''' </summary>
        Private numeroComprobanteField As Long
        
        ''' <summary>
        ''' Issue date. It is written as a date only and only while fechaEmisionSpecified is True.
        ''' </summary>
        Private fechaEmisionField As Date
        
        Private fechaEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Authorization type, held as a CodigoTipoAutorizacionSimpleType value and written only
        ''' while codigoTipoAutorizacionSpecified is True.
        ''' </summary>
        Private codigoTipoAutorizacionField As CodigoTipoAutorizacionSimpleType
        
        Private codigoTipoAutorizacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Authorization code. It is Long and optional, so 0 with the flag False means "not sent",
        ''' not a code of zero.
        ''' </summary>
        Private codigoAutorizacionField As Long
        
        Private codigoAutorizacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Due date, optional and day-only like fechaEmision.
        ''' </summary>
        Private fechaVencimientoField As Date
        
        Private fechaVencimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Receiver's document type code. It is always written, so leaving it unset sends 0.
        ''' </summary>
        Private codigoTipoDocumentoField As Short
        
        ''' <summary>
        ''' The document number is a String, so the serializer passes its text through as given;
        ''' Nothing leaves the element out.
        ''' </summary>
        Private numeroDocumentoField As String
        
        ''' <summary>
        ''' Tax identifier as text. It is optional by being Nothing, not through a flag.
        ''' </summary>
        Private idImpositivoField As String
        
        ''' <summary>
        ''' Country code, optional through codigoPaisSpecified.
        ''' </summary>
        Private codigoPaisField As Short
        
        Private codigoPaisFieldSpecified As Boolean
        
        ''' <summary>
        ''' Receiver address as text. It is omitted when Nothing.
        ''' </summary>
        Private domicilioReceptorField As String
        
        ''' <summary>
        ''' Issuer/receiver relation code. It has no Specified flag, so it is written even when left
        ''' at 0.
        ''' </summary>
        Private codigoRelacionEmisorReceptorField As Short
        
        ''' <summary>
        ''' Taxed amount. This amount and the three after it (not taxed, exempt, other taxes) plus
        ''' the refund amount each need their own Specified flag set to True to be sent.
        ''' </summary>
        Private importeGravadoField As Decimal
        
        Private importeGravadoFieldSpecified As Boolean
        
        Private importeNoGravadoField As Decimal
        
        Private importeNoGravadoFieldSpecified As Boolean
        
        Private importeExentoField As Decimal
        
        Private importeExentoFieldSpecified As Boolean
        
        Private importeOtrosTributosField As Decimal
        
        Private importeOtrosTributosFieldSpecified As Boolean
        
        Private importeReintegroField As Decimal
        
        Private importeReintegroFieldSpecified As Boolean
        
        ''' <summary>
        ''' Total amount. It has no Specified flag, so it is always sent. No property here derives
        ''' it from the partial amounts; whatever is assigned goes out as is.
        ''' </summary>
        Private importeTotalField As Decimal
        
        ''' <summary>
        ''' Currency code as text, the string-coded kind listed by ConsultarMonedasReturnType.
        ''' </summary>
        Private codigoMonedaField As String
        
        ''' <summary>
        ''' Exchange rate for this voucher, optional through cotizacionMonedaSpecified, like the
        ''' rate in ConsultarCotizacionReturnType.
        ''' </summary>
        Private cotizacionMonedaField As Decimal
        
        Private cotizacionMonedaFieldSpecified As Boolean
        
        ''' <summary>
        ''' SiNoSimpleType answer about settling in the same foreign currency. It is sent only while
        ''' its Specified flag is True.
        ''' </summary>
        Private cancelaEnMismaMonedaExtranjeraField As SiNoSimpleType
        
        Private cancelaEnMismaMonedaExtranjeraFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free-text observations on the voucher. This is a single String, distinct from the coded
        ''' arrayObservaciones of ConsultarComprobanteReturnType.
        ''' </summary>
        Private observacionesField As String
        
        ''' <summary>
        ''' Line items. This array and the five after it are each written as a wrapper with typed
        ''' children, and each is Nothing when its wrapper is absent.
        ''' </summary>
        Private arrayItemsField() As ItemType
        
        Private arrayComprobantesAsociadosField() As ComprobanteAsociadoType
        
        Private arrayOtrosTributosField() As OtroTributoType
        
        Private arraySubtotalesIVAField() As SubtotalIVAType
        
        Private arrayDatosAdicionalesField() As TipoDatoAdicionalType
        
        Private arrayFormasPagoField() As FormaPagoType
        
        ''' <summary>
        ''' Written as an unqualified element; the same attribute pattern repeats for each scalar
        ''' below, with Specified companions only where noted.
        ''' </summary>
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
        ''' Day-only date; a time part on the value is dropped on write. Read back,
        ''' fechaEmissionSpecified becomes True only if the element was present.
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
        ''' Must be set to True together with fechaEmision for the issue date to be sent.
        ''' </summary>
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
        ''' Written only while codigoTipoAutorizacionSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoTipoAutorizacion() As CodigoTipoAutorizacionSimpleType
            Get
                Return Me.codigoTipoAutorizacionField
            End Get
            Set
                Me.codigoTipoAutorizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoTipoAutorizacionSpecified() As Boolean
            Get
                Return Me.codigoTipoAutorizacionFieldSpecified
            End Get
            Set
                Me.codigoTipoAutorizacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a code here without setting codigoAutorizacionSpecified leaves it out of the
        ''' XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoAutorizacion() As Long
            Get
                Return Me.codigoAutorizacionField
            End Get
            Set
                Me.codigoAutorizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoAutorizacionSpecified() As Boolean
            Get
                Return Me.codigoAutorizacionFieldSpecified
            End Get
            Set
                Me.codigoAutorizacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Day-only due date, gated by fechaVencimientoSpecified.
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
        ''' Always written; an unset value goes out as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoTipoDocumento() As Short
            Get
                Return Me.codigoTipoDocumentoField
            End Get
            Set
                Me.codigoTipoDocumentoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An empty string still produces an empty element, while Nothing produces none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroDocumento() As String
            Get
                Return Me.numeroDocumentoField
            End Get
            Set
                Me.numeroDocumentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpositivo() As String
            Get
                Return Me.idImpositivoField
            End Get
            Set
                Me.idImpositivoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while codigoPaisSpecified is True; after reading, False means the country
        ''' was absent and codigoPais is 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoPais() As Short
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioReceptor() As String
            Get
                Return Me.domicilioReceptorField
            End Get
            Set
                Me.domicilioReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always serialized, with no way to leave it out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoRelacionEmisorReceptor() As Short
            Get
                Return Me.codigoRelacionEmisorReceptorField
            End Get
            Set
                Me.codigoRelacionEmisorReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, setting importeGravado to 100 but leaving importeGravadoSpecified False
        ''' sends no taxed amount at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeGravado() As Decimal
            Get
                Return Me.importeGravadoField
            End Get
            Set
                Me.importeGravadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer to True when an importeGravado element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeGravadoSpecified() As Boolean
            Get
                Return Me.importeGravadoFieldSpecified
            End Get
            Set
                Me.importeGravadoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gated by importeNoGravadoSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeNoGravado() As Decimal
            Get
                Return Me.importeNoGravadoField
            End Get
            Set
                Me.importeNoGravadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeNoGravadoSpecified() As Boolean
            Get
                Return Me.importeNoGravadoFieldSpecified
            End Get
            Set
                Me.importeNoGravadoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gated by importeExentoSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeExento() As Decimal
            Get
                Return Me.importeExentoField
            End Get
            Set
                Me.importeExentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeExentoSpecified() As Boolean
            Get
                Return Me.importeExentoFieldSpecified
            End Get
            Set
                Me.importeExentoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gated by importeOtrosTributosSpecified. The individual taxes live in arrayOtrosTributos,
        ''' and no property here sums them into this amount.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeOtrosTributos() As Decimal
            Get
                Return Me.importeOtrosTributosField
            End Get
            Set
                Me.importeOtrosTributosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeOtrosTributosSpecified() As Boolean
            Get
                Return Me.importeOtrosTributosFieldSpecified
            End Get
            Set
                Me.importeOtrosTributosFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gated by importeReintegroSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeReintegro() As Decimal
            Get
                Return Me.importeReintegroField
            End Get
            Set
                Me.importeReintegroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeReintegroSpecified() As Boolean
            Get
                Return Me.importeReintegroFieldSpecified
            End Get
            Set
                Me.importeReintegroFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent even as 0 if it was never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeTotal() As Decimal
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoMoneda() As String
            Get
                Return Me.codigoMonedaField
            End Get
            Set
                Me.codigoMonedaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gated by cotizacionMonedaSpecified; 0 with the flag False means no rate was sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cotizacionMoneda() As Decimal
            Get
                Return Me.cotizacionMonedaField
            End Get
            Set
                Me.cotizacionMonedaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cotizacionMonedaSpecified() As Boolean
            Get
                Return Me.cotizacionMonedaFieldSpecified
            End Get
            Set
                Me.cotizacionMonedaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gated by cancelaEnMismaMonedaExtranjeraSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cancelaEnMismaMonedaExtranjera() As SiNoSimpleType
            Get
                Return Me.cancelaEnMismaMonedaExtranjeraField
            End Get
            Set
                Me.cancelaEnMismaMonedaExtranjeraField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cancelaEnMismaMonedaExtranjeraSpecified() As Boolean
            Get
                Return Me.cancelaEnMismaMonedaExtranjeraFieldSpecified
            End Get
            Set
                Me.cancelaEnMismaMonedaExtranjeraFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each ItemType is written as an unqualified item child of arrayItems; Nothing entries are
        ''' skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("item", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayItems() As ItemType()
            Get
                Return Me.arrayItemsField
            End Get
            Set
                Me.arrayItemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Associated vouchers, one comprobanteAsociado child each.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("comprobanteAsociado", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayComprobantesAsociados() As ComprobanteAsociadoType()
            Get
                Return Me.arrayComprobantesAsociadosField
            End Get
            Set
                Me.arrayComprobantesAsociadosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Other taxes, one otroTributo child each.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("otroTributo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayOtrosTributos() As OtroTributoType()
            Get
                Return Me.arrayOtrosTributosField
            End Get
            Set
                Me.arrayOtrosTributosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' VAT subtotals, one subtotalIVA child each.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("subtotalIVA", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arraySubtotalesIVA() As SubtotalIVAType()
            Get
                Return Me.arraySubtotalesIVAField
            End Get
            Set
                Me.arraySubtotalesIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Additional data, one tipoDatoAdicional child each.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("tipoDatoAdicional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayDatosAdicionales() As TipoDatoAdicionalType()
            Get
                Return Me.arrayDatosAdicionalesField
            End Get
            Set
                Me.arrayDatosAdicionalesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Payment methods, one formaPago child each.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("formaPago", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayFormasPago() As FormaPagoType()
            Get
                Return Me.arrayFormasPagoField
            End Get
            Set
                Me.arrayFormasPagoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One line of a voucher, serialized as an item element inside ComprobanteType.arrayItems. Only
    ''' codigoTurismo is optional through a flag; the other value-type fields are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ItemType
        
        ''' <summary>
        ''' Line type code, Short and always sent.
        ''' </summary>
        Private tipoField As Short
        
        ''' <summary>
        ''' Optional code that is sent only while codigoTurismoSpecified is True.
        ''' </summary>
        Private codigoTurismoField As Short
        
        Private codigoTurismoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Item code as text, omitted when Nothing.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' VAT rate code. It is always written, so an unset value sends 0.
        ''' </summary>
        Private codigoAlicuotaIVAField As Short
        
        ''' <summary>
        ''' VAT amount of this line. It is stored as given, with nothing here computing it from
        ''' importeItem or the rate code.
        ''' </summary>
        Private importeIVAField As Decimal
        
        ''' <summary>
        ''' Line amount, always sent.
        ''' </summary>
        Private importeItemField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As Short
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning this without setting codigoTurismoSpecified leaves it out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoTurismo() As Short
            Get
                Return Me.codigoTurismoField
            End Get
            Set
                Me.codigoTurismoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After reading, True means the line carried a codigoTurismo element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoTurismoSpecified() As Boolean
            Get
                Return Me.codigoTurismoFieldSpecified
            End Get
            Set
                Me.codigoTurismoFieldSpecified = value
            End Set
        End Property
        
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
        Public Property codigoAlicuotaIVA() As Short
            Get
                Return Me.codigoAlicuotaIVAField
            End Get
            Set
                Me.codigoAlicuotaIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always serialized; combined with codigoAlicuotaIVA it forms the line's VAT data.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVA() As Decimal
            Get
                Return Me.importeIVAField
            End Get
            Set
                Me.importeIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always serialized, even as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeItem() As Decimal
            Get
                Return Me.importeItemField
            End Get
            Set
                Me.importeItemField = value
            End Set
        End Property
    End Class
    
End Namespace
