' Adds setup steps to the partial Factura class that come before invoice calls: sizing the
' per-record arrays, reading or activating the license file, installing a SOAP extension that
' captures raw traffic, and building or reading QR payloads. Callers first run IniciarYActivar or
' LeerLicencia, which fill oLicencia and the license dictionary that LicenciaDicionario,
' f1qrGenerar and f1qrLeer consult. Setting F1CabeceraCantReg reallocates every detail array, so
' it must come before any F1Detalle value is written. The item-count properties then act on the
' record chosen by indice. The license and activation methods record failures in
' iUltimoNumeroError and strUltimoMensajeError, and the Boolean result tells whether the step
' succeeded.
#If Not LICENCIA Then
Imports System.Web.Script.Serialization

Partial Public Class Factura








    ''' <summary>
    ''' Number of detail records in the batch. The setter reallocates every per-record array, and
    ''' ReDim without Preserve drops any data already stored, so set this first and then fill the
    ''' records.
    ''' </summary>
    Public Property F1CabeceraCantReg() As Integer
        Get

            Return iF1CabeceraCantReg
        End Get
        Set(ByVal Value As Integer)
            iF1CabeceraCantReg = Value

            ' A count of 0 still allocates one slot, index 0, so the accessors that hard-code
            ' element 0 keep working. A count of n gives upper bound n-1: for example, 3 gives
            ' aF1Detalle(0..2). The second dimension of each sub-item array runs from 0 to
            ' aif1LimiteLote.
            If Value = 0 Then
                ReDim aF1Detalle(Value)
                ReDim aF1DetalleCbtesAsoc(Value, aif1LimiteLote)
                ReDim aF1DetalleTributo(Value, aif1LimiteLote)
                ReDim aF1DetalleIva(Value, aif1LimiteLote)
                ReDim aF1DetalleOpcional(Value, aif1LimiteLote)
                ReDim aF1DetalleComprador(Value, aif1LimiteLote)
                ReDim aF1RespuestaDetalleObs(Value, aif1LimiteLote)
            Else
                ReDim aF1Detalle(Value - 1)
                ReDim aF1DetalleCbtesAsoc(Value - 1, aif1LimiteLote)
                ReDim aF1DetalleTributo(Value - 1, aif1LimiteLote)
                ReDim aF1DetalleIva(Value - 1, aif1LimiteLote)
                ReDim aF1DetalleOpcional(Value - 1, aif1LimiteLote)
                ReDim aF1DetalleComprador(Value - 1, aif1LimiteLote)
                ReDim aF1RespuestaDetalleObs(Value - 1, aif1LimiteLote)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and the next item-count properties read and write the record at indice. That index must
    ''' already be in range of the arrays sized by F1CabeceraCantReg.
    ''' </summary>
    Public Property F1DetalleCbtesAsocItemCantidad() As Integer
        Get
            Return aF1Detalle(indice).CbtesAsocItemCantidad
        End Get
        Set(ByVal Value As Integer)
            aF1Detalle(indice).CbtesAsocItemCantidad = Value
        End Set
    End Property

    Public Property F1DetalleTributoItemCantidad() As Integer
        Get
            Return aF1Detalle(indice).TributoItemCantidad
        End Get
        Set(ByVal Value As Integer)
            aF1Detalle(indice).TributoItemCantidad = Value
        End Set
    End Property

    Public Property F1DetalleIvaItemCantidad() As Integer
        Get
            Return aF1Detalle(indice).IvaItemCantidad
        End Get
        Set(ByVal Value As Integer)
            aF1Detalle(indice).IvaItemCantidad = Value
        End Set
    End Property

    Public Property F1DetalleCompradorItemCantidad() As Integer
        Get
            Return aF1Detalle(indice).CompradorItemCantidad
        End Get
        Set(ByVal Value As Integer)
            aF1Detalle(indice).CompradorItemCantidad = Value
        End Set
    End Property

    Public Property F1DetalleActividadItemCantidad() As Integer
        Get
            Return aF1Detalle(indice).ActividadItemCantidad
        End Get
        Set(ByVal Value As Integer)
            aF1Detalle(indice).ActividadItemCantidad = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the F1 variants, this always uses record 0, whatever indice holds.
    ''' </summary>
    Public Property FxDetalleCompradorItemCantidad() As Integer
        Get
            Return aF1Detalle(0).CompradorItemCantidad
        End Get
        Set(ByVal Value As Integer)
            aF1Detalle(0).CompradorItemCantidad = Value
        End Set
    End Property

    Public Property F1DetalleOpcionalItemCantidad() As Integer
        Get
            Return aF1Detalle(indice).OpcionalItemCantidad
        End Get
        Set(ByVal Value As Integer)
            aF1Detalle(indice).OpcionalItemCantidad = Value
        End Set
    End Property

    ''' <summary>
    ''' Also bound to record 0, like FxDetalleCompradorItemCantidad, so it works right after
    ''' F1CabeceraCantReg is set to 0 or 1.
    ''' </summary>
    Public Property bDetalleOpcionalItemCantidad() As Integer
        Get
            Return aF1Detalle(0).OpcionalItemCantidad
        End Get
        Set(ByVal Value As Integer)
            aF1Detalle(0).OpcionalItemCantidad = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds an SCConexion from the credentials, turns it into an XML string and hands that string
    ''' and the target path to SCSeguridad.Empaquetar. The result of Empaquetar is what this
    ''' returns.
    ''' </summary>
    Public Function VerificarLicencia(ByVal strMail As String, ByVal strPassword As String, ByVal strDocumento As String, ByVal strHoja As String, ByVal strRutaArchivo As String) As Boolean
        VerificarLicencia = False
        Dim c2 As New SCConexion
        c2.Mail = strMail
        c2.PassWord = strPassword
        c2.Documento = strDocumento
        c2.Hoja = strHoja
        Dim xmlString As String
        Dim oXmlSerializer As System.Xml.Serialization.XmlSerializer
        oXmlSerializer =
                New System.Xml.Serialization _
                    .XmlSerializer(GetType(SCConexion))

        ' Create an ASCIIEncoding object.
        Dim ByteConverter As System.Text.ASCIIEncoding
        ByteConverter = New System.Text.ASCIIEncoding()

        ' Create a MemoryStream.
        Dim memoryStream As System.IO.MemoryStream
        memoryStream = New System.IO.MemoryStream

        ' Serialize the object (SourceObject) the MemoryStream.
        oXmlSerializer.Serialize(memoryStream, c2)
        ' Set the position to the beginning of the stream.
        memoryStream.Position = 0
        ' Create a StreamReader to read the stream.
        Dim mySR As New IO.StreamReader(memoryStream)

        ' Place the serialized data into a string.
        xmlString = mySR.ReadToEnd()

        c2 = Nothing

        Dim sSeg As SCActivador.SCSeguridad
        sSeg = New SCActivador.SCSeguridad

        ' Stays False unless Empaquetar returns True. An exception from serialization or from
        ' Empaquetar is not caught here and reaches the caller.
        VerificarLicencia = sSeg.Empaquetar(xmlString, strRutaArchivo)
        sSeg = Nothing

    End Function

    ''' <summary>
    ''' Registers or unregisters a service and a method for raw-traffic capture in the shared lists
    ''' of GetRawResponseSoapExtension. Service and method names are trimmed and upper-cased first,
    ''' so matching ignores case and surrounding spaces.
    ''' </summary>
    Public Function capturarTrafico(ByVal cFile As String, ByVal cServicio As String, ByVal cMetodo As String, ByVal bBorrar As Boolean) As Boolean

        cServicio = cServicio.Trim.ToUpper
        cMetodo = cMetodo.Trim.ToUpper
        ' Removal looks up cMetodo and cServicio themselves, while the adds below pass cFile first
        ' and the name second.
        If bBorrar Then
            GetRawResponseSoapExtension.ListaMetodos.Remove(cMetodo)
            GetRawResponseSoapExtension.ListaServicios.Remove(cServicio)
        Else
            ' Any exception from either Add is swallowed, and each Add is tried on its own, so one
            ' failing does not block the other. The method returns True whenever it gets past the
            ' trimming.
            Try

                GetRawResponseSoapExtension.ListaMetodos.Add(cFile, cMetodo)
            Catch ex As Exception
            End Try
            Try

                GetRawResponseSoapExtension.ListaServicios.Add(cFile, cServicio)
            Catch ex As Exception
            End Try

        End If
        capturarTrafico = True

    End Function

    ''' <summary>
    ''' Under code access security, callers must hold unrestricted reflection permission, since the
    ''' method changes private configuration state through reflection.
    ''' </summary>
    <Security.Permissions.ReflectionPermission(Security.Permissions.SecurityAction.Demand, Unrestricted:=True)>
    Public Function registrarTrafico(ByVal activar As Boolean) As Boolean
        ' Turns capture on or off by adding or removing GetRawResponseSoapExtension in the live
        ' webServices configuration section. The change affects SOAP clients built after the call.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        Dim configUpdated As Boolean = True
        Dim WSSection As Web.Services.Configuration.WebServicesSection = Web.Services.Configuration.WebServicesSection.Current
        ' Mono's first WebServicesSection.Current is a copy that is not kept; the next one is the section its SOAP clients read.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then WSSection = Web.Services.Configuration.WebServicesSection.Current
        ' Scans the registered extension types for ours. If it is present and activar is True, the
        ' method returns at once, so a second activation does not add a duplicate entry.
        For i As Integer = 1 To WSSection.SoapExtensionTypes.Count
            If WSSection.SoapExtensionTypes(i - 1).Type Is GetType(GetRawResponseSoapExtension) Then
                If activar Then
                    Return True
                Else
                    ' The collection is locked again after Add, so the flag is cleared as below before RemoveAt.
                    Dim fieldInfoQuitar As Reflection.FieldInfo = GetType(System.Configuration.ConfigurationElementCollection).GetField("bReadOnly", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    If Type.GetType("Mono.Runtime") IsNot Nothing Then fieldInfoQuitar = GetType(Configuration.ConfigurationElement).GetField("readOnly", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    ' Clears the private read-only flag so RemoveAt does not throw. This branch
                    ' has no Try, so a reflection or removal error reaches the caller instead of
                    ' being stored in the error fields.
                    fieldInfoQuitar.SetValue(WSSection.SoapExtensionTypes, False)
                    WSSection.SoapExtensionTypes.RemoveAt(i - 1)
                    Return True
                End If
            End If
        Next
        ' configUpdated is still True at this point, so the test depends only on activar. When the
        ' type is absent and activar is False, nothing changes and True is returned.
        If configUpdated And activar Then
            Try

                Dim fieldInfo As System.Reflection.FieldInfo
                fieldInfo = GetType(System.Configuration.ConfigurationElementCollection) _
                 .GetField("bReadOnly",
                          Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                ' Mono keeps the flag in ConfigurationElement's private field readOnly.
                If Type.GetType("Mono.Runtime") IsNot Nothing Then fieldInfo = GetType(Configuration.ConfigurationElement).GetField("readOnly", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                ' Unlocks the collection. Without this step, Add throws because the section loaded
                ' from configuration is read-only.
                fieldInfo.SetValue(WSSection.SoapExtensionTypes, False)

                Dim wsExt As Web.Services.Configuration.SoapExtensionTypeElement
                wsExt = New Web.Services.Configuration.SoapExtensionTypeElement
                ' Priority 1 in the High group places this extension ahead of low-priority
                ' extensions in the SOAP processing chain.
                wsExt.Priority = 1
                wsExt.Group = Web.Services.Configuration.PriorityGroup.High
                wsExt.Type = GetType(GetRawResponseSoapExtension)
                WSSection.SoapExtensionTypes.Add(wsExt)

                Dim resetModifiedMethodInfo As System.Reflection.MethodInfo
                resetModifiedMethodInfo = GetType(Configuration.ConfigurationElement) _
                        .GetMethod("ResetModified",
                                 Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                ' ResetModified marks the collection as unchanged. SetReadOnly below then locks it
                ' again, which keeps the runtime from treating the section as pending edits.
                resetModifiedMethodInfo.Invoke(WSSection.SoapExtensionTypes, Nothing)

                Dim setReadOnlyMethodInfo As System.Reflection.MethodInfo
                setReadOnlyMethodInfo = GetType(Configuration.ConfigurationElement) _
                  .GetMethod("SetReadOnly",
                             Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                setReadOnlyMethodInfo.Invoke(WSSection.SoapExtensionTypes, Nothing)

            Catch ex As Exception
                ' Any failure in the unlock, add or relock sequence is reported as error 99 with
                ' the exception text, and the method returns False.
                iUltimoNumeroError = 99
                strUltimoMensajeError = ex.Message
                configUpdated = False
            End Try

        End If

        Return configUpdated

    End Function

    ''' <summary>
    ''' Tries the license file first. Only when reading fails and a mail is given does it activate
    ''' online and then read the downloaded file again. The return value reflects the license step
    ''' alone.
    ''' </summary>
    Public Function IniciarYActivar(ByVal iModoFiscal As Integer _
                         , ByVal cuitTexto As String _
                         , ByVal textoRutaArchivoCertificado As String _
                         , ByVal textoRutaArchivoLicencia As String _
                         , ByVal strGMail As String _
                         , ByVal strPassword As String) As Boolean

        IniciarYActivar = False

        If LeerLicencia(textoRutaArchivoLicencia) Then
            IniciarYActivar = True
        Else
            If strGMail <> "" Then
                IniciarYActivar = ActivarLicencia(cuitTexto, textoRutaArchivoLicencia, strGMail, strPassword)
                If IniciarYActivar Then
                    IniciarYActivar = LeerLicencia(textoRutaArchivoLicencia)
                End If
            End If
        End If

        ' These assignments run whatever the license result was. Clearing the error fields here
        ' also discards any message that LeerLicencia or ActivarLicencia just set.
        iModo = iModoFiscal
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        strCuit = cuitTexto
        Me.RutaArchivoCertificado = textoRutaArchivoCertificado
        ' Resets the validity flags of every cached access ticket, so each service requests a new
        ' ticket under the new CUIT and certificate.
        bbTicketValido = False
        bxTicketValido = False
        bsTicketValido = False
        lTicketValido = False
        boTicketValido = False
        bgTicketValido = False
        iIndice = 0
        Me.fxVersion = 0
    End Function

    ''' <summary>
    ''' Looks up a key in the dictionary that LeerLicencia fills from JSON license data. A missing
    ''' key returns an empty string and sets the message, with error number 0.
    ''' </summary>
    Public Function LicenciaDicionario(ByVal cclave As String) As Object
        LicenciaDicionario = ""
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        If oLicenciaDiccionario.ContainsKey(cclave) Then
            LicenciaDicionario = oLicenciaDiccionario.Item(cclave)
        Else
            strUltimoMensajeError = "no existe clave"
        End If

    End Function

    ''' <summary>
    ''' Writes QR image files. nTipo selects both the payload and the settings: 10 and 11 use the fx
    ''' settings, 100 the b settings, and any other value the f1 detail settings.
    ''' </summary>
    Public Function f1qrGenerar(ByVal nTipo As Integer) As Boolean
        strArchivoQRError = ""
        f1qrGenerar = False
        Dim nQRFormato As Integer
        Select Case nTipo
            Case 10, 11
                nQRFormato = fxQrFormato
            Case 100
                nQRFormato = bQrFormato
            Case Else
                nQRFormato = f1detalleqrformato
        End Select


        Dim qrFormato As System.Drawing.Imaging.ImageFormat
        ' Maps the numeric format code to an ImageFormat. For example, 8 gives Png, and any code
        ' outside 1–10 falls back to Bmp.
        Select Case nQRFormato
            Case 1 : qrFormato = System.Drawing.Imaging.ImageFormat.Bmp
            Case 2 : qrFormato = System.Drawing.Imaging.ImageFormat.Emf
            Case 3 : qrFormato = System.Drawing.Imaging.ImageFormat.Exif
            Case 4 : qrFormato = System.Drawing.Imaging.ImageFormat.Gif
            Case 5 : qrFormato = System.Drawing.Imaging.ImageFormat.Icon
            Case 6 : qrFormato = System.Drawing.Imaging.ImageFormat.Jpeg
            Case 7 : qrFormato = System.Drawing.Imaging.ImageFormat.MemoryBmp
            Case 8 : qrFormato = System.Drawing.Imaging.ImageFormat.Png
            Case 9 : qrFormato = System.Drawing.Imaging.ImageFormat.Tiff
            Case 10 : qrFormato = System.Drawing.Imaging.ImageFormat.Wmf
            Case Else : qrFormato = System.Drawing.Imaging.ImageFormat.Bmp
        End Select

        Select Case nTipo
            ' Type 99 encodes the manually built text. It requires real mode and the
            ' LicenciaValida2020final check; otherwise only the message is set and the result
            ' stays False.
            Case 99
                If Modo = modoFiscal.Test Then
                    strUltimoMensajeError = "Solo se puede generar un código QR propio en el modo real. Usar 1 en el método iniciar(1,....)"
                Else
                    If Me.LicenciaValida2020final Then
                        Try
                            Dim qrGenerator As New QRCoder.QRCodeGenerator()
                            ' The URL is f1qrURL, then "?p=", then the Base64 text. Tolerance is
                            ' passed as the error-correction level, and resolution becomes the
                            ' pixel size per module in GetGraphic.
                            Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(f1qrURL + "?p=" + f1qrmanualTexto64, f1detalleqrtolerancia, False, False)
                            Dim qrCode As QRCoder.QRCode = New QRCoder.QRCode(qrCodeData)
                            Dim bm As System.Drawing.Bitmap = qrCode.GetGraphic(f1detalleqrresolucion)
                            bm.Save(F1DetalleQRArchivo, qrFormato)
                            f1qrGenerar = True
                        Catch ex As Exception
                            strArchivoQRError = ex.Message
                        End Try
                    Else
                        strUltimoMensajeError = "Falta licencia 2020 https://licencias.example/actualizacion-2020"
                    End If
                End If
            ' Type 1 encodes the CAEA text into the single file F1DetalleQRArchivo, with no mode
            ' or license check.
            Case 1
                Try
                    Dim qrGenerator As New QRCoder.QRCodeGenerator()
                    Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(f1qrURL + "?p=" + f1qrcaeaTexto64, f1detalleqrtolerancia, False, False)
                    Dim qrCode As QRCoder.QRCode = New QRCoder.QRCode(qrCodeData)
                    Dim bm As System.Drawing.Bitmap = qrCode.GetGraphic(f1detalleqrresolucion)
                    bm.Save(F1DetalleQRArchivo, qrFormato)
                    f1qrGenerar = True
                Catch ex As Exception
                    strArchivoQRError = ex.Message
                End Try
            ' Types 10 and 11 differ only in the text encoded, plain or CAEA. Both write to
            ' fxQrArchivo with the fx tolerance and resolution.
            Case 10
                Dim strArchivo As String = fxQrArchivo
                Try
                    Dim qrGenerator As New QRCoder.QRCodeGenerator()
                    Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(f1qrURL + "?p=" + fxqrTexto64, fxQrTolerancia, False, False)
                    Dim qrCode As QRCoder.QRCode = New QRCoder.QRCode(qrCodeData)
                    Dim bm As System.Drawing.Bitmap = qrCode.GetGraphic(fxQrResolucion)
                    bm.Save(strArchivo, qrFormato)
                    f1qrGenerar = True
                Catch ex As Exception
                    strArchivoQRError = ex.Message
                End Try
            Case 11
                Dim strArchivo As String = fxQrArchivo
                Try
                    Dim qrGenerator As New QRCoder.QRCodeGenerator()
                    Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(f1qrURL + "?p=" + fxqrcaeaTexto64, fxQrTolerancia, False, False)
                    Dim qrCode As QRCoder.QRCode = New QRCoder.QRCode(qrCodeData)
                    Dim bm As System.Drawing.Bitmap = qrCode.GetGraphic(fxQrResolucion)
                    bm.Save(strArchivo, qrFormato)
                    f1qrGenerar = True
                Catch ex As Exception
                    strArchivoQRError = ex.Message
                End Try
            ' Type 100 uses the b text, file, tolerance and resolution, but the same base URL as
            ' the other types.
            Case 100
                Dim strArchivo As String = bQrArchivo
                Try
                    Dim qrGenerator As New QRCoder.QRCodeGenerator()
                    Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(f1qrURL + "?p=" + bqrTexto64, bQrTolerancia, False, False)
                    Dim qrCode As QRCoder.QRCode = New QRCoder.QRCode(qrCodeData)
                    Dim bm As System.Drawing.Bitmap = qrCode.GetGraphic(bQrResolucion)
                    bm.Save(strArchivo, qrFormato)
                    f1qrGenerar = True
                Catch ex As Exception
                    strArchivoQRError = ex.Message
                End Try
            ' Default case: one image for each response record, written to the file of the request
            ' record with the same CbteDesde.
            Case Else
                Dim strArchivo As String
                Dim sCteDesde As String
                Dim i As Integer
                Dim j As Integer
                For i = 1 To F1RespuestaCantidadReg
                    ' Moving f1Indice makes F1RespuestaDetalleCbteDesdeS and f1qrTexto64 refer to
                    ' response record i-1.
                    f1Indice = i - 1
                    sCteDesde = F1RespuestaDetalleCbteDesdeS
                    ' Linear search over request records. If no CbteDesde matches, the loop ends
                    ' with j = F1CabeceraCantReg + 1. For example, with 3 records j ends at 4, and
                    ' the check below skips that response.
                    For j = 1 To F1CabeceraCantReg
                        If CLng(sCteDesde) = aF1Detalle(j - 1).CbteDesde Then
                            Exit For
                        End If
                    Next
                    If j <= F1CabeceraCantReg Then
                        strArchivo = aF1Detalle(j - 1).qrarchivo
                        'QR CODE
                        Try
                            Dim qrGenerator As New QRCoder.QRCodeGenerator()
                            Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(f1qrURL + "?p=" + f1qrTexto64, f1detalleqrtolerancia, False, False)
                            Dim qrCode As QRCoder.QRCode = New QRCoder.QRCode(qrCodeData)
                            Dim bm As System.Drawing.Bitmap = qrCode.GetGraphic(f1detalleqrresolucion)
                            bm.Save(strArchivo, qrFormato)
                            ' The result becomes True after the first image that saves. A later
                            ' failure does not reset it, and strArchivoQRError keeps only the last
                            ' exception message.
                            f1qrGenerar = True
                        Catch ex As Exception
                            strArchivoQRError = ex.Message
                        End Try

                    End If
                Next
                ' Restores the record index that other members expect after the loop has moved it.
                f1Indice = 0
        End Select

    End Function

    ''' <summary>
    ''' Decodes a Base64 QR payload as ASCII JSON into an f1qrjson. When the license CUIT matches,
    ''' it loads the payload into the invoice fields as a single-record request. This needs real
    ''' mode and the 2020 license check.
    ''' </summary>
    Public Function f1qrLeer(ByVal nTipo As Integer, ByVal cTexto64 As String) As Boolean
        strArchivoQRError = ""
        strUltimoMensajeError = ""
        f1qrLeer = False
        Dim qr As New f1qrjson
        If Modo = modoFiscal.Test Then
            strUltimoMensajeError = "Solo se puede decodificar un código QR  en el modo real. Usar 1 en el método iniciar(1,....)"
        Else
            If Me.LicenciaValida2020final Then
                Try
                    Dim s64 As String = cTexto64
                    ' Invalid Base64 or JSON throws here and lands in the Catch. The result stays
                    ' False, and the exception text goes to strArchivoQRError.
                    Dim bytes As Byte() = Convert.FromBase64String(s64)
                    Dim stream As New IO.MemoryStream(bytes)


                    Dim objJson As JavaScriptSerializer
                    Dim strJson As String

                    objJson = New JavaScriptSerializer()
                    strJson = System.Text.Encoding.ASCII.GetString(bytes)
                    qr = objJson.Deserialize(Of f1qrjson)(strJson)
                    f1qrLeer = True
                Catch ex As Exception
                    strArchivoQRError = ex.Message

                End Try
            Else
                strUltimoMensajeError = "Falta licencia 2020 https://licencias.example/actualizacion-2020"
            End If
        End If
        ' qr starts as a new instance, so it is Nothing only when Deserialize returns Nothing,
        ' such as for the JSON literal null.
        If qr Is Nothing Then
            f1qrLeer = False
            strUltimoMensajeError = "No se pudo decodificar el texto " + ArchivoQRError + strUltimoMensajeError
        Else
            If f1qrLeer Then
                ' LicenciaDatos holds the CUIT taken from the license file. The payload is
                ' accepted when either the issuer CUIT or the receiver document number equals it.
                Dim esDeCuit As Boolean = (Me.LicenciaDatos = qr.cuit.ToString)
                Dim esRecibidoCuit As Boolean = (Me.LicenciaDatos = qr.nroDocRec.ToString)

                If esDeCuit Or esRecibidoCuit Then
                    qrVersion = qr.ver
                    strCuit = qr.cuit.ToString
                    ' Setting the count to 1 reallocates and clears the detail arrays. It must
                    ' come before the F1Detalle assignments below, or they would be wiped.
                    Me.F1CabeceraCantReg = 1
                    Me.F1CabeceraPtoVta = qr.ptoVta
                    Me.F1CabeceraCbteTipo = qr.tipoCmp

                    f1Indice = 0
                    F1DetalleDocTipo = qr.tipoDocRec
                    F1DetalleDocNro = qr.nroDocRec.ToString
                    F1DetalleCbteDesdeS = qr.nroCmp.ToString
                    ' Turns a date laid out as yyyy-MM-dd into yyyyMMdd by taking the characters
                    ' at offsets 0–3, 5–6 and 8–9. Any other layout, or a shorter string, gives
                    ' wrong digits or throws.
                    F1DetalleCbteFch = qr.fecha.Substring(0, 4) + qr.fecha.Substring(5, 2) + qr.fecha.Substring(8, 2)
                    F1DetalleImpTotal = qr.importe
                    F1DetalleMonId = qr.moneda
                    F1DetalleMonCotiz = qr.ctz
                    F1Detalleqrtipocodigo = qr.tipoCodAut
                    F1DetalleCAEA = qr.codAut
                Else
                    strUltimoMensajeError = "El cuit receptor del código QR (" + qr.nroDocRec.ToString + ") o del emisor (" + qr.cuit.ToString + ") debe ser el del archivo de licencia: " + Me.LicenciaDatos
                    f1qrLeer = False
                End If
            Else
                strUltimoMensajeError = "No se pudo decodificar el texto " + ArchivoQRError + strUltimoMensajeError
            End If
        End If

    End Function
#If Not PUBLICAR Then

    ''' <summary>
    ''' Resets all license state, then tries the standard reader and then the Java-format reader.
    ''' When both fail, it copies the activator's error. An exception is recorded as error 6.
    ''' </summary>
    Public Function LeerLicencia(ByVal textoRutaArchivoLicencia As Object) As Boolean 'Seguridad
        LeerLicencia = False
        oLicencia = Nothing
        oLicenciaJava = Nothing
        oLicenciaDiccionario = New Dictionary(Of String, String)
        Try


            Dim oActivador As New SCActivador
            If oActivador.LeerLicencia(textoRutaArchivoLicencia) Then
                oLicencia = oActivador.licencia
                LeerLicencia = True

            Else
                If oActivador.LeerLicenciaJ(textoRutaArchivoLicencia) Then
                    oLicencia = oActivador.licencia
                    oLicenciaJava = oActivador.licenciajava
                    LeerLicencia = True
                Else
                    strUltimoMensajeError = oActivador.UltimoMensajeError
                    iUltimoNumeroError = oActivador.UltimoNumeroError
                End If

            End If
        Catch ex As Exception
            iUltimoNumeroError = 6
            strUltimoMensajeError = ex.Message
        End Try
        If LeerLicencia Then
            ' License data that starts with "{" is parsed as a JSON dictionary. Its cuit entry
            ' then replaces Datos, so CUIT comparisons elsewhere see the bare number.
            If oLicencia.Datos.Substring(0, 1) = "{" Then
                Try

                    Dim objJson As JavaScriptSerializer
                    objJson = New JavaScriptSerializer()
                    ' If parsing throws, the error is ignored. oLicenciaDiccionario then stays the
                    ' empty dictionary created above, Datos keeps the raw JSON, and the method
                    ' still returns True.
                    oLicenciaDiccionario = objJson.Deserialize _
                        (Of Dictionary(Of String, String))(oLicencia.Datos)
                    If oLicenciaDiccionario.ContainsKey("cuit") Then oLicencia.Datos = oLicenciaDiccionario.Item("cuit")
                Catch ex As Exception

                End Try
            End If
        End If
    End Function

#End If
    ''' <summary>
    ''' Reads only through LeerLicenciaJ. Unlike LeerLicencia, it does not clear oLicenciaJava or
    ''' the dictionary first and does not parse JSON license data.
    ''' </summary>
    Private Function noseusaLeerLicenciaJ(ByVal textoRutaArchivoLicencia As Object) As Boolean 'Seguridad
        noseusaLeerLicenciaJ = False
        oLicencia = Nothing
        Try
            Dim oActivador As New SCActivador
            If oActivador.LeerLicenciaJ(textoRutaArchivoLicencia) Then
                oLicencia = oActivador.licencia
                oLicenciaJava = oActivador.licenciajava
                noseusaLeerLicenciaJ = True
            Else

                strUltimoMensajeError = oActivador.UltimoMensajeError
                iUltimoNumeroError = oActivador.UltimoNumeroError
            End If
        Catch ex As Exception
            iUltimoNumeroError = 6
            strUltimoMensajeError = ex.Message
        End Try

    End Function
#If Not PUBLICAR Then

    ''' <summary>
    ''' Reuses the existing license only if its code equals the mail with "@" replaced by "." (for
    ''' example, x@y becomes x.y), its data equals the CUIT, and it is valid today. Otherwise it
    ''' activates and reads the file again.
    ''' </summary>
    Public Function ActivarLicenciaSiNoExiste(ByVal cuitTexto As String, ByVal textoRutaArchivoLicencia As String, ByVal strGMail As String, ByVal strPassword As String) As Boolean
        Dim bValida As Boolean = False

        If LeerLicencia(textoRutaArchivoLicencia) Then
            If LicenciaCodigo = strGMail.Replace("@", ".") And LicenciaDatos = cuitTexto And LicenciaFechaValida(Today) Then
                bValida = True
            End If
        End If

        If Not bValida Then
            ' Exit Function returns the function's default value, False, so no online activation
            ' is tried without a mail.
            If strGMail = "" Then Exit Function
            bValida = ActivarLicencia(cuitTexto, textoRutaArchivoLicencia, strGMail, strPassword)
            If bValida Then
                bValida = LeerLicencia(textoRutaArchivoLicencia)
            End If
        End If

        Return bValida
    End Function
    ''' <summary>
    ''' Runs four online steps in a fixed order: test the connection, get permissions, activate the
    ''' CUIT, then download the license file. It stops at the first failure and prefixes the
    ''' activator's message with the name of that step.
    ''' </summary>
    Public Function ActivarLicencia(ByVal cuitTexto As String, ByVal textoRutaArchivoLicencia As String, ByVal strGMail As String, ByVal strPassword As String) As Boolean 'Seguridad


        ActivarLicencia = False


        Try


            Dim oActivador As New SCActivador
            If oActivador.TestConexion(strGMail.Trim, strPassword.Trim) Then
                If oActivador.ConectarPermisos() Then
                    If oActivador.activar(cuitTexto) Then
                        If oActivador.DescargarLicencia(cuitTexto, textoRutaArchivoLicencia) Then
                            ActivarLicencia = True
                            ' strCuit is updated only after the file has been downloaded, so a
                            ' failed activation leaves the current CUIT as it was.
                            strCuit = cuitTexto
                        Else
                            iUltimoNumeroError = oActivador.UltimoNumeroError
                            strUltimoMensajeError = "fallo descargar licencia-" & oActivador.UltimoMensajeError
                        End If
                    Else
                        iUltimoNumeroError = oActivador.UltimoNumeroError
                        strUltimoMensajeError = "fallo activacion-" & oActivador.UltimoMensajeError
                    End If
                Else
                    iUltimoNumeroError = oActivador.UltimoNumeroError
                    strUltimoMensajeError = "fallo permisos-" & oActivador.UltimoMensajeError
                End If
            Else
                iUltimoNumeroError = oActivador.UltimoNumeroError
                strUltimoMensajeError = "fallo conexión-" & oActivador.UltimoMensajeError
            End If
        Catch ex As Exception
            ' Any exception in the sequence, including one from Trim on a Nothing argument, is
            ' recorded as error 7.
            iUltimoNumeroError = 7
            strUltimoMensajeError = ex.Message
        End Try


    End Function
#End If
    ''' <summary>
    ''' Same as ObtenerTicketAcceso. This and the wrappers below only forward to the matching
    ''' ObtenerTicket method and return its result.
    ''' </summary>
    Public Function logincms() As Boolean
        logincms = ObtenerTicket()
    End Function

    Public Function ObtenerTicketAcceso() As Boolean
        Return ObtenerTicket()
    End Function

    Public Function bObtenerTicketAcceso() As Boolean
        Return bObtenerTicket()
    End Function

    Public Function xObtenerTicketAcceso() As Boolean
        Return xObtenerTicket()
    End Function

    Public Function f1ObtenerTicketAcceso() As Boolean
        Return f1ObtenerTicket()
    End Function

    Public Function p1ObtenerTicketAcceso() As Boolean
        Return p1ObtenerTicket()
    End Function

    Public Function rpObtenerTicketAcceso() As Boolean
        Return rpObtenerTicket()
    End Function

    Public Function ccObtenerTicketAcceso() As Boolean
        Return ccObtenerTicket()
    End Function

    Public Function fxObtenerTicketAcceso() As Boolean
        Return fxObtenerTicket()
    End Function
    Public Function dObtenerTicketAcceso() As Boolean
        Return dObtenerTicket()
    End Function
    Public Function gObtenerTicketAcceso() As Boolean
        Return gObtenerTicket()
    End Function
    Public Function g1ObtenerTicketAcceso() As Boolean
        Return g1ObtenerTicket()
    End Function
    Public Function lpgObtenerTicketAcceso() As Boolean
        Return lpgObtenerTicket()
    End Function

    Public Function lspObtenerTicketAcceso() As Boolean
        Return lspObtenerTicket()
    End Function

    Public Function tObtenerTicketAcceso() As Boolean
        Return tObtenerTicket()
    End Function

    Public Function rcObtenerTicketAcceso() As Boolean
        Return rcObtenerTicket()
    End Function

    Public Function fecObtenerTicketAcceso() As Boolean
        Return fecObtenerTicket()
    End Function
    Public Function lumObtenerTicketAcceso() As Boolean
        Return lumObtenerTicket()
    End Function

    ''' <summary>
    ''' Forwards to lpgObtenerTicket, the same method that lpgObtenerTicketAcceso uses.
    ''' </summary>
    Public Function cgObtenerTicketAcceso() As Boolean
        Return lpgObtenerTicket()
    End Function

    Public Function ocObtenerTicketAcceso() As Boolean
        Return ocObtenerTicket()
    End Function

    Public Function oObtenerTicketAcceso() As Boolean
        Return oObtenerTicket()
    End Function

    Public Function sObtenerTicketAcceso() As Boolean
        Return sObtenerTicket()
    End Function

End Class
#End If
