' Test client certificates for the stand-in login service, made by stubs/mkcert: a fresh one
' for each session, since the login service gives one ticket per certificate and service.
' The test classes run one after another: with several starting at once, Mono 6.8 was seen to end
' the test host with a SIGSEGV in its native code now and then.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Certificados

    Public Const Cuit As String = "20123456786"
    Public Const Clave As String = "test"

    Public Function Nuevo() As String
        Dim raiz As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(raiz.FullName, "stubs", "mkcert"))
            raiz = raiz.Parent
        Loop
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim p As Process = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(raiz.FullName, "stubs", "mkcert") & """ " & Cuit & " """ & carpeta & """ " & Clave) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim certificado As String = p.StandardOutput.ReadToEnd().Trim()
        p.WaitForExit()
        Return certificado
    End Function

    ' A Factura started in test mode with a fresh certificate, as a COM caller starts it.
    Public Function FacturaEnTest() As WSAFIPFE.Factura
        Dim fe As New WSAFIPFE.Factura
        fe.iniciar(WSAFIPFE.Factura.modoFiscal.Test, Cuit, Nuevo(), "")
        fe.ArchivoCertificadoPassword = Clave
        Return fe
    End Function

End Module
