Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

' Types of the depositary notices service (wDigDepFiel) that this folder's client and Factura use,
' written from their callers, with the values typed as Factura holds them and the XML namespace
' of the client.
Namespace dAFIPTest

    ''' <summary>
    ''' Credentials passed first to AvisoDigit and AvisoRecepAcept. Auto-properties serialize as
    ''' child elements named as declared, and a Nothing string is left out of the XML.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.wDigDepFiel/")>
    Public Class Autenticacion
        Public Property Token As String
        Public Property Sign As String
        Public Property Cuit As String
        Public Property TipoAgente As String
        Public Property Rol As String
    End Class

    ''' <summary>
    ''' Element names follow the property casing, lower-case codigo and cantidad here, so renaming a
    ''' property changes the XML sent.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.wDigDepFiel/")>
    Public Class Familia
        Public Property codigo As String
        Public Property cantidad As Integer
    End Class

    ''' <summary>
    ''' Return type of both notice operations; codError reads as 0 when its element is missing.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.wDigDepFiel/")>
    Public Class Recibo
        Public Property codError As Integer
        Public Property descError As String
    End Class

    ''' <summary>
    ''' Reply of Dummy: three strings, each Nothing when its element is absent.
    ''' </summary>
    <System.Serializable(),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="http://ar.gov.afip.dif.wDigDepFiel/")>
    Public Class WsDummyResponse
        Public Property appserver As String
        Public Property dbserver As String
        Public Property authserver As String
    End Class

End Namespace
