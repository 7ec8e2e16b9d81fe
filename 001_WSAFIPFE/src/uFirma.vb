' Signs a text and returns the signature as Base64. The text is encoded as UTF-8 and hashed with
' SHA-1, and the hash is passed with an X.509 certificate to Certificado.FirmaBytesMensaje. The
' certificate comes from uCertificado, loaded either from a file with a password or from a
' variable, depending on iTipoRuta. Failures do not throw: they are reported through
' lastErrorNumero and lastErrorMensaje, which firmar clears at the start of every call.
Imports System.IO
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Runtime.Serialization.DataContractAttribute
Imports QRCoder
Imports System.Drawing.Imaging
Imports WSAFIPFE.vsenasatest
Imports System.ServiceModel

Class uFirma
    Public Sub New()
    End Sub

    Public iModo As Integer

    Public lastErrorMensaje As String    'Si hubiera error no vacío
    Public lastErrorNumero As Integer    ' 0 = no error

    ''' <summary>
    ''' Overwritten on every firmar call with argRutaCertX509Firmante, so it keeps the value of the
    ''' last call even when that call fails.
    ''' </summary>
    Friend RutaDelCertificadoFirmante As String
    'Guarda el Path del Certificado usado para firmar
    '//////////////////////////////////////////////////////////////////////
    Friend Function firmar(ByVal cTexto As String, _
                    ByVal argRutaCertX509Firmante As String, _
                    ByVal Modo As Integer, _
                    ByVal strArchivoError As String, _
                    ByVal iTipoRuta As Integer, _
                    ByVal strPassWord As String, _
                    ByVal iTipoPassword As Integer) As String


        RutaDelCertificadoFirmante = argRutaCertX509Firmante
        ' Esta es la rutina primaria que encapsula todas las opciones.

        ' Firma el texto pasado como parámetro

        Dim res As String = ""
        lastErrorMensaje = ""
        lastErrorNumero = 0

        If lastErrorNumero = 0 Then
            Try

                Dim Firmador As System.Security.Cryptography.SHA1CryptoServiceProvider
                Dim Enc_ As System.Text.Encoding
                Dim cert As X509Certificate2
                ' Only 0 loads from a file using strPassWord and iTipoPassword; any other value
                ' loads from a variable and ignores both password arguments.
                If iTipoRuta = 0 Then
                    cert = WSAFIPFE.uCertificado.ObtieneCertificadoDesdeArchivo(RutaDelCertificadoFirmante, strArchivoError, strPassWord, iTipoPassword)
                Else
                    cert = WSAFIPFE.uCertificado.ObtieneCertificadoDesdeVariable(RutaDelCertificadoFirmante, strArchivoError)
                End If

                Dim bytesCms As Byte()

                Enc_ = System.Text.Encoding.UTF8

                Dim bytesTexto As Byte() = Enc_.GetBytes(cTexto)
                Firmador = New System.Security.Cryptography.SHA1CryptoServiceProvider()
                Dim bytesHash As Byte() = Firmador.ComputeHash(bytesTexto)
                bytesCms = Certificado.FirmaBytesMensaje(bytesHash, cert)
                res = System.Convert.ToBase64String(bytesCms)
            Catch ex As Exception
                ' Any exception, including one raised while loading the certificate, leaves res
                ' empty, so an empty return together with lastErrorNumero 2 marks a failure.
                lastErrorNumero = 2
                lastErrorMensaje = ex.Message
            End Try
        End If


        Return res
    End Function


End Class
