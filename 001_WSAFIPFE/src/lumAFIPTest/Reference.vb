' Defines plain data classes that XmlSerializer maps to and from the XML of the wslum service
' namespace, and every member only stores or returns a private field. The attributes carry all the
' behaviour. Element names come from property names, child elements carry no namespace, each array
' is either wrapped (errores with error items) or repeated inline, and optional numbers use the
' Specified pattern. The types nest by reference: four response classes hold CodigoDescripcion
' arrays, ConsultarBonificacionesPenalizacionesRespuesta holds
' TipoBonificacionPenalizacionRespuesta items that hold SubTipoBonificacionPenalizacion items, and
' DummyResponse holds a DummyRespuesta. The only call-order rule is that a Specified flag must be
' set True along with its value for that value to be written.
Imports System
Imports System.Xml.Serialization

Namespace lumAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class DummyResponse
        
        ''' <summary>
        ''' DummyResponse wraps exactly one DummyRespuesta, written as an unqualified child element
        ''' named respuesta. While this field is Nothing the respuesta element is left out on
        ''' writing, and reading XML without that element leaves it Nothing, so callers must test it
        ''' before reaching into the nested server strings.
        ''' </summary>
        Private respuestaField As DummyRespuesta
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property respuesta() As DummyRespuesta
            Get
                ' Returns the stored reference itself, so changes made through the returned
                ' DummyRespuesta show up in this response too. The DebuggerStepThrough attribute
                ' on every class in this file makes a debugger step over these one-line accessors
                ' instead of into them.
                Return Me.respuestaField
            End Get
            Set
                ' Assigning Nothing here removes the respuesta element from the next serialized
                ' output. No copy is taken, so two responses given the same DummyRespuesta share
                ' it.
                Me.respuestaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class DummyRespuesta
        
        ''' <summary>
        ''' DummyRespuesta holds three independent strings, and the class does no parsing or
        ''' validation. Each string maps to an unqualified element named after its property, and any
        ''' string left as Nothing is omitted on writing. Because the class is Partial, another file
        ''' can add members under the same namespace and class name without touching this one.
        ''' </summary>
        Private appserverField As String
        
        ''' <summary>
        ''' XmlSerializer takes the element name authserver from the property name, so renaming the
        ''' property changes which XML element is read and written.
        ''' </summary>
        Private authserverField As String
        
        ''' <summary>
        ''' Like the other two strings, dbserver is stored exactly as received, with no trimming, so
        ''' surrounding whitespace in the element text is kept.
        ''' </summary>
        Private dbserverField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                ' Returns Nothing when the authserver element was absent from the XML that was
                ' read.
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                ' Stays Nothing unless a dbserver element was read or the setter below was called.
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class ConsultarUltimoNroComprobantePorPtoVtaRespuesta
        
        ''' <summary>
        ''' nroComprobante is an Integer with no Specified partner, so it is written on every
        ''' serialization. When the element is missing on reading, it stays at 0, and a caller
        ''' cannot tell an absent number from a real 0. Integer caps the value at 2147483647.
        ''' </summary>
        Private nroComprobanteField As Integer
        
        ''' <summary>
        ''' errores is written as one errores wrapper element containing one error child per
        ''' CodigoDescripcion. For example, two items give an errores element with two error
        ''' children. IsNullable False on the item attribute means no item is written with a nil
        ''' marker.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Integer
            Get
                ' Returns the stored Integer directly. A fresh instance returns 0.
                Return Me.nroComprobanteField
            End Get
            Set
                Me.nroComprobanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("error", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property errores() As CodigoDescripcion()
            Get
                ' The field starts as Nothing, so loops over errores need a Nothing check first.
                ' An empty array, unlike Nothing, is written as an empty errores wrapper.
                Return Me.erroresField
            End Get
            Set
                ' Stores the array reference as given, so later edits to that array's items change
                ' this response too.
                Me.erroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class CodigoDescripcion
        
        ''' <summary>
        ''' CodigoDescripcion is the shared two-string pair in this file: it is the item type of
        ''' every errores array and of the otroImpuesto and puntoVenta arrays. The XML element name
        ''' for each item comes from the containing property's attributes (error, otroImpuesto,
        ''' puntoVenta), never from this class.
        ''' </summary>
        Private codigoField As String
        
        ''' <summary>
        ''' descripcion is kept as free text, and nothing here limits its length or content.
        ''' </summary>
        Private descripcionField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                ' codigo is a String, not a number, so leading zeros in the XML text survive, for
                ' example 05 stays 05.
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class ConsultarUltNroComprobantePorPtoVtaSolicitud
        
        ''' <summary>
        ''' Both fields of ConsultarUltNroComprobantePorPtoVtaSolicitud are value types with no
        ''' Specified flags, so both elements are written every time. A puntoVenta that was never
        ''' assigned is written as 0 rather than left out.
        ''' </summary>
        Private puntoVentaField As Integer
        
        ''' <summary>
        ''' tipoComprobante is a Short, limited to -32768 through 32767. Assigning a larger Integer
        ''' such as 40000 throws an overflow error under checked conversion, and an element holding
        ''' such a value makes deserialization throw.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As Integer
            Get
                Return Me.puntoVentaField
            End Get
            Set
                ' Stores the value without range checks, so negative numbers are accepted and
                ' written as given.
                Me.puntoVentaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                ' The Short is written as its plain decimal text, for example 3 becomes the
                ' element text 3.
                Me.tipoComprobanteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class ConsultarLiquidacionPorNroComprobanteSolicitud
        
        ''' <summary>
        ''' All five fields of ConsultarLiquidacionPorNroComprobanteSolicitud are value types
        ''' without Specified flags, so each one is always written. Unset members go out as 0 or
        ''' False. cuitComprador is a Long because an eleven-digit number exceeds the Integer
        ''' ceiling of 2147483647 and would not fit.
        ''' </summary>
        Private cuitCompradorField As Long
        
        Private puntoVentaField As Integer
        
        Private tipoComprobanteField As Short
        
        Private nroComprobanteField As Integer
        
        ''' <summary>
        ''' pdf has no Specified flag, so it is always written as true or false. An instance where
        ''' it was never set sends false.
        ''' </summary>
        Private pdfField As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitComprador() As Long
            Get
                ' Returns 0 for a fresh instance, and that 0 is still written as an element.
                Return Me.cuitCompradorField
            End Get
            Set
                Me.cuitCompradorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As Integer
            Get
                Return Me.puntoVentaField
            End Get
            Set
                Me.puntoVentaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                ' Same Short range rule as tipoComprobante in the other request class.
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Integer
            Get
                Return Me.nroComprobanteField
            End Get
            Set
                ' nroComprobante is an Integer here and in
                ' ConsultarUltimoNroComprobantePorPtoVtaRespuesta, so a number read from that
                ' response can be copied into this property with no conversion.
                Me.nroComprobanteField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pdf() As Boolean
            Get
                Return Me.pdfField
            End Get
            Set
                ' Only this flag changes between a request that asks for pdf content and one that
                ' does not. The other four fields are unaffected.
                Me.pdfField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class ConsultarLiquidacionPorCaeSolicitud
        
        ''' <summary>
        ''' ConsultarLiquidacionPorCaeSolicitud identifies its target by a single Long plus the pdf
        ''' flag. Long holds values up to 9223372036854775807, so a fourteen-digit number fits where
        ''' Integer would overflow.
        ''' </summary>
        Private caeField As Long
        
        ''' <summary>
        ''' Follows the always-written rule: a value that was never set is serialized as false.
        ''' </summary>
        Private pdfField As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cae() As Long
            Get
                Return Me.caeField
            End Get
            Set
                ' No check rejects 0 or negative values. They are serialized exactly as assigned.
                Me.caeField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class ConsultarOtrosImpuestosRespuesta
        
        ''' <summary>
        ''' otroImpuesto uses XmlElement rather than XmlArray, so its items appear as repeated
        ''' otroImpuesto elements directly under the parent, with no wrapper, while errores keeps
        ''' its wrapper. For example, three items give three sibling otroImpuesto elements. XML that
        ''' wraps them instead would leave this field Nothing after reading.
        ''' </summary>
        Private otroImpuestoField() As CodigoDescripcion
        
        ''' <summary>
        ''' Same wrapped error layout as the other response classes, so one loop over
        ''' CodigoDescripcion can handle the errores of any of them.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("otroImpuesto", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property otroImpuesto() As CodigoDescripcion()
            Get
                ' Returns Nothing, not an empty array, when no otroImpuesto element was present.
                Return Me.otroImpuestoField
            End Get
            Set
                Me.otroImpuestoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class SubTipoBonificacionPenalizacion
        
        ''' <summary>
        ''' SubTipoBonificacionPenalizacion keeps all four values as strings, including valor and
        ''' signo. No number parsing or sign handling happens here, so a caller that needs a numeric
        ''' valor must convert it and handle Nothing or malformed text itself.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' valor is held as the raw element text. For example, text 1.5 stays the string 1.5, and
        ''' converting it depends on the culture used for parsing.
        ''' </summary>
        Private valorField As String
        
        ''' <summary>
        ''' signo is only stored. Nothing in this class applies it to valor.
        ''' </summary>
        Private signoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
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
        Public Property valor() As String
            Get
                Return Me.valorField
            End Get
            Set
                Me.valorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property signo() As String
            Get
                ' Returns Nothing when the signo element was absent.
                Return Me.signoField
            End Get
            Set
                Me.signoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class TipoBonificacionPenalizacionRespuesta
        
        ''' <summary>
        ''' TipoBonificacionPenalizacionRespuesta is the middle level of a three-level tree. Each
        ''' tipo carries its own codigo and descripcion plus zero or more subtipo children.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' subtipo items are written inline as repeated subtipo elements with no wrapper. An
        ''' instance with no subtipo children leaves this field Nothing rather than an empty array.
        ''' </summary>
        Private subtipoField() As SubTipoBonificacionPenalizacion
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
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
        <System.Xml.Serialization.XmlElementAttribute("subtipo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property subtipo() As SubTipoBonificacionPenalizacion()
            Get
                Return Me.subtipoField
            End Get
            Set
                ' Replacing the array swaps all children at once, and the previous items are no
                ' longer reachable from this tipo.
                Me.subtipoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class ConsultarBonificacionesPenalizacionesRespuesta
        
        ''' <summary>
        ''' ConsultarBonificacionesPenalizacionesRespuesta is the root of the tree: tipo items are
        ''' repeated inline, and each holds its own subtipo items. For example, two tipo elements
        ''' with three subtipo each yield six SubTipoBonificacionPenalizacion objects in total,
        ''' reached by two nested loops, each of which needs a Nothing check.
        ''' </summary>
        Private tipoField() As TipoBonificacionPenalizacionRespuesta
        
        ''' <summary>
        ''' Errors sit beside the tipo list, so a response can carry both data and errores, and
        ''' callers should inspect both.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("tipo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipo() As TipoBonificacionPenalizacionRespuesta()
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class ConsultarPuntosVentaRespuesta
        
        ''' <summary>
        ''' ConsultarPuntosVentaRespuesta reuses the property name puntoVenta, but here it is an
        ''' inline array of CodigoDescripcion pairs, not the Integer used in the request classes.
        ''' The codigo of each pair is a String and needs converting before it can fill an Integer
        ''' puntoVenta.
        ''' </summary>
        Private puntoVentaField() As CodigoDescripcion
        
        ''' <summary>
        ''' Uses the same errores wrapper with error items as the other response classes.
        ''' </summary>
        Private erroresField() As CodigoDescripcion
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("puntoVenta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoVenta() As CodigoDescripcion()
            Get
                Return Me.puntoVentaField
            End Get
            Set
                ' An empty array and Nothing both produce no puntoVenta elements on writing,
                ' because inline arrays have no wrapper to show emptiness.
                Me.puntoVentaField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")>  _
    Partial Public Class ResumenTotalesLiquidacion
        
        ''' <summary>
        ''' ResumenTotalesLiquidacion pairs each of its ten Double totals with a Boolean flag.
        ''' XmlSerializer writes a total only when its matching Specified property is True, and sets
        ''' that flag True when it reads the element. The class never derives one total from
        ''' another: setting totalLiquidacion and importeIVA leaves totalNetoLiquidacion unchanged.
        ''' </summary>
        Private totalBasicoField As Double
        
        ''' <summary>
        ''' The flag field defaults to False, so a newly created instance serializes none of its
        ''' totals until the flags are set.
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
        
        ''' <summary>
        ''' Double is binary floating point: an amount such as 0.1 is held approximately, and adding
        ''' several totals can differ from decimal arithmetic in the last digits.
        ''' </summary>
        Private totalLiquidacionField As Double
        
        Private totalLiquidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' alicuotaIVA and importeIVA are stored separately, and nothing here multiplies one by a
        ''' base to get the other.
        ''' </summary>
        Private alicuotaIVAField As Double
        
        Private alicuotaIVAFieldSpecified As Boolean
        
        Private importeIVAField As Double
        
        Private importeIVAFieldSpecified As Boolean
        
        Private totalNetoLiquidacionField As Double
        
        Private totalNetoLiquidacionFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalBasico() As Double
            Get
                ' Returns 0 both for a real zero and for a total that was never received. The
                ' matching Specified flag is the only way to tell them apart.
                Return Me.totalBasicoField
            End Get
            Set
                ' Assigning a total does not touch its flag. For example, totalBasico = 1500.5
                ' with totalBasicoSpecified still False writes no totalBasico element.
                Me.totalBasicoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalBasicoSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML, and XmlSerializer pairs it with
                ' totalBasico only through the naming convention, so both names must change
                ' together.
                Return Me.totalBasicoFieldSpecified
            End Get
            Set
                Me.totalBasicoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalBonificacionesCalidad() As Double
            Get
                Return Me.totalBonificacionesCalidadField
            End Get
            Set
                Me.totalBonificacionesCalidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalBonificacionesCalidadSpecified() As Boolean
            Get
                Return Me.totalBonificacionesCalidadFieldSpecified
            End Get
            Set
                ' Setting the flag True while the value is still 0 writes an explicit 0 element,
                ' which differs from leaving the element out.
                Me.totalBonificacionesCalidadFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalPenalizacionesCalidad() As Double
            Get
                Return Me.totalPenalizacionesCalidadField
            End Get
            Set
                Me.totalPenalizacionesCalidadField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalPenalizacionesCalidadSpecified() As Boolean
            Get
                Return Me.totalPenalizacionesCalidadFieldSpecified
            End Get
            Set
                Me.totalPenalizacionesCalidadFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalBonificacionesComerciales() As Double
            Get
                Return Me.totalBonificacionesComercialesField
            End Get
            Set
                Me.totalBonificacionesComercialesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalBonificacionesComercialesSpecified() As Boolean
            Get
                Return Me.totalBonificacionesComercialesFieldSpecified
            End Get
            Set
                Me.totalBonificacionesComercialesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalDebitosComerciales() As Double
            Get
                Return Me.totalDebitosComercialesField
            End Get
            Set
                Me.totalDebitosComercialesField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalDebitosComercialesSpecified() As Boolean
            Get
                Return Me.totalDebitosComercialesFieldSpecified
            End Get
            Set
                Me.totalDebitosComercialesFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalOtrosImpuestos() As Double
            Get
                Return Me.totalOtrosImpuestosField
            End Get
            Set
                Me.totalOtrosImpuestosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalOtrosImpuestosSpecified() As Boolean
            Get
                Return Me.totalOtrosImpuestosFieldSpecified
            End Get
            Set
                Me.totalOtrosImpuestosFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalLiquidacion() As Double
            Get
                ' totalLiquidacion is an independent stored value, not a sum of the
                ' bonificaciones, penalizaciones and debitos totals above.
                Return Me.totalLiquidacionField
            End Get
            Set
                Me.totalLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalLiquidacionSpecified() As Boolean
            Get
                Return Me.totalLiquidacionFieldSpecified
            End Get
            Set
                Me.totalLiquidacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicuotaIVA() As Double
            Get
                Return Me.alicuotaIVAField
            End Get
            Set
                Me.alicuotaIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicuotaIVASpecified() As Boolean
            Get
                Return Me.alicuotaIVAFieldSpecified
            End Get
            Set
                ' Clearing this flag drops alicuotaIVA from the output, even if a nonzero rate is
                ' stored.
                Me.alicuotaIVAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeIVA() As Double
            Get
                Return Me.importeIVAField
            End Get
            Set
                Me.importeIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property importeIVASpecified() As Boolean
            Get
                Return Me.importeIVAFieldSpecified
            End Get
            Set
                Me.importeIVAFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property totalNetoLiquidacion() As Double
            Get
                Return Me.totalNetoLiquidacionField
            End Get
            Set
                Me.totalNetoLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property totalNetoLiquidacionSpecified() As Boolean
            Get
                Return Me.totalNetoLiquidacionFieldSpecified
            End Get
            Set
                ' totalNetoLiquidacion follows the same flag rule as every other total in this
                ' class, so a reader that only checks the value sees 0 when the element was
                ' absent.
                Me.totalNetoLiquidacionFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class ResumenKgRemitidos

        ''' <summary>
        ''' ResumenKgRemitidos uses the same value-plus-Specified pairing for all ten of its
        ''' Doubles. The four porcentaje fields are plain Doubles with no range check, so values
        ''' outside 0 to 100 are accepted. No amount is computed: kgSolidosUtilesMI of 100 and
        ''' precioPromedioPorKgMI of 2.5 do not set importeSolidosUtilesMI to 250.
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
        ''' The MI and ME groups mirror each other (kg, average price, amount), but each of their
        ''' six values has its own flag, so one group can be present while the other is absent.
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

        ''' <summary>
        ''' precioPromedioPorKgLiquidacion is stored independently of both the MI and ME average
        ''' prices, and nothing here combines them.
        ''' </summary>
        Private precioPromedioPorKgLiquidacionField As Double

        Private precioPromedioPorKgLiquidacionFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property porcentajeTotalBonificacionesPorCalidad() As Double
            Get
                Return Me.porcentajeTotalBonificacionesPorCalidadField
            End Get
            Set
                Me.porcentajeTotalBonificacionesPorCalidadField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property porcentajeTotalBonificacionesPorCalidadSpecified() As Boolean
            Get
                Return Me.porcentajeTotalBonificacionesPorCalidadFieldSpecified
            End Get
            Set
                Me.porcentajeTotalBonificacionesPorCalidadFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property porcentajeTotalPenalizacionesPorCalidad() As Double
            Get
                Return Me.porcentajeTotalPenalizacionesPorCalidadField
            End Get
            Set
                Me.porcentajeTotalPenalizacionesPorCalidadField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property porcentajeTotalPenalizacionesPorCalidadSpecified() As Boolean
            Get
                Return Me.porcentajeTotalPenalizacionesPorCalidadFieldSpecified
            End Get
            Set
                Me.porcentajeTotalPenalizacionesPorCalidadFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property porcentajeTotalBonificacionesComerciales() As Double
            Get
                Return Me.porcentajeTotalBonificacionesComercialesField
            End Get
            Set
                Me.porcentajeTotalBonificacionesComercialesField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property porcentajeTotalBonificacionesComercialesSpecified() As Boolean
            Get
                Return Me.porcentajeTotalBonificacionesComercialesFieldSpecified
            End Get
            Set
                Me.porcentajeTotalBonificacionesComercialesFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property porcentajeTotalDebitosComerciales() As Double
            Get
                Return Me.porcentajeTotalDebitosComercialesField
            End Get
            Set
                Me.porcentajeTotalDebitosComercialesField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property porcentajeTotalDebitosComercialesSpecified() As Boolean
            Get
                Return Me.porcentajeTotalDebitosComercialesFieldSpecified
            End Get
            Set
                Me.porcentajeTotalDebitosComercialesFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property kgSolidosUtilesMI() As Double
            Get
                Return Me.kgSolidosUtilesMIField
            End Get
            Set
                ' Assigning the kg value does not mark it as present. Set
                ' kgSolidosUtilesMISpecified to True as well, or the element is not written.
                Me.kgSolidosUtilesMIField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property kgSolidosUtilesMISpecified() As Boolean
            Get
                Return Me.kgSolidosUtilesMIFieldSpecified
            End Get
            Set
                Me.kgSolidosUtilesMIFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property precioPromedioPorKgMI() As Double
            Get
                Return Me.precioPromedioPorKgMIField
            End Get
            Set
                Me.precioPromedioPorKgMIField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property precioPromedioPorKgMISpecified() As Boolean
            Get
                Return Me.precioPromedioPorKgMIFieldSpecified
            End Get
            Set
                Me.precioPromedioPorKgMIFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property importeSolidosUtilesMI() As Double
            Get
                Return Me.importeSolidosUtilesMIField
            End Get
            Set
                Me.importeSolidosUtilesMIField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property importeSolidosUtilesMISpecified() As Boolean
            Get
                Return Me.importeSolidosUtilesMIFieldSpecified
            End Get
            Set
                Me.importeSolidosUtilesMIFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property kgSolidosUtilesME() As Double
            Get
                Return Me.kgSolidosUtilesMEField
            End Get
            Set
                Me.kgSolidosUtilesMEField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property kgSolidosUtilesMESpecified() As Boolean
            Get
                Return Me.kgSolidosUtilesMEFieldSpecified
            End Get
            Set
                ' Defaults to False, so this value stays out of the XML until the flag is set.
                Me.kgSolidosUtilesMEFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property precioPromedioPorKgME() As Double
            Get
                Return Me.precioPromedioPorKgMEField
            End Get
            Set
                Me.precioPromedioPorKgMEField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property precioPromedioPorKgMESpecified() As Boolean
            Get
                Return Me.precioPromedioPorKgMEFieldSpecified
            End Get
            Set
                Me.precioPromedioPorKgMEFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property importeSolidosUtilesME() As Double
            Get
                Return Me.importeSolidosUtilesMEField
            End Get
            Set
                Me.importeSolidosUtilesMEField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property importeSolidosUtilesMESpecified() As Boolean
            Get
                Return Me.importeSolidosUtilesMEFieldSpecified
            End Get
            Set
                Me.importeSolidosUtilesMEFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property precioPromedioPorKgLiquidacion() As Double
            Get
                Return Me.precioPromedioPorKgLiquidacionField
            End Get
            Set
                ' Stores the average exactly as given. Any rounding to currency precision must
                ' happen before assignment.
                Me.precioPromedioPorKgLiquidacionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property precioPromedioPorKgLiquidacionSpecified() As Boolean
            Get
                Return Me.precioPromedioPorKgLiquidacionFieldSpecified
            End Get
            Set
                ' This is the last flag in the class, and it follows the same rule: True writes
                ' the value, and False leaves it out even when nonzero.
                Me.precioPromedioPorKgLiquidacionFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslum/")> _
    Partial Public Class OtroImpuestoConsulta

        ''' <summary>
        ''' OtroImpuestoConsulta mixes the two optional styles. codigo, descripcion and detalle are
        ''' strings with no flag and disappear when Nothing. alicuota, baseImponible and importe are
        ''' numbers that each need their Specified flag. importe is not computed from baseImponible
        ''' and alicuota: a base of 1000 with alicuota 21 leaves importe at whatever was assigned.
        ''' </summary>
        Private codigoField As String

        Private descripcionField As String

        ''' <summary>
        ''' alicuota is a Single, holding about seven significant digits. Widening it to Double
        ''' exposes the gap: 0.1F converts to about 0.100000001490116, so compare with a tolerance
        ''' after mixing it with the Double fields.
        ''' </summary>
        Private alicuotaField As Single

        Private alicuotaFieldSpecified As Boolean

        Private baseImponibleField As Double

        Private baseImponibleFieldSpecified As Boolean

        ''' <summary>
        ''' detalle has no flag. Nothing omits the element, while an empty string writes an empty
        ''' element.
        ''' </summary>
        Private detalleField As String

        Private importeField As Double

        Private importeFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property alicuota() As Single
            Get
                Return Me.alicuotaField
            End Get
            Set
                ' The setter accepts any Single, including negative values, without checks.
                Me.alicuotaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property alicuotaSpecified() As Boolean
            Get
                Return Me.alicuotaFieldSpecified
            End Get
            Set
                ' Leaving this flag False omits alicuota even when a rate has been assigned.
                Me.alicuotaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property baseImponible() As Double
            Get
                Return Me.baseImponibleField
            End Get
            Set
                ' baseImponible is a Double, so multiplying it by the Single alicuota promotes the
                ' result to Double.
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property baseImponibleSpecified() As Boolean
            Get
                Return Me.baseImponibleFieldSpecified
            End Get
            Set
                Me.baseImponibleFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property detalle() As String
            Get
                Return Me.detalleField
            End Get
            Set
                Me.detalleField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> _
        Public Property importe() As Double
            Get
                Return Me.importeField
            End Get
            Set
                ' Assigning importe alone does not put it in the XML. importeSpecified must also
                ' be True.
                Me.importeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property importeSpecified() As Boolean
            Get
                Return Me.importeFieldSpecified
            End Get
            Set
                ' This flag defaults to False, so an OtroImpuestoConsulta built in code sends no
                ' importe element unless the flag is set explicitly.
                Me.importeFieldSpecified = value
            End Set
        End Property
    End Class
    
End Namespace
