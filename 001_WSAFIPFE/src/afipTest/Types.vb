Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
' Request and response types of the wsfe client in Reference.vb (namespace
' http://ar.gov.afip.dif.facturaelectronica/), written from the service's element names
' and from how Reference.vb and the Factura methods of the old invoice service use them.

Namespace afipTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FERecuperaQTYResponse
        
        ''' <summary>
        ''' Count payload of the reply. It stays Nothing when the reply has no qty element, so test
        ''' it for Nothing before reading qty.value.
        ''' </summary>
        Private qtyField As FERecuperaQTY
        
        ''' <summary>
        ''' Error block of the reply. Like qty, it is Nothing whenever its element is missing from
        ''' the XML, so callers must test both members before dereferencing either.
        ''' </summary>
        Private rErrorField As vError
        
        ''' <summary>
        ''' The property name, not the field name, sets the XML element name, and XML matching is
        ''' case-sensitive. XmlSerializer ignores elements it cannot match, so renaming qty to Qty
        ''' would silently leave it Nothing rather than raise an error.
        ''' </summary>
        Public Property qty() As FERecuperaQTY
            Get
                Return Me.qtyField
            End Get
            Set
                Me.qtyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name RError comes from this exact spelling with a capital R. Keep that
        ''' casing when editing, because a mismatch only shows up as a property that never gets
        ''' filled.
        ''' </summary>
        Public Property RError() As vError
            Get
                Return Me.rErrorField
            End Get
            Set
                Me.rErrorField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FERecuperaQTY
        
        ''' <summary>
        ''' Integer defaults to 0, so after deserialization a missing value element cannot be told
        ''' apart from an explicit 0.
        ''' </summary>
        Private valueField As Integer
        
        ''' <summary>
        ''' Inside the Set accessor, the bare name value binds to the implicit setter parameter,
        ''' which shadows this property. The assignment therefore stores the incoming number instead
        ''' of reading the property back.
        ''' </summary>
        Public Property value() As Integer
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class DummyResponse
        
        ''' <summary>
        ''' The three String fields stay Nothing when their elements are absent from the reply. When
        ''' writing, XmlSerializer omits a Nothing string instead of emitting an empty element.
        ''' </summary>
        Private appserverField As String
        
        Private dbserverField As String
        
        Private authserverField As String
        
        ''' <summary>
        ''' appserver, dbserver and authserver are independent, and the class holds no combined
        ''' status. A caller judging the reply must inspect all three strings itself and handle
        ''' Nothing in each.
        ''' </summary>
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
        
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FELastCMPtype
        
        ''' <summary>
        ''' Both inputs are Integer and have no matching Specified member, so XmlSerializer writes
        ''' them on every call. An unset one goes out as 0 rather than being left out.
        ''' </summary>
        Private ptoVtaField As Integer
        
        Private tipoCbteField As Integer
        
        ''' <summary>
        ''' PtoVta and TipoCbte are Pascal-cased here but spelled punto_vta and tipo_cbte in
        ''' FEDetalleRequest. The spellings set the element names, so they must not be unified when
        ''' refactoring.
        ''' </summary>
        Public Property PtoVta() As Integer
            Get
                Return Me.ptoVtaField
            End Get
            Set
                Me.ptoVtaField = value
            End Set
        End Property
        
        Public Property TipoCbte() As Integer
            Get
                Return Me.tipoCbteField
            End Get
            Set
                Me.tipoCbteField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FERecuperaLastCMPResponse
        
        ''' <summary>
        ''' cbte_nro is a 32-bit Integer, while UltNroResponse.value is a 64-bit Long. A reply
        ''' number above 2,147,483,647 cannot be parsed into this field, and deserialization throws
        ''' InvalidOperationException.
        ''' </summary>
        Private cbte_nroField As Integer
        
        ''' <summary>
        ''' Reply-level error block; it is Nothing when the element is absent.
        ''' </summary>
        Private rErrorField As vError
        
        ''' <summary>
        ''' An absent cbte_nro element also reads back as 0, so 0 alone does not show whether the
        ''' service actually returned a number; check RError alongside it.
        ''' </summary>
        Public Property cbte_nro() As Integer
            Get
                Return Me.cbte_nroField
            End Get
            Set
                Me.cbte_nroField = value
            End Set
        End Property
        
        Public Property RError() As vError
            Get
                Return Me.rErrorField
            End Get
            Set
                Me.rErrorField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FEUltNroResponse
        
        ''' <summary>
        ''' The number is wrapped in its own UltNroResponse object, so reading it takes two steps,
        ''' nro.value. nro is Nothing when the element is missing, so test it first.
        ''' </summary>
        Private nroField As UltNroResponse
        
        Private rErrorField As vError
        
        Public Property nro() As UltNroResponse
            Get
                Return Me.nroField
            End Get
            Set
                Me.nroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Checked independently of nro, since either member can be present without the other.
        ''' </summary>
        Public Property RError() As vError
            Get
                Return Me.rErrorField
            End Get
            Set
                Me.rErrorField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class UltNroResponse
        
        ''' <summary>
        ''' Long keeps the full 64-bit range. For example, 3000000000 fits here but would overflow
        ''' an Integer field such as FERecuperaLastCMPResponse.cbte_nro.
        ''' </summary>
        Private valueField As Long
        
        ''' <summary>
        ''' As in FERecuperaQTY, value inside Set refers to the setter parameter, not to this
        ''' property, so the assignment stores the incoming Long.
        ''' </summary>
        Public Property value() As Long
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FERequest
        
        ''' <summary>
        ''' Header written as the Fecr element. If it is left Nothing, XmlSerializer omits the
        ''' element entirely rather than sending an empty header.
        ''' </summary>
        Private fecrField As FECabeceraRequest
        
        ''' <summary>
        ''' The array reference is stored as given, not copied. Changes the caller makes to its
        ''' elements after assignment are therefore what gets serialized.
        ''' </summary>
        Private fedrField As FEDetalleRequest()
        
        Public Property Fecr() As FECabeceraRequest
            Get
                Return Me.fecrField
            End Get
            Set
                Me.fecrField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArrayItem makes Fedr a wrapper element with one FEDetalleRequest child per array
        ''' slot. IsNullable false makes Nothing slots be skipped, so an array of three with one
        ''' Nothing entry yields two children. A Nothing array omits the wrapper, while a
        ''' zero-length array writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("FEDetalleRequest", IsNullable:=false)>  _
        Public Property Fedr() As FEDetalleRequest()
            Get
                Return Me.fedrField
            End Get
            Set
                Me.fedrField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FECabeceraRequest
        
        ''' <summary>
        ''' id is 64-bit, while cantidadreg and presta_serv are 32-bit. With Option Strict Off,
        ''' assigning a Long to those two compiles as an implicit narrowing that throws
        ''' OverflowException at run time if the value does not fit.
        ''' </summary>
        Private idField As Long
        
        ''' <summary>
        ''' Nothing links cantidadreg to the length of Fedr. Assigning either one leaves the other
        ''' as it was.
        ''' </summary>
        Private cantidadregField As Integer
        
        ''' <summary>
        ''' presta_serv is an Integer, not a Boolean, so the serializer writes its digits, for
        ''' example 1. The setter accepts any Int32 without a range check.
        ''' </summary>
        Private presta_servField As Integer
        
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property cantidadreg() As Integer
            Get
                Return Me.cantidadregField
            End Get
            Set
                Me.cantidadregField = value
            End Set
        End Property
        
        Public Property presta_serv() As Integer
            Get
                Return Me.presta_servField
            End Get
            Set
                Me.presta_servField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FEDetalleRequest
        
        ''' <summary>
        ''' Every numeric field of a detail row is a value type, so each one is written on
        ''' serialization even when never set, carrying 0. Only the four date strings can be left
        ''' out, and only by leaving them Nothing.
        ''' </summary>
        Private tipo_docField As Integer
        
        ''' <summary>
        ''' nro_doc is a Long, so an eleven-digit number such as 12345678901 fits. An Integer field
        ''' would reject that value.
        ''' </summary>
        Private nro_docField As Long
        
        Private tipo_cbteField As Integer
        
        Private punto_vtaField As Integer
        
        ''' <summary>
        ''' cbt_desde and cbt_hasta have independent setters. Nothing here checks that one is not
        ''' above the other, and both are sent even when they are equal.
        ''' </summary>
        Private cbt_desdeField As Long
        
        Private cbt_hastaField As Long
        
        ''' <summary>
        ''' The six amounts are Double, and XmlSerializer writes them in culture-invariant form.
        ''' 1234.5 is sent as 1234.5 even on a machine whose culture uses a decimal comma.
        ''' </summary>
        Private imp_totalField As Double
        
        Private imp_tot_concField As Double
        
        Private imp_netoField As Double
        
        Private impto_liqField As Double
        
        Private impto_liq_rniField As Double
        
        Private imp_op_exField As Double
        
        ''' <summary>
        ''' The dates are plain strings, so their text passes through the serializer unchanged. No
        ''' DateTime conversion happens here, and whatever format the text needs must be produced by
        ''' the caller before assignment.
        ''' </summary>
        Private fecha_cbteField As String
        
        Private fecha_serv_desdeField As String
        
        Private fecha_serv_hastaField As String
        
        Private fecha_venc_pagoField As String
        
        Public Property tipo_doc() As Integer
            Get
                Return Me.tipo_docField
            End Get
            Set
                Me.tipo_docField = value
            End Set
        End Property
        
        Public Property nro_doc() As Long
            Get
                Return Me.nro_docField
            End Get
            Set
                Me.nro_docField = value
            End Set
        End Property
        
        Public Property tipo_cbte() As Integer
            Get
                Return Me.tipo_cbteField
            End Get
            Set
                Me.tipo_cbteField = value
            End Set
        End Property
        
        Public Property punto_vta() As Integer
            Get
                Return Me.punto_vtaField
            End Get
            Set
                Me.punto_vtaField = value
            End Set
        End Property
        
        Public Property cbt_desde() As Long
            Get
                Return Me.cbt_desdeField
            End Get
            Set
                Me.cbt_desdeField = value
            End Set
        End Property
        
        Public Property cbt_hasta() As Long
            Get
                Return Me.cbt_hastaField
            End Get
            Set
                Me.cbt_hastaField = value
            End Set
        End Property
        
        Public Property imp_total() As Double
            Get
                Return Me.imp_totalField
            End Get
            Set
                Me.imp_totalField = value
            End Set
        End Property
        
        Public Property imp_tot_conc() As Double
            Get
                Return Me.imp_tot_concField
            End Get
            Set
                Me.imp_tot_concField = value
            End Set
        End Property
        
        Public Property imp_neto() As Double
            Get
                Return Me.imp_netoField
            End Get
            Set
                Me.imp_netoField = value
            End Set
        End Property
        
        Public Property impto_liq() As Double
            Get
                Return Me.impto_liqField
            End Get
            Set
                Me.impto_liqField = value
            End Set
        End Property
        
        Public Property impto_liq_rni() As Double
            Get
                Return Me.impto_liq_rniField
            End Get
            Set
                Me.impto_liq_rniField = value
            End Set
        End Property
        
        Public Property imp_op_ex() As Double
            Get
                Return Me.imp_op_exField
            End Get
            Set
                Me.imp_op_exField = value
            End Set
        End Property
        
        Public Property fecha_cbte() As String
            Get
                Return Me.fecha_cbteField
            End Get
            Set
                Me.fecha_cbteField = value
            End Set
        End Property
        
        Public Property fecha_serv_desde() As String
            Get
                Return Me.fecha_serv_desdeField
            End Get
            Set
                Me.fecha_serv_desdeField = value
            End Set
        End Property
        
        Public Property fecha_serv_hasta() As String
            Get
                Return Me.fecha_serv_hastaField
            End Get
            Set
                Me.fecha_serv_hastaField = value
            End Set
        End Property
        
        Public Property fecha_venc_pago() As String
            Get
                Return Me.fecha_venc_pagoField
            End Get
            Set
                Me.fecha_venc_pagoField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FEResponse
        
        ''' <summary>
        ''' FecResp, FedResp and RError are filled independently from the reply. Any of them can be
        ''' Nothing if its element is absent, so check each before use.
        ''' </summary>
        Private fecRespField As FECabeceraResponse
        
        Private fedRespField As FEDetalleResponse()
        
        Private rErrorField As vError
        
        Public Property FecResp() As FECabeceraResponse
            Get
                Return Me.fecRespField
            End Get
            Set
                Me.fecRespField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On reading, one FEDetalleResponse is created per child element, in document order. The
        ''' array length follows the reply, not the length of the request's Fedr or either
        ''' cantidadreg value.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("FEDetalleResponse", IsNullable:=false)>  _
        Public Property FedResp() As FEDetalleResponse()
            Get
                Return Me.fedRespField
            End Get
            Set
                Me.fedRespField = value
            End Set
        End Property
        
        Public Property RError() As vError
            Get
                Return Me.rErrorField
            End Get
            Set
                Me.rErrorField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FECabeceraResponse
        
        ''' <summary>
        ''' Shares id, cantidadreg and presta_serv with FECabeceraRequest and adds cuit, fecha_cae,
        ''' resultado, motivo and reproceso. The two classes have no common base, so a change to a
        ''' shared member must be repeated by hand.
        ''' </summary>
        Private idField As Long
        
        ''' <summary>
        ''' cuit is a Long, so eleven-digit values deserialize without overflow.
        ''' </summary>
        Private cuitField As Long
        
        Private fecha_caeField As String
        
        Private cantidadregField As Integer
        
        ''' <summary>
        ''' resultado, motivo and reproceso are kept exactly as received and are not interpreted
        ''' here. Any comparison against expected codes belongs to the caller, and a missing element
        ''' leaves Nothing rather than an empty string.
        ''' </summary>
        Private resultadoField As String
        
        Private motivoField As String
        
        Private reprocesoField As String
        
        Private presta_servField As Integer
        
        Public Property id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' fecha_cae is text as received; no date parsing happens on deserialization.
        ''' </summary>
        Public Property fecha_cae() As String
            Get
                Return Me.fecha_caeField
            End Get
            Set
                Me.fecha_caeField = value
            End Set
        End Property
        
        Public Property cantidadreg() As Integer
            Get
                Return Me.cantidadregField
            End Get
            Set
                Me.cantidadregField = value
            End Set
        End Property
        
        Public Property resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property motivo() As String
            Get
                Return Me.motivoField
            End Get
            Set
                Me.motivoField = value
            End Set
        End Property
        
        Public Property reproceso() As String
            Get
                Return Me.reprocesoField
            End Get
            Set
                Me.reprocesoField = value
            End Set
        End Property
        
        Public Property presta_serv() As Integer
            Get
                Return Me.presta_servField
            End Get
            Set
                Me.presta_servField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FEDetalleResponse
        
        ''' <summary>
        ''' Carries the twelve numeric and four date members of FEDetalleRequest and adds cae,
        ''' fecha_vto, resultado and motivo. There is no shared base type, so a change to the common
        ''' members must be made in both classes.
        ''' </summary>
        Private tipo_docField As Integer
        
        Private nro_docField As Long
        
        Private tipo_cbteField As Integer
        
        Private punto_vtaField As Integer
        
        Private cbt_desdeField As Long
        
        Private cbt_hastaField As Long
        
        Private imp_totalField As Double
        
        Private imp_tot_concField As Double
        
        Private imp_netoField As Double
        
        Private impto_liqField As Double
        
        Private impto_liq_rniField As Double
        
        Private imp_op_exField As Double
        
        ''' <summary>
        ''' cae is a String, so leading zeros or any non-digit characters arrive exactly as sent,
        ''' with no numeric conversion.
        ''' </summary>
        Private caeField As String
        
        Private fecha_cbteField As String
        
        Private fecha_serv_desdeField As String
        
        Private fecha_serv_hastaField As String
        
        Private fecha_venc_pagoField As String
        
        Private fecha_vtoField As String
        
        ''' <summary>
        ''' Each detail row has its own resultado and motivo, separate from the fields of the same
        ''' name in FECabeceraResponse. Reading only the header's copy ignores what each row
        ''' reports.
        ''' </summary>
        Private resultadoField As String
        
        Private motivoField As String
        
        Public Property tipo_doc() As Integer
            Get
                Return Me.tipo_docField
            End Get
            Set
                Me.tipo_docField = value
            End Set
        End Property
        
        Public Property nro_doc() As Long
            Get
                Return Me.nro_docField
            End Get
            Set
                Me.nro_docField = value
            End Set
        End Property
        
        Public Property tipo_cbte() As Integer
            Get
                Return Me.tipo_cbteField
            End Get
            Set
                Me.tipo_cbteField = value
            End Set
        End Property
        
        Public Property punto_vta() As Integer
            Get
                Return Me.punto_vtaField
            End Get
            Set
                Me.punto_vtaField = value
            End Set
        End Property
        
        Public Property cbt_desde() As Long
            Get
                Return Me.cbt_desdeField
            End Get
            Set
                Me.cbt_desdeField = value
            End Set
        End Property
        
        Public Property cbt_hasta() As Long
            Get
                Return Me.cbt_hastaField
            End Get
            Set
                Me.cbt_hastaField = value
            End Set
        End Property
        
        Public Property imp_total() As Double
            Get
                Return Me.imp_totalField
            End Get
            Set
                Me.imp_totalField = value
            End Set
        End Property
        
        Public Property imp_tot_conc() As Double
            Get
                Return Me.imp_tot_concField
            End Get
            Set
                Me.imp_tot_concField = value
            End Set
        End Property
        
        Public Property imp_neto() As Double
            Get
                Return Me.imp_netoField
            End Get
            Set
                Me.imp_netoField = value
            End Set
        End Property
        
        Public Property impto_liq() As Double
            Get
                Return Me.impto_liqField
            End Get
            Set
                Me.impto_liqField = value
            End Set
        End Property
        
        Public Property impto_liq_rni() As Double
            Get
                Return Me.impto_liq_rniField
            End Get
            Set
                Me.impto_liq_rniField = value
            End Set
        End Property
        
        Public Property imp_op_ex() As Double
            Get
                Return Me.imp_op_exField
            End Get
            Set
                Me.imp_op_exField = value
            End Set
        End Property
        
        Public Property cae() As String
            Get
                Return Me.caeField
            End Get
            Set
                Me.caeField = value
            End Set
        End Property
        
        Public Property fecha_cbte() As String
            Get
                Return Me.fecha_cbteField
            End Get
            Set
                Me.fecha_cbteField = value
            End Set
        End Property
        
        Public Property fecha_serv_desde() As String
            Get
                Return Me.fecha_serv_desdeField
            End Get
            Set
                Me.fecha_serv_desdeField = value
            End Set
        End Property
        
        Public Property fecha_serv_hasta() As String
            Get
                Return Me.fecha_serv_hastaField
            End Get
            Set
                Me.fecha_serv_hastaField = value
            End Set
        End Property
        
        Public Property fecha_venc_pago() As String
            Get
                Return Me.fecha_venc_pagoField
            End Get
            Set
                Me.fecha_venc_pagoField = value
            End Set
        End Property
        
        Public Property fecha_vto() As String
            Get
                Return Me.fecha_vtoField
            End Get
            Set
                Me.fecha_vtoField = value
            End Set
        End Property
        
        Public Property resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property motivo() As String
            Get
                Return Me.motivoField
            End Get
            Set
                Me.motivoField = value
            End Set
        End Property
        
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.facturaelectronica/")>  _
    Public Class FEConsultaCAEReq
        
        ''' <summary>
        ''' Seven independent query values. cuit_emisor and cbt_nro are 64-bit, and tipo_cbte and
        ''' punto_vta are 32-bit; unset numbers are sent as 0.
        ''' </summary>
        Private cuit_emisorField As Long
        
        Private tipo_cbteField As Integer
        
        Private punto_vtaField As Integer
        
        Private cbt_nroField As Long
        
        ''' <summary>
        ''' Written in invariant form like the amounts of FEDetalleRequest. A value computed as 0.1
        ''' + 0.2 goes out as 0.30000000000000004 unless it is rounded before assignment.
        ''' </summary>
        Private imp_totalField As Double
        
        ''' <summary>
        ''' cae and fecha_cbte are omitted from the XML when left Nothing, unlike the numeric
        ''' members.
        ''' </summary>
        Private caeField As String
        
        Private fecha_cbteField As String
        
        Public Property cuit_emisor() As Long
            Get
                Return Me.cuit_emisorField
            End Get
            Set
                Me.cuit_emisorField = value
            End Set
        End Property
        
        Public Property tipo_cbte() As Integer
            Get
                Return Me.tipo_cbteField
            End Get
            Set
                Me.tipo_cbteField = value
            End Set
        End Property
        
        Public Property punto_vta() As Integer
            Get
                Return Me.punto_vtaField
            End Get
            Set
                Me.punto_vtaField = value
            End Set
        End Property
        
        Public Property cbt_nro() As Long
            Get
                Return Me.cbt_nroField
            End Get
            Set
                Me.cbt_nroField = value
            End Set
        End Property
        
        Public Property imp_total() As Double
            Get
                Return Me.imp_totalField
            End Get
            Set
                Me.imp_totalField = value
            End Set
        End Property
        
        Public Property cae() As String
            Get
                Return Me.caeField
            End Get
            Set
                Me.caeField = value
            End Set
        End Property
        
        Public Property fecha_cbte() As String
            Get
                Return Me.fecha_cbteField
            End Get
            Set
                Me.fecha_cbteField = value
            End Set
        End Property
        
    End Class
    
    ''' <summary>
    ''' A handler receives the sender and the typed args. Reading e.Result inside it rethrows any
    ''' error the call ended with, so check e.Error or e.Cancelled first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FERecuperaQTYRequestCompletedEventHandler(ByVal sender As Object, ByVal e As FERecuperaQTYRequestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FERecuperaQTYRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array. Only index 0 is read, and the reference given to the constructor is
        ''' kept, not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build these args. The base constructor
        ''' stores the exception, cancel flag and user state that RaiseExceptionIfNecessary
        ''' consults.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws TargetInvocationException wrapping Error when one is
        ''' set, or InvalidOperationException when Cancelled is true. Only then is results(0) cast:
        ''' a Nothing element yields Nothing, another type raises InvalidCastException, and a
        ''' Nothing or empty array fails on the index.
        ''' </summary>
        Public ReadOnly Property Result() As FERecuperaQTYResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FERecuperaQTYResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEDummyCompletedEventHandler(ByVal sender As Object, ByVal e As FEDummyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same unwrap order as the other Result properties: rethrow a stored error or cancellation
        ''' first, then cast element zero, here to DummyResponse.
        ''' </summary>
        Public ReadOnly Property Result() As DummyResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FERecuperaLastCMPRequestCompletedEventHandler(ByVal sender As Object, ByVal e As FERecuperaLastCMPRequestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FERecuperaLastCMPRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result yields the whole reply object. Its cbte_nro is 0 both when unset and when the
        ''' service reports 0, so inspect RError too.
        ''' </summary>
        Public ReadOnly Property Result() As FERecuperaLastCMPResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FERecuperaLastCMPResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEUltNroRequestCompletedEventHandler(ByVal sender As Object, ByVal e As FEUltNroRequestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEUltNroRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The cast gives the FEUltNroResponse wrapper. Getting the number still needs nro.value,
        ''' and nro may be Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As FEUltNroResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEUltNroResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEAutRequestCompletedEventHandler(ByVal sender As Object, ByVal e As FEAutRequestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEAutRequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RError travels inside a normal reply, so Error being Nothing on these args does not mean
        ''' the FEResponse carries no error. Check RError, the header and each FedResp row after
        ''' reading Result.
        ''' </summary>
        Public ReadOnly Property Result() As FEResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub FEConsultaCAERequestCompletedEventHandler(ByVal sender As Object, ByVal e As FEConsultaCAERequestCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEConsultaCAERequestCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Follows the same order: a stored exception or cancellation is raised before results(0)
        ''' is cast to FEConsultaCAEResponse, so a failed call never reaches the cast.
        ''' </summary>
        Public ReadOnly Property Result() As FEConsultaCAEResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEConsultaCAEResponse)
            End Get
        End Property
    End Class
    
End Namespace
