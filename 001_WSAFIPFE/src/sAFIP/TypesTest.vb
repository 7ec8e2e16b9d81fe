Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Types of the surety insurance service (wsseg) that this folder's client and Factura use and that the
' folder's other files do not hold, written from their callers, with the XML namespace of the
' folder's other types.
Namespace sAFIPTest

    ''' <summary>
    ''' sAFIPTest mirror of the credential type. It shares the sAFIP XML shape but is a separate CLR
    ''' type, so a sAFIP.ClsSEGAuthRequest cannot be passed to sAFIPTest.Service.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGAuthRequest
        ''' <summary>
        ''' Token and Sign go out as given; Nothing drops the element from the request.
        ''' </summary>
        Public Property Token As String
        Public Property Sign As String
        ''' <summary>
        ''' A Long value type, always serialized, so an unassigned Cuit is sent as 0.
        ''' </summary>
        Public Property Cuit As Long
    End Class

    ''' <summary>
    ''' Error part of every reply wrapper in this namespace. It stays Nothing when the reply has no
    ''' SEGErr element.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGErr
        Public Property ErrCode As Integer
        Public Property ErrMsg As String
    End Class

    ''' <summary>
    ''' Event part of the reply wrappers, with the same layout as ClsSEGErr.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGEvents
        Public Property EventCode As Integer
        Public Property EventMsg As String
    End Class

    ''' <summary>
    ''' Line item shared by the request (ClsSEGRequest) and the fetched record (ClsSEGGetCMPR), so
    ''' one Item type both reads and writes.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class Item
        Public Property Poliza As String
        Public Property Endoso As String
        Public Property Ds As String
        ''' <summary>
        ''' Qty, prices and totals are Doubles. XmlSerializer writes them in invariant form, so the
        ''' machine's decimal separator never reaches the XML.
        ''' </summary>
        Public Property Qty As Double
        Public Property Precio_uni As Double
        Public Property Imp_valor_aseg As Double
        Public Property Imp_moneda_vaseg As Double
        ''' <summary>
        ''' A Short, so a reply value outside the Short range makes the whole response fail to
        ''' deserialize.
        ''' </summary>
        Public Property Iva_id As Short
        Public Property Imp_bonif As Double
        Public Property Imp_total As Double
    End Class

    ''' <summary>
    ''' Request body sent as Cmp to SEGAuthorize. Most fields share name and type with
    ''' ClsSEGGetCMPR, so a fetched record can be copied back property by property, but
    ''' ClsSEGGetCMPR has Fecha_cbte_orig and Fecha_cbte_cae instead of Fecha_cbte.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGRequest
        ''' <summary>
        ''' Value-type fields like Id are always written, so an Id that was never set is sent as 0.
        ''' </summary>
        Public Property Id As Long
        Public Property Tipo_doc As Short
        Public Property Nro_doc As Long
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
        ''' <summary>
        ''' Imp_moneda_Id is a String, the type of ClsSEGResponse_Mon.Mon_Id; Nothing leaves the
        ''' element out.
        ''' </summary>
        Public Property Imp_moneda_Id As String
        Public Property Imp_moneda_ctz As Double
        Public Property Imp_otrib_prov As Double
        ''' <summary>
        ''' Passed through as text with no formatting, so the caller decides the date layout.
        ''' </summary>
        Public Property Fecha_cbte As String
        ''' <summary>
        ''' Sent as an Items element with one Item child per array entry. Nothing omits it, and a
        ''' zero-length array sends it empty.
        ''' </summary>
        Public Property Items As Item()
    End Class

    ''' <summary>
    ''' Selector sent as Cmp to SEGGetCMP. All three fields are value types, so each is sent even
    ''' when left at 0.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGGetCMP
        Public Property Tipo_cbte As Short
        Public Property Punto_vta As Integer
        Public Property Cbte_nro As Long
    End Class

    ''' <summary>
    ''' Result part of SEGGetCMP. The request-side fields of ClsSEGRequest come back alongside Cuit,
    ''' Cae, Resultado and Obs, all as the raw strings or numbers in the reply.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGGetCMPR
        Public Property Id As Long
        Public Property Cuit As Long
        Public Property Tipo_doc As Short
        Public Property Nro_doc As Long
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
        Public Property Imp_otrib_prov As Double
        ''' <summary>
        ''' The dates and Cae stay strings; deserialization does no parsing or validation beyond
        ''' reading the text.
        ''' </summary>
        Public Property Fecha_cbte_orig As String
        Public Property Fecha_cbte_cae As String
        Public Property Fch_venc_Cae As String
        Public Property Cae As String
        Public Property Resultado As String
        Public Property Obs As String
        ''' <summary>
        ''' Reuses the request's Item type. A missing Items element leaves Nothing, and an empty one
        ''' gives a zero-length array.
        ''' </summary>
        Public Property Items As Item()
    End Class

    ''' <summary>
    ''' SEGGetCMP reply wrapper holding the record, the error and the events; each is Nothing when
    ''' absent from the reply.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class SEGGetCMPResponse
        Public Property SEGResultGet As ClsSEGGetCMPR
        Public Property SEGErr As ClsSEGErr
        Public Property SEGEvents As ClsSEGEvents
    End Class

    ''' <summary>
    ''' Result part of SEGAuthorize. Id and Cuit read 0 when absent, and the strings read Nothing.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGOutAuthorize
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
    ''' SEGAuthorize reply wrapper, returned by the client unchecked. Test SEGResultAuth for Nothing
    ''' before reading Cae, or a missing element throws NullReferenceException.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class SEGResponseAuthorize
        Public Property SEGResultAuth As ClsSEGOutAuthorize
        Public Property SEGErr As ClsSEGErr
        Public Property SEGEvents As ClsSEGEvents
    End Class

    ''' <summary>
    ''' Single argument of SEGGetLast_CMP. It holds the credentials and the Pto_venta and Tipo_cbte
    ''' selection in one object, sent as the element named Auth.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEG_LastCMP
        Public Property Token As String
        Public Property Sign As String
        Public Property Cuit As Long
        ''' <summary>
        ''' Pto_venta is an Integer like ClsSEGRequest.Punto_vta, though the names differ; each goes
        ''' on the wire under its own name.
        ''' </summary>
        Public Property Pto_venta As Integer
        Public Property Tipo_cbte As Short
    End Class

    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEG_LastCMP_Response
        ''' <summary>
        ''' Cbte_nro is a Long, the type of ClsSEGRequest.Cbte_nro, so it can be assigned there
        ''' directly. It reads 0 when the reply lacks it.
        ''' </summary>
        Public Property Cbte_nro As Long
        ''' <summary>
        ''' Cbte_fecha stays an unparsed string.
        ''' </summary>
        Public Property Cbte_fecha As String
    End Class

    ''' <summary>
    ''' SEGGetLast_CMP reply wrapper. Its result part is named SEGResult_LastCMP rather than
    ''' SEGResultGet, so only a reply element of that name fills it.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class SEGResponseLast_CMP
        Public Property SEGResult_LastCMP As ClsSEG_LastCMP_Response
        Public Property SEGErr As ClsSEGErr
        Public Property SEGEvents As ClsSEGEvents
    End Class

    ''' <summary>
    ''' Result of SEGGetLast_ID. An absent Id reads 0, the same as a real 0.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGResponse_LastID
        Public Property Id As Long
    End Class

    ''' <summary>
    ''' SEGGetLast_ID reply wrapper with the usual result, error and event parts.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class SEGResponse_LastID
        Public Property SEGResultGet As ClsSEGResponse_LastID
        Public Property SEGErr As ClsSEGErr
        Public Property SEGEvents As ClsSEGEvents
    End Class

    ''' <summary>
    ''' One row of the SEGGetPARAM_Tipo_Cbte list. Cbte_Id is a Short, like ClsSEGRequest.Tipo_cbte.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGResponse_Tipo_Cbte
        Public Property Cbte_Id As Short
        Public Property Cbte_Ds As String
        ''' <summary>
        ''' Validity bounds are kept as strings, so comparing them with a date needs parsing by the
        ''' caller.
        ''' </summary>
        Public Property Cbte_vig_desde As String
        Public Property Cbte_vig_hasta As String
    End Class

    ''' <summary>
    ''' Array result: one SEGResultGet element holds a child per row, named after the item class, so
    ''' renaming ClsSEGResponse_Tipo_Cbte stops rows from being read. An empty element gives a
    ''' zero-length array, and a missing one gives Nothing.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class SEGResponse_Tipo_Cbte
        Public Property SEGResultGet As ClsSEGResponse_Tipo_Cbte()
        Public Property SEGErr As ClsSEGErr
        Public Property SEGEvents As ClsSEGEvents
    End Class

    ''' <summary>
    ''' One row of the SEGGetPARAM_MON list. Mon_Id is a String, the type of
    ''' ClsSEGRequest.Imp_moneda_Id.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGResponse_Mon
        Public Property Mon_Id As String
        Public Property Mon_Ds As String
        Public Property Mon_vig_desde As String
        Public Property Mon_vig_hasta As String
    End Class

    ''' <summary>
    ''' Array reply read like SEGResponse_Tipo_Cbte, with ClsSEGResponse_Mon children.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class SEGResponse_Mon
        Public Property SEGResultGet As ClsSEGResponse_Mon()
        Public Property SEGErr As ClsSEGErr
        Public Property SEGEvents As ClsSEGEvents
    End Class

    ''' <summary>
    ''' One row of the SEGGetPARAM_Tipo_IVA list. IVA_Id is a Short, the type of Item.Iva_id.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGResponse_Tipo_IVA
        Public Property IVA_Id As Short
        Public Property IVA_Ds As String
        Public Property IVA_vig_desde As String
        Public Property IVA_vig_hasta As String
    End Class

    ''' <summary>
    ''' Array reply for SEGGetPARAM_Tipo_IVA, with children named ClsSEGResponse_Tipo_IVA.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class SEGResponse_Tipo_IVA
        Public Property SEGResultGet As ClsSEGResponse_Tipo_IVA()
        Public Property SEGErr As ClsSEGErr
        Public Property SEGEvents As ClsSEGEvents
    End Class

    ''' <summary>
    ''' One row of the SEGGetPARAM_Tipo_doc list. Doc_Id is a Short, the type of
    ''' ClsSEGRequest.Tipo_doc.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class ClsSEGResponse_Tipo_doc
        Public Property Doc_Id As Short
        Public Property Doc_Ds As String
        Public Property Doc_vig_desde As String
        Public Property Doc_vig_hasta As String
    End Class

    ''' <summary>
    ''' Array reply for SEGGetPARAM_Tipo_doc, with children named ClsSEGResponse_Tipo_doc.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class SEGResponse_Tipo_doc
        Public Property SEGResultGet As ClsSEGResponse_Tipo_doc()
        Public Property SEGErr As ClsSEGErr
        Public Property SEGEvents As ClsSEGEvents
    End Class

    ''' <summary>
    ''' Reply of SEGDummy, which sends no credentials. Its three strings are Nothing for any element
    ''' the reply omits.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.seg/")>
    Public Class DummyResponse
        Public Property AppServer As String
        Public Property DbServer As String
        Public Property AuthServer As String
    End Class

    ''' <summary>
    ''' Outcome of an asynchronous SEGAuthorize call: the raw results plus the error and cancel flag
    ''' kept by AsyncCompletedEventArgs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGAuthorizeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Entry 0 is the reply wrapper, and nothing is cast until Result is read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The constructor is Friend, so only this assembly can construct it. The array reference
        ''' is stored, not copied.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SEGResponseAuthorize
            Get
                ' Throws TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled; otherwise results(0) is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the same wrapper instance on every read, because casting does not copy
                ' it.
                Return CType(Me.results(0), SEGResponseAuthorize)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern for SEGGetCMP, with Result typed as SEGGetCMPResponse.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGGetCMPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SEGGetCMPResponse
            Get
                ' Reading Result after a failed or cancelled call throws instead of yielding
                ' Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), SEGGetCMPResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern for SEGGetPARAM_Tipo_doc, with Result typed as SEGResponse_Tipo_doc.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGGetPARAM_Tipo_docCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SEGResponse_Tipo_doc
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), SEGResponse_Tipo_doc)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern for SEGGetPARAM_Tipo_IVA, with Result typed as SEGResponse_Tipo_IVA.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGGetPARAM_Tipo_IVACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SEGResponse_Tipo_IVA
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), SEGResponse_Tipo_IVA)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern for SEGGetPARAM_Tipo_Cbte, whose Result casts to the array-bearing
    ''' SEGResponse_Tipo_Cbte wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGGetPARAM_Tipo_CbteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SEGResponse_Tipo_Cbte
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), SEGResponse_Tipo_Cbte)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern for SEGGetPARAM_MON, with Result typed as SEGResponse_Mon.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGGetPARAM_MONCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SEGResponse_Mon
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), SEGResponse_Mon)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This class and the next two mirror the sAFIP classes of the same names, but each Result
    ''' casts to the sAFIPTest reply wrapper, not the sAFIP one.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGGetLast_IDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SEGResponse_LastID
            Get
                ' The guard runs before the cast, so an error or cancellation surfaces as an
                ' exception rather than as a Nothing result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), SEGResponse_LastID)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DummyResponse
            Get
                ' The cast targets sAFIPTest.DummyResponse, so passing in results from the sAFIP
                ' client would fail with InvalidCastException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), DummyResponse)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class SEGGetLast_CMPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SEGResponseLast_CMP
            Get
                ' Entry 0 must be an sAFIPTest.SEGResponseLast_CMP for this cast to succeed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0), SEGResponseLast_CMP)
            End Get
        End Property
    End Class

End Namespace
