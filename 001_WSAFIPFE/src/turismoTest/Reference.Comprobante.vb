' Defines the data types that the XmlSerializer maps to and from the body of the tourism voucher
' web service's SOAP responses, all under the service's XML namespace. Each Consultar…ReturnType
' class wraps one operation's result: a payload (a code list, an exchange rate, sales points or a
' full voucher) plus an error list and a format-error list. ComprobanteType nests ItemType entries
' and other array types, so deserializing a voucher query fills a tree of these objects in one
' pass. Optional value-type elements come in pairs: the value property and a matching …Specified
' Boolean, which must be set together to send the element and must be checked together on reading.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismoTest
    
    ''' <summary>
    ''' Result of the document-type query: a list of numeric code/description pairs plus the two
    ''' error lists. Every member is a plain get/set over a private field with no checks, so the
    ''' XmlSerializer alone decides what gets filled. DebuggerStepThrough makes the debugger step
    ''' over these accessors, and Serializable lets the object graph also go through .NET runtime
    ''' serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposDocumentoReturnType
        
        ''' <summary>
        ''' Backing array for the document-type list; it stays Nothing until it is set or a response
        ''' containing the wrapper element is deserialized.
        ''' </summary>
        Private arrayTiposDocumentoField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' XmlArray writes a wrapper element named after the property, with one codigoDescripcion
        ''' child per entry. If the wrapper is absent on reading, the property stays Nothing. If the
        ''' wrapper is empty, it becomes a zero-length array, so readers must handle both cases.
        ''' IsNullable:=false means entries are never written as xsi:nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayTiposDocumento() As CodigoDescripcionType()
            Get
                ' Returns the stored array reference itself, so changing an element through the
                ' result changes this object.
                Return Me.arrayTiposDocumentoField
            End Get
            Set
                Me.arrayTiposDocumentoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same codigoDescripcion item name as the payload list but sits in its own
        ''' arrayErrores wrapper, so the two lists never mix on reading. A non-empty array here is
        ''' how the response carries service errors next to, or instead of, the payload.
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
        ''' Format errors use the string-coded pair type, written as codigoDescripcionString
        ''' children. They are kept apart from arrayErrores, which carries numeric codes, so callers
        ''' checking for failure need to look at both arrays.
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
    
    ''' <summary>
    ''' Result of the exchange-rate query: one optional decimal rate and the same two error lists as
    ''' the other response types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarCotizacionReturnType
        
        ''' <summary>
        ''' The rate itself; a Decimal cannot be Nothing, so when the element is missing it holds 0
        ''' and the flag below is the only signal.
        ''' </summary>
        Private cotizacionMonedaField As Decimal
        
        ''' <summary>
        ''' Presence flag paired with cotizacionMonedaField by the XmlSerializer's name convention
        ''' (property name plus "Specified").
        ''' </summary>
        Private cotizacionMonedaFieldSpecified As Boolean
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Decimals are read and written in invariant format, so 1234.5 travels as "1234.5"
        ''' whatever the machine culture. Since 0 is also the value left when the element is absent,
        ''' check cotizacionMonedaSpecified before trusting a 0 here.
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
        ''' XmlIgnore keeps this flag out of the XML itself. On reading, the serializer sets it to
        ''' True only when a cotizacionMoneda element was present. On writing, False drops the
        ''' element: with value 0 and flag False nothing is written, and with flag True
        ''' "&lt;cotizacionMoneda&gt;0&lt;/cotizacionMoneda&gt;" is written.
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
        ''' Error list for the rate query; if the rate is absent, this is the place to look for the
        ''' reason the response gives.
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
        ''' Format errors for the rate query, with string codes, written in their own
        ''' arrayErroresFormato wrapper.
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
    
    ''' <summary>
    ''' Result of the currency query. Unlike the document-type and voucher-type lists, its payload
    ''' uses the string-coded pair type, so currency codes stay text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarMonedasReturnType
        
        ''' <summary>
        ''' Backing array for the currency list; it holds CodigoDescripcionStringType entries, not
        ''' the numeric-code pairs used by arrayErrores.
        ''' </summary>
        Private arrayTiposMonedaField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Items are written as codigoDescripcionString children of an arrayTiposMoneda wrapper. A
        ''' response that lists currencies under codigoDescripcion elements would not fill this
        ''' array.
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
        ''' Numeric-code error list, read from the arrayErrores wrapper.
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
        ''' String-code format errors for the currency query.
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
    
    ''' <summary>
    ''' Result of the voucher-type query, with the same shape as the document-type result: numeric
    ''' code pairs plus the two error lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarTiposComprobantesReturnType
        
        ''' <summary>
        ''' Backing array for voucher-type codes; it stays Nothing when the response omits the
        ''' wrapper element.
        ''' </summary>
        Private arrayTiposComprobantesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Written as an arrayTiposComprobantes wrapper with codigoDescripcion children, the same
        ''' item name used for errors. The two lists are told apart only by their wrapper names.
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
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Returns the error array as stored; Nothing means no arrayErrores element was
                ' read.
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
                ' Returns the format-error array as stored, with the same Nothing-versus-empty
                ' distinction as the other arrays.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One sales point inside a sales-point query result: its number, a yes/no blocked flag and an
    ''' optional removal date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class PuntosVentaType
        
        ''' <summary>
        ''' Short limits the number to -32768 through 32767; a larger value in the XML makes
        ''' deserialization fail instead of being clipped.
        ''' </summary>
        Private numeroPuntoVentaField As Short
        
        ''' <summary>
        ''' An enum with no Specified partner, so it is always written and defaults to the enum's
        ''' first member when never set.
        ''' </summary>
        Private bloqueadoField As SiNoSimpleType
        
        Private fechaBajaField As Date
        
        ''' <summary>
        ''' Presence flag for fechaBajaField; False both when the element is missing and on a
        ''' freshly created object.
        ''' </summary>
        Private fechaBajaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Always written, so an unset instance sends 0 rather than leaving the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroPuntoVenta() As Short
            Get
                Return Me.numeroPuntoVentaField
            End Get
            Set
                Me.numeroPuntoVentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read and written through the enum's XML names. Text that matches no member makes the
        ''' XmlSerializer throw while reading the whole response, not just this entry.
        ''' </summary>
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
        ''' DataType "date" maps to xsd:date, so only the calendar part is written and any time of
        ''' day is dropped. Read values come back with time zero.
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
        ''' Must be set to True along with fechaBaja for the date to be sent. On reading, a False
        ''' here means the returned fechaBaja is just the default Date and carries no meaning.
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
    ''' Result of the sales-point query: an array of PuntosVentaType plus the two error lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarPuntosVentaReturnType
        
        ''' <summary>
        ''' Backing array of sales points; each entry is a separate object filled from one
        ''' puntoVenta element.
        ''' </summary>
        Private arrayPuntosVentaField() As PuntosVentaType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Entries are puntoVenta children inside an arrayPuntosVenta wrapper; an empty wrapper
        ''' gives a zero-length array rather than Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("puntoVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayPuntosVenta() As PuntosVentaType()
            Get
                Return Me.arrayPuntosVentaField
            End Get
            Set
                Me.arrayPuntosVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                ' Numeric-code errors for the sales-point query.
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
                ' String-code format errors for the sales-point query.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of the single-voucher query: one ComprobanteType plus an observations list and the
    ''' two error lists, all filled independently from their own elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarComprobanteReturnType
        
        ''' <summary>
        ''' Holds the nested voucher object; it is Nothing when the response has no comprobante
        ''' element, for example when only errors came back.
        ''' </summary>
        Private comprobanteField As ComprobanteType
        
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' A plain element, not an array wrapper, so at most one voucher is read; its nested arrays
        ''' are filled in the same deserialization pass.
        ''' </summary>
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
        ''' Observations use the numeric pair type under their own arrayObservaciones wrapper, so
        ''' they can be present alongside a filled comprobante.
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
                ' Error list for the voucher query, read separately from the observations even
                ' though both use codigoDescripcion items.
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
                ' String-code format errors for the voucher query.
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A full voucher as the service returns it: header codes, receiver data, amounts, currency and
    ''' six nested arrays. Required value types are always written. Optional ones each have a
    ''' …Specified flag, and strings and arrays are left out when they are Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ComprobanteType
        
        ''' <summary>
        ''' Voucher-type code, sales point and voucher number have no Specified flags, so together
        ''' they are always present on writing.
        ''' </summary>
        Private codigoTipoComprobanteField As Short
        
        Private numeroPuntoVentaField As Short
        
        ''' <summary>
        ''' Long instead of Short because voucher numbers can go beyond the Short range used for the
        ''' point and type codes.
        ''' </summary>
        Private numeroComprobanteField As Long
        
        ''' <summary>
        ''' Issue date plus its presence flag below; the two are only kept consistent by whoever
        ''' sets them.
        ''' </summary>
        Private fechaEmisionField As Date
        
        Private fechaEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Authorization kind as an enum, optional through the flag that follows.
        ''' </summary>
        Private codigoTipoAutorizacionField As CodigoTipoAutorizacionSimpleType
        
        Private codigoTipoAutorizacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Authorization code as a Long, optional through codigoAutorizacionFieldSpecified.
        ''' </summary>
        Private codigoAutorizacionField As Long
        
        Private codigoAutorizacionFieldSpecified As Boolean
        
        Private fechaVencimientoField As Date
        
        Private fechaVencimientoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Document-type code, always written; numeroDocumento below carries the number as text.
        ''' </summary>
        Private codigoTipoDocumentoField As Short
        
        ''' <summary>
        ''' Kept as String, so leading zeros and non-digit characters survive a round trip
        ''' unchanged.
        ''' </summary>
        Private numeroDocumentoField As String
        
        Private idImpositivoField As String
        
        ''' <summary>
        ''' Country code, optional through the following flag, unlike the always-written document
        ''' type.
        ''' </summary>
        Private codigoPaisField As Short
        
        Private codigoPaisFieldSpecified As Boolean
        
        Private domicilioReceptorField As String
        
        ''' <summary>
        ''' Relation code between issuer and receiver, always written, so an unset value goes out as
        ''' 0.
        ''' </summary>
        Private codigoRelacionEmisorReceptorField As Short
        
        ''' <summary>
        ''' The amount fields from here on are each Decimal plus a Specified flag, except
        ''' importeTotal, which is always written.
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
        ''' Total amount, with no presence flag; an unset total is sent as 0 rather than left out.
        ''' </summary>
        Private importeTotalField As Decimal
        
        ''' <summary>
        ''' Currency code as text, matching the string codes returned in
        ''' ConsultarMonedasReturnType.arrayTiposMoneda.
        ''' </summary>
        Private codigoMonedaField As String
        
        Private cotizacionMonedaField As Decimal
        
        Private cotizacionMonedaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Yes/no enum for settling in the same foreign currency, optional through its flag.
        ''' </summary>
        Private cancelaEnMismaMonedaExtranjeraField As SiNoSimpleType
        
        Private cancelaEnMismaMonedaExtranjeraFieldSpecified As Boolean
        
        Private observacionesField As String
        
        ''' <summary>
        ''' The six nested arrays below each map to a wrapper element with named children; any left
        ''' as Nothing is not written.
        ''' </summary>
        Private arrayItemsField() As ItemType
        
        Private arrayComprobantesAsociadosField() As ComprobanteAsociadoType
        
        Private arrayOtrosTributosField() As OtroTributoType
        
        Private arraySubtotalesIVAField() As SubtotalIVAType
        
        Private arrayDatosAdicionalesField() As TipoDatoAdicionalType
        
        Private arrayFormasPagoField() As FormaPagoType
        
        ''' <summary>
        ''' Always written, and so always present on reading unless the response lacks the element,
        ''' in which case it stays 0.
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
        
        ''' <summary>
        ''' A response value beyond the Long range would fail deserialization of the whole voucher.
        ''' </summary>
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
        ''' Written as xsd:date; the time of day of the assigned Date is dropped.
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
        ''' Set together with fechaEmision before sending; on reading, False means fechaEmision is
        ''' the default Date.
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
        ''' Enum values go through their XML names; an unknown text value stops deserialization with
        ''' an exception.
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
        
        ''' <summary>
        ''' Without this flag set to True, codigoTipoAutorizacion is left out even when it has been
        ''' assigned.
        ''' </summary>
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
        ''' Paired with codigoAutorizacionSpecified; a 0 here with the flag False means the element
        ''' was absent, not a code of 0.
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
        ''' Another xsd:date element, optional through fechaVencimientoSpecified.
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
        ''' Short code written on every serialization, paired with numeroDocumento.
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
        ''' A Nothing value leaves out the element; an empty string writes an empty element, and the
        ''' two read back differently.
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
        
        ''' <summary>
        ''' Tax identifier text, left out when Nothing, with no presence flag because a String can
        ''' already be Nothing.
        ''' </summary>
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
        ''' Only sent when codigoPaisSpecified is True; reading a response without it leaves 0 here.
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
        
        ''' <summary>
        ''' Receiver address text, optional only through being Nothing.
        ''' </summary>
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
        ''' Always written; there is no flag to leave it out.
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
        ''' Each amount from here to importeReintegro works the same way: the value and its flag
        ''' must both be set to send it, and on reading 0 is only meaningful when the flag is True.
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
        ''' Presence flag for importeGravado.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeNoGravado() As Decimal
            Get
                Return Me.importeNoGravadoField
            End Get
            Set
                Me.importeNoGravadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for importeNoGravado.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeNoGravadoSpecified() As Boolean
            Get
                Return Me.importeNoGravadoFieldSpecified
            End Get
            Set
                Me.importeNoGravadoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeExento() As Decimal
            Get
                Return Me.importeExentoField
            End Get
            Set
                Me.importeExentoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for importeExento.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeExentoSpecified() As Boolean
            Get
                Return Me.importeExentoFieldSpecified
            End Get
            Set
                Me.importeExentoFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeOtrosTributos() As Decimal
            Get
                Return Me.importeOtrosTributosField
            End Get
            Set
                Me.importeOtrosTributosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for importeOtrosTributos; the detail entries are in arrayOtrosTributos.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeOtrosTributosSpecified() As Boolean
            Get
                Return Me.importeOtrosTributosFieldSpecified
            End Get
            Set
                Me.importeOtrosTributosFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeReintegro() As Decimal
            Get
                Return Me.importeReintegroField
            End Get
            Set
                Me.importeReintegroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Presence flag for importeReintegro.
        ''' </summary>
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
        ''' Decimal keeps its scale through serialization, so 100.50 is written as "100.50", not
        ''' "100.5".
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
        ''' Currency code as text; left out when Nothing.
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
        ''' Exchange rate paired with cotizacionMonedaSpecified, with the same 0-versus-absent rule
        ''' as the rate query result.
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
        ''' Enum without a value when the flag is False; on reading, the default enum member is
        ''' returned then.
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
        
        ''' <summary>
        ''' Must be True for cancelaEnMismaMonedaExtranjera to be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cancelaEnMismaMonedaExtranjeraSpecified() As Boolean
            Get
                Return Me.cancelaEnMismaMonedaExtranjeraFieldSpecified
            End Get
            Set
                Me.cancelaEnMismaMonedaExtranjeraFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free-text field, written only when not Nothing; separate from the observations array in
        ''' the query result.
        ''' </summary>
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
        ''' Line items as item children of an arrayItems wrapper; each becomes one ItemType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("item", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayItems() As ItemType()
            Get
                Return Me.arrayItemsField
            End Get
            Set
                Me.arrayItemsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Associated vouchers as comprobanteAsociado children; Nothing leaves out the wrapper,
        ''' while an empty array writes an empty wrapper.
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
        ''' Other-tax entries as otroTributo children, listed apart from the importeOtrosTributos
        ''' amount.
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
        ''' VAT subtotals as subtotalIVA children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("subtotalIVA", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arraySubtotalesIVA() As SubtotalIVAType()
            Get
                Return Me.arraySubtotalesIVAField
            End Get
            Set
                Me.arraySubtotalesIVAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Additional data as tipoDatoAdicional children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("tipoDatoAdicional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayDatosAdicionales() As TipoDatoAdicionalType()
            Get
                Return Me.arrayDatosAdicionalesField
            End Get
            Set
                Me.arrayDatosAdicionalesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Payment methods as formaPago children; the last array of the voucher, with the same
        ''' Nothing-versus-empty behaviour as the others.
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
    ''' One voucher line: type, optional tourism code, item code and description, VAT rate code and
    ''' the VAT and line amounts. Only codigoTurismo is optional by flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ItemType
        
        ''' <summary>
        ''' Line type code, always written.
        ''' </summary>
        Private tipoField As Short
        
        ''' <summary>
        ''' Tourism code with its presence flag below; a line sent without the flag set carries no
        ''' codigoTurismo element.
        ''' </summary>
        Private codigoTurismoField As Short
        
        Private codigoTurismoFieldSpecified As Boolean
        
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' VAT rate code as a Short, always written; importeIVA and importeItem are plain Decimals,
        ''' also always written.
        ''' </summary>
        Private codigoAlicuotaIVAField As Short
        
        Private importeIVAField As Decimal
        
        Private importeItemField As Decimal
        
        ''' <summary>
        ''' With no presence flag, an unset type is sent as 0.
        ''' </summary>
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
        ''' Paired with codigoTurismoSpecified; setting only this property does not put the element
        ''' into the XML.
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
        ''' The serializer sets this to True when it reads a codigoTurismo element; the caller must
        ''' set it before sending.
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
        
        ''' <summary>
        ''' Item code text, left out when Nothing.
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
        
        ''' <summary>
        ''' Description text, left out when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written; an unset rate code is sent as 0.
        ''' </summary>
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
        ''' VAT amount for the line, written in invariant decimal format.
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
        ''' Line amount, written in invariant decimal format with its scale kept.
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
