Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Types of the bonus invoice service v1 (wsbfev1) that this folder's client and Factura use and that the
' folder's other files do not hold, written from their callers, with the XML namespace of the
' folder's other types.
Namespace bAFIPTest1

    ''' <summary>
    ''' Item entries are sent in Items of ClsBFERequest and read back in Items of ClsBFEGetCMPR.
    ''' Each is written as child elements in the bfev1 namespace from XmlType, in declaration order
    ''' in practice.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class Item
        Public Property Pro_codigo_ncm As String
        Public Property Pro_codigo_sec As String
        Public Property Pro_ds As String
        ''' <summary>
        ''' The quantity, price, discount and total are four independent Doubles, and nothing in
        ''' these types derives one from another. For 3 units at 10 with Imp_bonif 5, the caller
        ''' must itself store 25 in Imp_total.
        ''' </summary>
        Public Property Pro_qty As Double
        Public Property Pro_umed As Integer
        Public Property Pro_precio_uni As Double
        Public Property Imp_bonif As Double
        Public Property Imp_total As Double
        ''' <summary>
        ''' Short, so an implicit assignment above 32767 throws OverflowException under Option
        ''' Strict Off.
        ''' </summary>
        Public Property Iva_id As Short
    End Class

    ''' <summary>
    ''' Listed under CbtesAsoc of ClsBFERequest. Every member except Fecha_cbte is a value type, so
    ''' an unset CbteAsoc still sends 0 for its four numbers.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class CbteAsoc
        Public Property Tipo_cbte As Short
        Public Property Punto_vta As Integer
        Public Property Cbte_nro As Long
        ''' <summary>
        ''' Long, so an 11-digit number fits where Integer would overflow.
        ''' </summary>
        Public Property Cuit As Long
        Public Property Fecha_cbte As String
    End Class

    ''' <summary>
    ''' Id and Valor are both strings, so an entry is sent as two text elements. A member left
    ''' Nothing is dropped, leaving an Opcional element with fewer children.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class Opcional
        Public Property Id As String
        Public Property Valor As String
    End Class

    ''' <summary>
    ''' Passed as Cmp to Service.BFEAuthorize. XmlSerializer writes it member by member, with the
    ''' arrays as wrapper elements holding Item, CbteAsoc and Opcional children.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFERequest
        Public Property Id As Long
        Public Property Tipo_doc As Short
        ''' <summary>
        ''' Long, for the same 11-digit reason as Cuit on CbteAsoc.
        ''' </summary>
        Public Property Nro_doc As Long
        Public Property Zona As Short
        Public Property Tipo_cbte As Short
        Public Property Punto_vta As Integer
        Public Property Cbte_nro As Long
        ''' <summary>
        ''' Each amount is set separately and none is computed from another; for example, Imp_total
        ''' is not derived from Imp_neto and Impto_liq, so keeping them consistent is the caller's
        ''' job.
        ''' </summary>
        Public Property Imp_total As Double
        Public Property Imp_tot_conc As Double
        Public Property Imp_neto As Double
        Public Property Impto_liq As Double
        Public Property Impto_liq_rni As Double
        Public Property Imp_op_ex As Double
        Public Property Imp_perc As Double
        Public Property Imp_iibb As Double
        Public Property Imp_perc_mun As Double
        Public Property Imp_internos As Double
        Public Property Imp_moneda_Id As String
        ''' <summary>
        ''' Written culture-invariant, and sent together with Imp_moneda_Id as assigned, with no
        ''' lookup against BFEGetPARAM_MON or BFEGetCotizacion.
        ''' </summary>
        Public Property Imp_moneda_ctz As Double
        Public Property Fecha_cbte As String
        ''' <summary>
        ''' Leaving this Nothing omits the element from the request.
        ''' </summary>
        Public Property Fecha_vto_pago As String
        Public Property Items As Item()
        ''' <summary>
        ''' CbtesAsoc and Opcionales follow the Items rule: Nothing omits the element, and an empty
        ''' array sends an empty wrapper.
        ''' </summary>
        Public Property CbtesAsoc As CbteAsoc()
        Public Property Opcionales As Opcional()
        ''' <summary>
        ''' A String, omitted from the request when Nothing.
        ''' </summary>
        Public Property CanMisMonExt As String
        ''' <summary>
        ''' This Integer has no Specified companion, so it is always written; left unset, it goes
        ''' out as 0.
        ''' </summary>
        Public Property CondicionIVAReceptorId As Integer
    End Class

    ''' <summary>
    ''' Passed as Cmp to Service.BFEGetCMP. All three members are value types, so each is always
    ''' sent, as 0 if unset.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEGetCMP
        Public Property Tipo_cbte As Short
        Public Property Punto_vta As Integer
        Public Property Cbte_nro As Long
    End Class

    ''' <summary>
    ''' Read from the BFEGetCMP reply, where missing elements leave strings and arrays Nothing and
    ''' numbers 0.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEGetCMPR
        Public Property Id As Long
        Public Property Cuit As Long
        Public Property Tipo_doc As Short
        Public Property Nro_doc As Long
        Public Property Zona As Short
        Public Property Tipo_cbte As Short
        Public Property Punto_vta As Integer
        Public Property Cbte_nro As Long
        Public Property Imp_total As Double
        Public Property Imp_tot_conc As Double
        Public Property Imp_neto As Double
        Public Property Impto_liq As Double
        Public Property Impto_liq_rni As Double
        Public Property Imp_op_ex As Double
        Public Property Imp_perc As Double
        Public Property Imp_iibb As Double
        Public Property Imp_perc_mun As Double
        Public Property Imp_internos As Double
        Public Property Imp_moneda_Id As String
        Public Property Imp_moneda_ctz As Double
        ''' <summary>
        ''' These date members are kept as the reply's text, with no DateTime parsing.
        ''' </summary>
        Public Property Fecha_cbte_orig As String
        Public Property Fecha_cbte_cae As String
        Public Property Fch_venc_Cae As String
        Public Property Cae As String
        Public Property Resultado As String
        Public Property Obs As String
        Public Property Items As Item()
        Public Property CanMisMonExt As String
        ''' <summary>
        ''' Read this together with the flag below: a 0 here is a received value only when
        ''' CondicionIVAReceptorIdSpecified is True.
        ''' </summary>
        Public Property CondicionIVAReceptorId As Integer
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, yet XmlSerializer still pairs it with
        ''' CondicionIVAReceptorId by its Specified suffix. On reading, it becomes True only when
        ''' that element was present; on writing, the Id is emitted only when the flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property CondicionIVAReceptorIdSpecified As Boolean
    End Class

    ''' <summary>
    ''' Return type of Service.BFEGetCMP. Each of the three members is Nothing when its element is
    ''' absent, so check both BFEErr and BFEResultGet before use.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class BFEGetCMPResponse
        Public Property BFEResultGet As ClsBFEGetCMPR
        Public Property BFEErr As ClsBFEErr
        Public Property BFEEvents As ClsBFEEvents
    End Class

    ''' <summary>
    ''' Every member is text except Id and Cuit, and Fch_venc_Cae and Fch_cbte stay as the reply's
    ''' date strings.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEOutAuthorize
        Public Property Id As Long
        Public Property Cuit As Long
        Public Property Cae As String
        Public Property Fch_venc_Cae As String
        Public Property Fch_cbte As String
        Public Property Resultado As String
        Public Property Reproceso As String
        Public Property Obs As String
    End Class

    ''' <summary>
    ''' Return type of Service.BFEAuthorize. A reply carrying only BFEErr leaves BFEResultAuth
    ''' Nothing, so reading BFEResultAuth.Cae without a check throws NullReferenceException.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class BFEResponseAuthorize
        Public Property BFEResultAuth As ClsBFEOutAuthorize
        Public Property BFEErr As ClsBFEErr
        Public Property BFEEvents As ClsBFEEvents
    End Class

    ''' <summary>
    ''' Return type of Service.BFEGetLast_CMP, with the payload under BFEResult_LastCMP.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class BFEResponseLast_CMP
        Public Property BFEResult_LastCMP As ClsBFE_LastCMP_Response
        Public Property BFEErr As ClsBFEErr
        Public Property BFEEvents As ClsBFEEvents
    End Class

    ''' <summary>
    ''' Return type of Service.BFEGetLast_ID, holding a single result object.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class BFEResponse_LastID
        Public Property BFEResultGet As ClsBFEResponse_LastID
        Public Property BFEErr As ClsBFEErr
        Public Property BFEEvents As ClsBFEEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class BFEResponse_Tipo_Cbte
        ''' <summary>
        ''' One entry is created per listed row; an absent list leaves the array Nothing.
        ''' </summary>
        Public Property BFEResultGet As ClsBFEResponse_Tipo_Cbte()
        Public Property BFEErr As ClsBFEErr
        Public Property BFEEvents As ClsBFEEvents
    End Class

    ''' <summary>
    ''' Every member is a string, so codes and the Mon_vig_desde and Mon_vig_hasta values stay as
    ''' received.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEResponse_Mon
        Public Property Mon_Id As String
        Public Property Mon_Ds As String
        Public Property Mon_vig_desde As String
        Public Property Mon_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEResponse_Umed
        ''' <summary>
        ''' Integer, matching Pro_umed on Item.
        ''' </summary>
        Public Property Umed_Id As Integer
        Public Property Umed_Ds As String
        Public Property Umed_vig_desde As String
        Public Property Umed_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class BFEResponse_Umed
        ''' <summary>
        ''' An array of rows, Nothing when the reply has no list.
        ''' </summary>
        Public Property BFEResultGet As ClsBFEResponse_Umed()
        Public Property BFEErr As ClsBFEErr
        Public Property BFEEvents As ClsBFEEvents
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEResponse_Zon
        ''' <summary>
        ''' Short, matching Zona on ClsBFERequest.
        ''' </summary>
        Public Property Zon_Id As Short
        Public Property Zon_Ds As String
        Public Property Zon_vig_desde As String
        Public Property Zon_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEResponse_Tipo_IVA
        ''' <summary>
        ''' Short, matching Iva_id on Item.
        ''' </summary>
        Public Property IVA_Id As Short
        Public Property IVA_Ds As String
        Public Property IVA_vig_desde As String
        Public Property IVA_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEResponse_Tipo_doc
        ''' <summary>
        ''' Short, matching Tipo_doc on ClsBFERequest.
        ''' </summary>
        Public Property Doc_Id As Short
        Public Property Doc_Ds As String
        Public Property Doc_vig_desde As String
        Public Property Doc_vig_hasta As String
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.bfev1/")>
    Public Class ClsBFEResponse_NCM
        ''' <summary>
        ''' A String, like Pro_codigo_ncm on Item, so a code with leading zeros keeps them.
        ''' </summary>
        Public Property NCM_Codigo As String
        Public Property NCM_Ds As String
        Public Property NCM_Nota As String
        Public Property NCM_vig_desde As String
        Public Property NCM_vig_hasta As String
    End Class

End Namespace
