' Stand-in for the fiscal printer host control (ProgId EPSONFPHOSTCONTROLX.EpsonFPHostControl)
' that valrolio reaches through CreateObject. It keeps the port state and the fields of the
' command being built; with no printer behind it, a sent command is only accepted or refused.
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("EPSONFPHOSTCONTROLX.EpsonFPHostControl")>
Public Class EpsonFPHostControl

    Private ReadOnly campos As New List(Of String)
    Private abierto As Boolean

    Public Property commPort As Integer
    Public Property baudRate As Integer
    Public Property protocoltype As Integer
    Public Property ReturnCode As Integer
    Public Property printerstatus As Integer
    Public Property state As Integer
    Public Property fiscalstatus As Integer

    Public Property ExtraFieldsCount As Integer

    ''' <summary>
    ''' Field of the printer's reply; with no printer there is none, so every index gives "".
    ''' </summary>
    Public Function GetExtraField(ByVal nIndex As Integer) As String
        Return ""
    End Function

    Public Function OpenPort() As Boolean
        abierto = True
        Return True
    End Function

    Public Function ClosePort() As Boolean
        abierto = False
        Return True
    End Function

    Public Function addDataField(ByVal campo As Object) As Boolean
        campos.Add(CStr(campo))
        Return True
    End Function

    Public Sub purge()
        campos.Clear()
    End Sub

    ''' <summary>
    ''' Accepts a command only on an open port and with at least one field; either way the fields
    ''' are consumed. ReturnCode is 0 when accepted and 1 when refused.
    ''' </summary>
    Public Function SendCommand() As Boolean
        Dim aceptado As Boolean = abierto AndAlso campos.Count > 0
        campos.Clear()
        ReturnCode = If(aceptado, 0, 1)
        Return aceptado
    End Function

End Class
