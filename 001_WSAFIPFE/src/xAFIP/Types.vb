Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Types of the export invoice service (wsfex) that this folder's client and Factura use and that the
' folder's other files do not hold, written from their callers, with the XML namespace of the
' folder's other types.
Namespace xAFIP

    ''' <summary>
    ''' XmlSerializer writes each public property as a child element named exactly after it and in
    ''' declaration order, under the namespace given in XmlType; renaming or reordering properties
    ''' in these classes changes the XML the service receives.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXAuthRequest
        Public Property Token As String
        Public Property Sign As String
        ''' <summary>
        ''' Cuit is Long and so goes out as a plain number; being a value type it is always written,
        ''' as 0 when unset, while a Nothing Token or Sign is left out of the XML.
        ''' </summary>
        Public Property Cuit As Long
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXErr
        ''' <summary>
        ''' A response body without the error element leaves the FEXErr property of its wrapper as
        ''' Nothing, so read ErrCode only after checking for that.
        ''' </summary>
        Public Property ErrCode As Integer
        Public Property ErrMsg As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXEvents
        ''' <summary>
        ''' Events use the same code and message pair as errors, and each response wrapper holds
        ''' them next to its result.
        ''' </summary>
        Public Property EventCode As Integer
        Public Property EventMsg As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class Cmp_asoc
        ''' <summary>
        ''' The element name keeps the capital B of CBte_tipo exactly; XML names are case-sensitive,
        ''' so changing it to Cbte_tipo would change what is sent.
        ''' </summary>
        Public Property CBte_tipo As Short
        Public Property Cbte_punto_vta As Short
        Public Property Cbte_nro As Long
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class Item
        Public Property Pro_codigo As String
        Public Property Pro_ds As String
        ''' <summary>
        ''' XmlSerializer writes Decimal values in invariant culture, with a dot as separator,
        ''' whatever the machine culture.
        ''' </summary>
        Public Property Pro_qty As Decimal
        Public Property Pro_umed As Integer
        Public Property Pro_precio_uni As Decimal
        ''' <summary>
        ''' Nothing here ties Pro_total_item to Pro_qty and Pro_precio_uni: for quantity 2 at 10.50
        ''' the caller must set 21.00 itself.
        ''' </summary>
        Public Property Pro_total_item As Decimal
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXRequest
        Public Property Id As Long
        ''' <summary>
        ''' Dates are plain strings, so the serializer sends whatever text the caller set, with no
        ''' formatting or check.
        ''' </summary>
        Public Property Fecha_cbte As String
        Public Property Tipo_cbte As Short
        Public Property Punto_vta As Short
        Public Property Cbte_nro As Long
        Public Property Tipo_expo As Short
        Public Property Permiso_existente As String
        ''' <summary>
        ''' An array property becomes a wrapper element with one child per entry, named after the
        ''' entry type; a Nothing array is left out entirely, while an empty one yields an empty
        ''' wrapper element.
        ''' </summary>
        Public Property Permisos As Permiso()
        Public Property Dst_cmp As Short
        Public Property Cliente As String
        Public Property Cuit_pais_cliente As Long
        Public Property Domicilio_cliente As String
        Public Property Id_impositivo As String
        Public Property Moneda_Id As String
        ''' <summary>
        ''' Rate for Moneda_Id, the same Decimal type as Mon_ctz in the quote lookup result.
        ''' </summary>
        Public Property Moneda_ctz As Decimal
        Public Property Obs_comerciales As String
        Public Property Imp_total As Decimal
        Public Property Obs As String
        ''' <summary>
        ''' Same array rule as Permisos: Nothing omits Cmps_asoc, and an empty array sends an empty
        ''' element.
        ''' </summary>
        Public Property Cmps_asoc As Cmp_asoc()
        Public Property Forma_pago As String
        Public Property Incoterms As String
        ''' <summary>
        ''' Incoterms_Ds exists only in this request class; ClsFEXGetCMPR has Incoterms but no
        ''' description, so copying between the two must skip it.
        ''' </summary>
        Public Property Incoterms_Ds As String
        Public Property Idioma_cbte As Short
        Public Property Items As Item()
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXGetCMPR
        ''' <summary>
        ''' Mirrors ClsFEXRequest field for field, except that it lacks Incoterms_Ds and ends with
        ''' five string fields for the authorization outcome.
        ''' </summary>
        Public Property Id As Long
        Public Property Fecha_cbte As String
        Public Property Tipo_cbte As Short
        Public Property Punto_vta As Short
        Public Property Cbte_nro As Long
        Public Property Tipo_expo As Short
        Public Property Permiso_existente As String
        Public Property Permisos As Permiso()
        Public Property Dst_cmp As Short
        Public Property Cliente As String
        Public Property Cuit_pais_cliente As Long
        Public Property Domicilio_cliente As String
        Public Property Id_impositivo As String
        Public Property Moneda_Id As String
        Public Property Moneda_ctz As Decimal
        Public Property Obs_comerciales As String
        Public Property Imp_total As Decimal
        Public Property Obs As String
        Public Property Cmps_asoc As Cmp_asoc()
        Public Property Forma_pago As String
        Public Property Incoterms As String
        Public Property Idioma_cbte As Short
        Public Property Items As Item()
        ''' <summary>
        ''' The date fields of the outcome are strings too, kept exactly as received.
        ''' </summary>
        Public Property Fecha_cbte_cae As String
        Public Property Fch_venc_Cae As String
        Public Property Cae As String
        Public Property Resultado As String
        Public Property Motivos_Obs As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXOutAuthorize
        ''' <summary>
        ''' Holds the keys of the voucher (Cuit, Tipo_cbte, Punto_vta, Cbte_nro) next to the
        ''' outcome; Cae and its expiry stay Nothing when the reply has no such elements.
        ''' </summary>
        Public Property Id As Long
        Public Property Cuit As Long
        Public Property Tipo_cbte As Short
        Public Property Punto_vta As Short
        Public Property Cbte_nro As Long
        Public Property Cae As String
        Public Property Fch_venc_Cae As String
        Public Property Fch_cbte As String
        Public Property Resultado As String
        Public Property Reproceso As String
        Public Property Motivos_Obs As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponseAuthorize
        ''' <summary>
        ''' Each class in this file whose name starts with FEXResponse has this three-part form, the
        ''' operation's result plus FEXErr and FEXEvents, and any part missing from the XML stays
        ''' Nothing.
        ''' </summary>
        Public Property FEXResultAuth As ClsFEXOutAuthorize
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEX_LastCMP
        ''' <summary>
        ''' Carries the credentials inline with the same names and types as ClsFEXAuthRequest, so
        ''' Token, Sign and Cuit must be filled here too; the point of sale is Pto_venta here but
        ''' Punto_vta in the request class.
        ''' </summary>
        Public Property Token As String
        Public Property Sign As String
        Public Property Cuit As Long
        Public Property Pto_venta As Short
        Public Property Tipo_cbte As Short
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEX_LastCMP_Response
        ''' <summary>
        ''' Cbte_nro is Long, the same type as ClsFEXRequest.Cbte_nro, and Cbte_fecha is kept as
        ''' text.
        ''' </summary>
        Public Property Cbte_nro As Long
        Public Property Cbte_fecha As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponseLast_CMP
        Public Property FEXResult_LastCMP As ClsFEX_LastCMP_Response
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_Tipo_Cbte
        ''' <summary>
        ''' Lookup entries in this file pair an id with a description and, in most of them, validity
        ''' bounds held as strings, so comparing those bounds as dates needs parsing first.
        ''' </summary>
        Public Property Cbte_Id As Short
        Public Property Cbte_Ds As String
        Public Property Cbte_vig_desde As String
        Public Property Cbte_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_Tipo_Cbte
        ''' <summary>
        ''' A reply without the list element leaves FEXResultGet as Nothing rather than an empty
        ''' array, so iterate only after a Nothing check.
        ''' </summary>
        Public Property FEXResultGet As ClsFEXResponse_Tipo_Cbte()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_Tex
        ''' <summary>
        ''' Tex_Id is Short, the type of ClsFEXRequest.Tipo_expo.
        ''' </summary>
        Public Property Tex_Id As Short
        Public Property Tex_Ds As String
        Public Property Tex_vig_desde As String
        Public Property Tex_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_Tex
        Public Property FEXResultGet As ClsFEXResponse_Tex()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_Inc
        ''' <summary>
        ''' Inc_Id is a String, the type of ClsFEXRequest.Incoterms, not a numeric code.
        ''' </summary>
        Public Property Inc_Id As String
        Public Property Inc_Ds As String
        Public Property Inc_vig_desde As String
        Public Property Inc_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_Inc
        Public Property FEXResultGet As ClsFEXResponse_Inc()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_Idi
        ''' <summary>
        ''' Idi_Id is Short, the type of ClsFEXRequest.Idioma_cbte.
        ''' </summary>
        Public Property Idi_Id As Short
        Public Property Idi_Ds As String
        Public Property Idi_vig_desde As String
        Public Property Idi_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_Idi
        Public Property FEXResultGet As ClsFEXResponse_Idi()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_Umed
        ''' <summary>
        ''' Umed_Id is Integer, the type of Item.Pro_umed.
        ''' </summary>
        Public Property Umed_Id As Integer
        Public Property Umed_Ds As String
        Public Property Umed_vig_desde As String
        Public Property Umed_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_Umed
        Public Property FEXResultGet As ClsFEXResponse_Umed()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_Mon
        ''' <summary>
        ''' Mon_Id is a String, the type of Moneda_Id and of the Mon_id argument of the quote
        ''' lookup.
        ''' </summary>
        Public Property Mon_Id As String
        Public Property Mon_Ds As String
        Public Property Mon_vig_desde As String
        Public Property Mon_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_Mon
        Public Property FEXResultGet As ClsFEXResponse_Mon()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_DST_pais
        ''' <summary>
        ''' DST_Codigo is Short, the type of ClsFEXRequest.Dst_cmp, and this pair has no validity
        ''' bounds.
        ''' </summary>
        Public Property DST_Codigo As Short
        Public Property DST_Ds As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_DST_pais
        Public Property FEXResultGet As ClsFEXResponse_DST_pais()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_DST_cuit
        ''' <summary>
        ''' DST_CUIT is Long, the type of Cuit_pais_cliente.
        ''' </summary>
        Public Property DST_CUIT As Long
        Public Property DST_Ds As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_DST_cuit
        Public Property FEXResultGet As ClsFEXResponse_DST_cuit()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_PtoVenta
        ''' <summary>
        ''' Pve_Nro is Integer while ClsFEXRequest.Punto_vta and ClsFEX_LastCMP.Pto_venta are Short,
        ''' so copying it into them narrows the value and overflows above 32767.
        ''' </summary>
        Public Property Pve_Nro As Integer
        ''' <summary>
        ''' The blocked flag and the closing date are both kept as the strings received.
        ''' </summary>
        Public Property Pve_Bloqueado As String
        Public Property Pve_FchBaja As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_PtoVenta
        Public Property FEXResultGet As ClsFEXResponse_PtoVenta()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_Ctz
        ''' <summary>
        ''' Mon_ctz is the Decimal quote for the currency asked for, and Mon_fecha gives its date as
        ''' text.
        ''' </summary>
        Public Property Mon_ctz As Decimal
        Public Property Mon_fecha As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_Ctz
        ''' <summary>
        ''' A single result object rather than an array, matching the one Mon_id sent.
        ''' </summary>
        Public Property FEXResultGet As ClsFEXResponse_Ctz
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_LastID
        ''' <summary>
        ''' Id is Long, the type of ClsFEXRequest.Id.
        ''' </summary>
        Public Property Id As Long
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_LastID
        ''' <summary>
        ''' A single object like the quote result; a reply without it leaves FEXResultGet as
        ''' Nothing, so read Id only after checking.
        ''' </summary>
        Public Property FEXResultGet As ClsFEXResponse_LastID
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class ClsFEXResponse_CheckPermiso
        ''' <summary>
        ''' Status is plain text, and this class does not map it to a Boolean.
        ''' </summary>
        Public Property Status As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class FEXResponse_CheckPermiso
        Public Property FEXResultGet As ClsFEXResponse_CheckPermiso
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fex/")>
    Public Class DummyResponse
        ''' <summary>
        ''' Three status strings returned bare, without the FEXErr and FEXEvents parts of the other
        ''' replies.
        ''' </summary>
        Public Property AppServer As String
        Public Property DbServer As String
        Public Property AuthServer As String
    End Class

End Namespace
