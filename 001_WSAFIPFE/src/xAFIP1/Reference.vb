' Defines the data shapes exchanged with a SOAP web service: request and response classes that
' XmlSerializer turns into and out of XML in one shared XML namespace, plus event-argument classes
' that return the result of an asynchronous call. Each data class is a plain holder whose public
' read/write properties wrap private fields, so the serializer maps each property to an element of
' the same name and nests arrays of Permiso, Cmp_asoc, Item, Opcional and Actividad inside
' ClsFEXRequest. The response classes pair a result with ClsFEXErr and ClsFEXEvents objects. Each
' completed-event class stores the raw results array and exposes its first entry only after
' checking for an error or cancellation.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace xAFIP1
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class FEXResponse_Tex
        
        ''' <summary>
        ''' FEXResponse_Tex, FEXResponse_Cbte_Tipo and FEXGetCMPResponse share one shape: a result
        ''' plus FEXErr and FEXEvents. Each stays Nothing unless its element appears in the received
        ''' XML, so callers must null-check all three. Here the result is an array, written as a
        ''' wrapper element with one child per entry. A missing wrapper is read back as Nothing, not
        ''' as an empty array.
        ''' </summary>
        Private fEXResultGetField() As ClsFEXResponse_Tex
        
        Private fEXErrField As ClsFEXErr
        
        Private fEXEventsField As ClsFEXEvents
        
        ''' <summary>
        ''' The getter returns the stored array itself, not a copy, so changing its entries changes
        ''' this response object.
        ''' </summary>
        Public Property FEXResultGet() As ClsFEXResponse_Tex()
            Get
                Return Me.fEXResultGetField
            End Get
            Set
                ' Set keeps the caller's array reference, so later changes the caller makes to
                ' that array show up here as well.
                Me.fEXResultGetField = value
            End Set
        End Property
        
        ''' <summary>
        ''' There is no link between FEXErr and FEXResultGet in this class; a response can carry
        ''' both, either or neither, depending only on which elements the XML contained.
        ''' </summary>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set
                Me.fEXErrField = value
            End Set
        End Property
        
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set
                Me.fEXEventsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class FEXResponse_Cbte_Tipo
        
        ''' <summary>
        ''' Same layout as FEXResponse_Tex with a different element type in the result array.
        ''' XmlType names no TypeName, so the class name itself is used as the XML type name and
        ''' renaming the class changes what the serializer matches.
        ''' </summary>
        Private fEXResultGetField() As ClsFEXResponse_Cbte_Tipo
        
        Private fEXErrField As ClsFEXErr
        
        Private fEXEventsField As ClsFEXEvents
        
        ''' <summary>
        ''' A null result array and an empty one differ only on the writing side; on reading, an
        ''' absent element leaves this Nothing.
        ''' </summary>
        Public Property FEXResultGet() As ClsFEXResponse_Cbte_Tipo()
            Get
                Return Me.fEXResultGetField
            End Get
            Set
                Me.fEXResultGetField = value
            End Set
        End Property
        
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set
                Me.fEXErrField = value
            End Set
        End Property
        
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set
                Me.fEXEventsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class Permiso
        
        ''' <summary>
        ''' Id_permiso is a String, so Nothing leaves its element out of the XML. Dst_merc is an
        ''' Integer and is always written, as 0 when never set.
        ''' </summary>
        Private id_permisoField As String
        
        Private dst_mercField As Integer
        
        Public Property Id_permiso() As String
            Get
                Return Me.id_permisoField
            End Get
            Set
                Me.id_permisoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No range check is applied; any Integer value assigned is serialized as is.
        ''' </summary>
        Public Property Dst_merc() As Integer
            Get
                Return Me.dst_mercField
            End Get
            Set
                Me.dst_mercField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class Cmp_asoc
        
        ''' <summary>
        ''' All four fields are value types with no Specified companion, so each is always
        ''' serialized and an unset field goes out as 0 rather than being omitted.
        ''' </summary>
        Private cbte_tipoField As Short
        
        Private cbte_punto_vtaField As Integer
        
        Private cbte_nroField As Long
        
        Private cbte_cuitField As Long
        
        ''' <summary>
        ''' Short limits Cbte_tipo to -32768..32767; with Visual Basic's default integer checks,
        ''' assigning an Integer such as 40000 throws OverflowException at the assignment.
        ''' </summary>
        Public Property Cbte_tipo() As Short
            Get
                Return Me.cbte_tipoField
            End Get
            Set
                Me.cbte_tipoField = value
            End Set
        End Property
        
        Public Property Cbte_punto_vta() As Integer
            Get
                Return Me.cbte_punto_vtaField
            End Get
            Set
                Me.cbte_punto_vtaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Cbte_nro and Cbte_cuit are Long, so values above 2147483647 fit where an Integer would
        ''' overflow.
        ''' </summary>
        Public Property Cbte_nro() As Long
            Get
                Return Me.cbte_nroField
            End Get
            Set
                Me.cbte_nroField = value
            End Set
        End Property
        
        Public Property Cbte_cuit() As Long
            Get
                Return Me.cbte_cuitField
            End Get
            Set
                Me.cbte_cuitField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class Item
        
        ''' <summary>
        ''' Holds one line of the request. No member computes anything: Pro_total_item is stored as
        ''' given and is never checked against Pro_qty, Pro_precio_uni or Pro_bonificacion, so
        ''' whatever relation the service expects among them must come from the caller.
        ''' </summary>
        Private pro_codigoField As String
        
        Private pro_dsField As String
        
        ''' <summary>
        ''' Decimal keeps exact base-10 values, so 2.5 units at 10.10 each multiply to exactly 25.25
        ''' with no binary rounding. XmlSerializer writes Decimals in invariant culture with a dot
        ''' separator, whatever the machine's locale.
        ''' </summary>
        Private pro_qtyField As Decimal
        
        ''' <summary>
        ''' Pro_umed is an Integer, unlike the String Pro_codigo and Pro_ds, so it is always
        ''' serialized, as 0 when unset.
        ''' </summary>
        Private pro_umedField As Integer
        
        Private pro_precio_uniField As Decimal
        
        Private pro_bonificacionField As Decimal
        
        Private pro_total_itemField As Decimal
        
        ''' <summary>
        ''' Strings here are sent exactly as assigned; no trimming or length limit is applied on
        ''' this side.
        ''' </summary>
        Public Property Pro_codigo() As String
            Get
                Return Me.pro_codigoField
            End Get
            Set
                Me.pro_codigoField = value
            End Set
        End Property
        
        Public Property Pro_ds() As String
            Get
                Return Me.pro_dsField
            End Get
            Set
                Me.pro_dsField = value
            End Set
        End Property
        
        Public Property Pro_qty() As Decimal
            Get
                Return Me.pro_qtyField
            End Get
            Set
                Me.pro_qtyField = value
            End Set
        End Property
        
        Public Property Pro_umed() As Integer
            Get
                Return Me.pro_umedField
            End Get
            Set
                Me.pro_umedField = value
            End Set
        End Property
        
        Public Property Pro_precio_uni() As Decimal
            Get
                Return Me.pro_precio_uniField
            End Get
            Set
                Me.pro_precio_uniField = value
            End Set
        End Property
        
        Public Property Pro_bonificacion() As Decimal
            Get
                Return Me.pro_bonificacionField
            End Get
            Set
                Me.pro_bonificacionField = value
            End Set
        End Property
        
        Public Property Pro_total_item() As Decimal
            Get
                Return Me.pro_total_itemField
            End Get
            Set
                Me.pro_total_itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class Opcional
        
        ''' <summary>
        ''' Both members are Strings. Nothing drops that element from the XML, while an empty string
        ''' still produces an empty element, which the receiving side sees as present.
        ''' </summary>
        Private idField As String
        
        Private valorField As String
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Valor() As String
            Get
                Return Me.valorField
            End Get
            Set
                Me.valorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class Actividad
        
        ''' <summary>
        ''' Carries only a Long Id. An Actividad created without setting it still serializes with Id
        ''' 0.
        ''' </summary>
        Private idField As Long
        
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class FEXGetCMPResponse
        
        ''' <summary>
        ''' Unlike the two response classes above, the result here is a single ClsFEXGetCMPR rather
        ''' than an array, so it is either one object or Nothing.
        ''' </summary>
        Private fEXResultGetField As ClsFEXGetCMPR
        
        Private fEXErrField As ClsFEXErr
        
        Private fEXEventsField As ClsFEXEvents
        
        Public Property FEXResultGet() As ClsFEXGetCMPR
            Get
                Return Me.fEXResultGetField
            End Get
            Set
                Me.fEXResultGetField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in the other responses, FEXErr and FEXEvents are read independently of the result and
        ''' may be Nothing.
        ''' </summary>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set
                Me.fEXErrField = value
            End Set
        End Property
        
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set
                Me.fEXEventsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class ClsFEXGetCMP
        
        ''' <summary>
        ''' All three fields are value types, so each is always sent; a forgotten one goes out as 0
        ''' instead of being left out.
        ''' </summary>
        Private cbte_tipoField As Short
        
        Private punto_vtaField As Integer
        
        Private cbte_nroField As Long
        
        ''' <summary>
        ''' Same Short range as Cmp_asoc.Cbte_tipo; values outside -32768..32767 cannot be stored.
        ''' </summary>
        Public Property Cbte_tipo() As Short
            Get
                Return Me.cbte_tipoField
            End Get
            Set
                Me.cbte_tipoField = value
            End Set
        End Property
        
        Public Property Punto_vta() As Integer
            Get
                Return Me.punto_vtaField
            End Get
            Set
                Me.punto_vtaField = value
            End Set
        End Property
        
        Public Property Cbte_nro() As Long
            Get
                Return Me.cbte_nroField
            End Get
            Set
                Me.cbte_nroField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fexv1/")>  _
    Partial Public Class ClsFEXRequest
        
        ''' <summary>
        ''' The largest shape: scalar fields mixed with five arrays (Permisos, Cmps_asoc, Items,
        ''' Opcionales, Actividades). No element carries an explicit Order, so XmlSerializer takes
        ''' element order from the property order in this class; moving a property changes the order
        ''' of elements in the outgoing XML.
        ''' </summary>
        Private idField As Long
        
        ''' <summary>
        ''' Fecha_cbte and Fecha_pago are Strings, not Dates, so the serializer applies no date
        ''' formatting; the text is sent exactly as assigned.
        ''' </summary>
        Private fecha_cbteField As String
        
        ''' <summary>
        ''' Cbte_Tipo, Tipo_expo, Dst_cmp and Idioma_cbte are Shorts and are always serialized, as 0
        ''' when unset.
        ''' </summary>
        Private cbte_TipoField As Short
        
        Private punto_vtaField As Integer
        
        Private cbte_nroField As Long
        
        Private tipo_expoField As Short
        
        Private permiso_existenteField As String
        
        ''' <summary>
        ''' A Nothing array omits the Permisos element. An empty array writes an empty wrapper
        ''' element, which is a different XML result, so choose deliberately between the two.
        ''' </summary>
        Private permisosField() As Permiso
        
        Private dst_cmpField As Short
        
        Private clienteField As String
        
        ''' <summary>
        ''' Long, so values wider than an Integer fit.
        ''' </summary>
        Private cuit_pais_clienteField As Long
        
        Private domicilio_clienteField As String
        
        Private id_impositivoField As String
        
        Private moneda_IdField As String
        
        ''' <summary>
        ''' Moneda_ctz is paired with moneda_ctzFieldSpecified. XmlSerializer writes the Moneda_ctz
        ''' element only while the flag is True, and sets the flag when it reads that element. The
        ''' flag starts False, so assigning Moneda_ctz = 1.5 alone sends nothing for it; setting
        ''' Moneda_ctzSpecified = True as well sends 1.5.
        ''' </summary>
        Private moneda_ctzField As Decimal
        
        Private moneda_ctzFieldSpecified As Boolean
        
        Private canMisMonExtField As String
        
        Private obs_comercialesField As String
        
        ''' <summary>
        ''' Imp_total is stored independently of Items; nothing here sums the item totals into it or
        ''' checks that they match.
        ''' </summary>
        Private imp_totalField As Decimal
        
        Private obsField As String
        
        Private cmps_asocField() As Cmp_asoc
        
        Private forma_pagoField As String
        
        Private incotermsField As String
        
        Private incoterms_DsField As String
        
        Private idioma_cbteField As Short
        
        ''' <summary>
        ''' Items, like the other arrays here, is exposed by reference through its property, so the
        ''' caller and this request share the same array.
        ''' </summary>
        Private itemsField() As Item
        
        Private opcionalesField() As Opcional
        
        Private fecha_pagoField As String
        
        Private actividadesField() As Actividad
        
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Fecha_cbte() As String
            Get
                Return Me.fecha_cbteField
            End Get
            Set
                Me.fecha_cbteField = value
            End Set
        End Property
        
        Public Property Cbte_Tipo() As Short
            Get
                Return Me.cbte_TipoField
            End Get
            Set
                Me.cbte_TipoField = value
            End Set
        End Property
        
        Public Property Punto_vta() As Integer
            Get
                Return Me.punto_vtaField
            End Get
            Set
                Me.punto_vtaField = value
            End Set
        End Property
        
        Public Property Cbte_nro() As Long
            Get
                Return Me.cbte_nroField
            End Get
            Set
                Me.cbte_nroField = value
            End Set
        End Property
        
        Public Property Tipo_expo() As Short
            Get
                Return Me.tipo_expoField
            End Get
            Set
                Me.tipo_expoField = value
            End Set
        End Property
        
        Public Property Permiso_existente() As String
            Get
                Return Me.permiso_existenteField
            End Get
            Set
                Me.permiso_existenteField = value
            End Set
        End Property
        
        Public Property Permisos() As Permiso()
            Get
                Return Me.permisosField
            End Get
            Set
                Me.permisosField = value
            End Set
        End Property
        
        Public Property Dst_cmp() As Short
            Get
                Return Me.dst_cmpField
            End Get
            Set
                Me.dst_cmpField = value
            End Set
        End Property
        
        Public Property Cliente() As String
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
            End Set
        End Property
        
        Public Property Cuit_pais_cliente() As Long
            Get
                Return Me.cuit_pais_clienteField
            End Get
            Set
                Me.cuit_pais_clienteField = value
            End Set
        End Property
        
        Public Property Domicilio_cliente() As String
            Get
                Return Me.domicilio_clienteField
            End Get
            Set
                Me.domicilio_clienteField = value
            End Set
        End Property
        
        Public Property Id_impositivo() As String
            Get
                Return Me.id_impositivoField
            End Get
            Set
                Me.id_impositivoField = value
            End Set
        End Property
        
        Public Property Moneda_Id() As String
            Get
                Return Me.moneda_IdField
            End Get
            Set
                Me.moneda_IdField = value
            End Set
        End Property
        
        Public Property Moneda_ctz() As Decimal
            Get
                Return Me.moneda_ctzField
            End Get
            Set
                Me.moneda_ctzField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to Moneda_ctz
        ''' only by the name pattern property-name plus Specified, so renaming either property
        ''' breaks the link and Moneda_ctz would then always be sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property Moneda_ctzSpecified() As Boolean
            Get
                Return Me.moneda_ctzFieldSpecified
            End Get
            Set
                Me.moneda_ctzFieldSpecified = value
            End Set
        End Property
        
        Public Property CanMisMonExt() As String
            Get
                Return Me.canMisMonExtField
            End Get
            Set
                Me.canMisMonExtField = value
            End Set
        End Property
        
        Public Property Obs_comerciales() As String
            Get
                Return Me.obs_comercialesField
            End Get
            Set
                Me.obs_comercialesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal, so the total is sent in invariant culture like the Item amounts.
        ''' </summary>
        Public Property Imp_total() As Decimal
            Get
                Return Me.imp_totalField
            End Get
            Set
                Me.imp_totalField = value
            End Set
        End Property
        
        Public Property Obs() As String
            Get
                Return Me.obsField
            End Get
            Set
                Me.obsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same null-versus-empty rule as Permisos: Nothing omits the element, an empty array sends
        ''' an empty wrapper.
        ''' </summary>
        Public Property Cmps_asoc() As Cmp_asoc()
            Get
                Return Me.cmps_asocField
            End Get
            Set
                Me.cmps_asocField = value
            End Set
        End Property
        
        Public Property Forma_pago() As String
            Get
                Return Me.forma_pagoField
            End Get
            Set
                Me.forma_pagoField = value
            End Set
        End Property
        
        Public Property Incoterms() As String
            Get
                Return Me.incotermsField
            End Get
            Set
                Me.incotermsField = value
            End Set
        End Property
        
        Public Property Incoterms_Ds() As String
            Get
                Return Me.incoterms_DsField
            End Get
            Set
                Me.incoterms_DsField = value
            End Set
        End Property
        
        Public Property Idioma_cbte() As Short
            Get
                Return Me.idioma_cbteField
            End Get
            Set
                Me.idioma_cbteField = value
            End Set
        End Property
        
        Public Property Items() As Item()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
        
        Public Property Opcionales() As Opcional()
            Get
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
        
        Public Property Fecha_pago() As String
            Get
                Return Me.fecha_pagoField
            End Get
            Set
                Me.fecha_pagoField = value
            End Set
        End Property
        
        Public Property Actividades() As Actividad()
            Get
                Return Me.actividadesField
            End Get
            Set
                Me.actividadesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXAuthorizeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the object array produced by the asynchronous call; Result reads only index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to code in this assembly. The exception and cancelled values
        ''' go to the base class, which Result consults before touching results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponseAuthorize
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' one was recorded, and InvalidOperationException when the call was cancelled.
                ' Reading Result after a failed call therefore throws instead of returning
                ' Nothing, so check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' CType on an Object is a cast here, not a conversion: a Nothing entry yields
                ' Nothing, and an entry of another type throws InvalidCastException.
                Return CType(Me.results(0),FEXResponseAuthorize)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXGetCMPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same pattern as FEXAuthorizeCompletedEventArgs; the results array is kept as given,
        ''' without copying.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXGetCMPResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns a single FEXGetCMPResponse whose FEXResultGet may itself be Nothing, so
                ' callers need null checks at both levels.
                Return CType(Me.results(0),FEXGetCMPResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXGetPARAM_Cbte_TipoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error and cancellation state live in the base class; this class adds only the typed
            ' view of results.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Cbte_Tipo
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast matches the array-based FEXResponse_Cbte_Tipo, so the payload is a list
                ' of ClsFEXResponse_Cbte_Tipo entries or Nothing.
                Return CType(Me.results(0),FEXResponse_Cbte_Tipo)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXGetPARAM_Tipo_ExpoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stored the same way as the other completed-event classes; nothing is validated at
            ' construction.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Tex
            Get
                Me.RaiseExceptionIfNecessary
                ' The result type for this call is FEXResponse_Tex, whose name differs from the
                ' operation's, so find the payload shape by this cast rather than by matching
                ' names.
                Return CType(Me.results(0),FEXResponse_Tex)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXGetPARAM_IncotermsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Constructed only within this assembly, like every completed-event class here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Inc
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result re-checks the base state on every access, so a cancelled call
                ' throws each time it is read.
                Return CType(Me.results(0),FEXResponse_Inc)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXGetPARAM_IdiomasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' results is kept by reference; later changes to that array by whoever built it would
            ' show up through Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Idi
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to FEXResponse_Idi; a mismatched type throws InvalidCastException
                ' rather than returning Nothing.
                Return CType(Me.results(0),FEXResponse_Idi)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXGetPARAM_UMedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Same constructor shape as the other completed-event classes: exception, cancelled
            ' and userState go straight to the base.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Umed
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to FEXResponse_Umed after the same error and cancellation check.
                Return CType(Me.results(0),FEXResponse_Umed)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXGetPARAM_DST_paisCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState is passed through to the base class unchanged, letting a caller match this
            ' completion to the call it started.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_DST_pais
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to FEXResponse_DST_pais after the same error and cancellation
                ' check.
                Return CType(Me.results(0),FEXResponse_DST_pais)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FEXGetPARAM_DST_CUITCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The last completed-event class follows the same store-then-cast pattern as the
            ' others.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_DST_cuit
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to FEXResponse_DST_cuit; as elsewhere, a Nothing entry comes back
                ' as Nothing, so null-check the returned response.
                Return CType(Me.results(0),FEXResponse_DST_cuit)
            End Get
        End Property
    End Class
    
End Namespace
