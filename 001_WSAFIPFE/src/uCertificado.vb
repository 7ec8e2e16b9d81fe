''' <summary>
''' Loads the X.509 certificate, with its private key, that signs the requests sent to the login
''' service. A failure throws; the message is also appended to the error file when one is named.
''' </summary>
Friend Class uCertificado

    ''' <summary>
    ''' Reads a PKCS#12 file (.pfx / .p12) opened with strPassword. The file format is recognised
    ''' from its contents, so iTipoPassword does not change how it is read.
    ''' </summary>
    Public Shared Function ObtieneCertificadoDesdeArchivo(ByVal strRutaCertificado As String, _
                                                          ByVal strArchivoError As String, _
                                                          ByVal strPassword As String, _
                                                          ByVal iTipoPassword As Integer) As System.Security.Cryptography.X509Certificates.X509Certificate2
        Try
            If strPassword Is Nothing Then strPassword = ""
            Return New System.Security.Cryptography.X509Certificates.X509Certificate2(strRutaCertificado, strPassword)
        Catch ex As Exception
            RegistrarError(strArchivoError, "Certificado " & strRutaCertificado & ": " & ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Reads the certificate from the text itself: the Base64 of a PKCS#12 without password.
    ''' </summary>
    Public Shared Function ObtieneCertificadoDesdeVariable(ByVal strCertificado As String, _
                                                           ByVal strArchivoError As String) As System.Security.Cryptography.X509Certificates.X509Certificate2
        Try
            Dim bytesCertificado As Byte() = System.Convert.FromBase64String(strCertificado)
            Return New System.Security.Cryptography.X509Certificates.X509Certificate2(bytesCertificado, "")
        Catch ex As Exception
            RegistrarError(strArchivoError, "Certificado: " & ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Appends one dated line to the error file; nothing is written when no file is named.
    ''' </summary>
    Friend Shared Sub RegistrarError(ByVal strArchivoError As String, ByVal strMensaje As String)
        If strArchivoError Is Nothing OrElse strArchivoError.Trim = "" Then Exit Sub
        Try
            System.IO.File.AppendAllText(strArchivoError, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strMensaje & vbCrLf)
        Catch
        End Try
    End Sub

End Class

''' <summary>
''' Signs a message as CMS (PKCS#7) SignedData.
''' </summary>
Friend Class Certificado

    ''' <summary>
    ''' Returns the DER encoding of a SignedData that carries bytesMensaje itself (not detached),
    ''' signed with the private key of certFirmante, whose certificate goes along.
    ''' </summary>
    Public Shared Function FirmaBytesMensaje(ByVal bytesMensaje As Byte(), _
                                             ByVal certFirmante As System.Security.Cryptography.X509Certificates.X509Certificate2) As Byte()
        Dim contenido As New System.Security.Cryptography.Pkcs.ContentInfo(bytesMensaje)
        Dim cms As New System.Security.Cryptography.Pkcs.SignedCms(contenido, False)
        Dim firmante As New System.Security.Cryptography.Pkcs.CmsSigner(certFirmante)
        firmante.IncludeOption = System.Security.Cryptography.X509Certificates.X509IncludeOption.EndCertOnly
        cms.ComputeSignature(firmante)
        Return cms.Encode()
    End Function

End Class
