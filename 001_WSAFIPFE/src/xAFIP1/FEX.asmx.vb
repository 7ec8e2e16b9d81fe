' Defines the data classes that XmlSerializer reads and writes as the XML messages of the fexv1
' export-invoice web service. There is one credential block for requests, and the rest are reply
' shapes. Each reply wrapper pairs a result with an error block and an event block. The result is
' an array for lists and a single object for the exchange rate, so callers should inspect FEXErr
' before trusting FEXResultGet. Every class carries the same XmlType namespace, so renaming a
' class or property changes the element names on the wire and stops them matching the service's
' messages.
#Region "Imports"

Imports System
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.ServiceModel
Imports System.Security.Cryptography.X509Certificates
Imports WSAFIPFE.WSAFIPFEC
Imports WSAFIPFE.FuncionesComunesWSFE
Imports WSAFIPFE.AccesoLogico
Imports WSAFIPFE.FuncionesComunes
Imports WSAFIPFE.ClasesWSI
Imports WSAFIPFE.xAFIP1

#End Region

Namespace xAFIP1


#Region "Estructuras Request"


    ''' <summary>
    ''' Carries the Token, Sign and Cuit that identify the caller. XmlSerializer needs the implicit
    ''' public parameterless constructor and public read/write properties, so none of these may
    ''' become read-only or gain required constructor arguments.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXAuthRequest
        Public Property Token As String
        Public Property Sign As String
        ''' <summary>
        ''' Long is needed because an eleven-digit number such as 30000000000 exceeds Integer's
        ''' maximum of 2,147,483,647.
        ''' </summary>
        Public Property Cuit As Long
    End Class

#End Region

#Region "Estructuras Response"

#Region "Response de Tipos"
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXResponse_ActividadTipo
        Public Property Id As Long
        Public Property Orden As Short
        ''' <summary>
        ''' The brackets only escape the identifier, and the serialized element name stays Desc.
        ''' </summary>
        Public Property [Desc] As String
    End Class

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class FEXResponse_Actividades
        ''' <summary>
        ''' The empty parentheses after the name are a parameter list, while the trailing () on the
        ''' type makes the result an array. The array stays Nothing when the reply has no result
        ''' element.
        ''' </summary>
        Public Property FEXResultGet() As ClsFEXResponse_ActividadTipo()
        ''' <summary>
        ''' This stays Nothing when the reply has no error element, so read ErrCode only after a
        ''' null check. A present block that lacks an ErrCode element yields 0, not an error.
        ''' </summary>
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class


    ''' <summary>
    ''' This is the error block shared by every reply wrapper here, and one instance holds a single
    ''' code and message.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXErr
        Public Property ErrCode As Integer
        Public Property ErrMsg As String
    End Class

    ''' <summary>
    ''' As with ClsFEXErr, a missing EventCode element deserializes as 0 and a missing EventMsg as
    ''' Nothing.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXEvents
        Public Property EventCode As Integer
        Public Property EventMsg As String
    End Class

#End Region

#Region "Response de OPC"

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXResponse_Opc
        ''' <summary>
        ''' Short limits Opc_Id to -32768 through 32767, and a larger value in a reply makes
        ''' deserialization throw.
        ''' </summary>
        Public Property Opc_Id As Short
        Public Property Opc_Ds As String
        ''' <summary>
        ''' The validity bounds are kept as raw text and nothing here parses or compares them, so
        ''' date logic must convert them first.
        ''' </summary>
        Public Property Opc_vig_desde As String
        Public Property Opc_vig_hasta As String

    End Class

    ''' <summary>
    ''' This wrapper has the same three-part shape as FEXResponse_Actividades, with option entries
    ''' as the result.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class FEXResponse_Opc

        Public Property FEXResultGet() As ClsFEXResponse_Opc()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents

    End Class

#End Region

#Region "Response de CHK Permisos"

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXResponse_CheckPermiso
        ''' <summary>
        ''' The empty parentheses are a parameter list, so Status is a single String, not an array.
        ''' </summary>
        Public Property Status() As String
    End Class

