Imports System.Security.Cryptography
Imports System.Text

Public Class ValrolioTests

    <Fact>
    Public Sub mdhash_DevuelveElMD5EnBase64()
        Dim v As New WSAFIPFE.valrolio()
        Dim esperado As String
        ' The expected value is computed independently here: the MD5 digest of the UTF-8 bytes of
        ' the same text, encoded as Base64.
        Using md5 As MD5 = MD5.Create()
            esperado = Convert.ToBase64String(md5.ComputeHash(Encoding.UTF8.GetBytes("clave de prueba")))
        End Using

        Assert.Equal(esperado, v.mdhash("clave de prueba", 3))
    End Sub

    <Fact>
    Public Sub epson_EnviaUnComandoPorElPuertoAbierto()
        Dim v As New WSAFIPFE.valrolio()

        ' The calls run in order: initialize, open the port, add a field, send. If initialization
        ' fails, UltimoMensajeError is shown as the assertion message.
        Assert.True(v.epsonIniciar(), v.UltimoMensajeError)
        Assert.True(v.epsonOpenPort())
        Assert.True(v.epsonAddDataField(8, 2))
        Assert.True(v.epsonSendCommand())
        ' A return code of zero is required after the send.
        Assert.Equal(0, v.epsonReturnCode)
    End Sub

End Class
