Imports System.Security.Cryptography
Imports System.Text

' Types that valrolio uses and no other file holds, written from how valrolio reads and writes
' them. Field names are the names on the wire: the JSON that JavaScriptSerializer writes and reads,
' and the XML of the saved tokens.

''' <summary>
''' Raised with valrolio's keyboard capture; the captured text is read through registroCadena.
''' </summary>
Public Delegate Sub tecladocapturaEventHandler()

''' <summary>
''' Keyboard capture behind valrolio.registroCadena.
''' </summary>
Friend Class teclado
    Friend registrocadena As String = ""
End Class

''' <summary>
''' One REST call: the fields that pami's senasa2022 holds, plus the teleprom login and message
''' fields and the valrolio file fields.
''' </summary>
Friend Class apienvio
    Inherits pami.senasa2022

    Public telepromusuario As String
    Public teleprompassord As String
    Public telepromarchivotoken As String
    Public telepromid As String
    Public telepromnumero As String
    Public telepromtexto As String
    Public teleprom As telepromtoken
    Public dato1 As String
    Public rutaarchivo As String
End Class

''' <summary>
''' Reply of a REST call: senasarespuesta2022's text and list, plus the returned url and the
''' teleprom login token.
''' </summary>
Friend Class apirespuesta
    Inherits pami.senasarespuesta2022

    Public url As String
    Public telepromtoken As telepromtoken
End Class

''' <summary>
''' Token of the teleprom login reply; saved as XML in telepromarchivotoken.
''' </summary>
Public Class telepromtoken
    Public token As String
End Class

''' <summary>
''' Electronic shipping note sent as the JSON body of the aremito call.
''' </summary>
Friend Class apienvioaremito
    Public token As String
    Public devolucion As Integer
    Public nro_aremito As String
    Public cuit_destino As String
    Public fecha_emision As String
    Public productos As apienvioaremitoproducto()

    Friend Class apienvioaremitoproducto
        Public nro_registro As String
        Public cantidad As Double
        Public contenido As Double
    End Class
End Class

''' <summary>
''' Token of the valrolio API: valid for segundos seconds from sello (UTC). apiGuardarToken and
''' apiRestaurarToken keep it as XML.
''' </summary>
Public Class valroliotoken
    Public token As String
    Public segundos As Integer
    Public sello As Date
    Public dato As String
End Class

''' <summary>
''' Request of crptMetodo, filled through the crpt* properties.
''' </summary>
Friend Structure xcbtcCriptoSolicitud
    Dim proveedor As String
    Dim operacion As String
    Dim codigocripto As String
    Dim referenciacripto As String
    Dim version As Int32
End Structure

''' <summary>
''' Reply of crptMetodo, read through the crptResuesta* properties. lista holds one row per
''' item: column 0 and column 1.
''' </summary>
Friend Structure xcbtcCriptoRespuesta
    Dim valor As String
    Dim resulado As Boolean
    Dim listacantidad As Int32
    Dim lista As String(,)
End Structure

''' <summary>
''' Result of a taxpayer lookup, read through the cuit* properties.
''' </summary>
Friend Class mdbuscarCUIT
    Friend numeroerror As String
    Friend mensajeerror As String
    Friend cuit As String
    Friend denominacion As String
    Friend ganancia As String
    Friend iva As String
    Friend monotributo As String
    Friend actividad As String
    Friend soc As String
    Friend fecha As String
    Friend empleador As String
End Class

''' <summary>
''' Signing of the exchange's account requests: a millisecond timestamp and the HMAC-SHA256 of the
''' query string, in lower-case hexadecimal.
''' </summary>
Friend Class mdBinance
    Friend ReadOnly Property ahora As String
        Get
            Return CLng((DateTime.UtcNow - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalMilliseconds).ToString()
        End Get
    End Property

    Friend Function Sign(ByVal datos As String, ByVal clave As String) As String
        Using hmac As New HMACSHA256(Encoding.UTF8.GetBytes(clave))
            Dim firma As Byte() = hmac.ComputeHash(Encoding.UTF8.GetBytes(datos))
            Return BitConverter.ToString(firma).Replace("-", "").ToLower()
        End Using
    End Function
End Class
