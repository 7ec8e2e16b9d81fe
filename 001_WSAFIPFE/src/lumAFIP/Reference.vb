' Defines the data classes that XmlSerializer maps to and from the messages of the lum web
' service. Classes ending in Solicitud carry the query values a caller sets before sending;
' Respuesta and Response classes are filled from the reply. Each class only holds properties over
' private backing fields, so all behaviour comes from the serialization attributes: element names,
' the shared XML namespace, unqualified child elements, wrapped or unwrapped arrays, and the
' Specified flags. Replies nest other classes, and most of them report failures through an errores
' list of CodigoDescripcion. The code imposes no call order: set properties, serialize, then read
' properties after deserialization.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lumAFIP
    
    ''' <summary>
    ''' The same class attributes are repeated on every type in this namespace. XmlType places the
    ''' type in the service namespace, Serializable also allows runtime serialization outside XML,
    ''' DebuggerStepThrough makes the debugger step over these accessors, and DesignerCategory code
    ''' makes the IDE open the class in code view. DummyResponse itself only wraps one respuesta
    ''' element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class DummyResponse
        
        ''' <summary>
        ''' Starts as Nothing and changes only through the property, either when the caller sets it
        ''' or when XmlSerializer reads a respuesta element.
        ''' </summary>
        Private respuestaField As DummyRespuesta
        
        ''' <summary>
        ''' With no explicit name, the element name is the property name, and Unqualified means the
        ''' child is written and matched without the namespace prefix. Renaming this property would
        ''' change the expected element, and a reply would then leave it Nothing. A null value is
        ''' omitted when writing, so callers should test for Nothing before reading its strings.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property respuesta() As DummyRespuesta
            Get
                Return Me.respuestaField
            End Get
            Set
                Me.respuestaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three string values read back from the reply. A missing element leaves its property Nothing,
    ''' while an empty element reads as an empty string, so a caller can tell the two cases apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class DummyRespuesta
        
        ''' <summary>
        ''' The backing fields hold the raw element text exactly as parsed, with no trimming or
        ''' validation in this class.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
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
    
    ''' <summary>
    ''' Reply to the last-number query: nroComprobante carries the number and errores any problems.
    ''' nroComprobante is an Integer with no Specified flag, so a reply that omits it reads as 0,
    ''' the same as an explicit 0. Check errores before trusting the number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarUltimoNroComprobantePorPtoVtaRespuesta
        
        ''' <summary>
        ''' Integer caps the value at 2,147,483,647. Element text above that cannot be converted, so
        ''' deserialization fails instead of wrapping around.
        ''' </summary>
        Private nroComprobanteField As Integer
        
        ''' <summary>
        ''' Stays Nothing unless an errores element is read, so guard before looping over it.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Integer
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray with XmlArrayItem error means the list travels as one errores wrapper element
        ''' holding repeated error children. For example, a wrapper with two error children gives a
        ''' two-item array. IsNullable false means a Nothing entry is left out when writing, instead
        ''' of being emitted as a nil error element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A general code-and-description pair reused for the errores, otroImpuesto and puntoVenta
    ''' lists. Both members are strings, so codigo keeps leading zeros as received: 007 stays 007
    ''' rather than becoming 7.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class CodigoDescripcion
        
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
        
        ''' <summary>
        ''' No length or content check is made, so a description of any size or an empty element is
        ''' accepted as it stands.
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
    End Class
    
    ''' <summary>
    ''' Request for the last-number query. Neither member has a Specified flag, so both elements are
    ''' always written. An instance left unset sends puntoVenta 0 and tipoComprobante 0 rather than
    ''' omitting them, so set both before serializing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarUltNroComprobantePorPtoVtaSolicitud
        
        ''' <summary>
        ''' Written as plain decimal digits. An Integer has no leading zeros, so a sales point code
        ''' of 0003 read from a reply goes out as 3.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' Short limits tipoComprobante to -32,768 through 32,767. Converting a larger number such
        ''' as 40000 into it throws OverflowException at the caller's assignment under VB's default
        ''' overflow checking.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As Integer
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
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
    End Class
    
    ''' <summary>
    ''' Request that identifies one record by cuitComprador, puntoVenta, tipoComprobante and
    ''' nroComprobante, plus a pdf flag. None of the five members has a Specified flag, so all are
    ''' always sent. A forgotten member goes out as 0 or false instead of being left out.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarLiquidacionPorNroComprobanteSolicitud
        
        ''' <summary>
        ''' Long holds up to 9,223,372,036,854,775,807. An 11-digit value such as 20123456789, which
        ''' would overflow Integer, is therefore written exactly as its decimal digits.
        ''' </summary>
        Private cuitCompradorField As Long
        
        Private puntoVentaField As Integer
        
        Private tipoComprobanteField As Short
        
        Private nroComprobanteField As Integer
        
        ''' <summary>
        ''' Serialized as the XML text true or false. It defaults to False, so the element is sent
        ''' as false unless the caller sets it.
        ''' </summary>
        Private pdfField As Boolean
        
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
        Public Property puntoVenta() As Integer
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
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
        Public Property nroComprobante() As Integer
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pdf() As Boolean
            Get
                Return Me.pdfField
            End Get
            Set
                Me.pdfField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Alternative request that identifies the record by cae alone, plus the same pdf flag. Both
    ''' members are always written, so cae is sent as 0 if left unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarLiquidacionPorCaeSolicitud
        
        ''' <summary>
        ''' Long keeps a value with 14 digits, such as 12345678901234, as an exact integer in the
        ''' XML text, with no rounding and no exponent notation.
        ''' </summary>
        Private caeField As Long
        
        Private pdfField As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cae() As Long
            Get
                Return Me.caeField
            End Get
            Set
                Me.caeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pdf() As Boolean
            Get
                Return Me.pdfField
            End Get
            Set
                Me.pdfField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shows two list styles side by side. otroImpuesto uses XmlElement, so each item is a bare
    ''' repeated element directly under the reply with no wrapper; errores uses a wrapper element.
    ''' Swapping the attributes would change the expected shape, and the list would no longer be
    ''' filled on read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarOtrosImpuestosRespuesta
        
        ''' <summary>
        ''' Three consecutive otroImpuesto elements produce a three-item array, in document order.
        ''' </summary>
        Private otroImpuestoField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        ''' <summary>
        ''' The explicit element name pins the wire name to otroImpuesto, so renaming the property
        ''' would not change the XML that is read or written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("otroImpuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property otroImpuesto() As CodigoDescripcion()
            Get
                Return Me.otroImpuestoField
            End Get
            Set
                Me.otroImpuestoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Innermost level of the three-level bonus and penalty tree. valor and signo are kept as
    ''' strings, so no numeric parsing happens here. Converting valor and applying signo to it is
    ''' left to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class SubTipoBonificacionPenalizacion
        
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Because this is a string rather than a Double, text in any format, including an empty
        ''' element, is accepted as received instead of failing deserialization.
        ''' </summary>
        Private valorField As String
        
        Private signoField As String
        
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
        Public Property valor() As String
            Get
                Return Me.valorField
            End Get
            Set
                Me.valorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property signo() As String
            Get
                Return Me.signoField
            End Get
            Set
                Me.signoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Middle level of the tree: a codigo and descripcion, with zero or more subtipo children
    ''' written as repeated elements without a wrapper.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class TipoBonificacionPenalizacionRespuesta
        
        Private codigoField As String
        
        Private descripcionField As String
        
        Private subtipoField() As SubTipoBonificacionPenalizacion
        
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
        
        ''' <summary>
        ''' Naming the element explicitly pins it to subtipo, so renaming the property would not
        ''' change the XML it reads or writes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("subtipo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subtipo() As SubTipoBonificacionPenalizacion()
            Get
                Return Me.subtipoField
            End Get
            Set
                Me.subtipoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Top of the three-level tree: repeated tipo elements, each holding repeated subtipo elements,
    ''' plus the wrapped errores list. For example, two tipo elements, the first with three subtipo
    ''' children, give a tipo array of length 2, and the first item's subtipo array holds three
    ''' entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarBonificacionesPenalizacionesRespuesta
        
        Private tipoField() As TipoBonificacionPenalizacionRespuesta
        
        Private erroresField() As CodigoDescripcion
        
        <System.Xml.Serialization.XmlElementAttribute("tipo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As TipoBonificacionPenalizacionRespuesta()
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the other-tax reply: repeated puntoVenta elements of type CodigoDescripcion
    ''' without a wrapper, plus a wrapped errores list. Here puntoVenta is an array of string pairs,
    ''' unlike the Integer puntoVenta of the request classes. A codigo such as 0003 must be
    ''' converted, giving 3, before it can fill a request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ConsultarPuntosVentaRespuesta
        
        Private puntoVentaField() As CodigoDescripcion
        
        Private erroresField() As CodigoDescripcion
        
        <System.Xml.Serialization.XmlElementAttribute("puntoVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As CodigoDescripcion()
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                Return Me.erroresField
            End Get
            Set
                Me.erroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Totals block in which each Double is paired with a Specified flag. XmlSerializer writes an
    ''' element only when its flag is True, and sets the flag to True when it reads the element. A
    ''' caller must therefore check, for example, totalBasicoSpecified to tell an absent total from
    ''' a real 0.0. The class never checks that the totals add up; it only carries the numbers
    ''' received.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ResumenTotalesLiquidacion
        
        ''' <summary>
        ''' Remains 0.0 until the element is read or the caller sets it. That value alone cannot
        ''' show whether the reply carried the element.
        ''' </summary>
        Private totalBasicoField As Double
        
        ''' <summary>
        ''' Paired with totalBasico through the name pattern XmlSerializer looks for: the property
        ''' name followed by Specified. Renaming either property breaks the pairing, and the value
        ''' is then always written.
        ''' </summary>
        Private totalBasicoFieldSpecified As Boolean
        
        Private totalBonificacionesCalidadField As Double
        
        Private totalBonificacionesCalidadFieldSpecified As Boolean
        
        Private totalPenalizacionesCalidadField As Double
        
        Private totalPenalizacionesCalidadFieldSpecified As Boolean
        
        Private totalBonificacionesComercialesField As Double
        
        Private totalBonificacionesComercialesFieldSpecified As Boolean
        
        Private totalDebitosComercialesField As Double
        
        Private totalDebitosComercialesFieldSpecified As Boolean
        
        Private totalOtrosImpuestosField As Double
        
        Private totalOtrosImpuestosFieldSpecified As Boolean
        
        Private totalLiquidacionField As Double
        
        Private totalLiquidacionFieldSpecified As Boolean
        
        Private alicuotaIVAField As Double
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        Private importeIVAField As Double
        
        Private importeIVAFieldSpecified As Boolean
        
        Private totalNetoLiquidacionField As Double
        
        Private totalNetoLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' When building an instance by hand, setting totalBasico is not enough. The setter leaves
        ''' totalBasicoSpecified untouched, so the value is dropped from the XML unless that flag is
        ''' also set to True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalBasico() As Double
            Get
                Return Me.totalBasicoField
            End Get
            Set
                Me.totalBasicoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, while the serializer still consults it
        ''' by name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalBasicoSpecified() As Boolean
            Get
                Return Me.totalBasicoFieldSpecified
            End Get
            Set
                Me.totalBasicoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double text is converted with invariant culture rules, so 10.5 must use a dot. Text such
        ''' as 10,5 makes deserialization fail rather than being read as ten and a half.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalBonificacionesCalidad() As Double
            Get
                Return Me.totalBonificacionesCalidadField
            End Get
            Set
                Me.totalBonificacionesCalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalBonificacionesCalidadSpecified() As Boolean
            Get
                Return Me.totalBonificacionesCalidadFieldSpecified
            End Get
            Set
                Me.totalBonificacionesCalidadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPenalizacionesCalidad() As Double
            Get
                Return Me.totalPenalizacionesCalidadField
            End Get
            Set
                Me.totalPenalizacionesCalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPenalizacionesCalidadSpecified() As Boolean
            Get
                Return Me.totalPenalizacionesCalidadFieldSpecified
            End Get
            Set
                Me.totalPenalizacionesCalidadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalBonificacionesComerciales() As Double
            Get
                Return Me.totalBonificacionesComercialesField
            End Get
            Set
                Me.totalBonificacionesComercialesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalBonificacionesComercialesSpecified() As Boolean
            Get
                Return Me.totalBonificacionesComercialesFieldSpecified
            End Get
            Set
                Me.totalBonificacionesComercialesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalDebitosComerciales() As Double
            Get
                Return Me.totalDebitosComercialesField
            End Get
            Set
                Me.totalDebitosComercialesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalDebitosComercialesSpecified() As Boolean
            Get
                Return Me.totalDebitosComercialesFieldSpecified
            End Get
            Set
                Me.totalDebitosComercialesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalOtrosImpuestos() As Double
            Get
                Return Me.totalOtrosImpuestosField
            End Get
            Set
                Me.totalOtrosImpuestosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalOtrosImpuestosSpecified() As Boolean
            Get
                Return Me.totalOtrosImpuestosFieldSpecified
            End Get
            Set
                Me.totalOtrosImpuestosFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalLiquidacion() As Double
            Get
                Return Me.totalLiquidacionField
            End Get
            Set
                Me.totalLiquidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalLiquidacionSpecified() As Boolean
            Get
                Return Me.totalLiquidacionFieldSpecified
            End Get
            Set
                Me.totalLiquidacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The class does not fix whether this rate is a fraction or a percentage, so 21 and 0.21
        ''' are both accepted and passed through unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIVA() As Double
            Get
                Return Me.alicuotaIVAField
            End Get
            Set
                Me.alicuotaIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaIVASpecified() As Boolean
            Get
                Return Me.alicuotaIVAFieldSpecified
            End Get
            Set
                Me.alicuotaIVAFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVA() As Double
            Get
                Return Me.importeIVAField
            End Get
            Set
                Me.importeIVAField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIVASpecified() As Boolean
            Get
                Return Me.importeIVAFieldSpecified
            End Get
            Set
                Me.importeIVAFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carried independently of the other totals. The class does not subtract or add anything,
        ''' so this value is whatever the reply states.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalNetoLiquidacion() As Double
            Get
                Return Me.totalNetoLiquidacionField
            End Get
            Set
                Me.totalNetoLiquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like every flag in this class, it reads False after deserialization when the reply
        ''' omitted totalNetoLiquidacion, even though the number then reads 0.0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalNetoLiquidacionSpecified() As Boolean
            Get
                Return Me.totalNetoLiquidacionFieldSpecified
            End Get
            Set
                Me.totalNetoLiquidacionFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A second summary block built like the totals block: eleven Doubles, each with its own
    ''' Specified flag, so any one of them may be absent independently of the rest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class ResumenKgRemitidos
        
        ''' <summary>
        ''' Percentages are stored as received. Nothing here shows whether 5 means five percent or
        ''' five hundred percent of some base, and no scaling is applied.
        ''' </summary>
        Private porcentajeTotalBonificacionesPorCalidadField As Double
        
        Private porcentajeTotalBonificacionesPorCalidadFieldSpecified As Boolean
        
        Private porcentajeTotalPenalizacionesPorCalidadField As Double
        
        Private porcentajeTotalPenalizacionesPorCalidadFieldSpecified As Boolean
        
        Private porcentajeTotalBonificacionesComercialesField As Double
        
        Private porcentajeTotalBonificacionesComercialesFieldSpecified As Boolean
        
        Private porcentajeTotalDebitosComercialesField As Double
        
        Private porcentajeTotalDebitosComercialesFieldSpecified As Boolean
        
        ''' <summary>
        ''' The MI and ME groups each carry kg, average price and amount as separate values, and the
        ''' class never derives one from the others. If kg is 100 and price is 2.5, importe is
        ''' whatever the reply says, not necessarily 250.
        ''' </summary>
        Private kgSolidosUtilesMIField As Double
        
        Private kgSolidosUtilesMIFieldSpecified As Boolean
        
        Private precioPromedioPorKgMIField As Double
        
        Private precioPromedioPorKgMIFieldSpecified As Boolean
        
        Private importeSolidosUtilesMIField As Double
        
        Private importeSolidosUtilesMIFieldSpecified As Boolean
        
        Private kgSolidosUtilesMEField As Double
        
        Private kgSolidosUtilesMEFieldSpecified As Boolean
        
        Private precioPromedioPorKgMEField As Double
        
        Private precioPromedioPorKgMEFieldSpecified As Boolean
        
        Private importeSolidosUtilesMEField As Double
        
        Private importeSolidosUtilesMEFieldSpecified As Boolean
        
        Private precioPromedioPorKgLiquidacionField As Double
        
        Private precioPromedioPorKgLiquidacionFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeTotalBonificacionesPorCalidad() As Double
            Get
                Return Me.porcentajeTotalBonificacionesPorCalidadField
            End Get
            Set
                Me.porcentajeTotalBonificacionesPorCalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeTotalBonificacionesPorCalidadSpecified() As Boolean
            Get
                Return Me.porcentajeTotalBonificacionesPorCalidadFieldSpecified
            End Get
            Set
                Me.porcentajeTotalBonificacionesPorCalidadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeTotalPenalizacionesPorCalidad() As Double
            Get
                Return Me.porcentajeTotalPenalizacionesPorCalidadField
            End Get
            Set
                Me.porcentajeTotalPenalizacionesPorCalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeTotalPenalizacionesPorCalidadSpecified() As Boolean
            Get
                Return Me.porcentajeTotalPenalizacionesPorCalidadFieldSpecified
            End Get
            Set
                Me.porcentajeTotalPenalizacionesPorCalidadFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeTotalBonificacionesComerciales() As Double
            Get
                Return Me.porcentajeTotalBonificacionesComercialesField
            End Get
            Set
                Me.porcentajeTotalBonificacionesComercialesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeTotalBonificacionesComercialesSpecified() As Boolean
            Get
                Return Me.porcentajeTotalBonificacionesComercialesFieldSpecified
            End Get
            Set
                Me.porcentajeTotalBonificacionesComercialesFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property porcentajeTotalDebitosComerciales() As Double
            Get
                Return Me.porcentajeTotalDebitosComercialesField
            End Get
            Set
                Me.porcentajeTotalDebitosComercialesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property porcentajeTotalDebitosComercialesSpecified() As Boolean
            Get
                Return Me.porcentajeTotalDebitosComercialesFieldSpecified
            End Get
            Set
                Me.porcentajeTotalDebitosComercialesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set kgSolidosUtilesMISpecified to True along with this value when building an instance,
        ''' or the element is not written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgSolidosUtilesMI() As Double
            Get
                Return Me.kgSolidosUtilesMIField
            End Get
            Set
                Me.kgSolidosUtilesMIField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgSolidosUtilesMISpecified() As Boolean
            Get
                Return Me.kgSolidosUtilesMIFieldSpecified
            End Get
            Set
                Me.kgSolidosUtilesMIFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPromedioPorKgMI() As Double
            Get
                Return Me.precioPromedioPorKgMIField
            End Get
            Set
                Me.precioPromedioPorKgMIField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPromedioPorKgMISpecified() As Boolean
            Get
                Return Me.precioPromedioPorKgMIFieldSpecified
            End Get
            Set
                Me.precioPromedioPorKgMIFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeSolidosUtilesMI() As Double
            Get
                Return Me.importeSolidosUtilesMIField
            End Get
            Set
                Me.importeSolidosUtilesMIField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeSolidosUtilesMISpecified() As Boolean
            Get
                Return Me.importeSolidosUtilesMIFieldSpecified
            End Get
            Set
                Me.importeSolidosUtilesMIFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The ME triple works exactly like the MI triple above, with its own three Specified
        ''' flags, so one group may be present while the other is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kgSolidosUtilesME() As Double
            Get
                Return Me.kgSolidosUtilesMEField
            End Get
            Set
                Me.kgSolidosUtilesMEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kgSolidosUtilesMESpecified() As Boolean
            Get
                Return Me.kgSolidosUtilesMEFieldSpecified
            End Get
            Set
                Me.kgSolidosUtilesMEFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPromedioPorKgME() As Double
            Get
                Return Me.precioPromedioPorKgMEField
            End Get
            Set
                Me.precioPromedioPorKgMEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPromedioPorKgMESpecified() As Boolean
            Get
                Return Me.precioPromedioPorKgMEFieldSpecified
            End Get
            Set
                Me.precioPromedioPorKgMEFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeSolidosUtilesME() As Double
            Get
                Return Me.importeSolidosUtilesMEField
            End Get
            Set
                Me.importeSolidosUtilesMEField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeSolidosUtilesMESpecified() As Boolean
            Get
                Return Me.importeSolidosUtilesMEFieldSpecified
            End Get
            Set
                Me.importeSolidosUtilesMEFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stands on its own. It is not recomputed from the MI and ME prices, so it may differ from
        ''' any average a caller would calculate.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioPromedioPorKgLiquidacion() As Double
            Get
                Return Me.precioPromedioPorKgLiquidacionField
            End Get
            Set
                Me.precioPromedioPorKgLiquidacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property precioPromedioPorKgLiquidacionSpecified() As Boolean
            Get
                Return Me.precioPromedioPorKgLiquidacionFieldSpecified
            End Get
            Set
                Me.precioPromedioPorKgLiquidacionFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One tax line. codigo, descripcion and detalle are strings; alicuota, baseImponible and
    ''' importe are numbers. Only the numbers have Specified flags, because a missing string already
    ''' reads as Nothing, which is distinct from an empty one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Public Class OtroImpuestoConsulta
        
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Single, unlike the Doubles elsewhere, keeps only about seven significant digits. A rate
        ''' like 1234.5678 is held as the nearest Single, about 1234.56775, before it is written.
        ''' </summary>
        Private alicuotaField As Single
        
        Private alicuotaFieldSpecified As Boolean
        
        Private baseImponibleField As Double
        
        Private baseImponibleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified flag. A Nothing detalle is left out when writing, while an empty string
        ''' is written as an empty element.
        ''' </summary>
        Private detalleField As String
        
        ''' <summary>
        ''' Not checked against baseImponible and alicuota. A base of 1000 with alicuota 3 would
        ''' suggest 30, but importe holds only what was received.
        ''' </summary>
        Private importeField As Double
        
        Private importeFieldSpecified As Boolean
        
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
        Public Property alicuota() As Single
            Get
                Return Me.alicuotaField
            End Get
            Set
                Me.alicuotaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True alongside alicuota when sending, and reads False when the reply omitted the
        ''' element, in which case alicuota stays 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaSpecified() As Boolean
            Get
                Return Me.alicuotaFieldSpecified
            End Get
            Set
                Me.alicuotaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseImponible() As Double
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseImponibleSpecified() As Boolean
            Get
                Return Me.baseImponibleFieldSpecified
            End Get
            Set
                Me.baseImponibleFieldSpecified = value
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
        Public Property importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the serializer only when an importe element is read, so a False value means the
        ''' reply carried no amount rather than an amount of zero.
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
End Namespace
