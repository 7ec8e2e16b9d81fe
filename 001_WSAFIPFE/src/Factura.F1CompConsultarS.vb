' Overloads of F1CompConsultar that convert string arguments with CInt, which throws on
' non-numeric text, or read the voucher key from the current header and detail fields.
Imports System.Xml.XPath
Imports System.Xml.Serialization

Partial Public Class Factura
    Public Function F1CompConsultarS(ByVal iPtoVta As Integer, ByVal iCbteTipo As Integer, ByVal strCbteNro As String) As Boolean
        Return F1CompConsultar(iPtoVta, iCbteTipo, CInt(strCbteNro))
    End Function
    Public Function F1CompConsultarSS(ByVal iPtoVta As String, ByVal iCbteTipo As Integer, ByVal strCbteNro As String) As Boolean
        Return F1CompConsultar(CInt(iPtoVta), iCbteTipo, CInt(strCbteNro))
    End Function
    Public Function F1CompConsultarST() As Boolean
        ' Both indices are reset to zero before reusing the header and detail values as the lookup
        ' key.
        Me.f1Indice = 0
        Me.f1IndiceItem = 0
        Return F1CompConsultar(F1CabeceraPtoVta, F1CabeceraCbteTipo, F1DetalleCbteDesde)
    End Function
End Class