#End Region

#Region "Response de Punto de Venta"

    ''' <summary>
    ''' This is the same result, error and event shape as the other list wrappers.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class FEXResponse_PtoVenta
        Public Property FEXResultGet() As ClsFEXResponse_PtoVenta()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXResponse_LastID
        ''' <summary>
        ''' As with Status, the parentheses make no array, and Id is one Long.
        ''' </summary>
        Public Property Id() As Long
    End Class

#End Region

#Region "Response de CTZ"

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXResponse_Ctz
        ''' <summary>
        ''' Decimal keeps the rate's digits exactly, unlike Double. By contrast,
        ''' ClsFEXResponse_Mon_CON_Cotizacion keeps its rate as text.
        ''' </summary>
        Public Property Mon_ctz As Decimal
        Public Property Mon_fecha As String
    End Class

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class FEXResponse_Ctz
        ''' <summary>
        ''' Unlike the list wrappers, the result here is one object rather than an array, so it is
        ''' Nothing, not empty, when absent.
        ''' </summary>
        Public Property FEXResultGet As ClsFEXResponse_Ctz
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

    ''' <summary>
    ''' This reply has three status strings and no error or event block, so no FEXErr check applies
    ''' to it.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class DummyResponse
        Public Property AppServer As String
        Public Property DbServer As String
        Public Property AuthServer As String
    End Class

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEX_LastCMP_Response
        ''' <summary>
        ''' Long allows voucher numbers past 2,147,483,647, while the date stays unparsed text.
        ''' </summary>
        Public Property Cbte_nro As Long
        Public Property Cbte_fecha As String
    End Class

    ''' <summary>
    ''' Although it sits among the replies, this class repeats the three credential fields of
    ''' ClsFEXAuthRequest and adds a point of sale and voucher type. One object therefore carries
    ''' both identity and query.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEX_LastCMP
        Public Property Token As String
        Public Property Sign As String
        Public Property Cuit As Long

        Public Property Pto_venta As Integer
        ''' <summary>
        ''' Short caps the voucher type at 32767, whereas the point of sale is an Integer.
        ''' </summary>
        Public Property Cbte_Tipo As Short

    End Class

#End Region

#Region "Response de MON con cotizacion "

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class ClsFEXResponse_Mon_CON_Cotizacion
        Public Property Mon_Id As String
        Public Property Mon_Ds As String
        ''' <summary>
        ''' The rate is text here, so it is not checked as a number during deserialization and must
        ''' be parsed before any arithmetic.
        ''' </summary>
        Public Property Mon_ctz As String
        Public Property Fecha_ctz As String
    End Class

    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class FEXResponse_Mon_CON_COTIZACION
        ''' <summary>
        ''' This is an array of currency entries, each with its own rate and rate date, plus the
        ''' usual error and event blocks.
        ''' </summary>
        Public Property FEXResultGet As ClsFEXResponse_Mon_CON_Cotizacion()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class
#End Region

#Region "Response de MON"

    ''' <summary>
    ''' This is the same three-part shape as the other list wrappers, and only the element type of
    ''' FEXResultGet differs.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class FEXResponse_Mon
        Public Property FEXResultGet As ClsFEXResponse_Mon()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class



#End Region

#Region "Response de DST_pais"

    ''' <summary>
    ''' This follows the same pattern, with FEXErr to be checked before FEXResultGet is read.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class FEXResponse_DST_pais
        Public Property FEXResultGet As ClsFEXResponse_DST_pais()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

#End Region

#Region "IDI "

    ''' <summary>
    ''' This is the last list wrapper here, and it follows the same three-part shape.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3062.0"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.fexv1/"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code")>
    Public Class FEXResponse_Idi
        Public Property FEXResultGet As ClsFEXResponse_Idi()
        Public Property FEXErr As ClsFEXErr
        Public Property FEXEvents As ClsFEXEvents
    End Class

#End Region

#End Region


End Namespace
