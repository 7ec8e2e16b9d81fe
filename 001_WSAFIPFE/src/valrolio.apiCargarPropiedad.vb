' Fills the request objects that a later send uses, one value per call, from a dot-separated path
' and a text value. The path is split into up to four segments. The first segment picks a group,
' the second picks the field, and the later segments name dictionary keys or remito product
' fields. Values build up across calls in xApiEnvio and xAremito, which the class shares, so a
' "limpiar" call starts a fresh request. For remito products, the item count must be set before
' any item field. The function returns False and sets strUltimoMensajeError only when a known
' group gets an unknown field name.
Partial Public Class valrolio







    ''' <summary>
    ''' funcion que permite definir las propiedades de un xml (grupo.propiedad) , si el valor fuera un array se deberia utilizar el subindice
    ''' </summary>
    ''' <param name="cTexto">camino al valor a modificar</param>
    ''' <param name="cValor">valor a asignar</param>
    ''' <param name="nIndice">indice,,,debe ser mayor o igual a cero para afectar al valor del array</param>
    ''' <param name="nSubIndice">uso en desarrollo</param>
    ''' <returns>bolleano que indica si se realizo la asignaion o no</returns>
    Public Function apiCargarPropiedad(cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As Boolean
        'si ponemos en el texto limpiar , se limpiara el objeto xapienvio 
        If cTexto.ToUpper() = "LIMPIAR" Then
            ' The match is tested on the untrimmed text, so only the bare word clears, in any
            ' letter case. Clearing resets the last error number and message and replaces both
            ' request objects, which drops every value loaded so far.
            iultimonumeroerror = 0
            strUltimoMensajeError = ""
            xApiEnvio = New apienvio()
            xAremito = New apienvioaremito()
            'fin del proceso de limpiar
            Return True
        End If
        ' The path is cut at each dot into at most four segments, read left to right. A missing
        ' segment stays empty, and anything after a fourth dot is ignored. For example,
        ' aremito.datos.productos.cantidad gives aremito, datos, productos and cantidad.
        Dim Grupo As String = ""
        Dim GrupoPropiedad As String = ""
        Dim Propiedad As String = ""
        Dim SubPropiedad As String = ""
        cTexto = cTexto.Trim()
        Dim xTexto As String = ""

        Dim xRetorno As Boolean = True
        Dim nPos As Integer = cTexto.IndexOf(".")
        If nPos >= 0 Then
            Grupo = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            Grupo = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            GrupoPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            GrupoPropiedad = cTexto
            cTexto = ""
        End If

        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            Propiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            Propiedad = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            SubPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            SubPropiedad = cTexto
            cTexto = ""
        End If
        ' These are shared by the product quantity and content cases below, which parse numbers
        ' with a fixed en-US format.
        Dim cu As Globalization.CultureInfo
        Dim confi As System.Globalization.NumberFormatInfo
        ' Group and field names are compared in upper case, so the letter case of the path does
        ' not matter for matching. A first segment that matches no group falls through every case,
        ' so the call sets nothing and still returns True.
        Select Case Grupo.ToUpper
            Case "teleprom".ToUpper
                Select Case GrupoPropiedad.ToUpper
                    Case "URLSERVIDOR".ToUpper
                        xApiEnvio.cURLservidor = cValor
                    Case "URLMETODO".ToUpper
                        xApiEnvio.cURLmetodo = cValor
                    Case "TIPOMETODO".ToUpper
                        xApiEnvio.cTipoMetodo = cValor
                    Case "USUARIO".ToUpper
                        xApiEnvio.telepromusuario = cValor
                    Case "PASSWORD".ToUpper
                        xApiEnvio.teleprompassord = cValor
                    Case "ARCHIVOTOKEN".ToUpper
                        xApiEnvio.telepromarchivotoken = cValor
                    Case "ID".ToUpper
                        xApiEnvio.telepromid = cValor
                    Case "numero".ToUpper
                        xApiEnvio.telepromnumero = cValor
                    Case "texto".ToUpper
                        xApiEnvio.telepromtexto = cValor
                    Case Else
                        ' Only this group puts the offending path in the message; the other groups
                        ' store a fixed text. The last error number is left as it was.
                        xRetorno = False
                        strUltimoMensajeError = "valor incorrecto:" & Grupo & "." & GrupoPropiedad
                End Select
            Case "woocommerce".ToUpper
                'campos adicionales para generacion de qr
                Select Case GrupoPropiedad.ToUpper
                    Case "qrFormato".ToUpper
                        ' Val reads the leading number of the text and yields 0 when there is
                        ' none, so a non-numeric value sets 0 instead of failing.
                        xApiEnvio.qrFormato = Val(cValor)
                    Case "qrtolerancia".ToUpper
                        xApiEnvio.qrtolerancia = Val(cValor)
                    Case "qrresolucion".ToUpper
                        xApiEnvio.qrresolucion = Val(cValor)

                    Case "qrArchivo".ToUpper
                        xApiEnvio.qrArchivo = cValor
                    Case "qrCodigoSenasa".ToUpper
                        xApiEnvio.qrCodigoSenasa = cValor

                    ' These literals are already upper case, so they match the same way as the
                    ' ToUpper cases above.
                    Case "URLSERVIDOR"
                        xApiEnvio.cURLservidor = cValor
                    Case "URL"
                        xApiEnvio.cURL = cValor

                    Case "AUTORIZACIONTIPO"
                        xApiEnvio.autorizaciontipo = cValor
                    Case "URLMETODO"
                        xApiEnvio.cURLmetodo = cValor
                    Case "TIPOMETODO"
                        xApiEnvio.cTipoMetodo = cValor
                    Case "TIPOCONTENIDO"
                        xApiEnvio.tipocontenido = cValor
                    Case "PARAMETROS"
                        ' Each dictionary is created on first use if it is still Nothing. Add
                        ' throws when the key is already present, so loading the same key twice
                        ' without a clear raises an exception instead of replacing the value.
                        If xApiEnvio.parametros Is Nothing Then
                            xApiEnvio.parametros = New Dictionary(Of String, String)()
                        End If
                        xApiEnvio.parametros.Add(Propiedad, cValor)
                    Case "AUTORIZACION"
                        If xApiEnvio.autorizacion Is Nothing Then
                            xApiEnvio.autorizacion = New Dictionary(Of String, String)()
                        End If
                        xApiEnvio.autorizacion.Add(Propiedad, cValor)

                    Case "DATOS"
                        If xApiEnvio.datos Is Nothing Then
                            xApiEnvio.datos = New Dictionary(Of String, String)()
                        End If
                        ' A three-segment path stores the value under its field name. A
                        ' longer path builds an indexed key instead.
                        If SubPropiedad = "" Then

                            ' nIndice is ignored on this path.
                            xApiEnvio.datos.Add(Propiedad, cValor)
                        Else
                            ' Str puts a leading space before non-negative numbers, so the Trim is
                            ' needed. Str(2) gives " 2", which yields the key "items[2][name]" for
                            ' the path "woocommerce.datos.items.name".
                            xApiEnvio.datos.Add(Propiedad & "[" & Str(nIndice).Trim() & "][" & SubPropiedad & "]", cValor)
                        End If
                    ' An unknown second segment fails the call but leaves any values already
                    ' loaded in place.
                    Case Else
                        xRetorno = False
                        strUltimoMensajeError = "valor incorrecto"
                End Select
            ' Both group names share one set of fields. Unlike woocommerce, the indexed datos key
            ' here is built from the second and third segments, and the choice between the two key
            ' forms depends on nIndice.
            Case "valrolioticket".ToUpper, "valrolio".ToUpper

                'campos adicionales para generacion de qr
                Select Case GrupoPropiedad.ToUpper
                    Case "qrFormato".ToUpper
                        xApiEnvio.qrFormato = Val(cValor)
                    Case "qrtolerancia".ToUpper
                        xApiEnvio.qrtolerancia = Val(cValor)
                    Case "qrresolucion".ToUpper
                        xApiEnvio.qrresolucion = Val(cValor)

                    Case "qrArchivo".ToUpper
                        xApiEnvio.qrArchivo = cValor
                    Case "qrCodigoSenasa".ToUpper
                        xApiEnvio.qrCodigoSenasa = cValor

                    Case "URLSERVIDOR"
                        xApiEnvio.cURLservidor = cValor
                    Case "URL"
                        xApiEnvio.cURL = cValor

                    Case "AUTORIZACIONTIPO"
                        xApiEnvio.autorizaciontipo = cValor
                    Case "URLMETODO"
                        xApiEnvio.cURLmetodo = cValor
                    Case "TIPOMETODO"
                        xApiEnvio.cTipoMetodo = cValor
                    Case "TIPOCONTENIDO"
                        xApiEnvio.tipocontenido = cValor
                    Case "PARAMETROS"
                        If xApiEnvio.parametros Is Nothing Then
                            xApiEnvio.parametros = New Dictionary(Of String, String)()
                        End If
                        xApiEnvio.parametros.Add(Propiedad, cValor)
                    Case "AUTORIZACION"
                        If xApiEnvio.autorizacion Is Nothing Then
                            xApiEnvio.autorizacion = New Dictionary(Of String, String)()
                        End If
                        xApiEnvio.autorizacion.Add(Propiedad, cValor)
                    Case "DATO1"
                        xApiEnvio.dato1 = cValor

                    Case "RUTAARCHIVO"
                        ' The route is kept both in its own field and in datos.
                        xApiEnvio.rutaarchivo = cValor

                        ' The send reads a file route only from datos, under a RUTAARCHIVO key.
                        If xApiEnvio.datos Is Nothing Then
                            xApiEnvio.datos = New Dictionary(Of String, String)()
                        End If
                        ' The indexer overwrites any earlier value, so repeating this call does
                        ' not throw. The key keeps the casing the caller wrote for the second
                        ' segment.
                        xApiEnvio.datos(GrupoPropiedad) = cValor
                    Case "DATOS"
                        If xApiEnvio.datos Is Nothing Then
                            xApiEnvio.datos = New Dictionary(Of String, String)()
                        End If
                        ' An nIndice of -1, or a missing third segment, stores the value under the
                        ' third segment alone. Otherwise, valrolio.datos.nombre with nIndice 2
                        ' gives the key datos[2][nombre], again using the caller's casing of the
                        ' second segment.
                        If Propiedad = "" Or nIndice = -1 Then

                            xApiEnvio.datos.Add(Propiedad, cValor)
                        Else
                            xApiEnvio.datos.Add(GrupoPropiedad & "[" & Str(nIndice).Trim() & "][" & Propiedad & "]", cValor)
                        End If
                    Case Else
                        xRetorno = False
                        strUltimoMensajeError = "valor incorrecto"
                End Select
            ' This group repeats the transport fields above but routes datos differently.
            Case "aremito".ToUpper
                'campos adicionales para generacion de qr
                Select Case GrupoPropiedad.ToUpper
                    Case "qrFormato".ToUpper
                        xApiEnvio.qrFormato = Val(cValor)
                    Case "qrtolerancia".ToUpper
                        xApiEnvio.qrtolerancia = Val(cValor)
                    Case "qrresolucion".ToUpper
                        xApiEnvio.qrresolucion = Val(cValor)

                    Case "qrArchivo".ToUpper
                        xApiEnvio.qrArchivo = cValor
                    Case "qrCodigoSenasa".ToUpper
                        xApiEnvio.qrCodigoSenasa = cValor

                    Case "URLSERVIDOR"
                        xApiEnvio.cURLservidor = cValor
                    Case "URL"
                        xApiEnvio.cURL = cValor

                    Case "AUTORIZACIONTIPO"
                        xApiEnvio.autorizaciontipo = cValor
                    Case "URLMETODO"
                        xApiEnvio.cURLmetodo = cValor
                    Case "TIPOMETODO"
                        xApiEnvio.cTipoMetodo = cValor
                    Case "TIPOCONTENIDO"
                        xApiEnvio.tipocontenido = cValor
                    Case "PARAMETROS"
                        If xApiEnvio.parametros Is Nothing Then
                            xApiEnvio.parametros = New Dictionary(Of String, String)()
                        End If
                        xApiEnvio.parametros.Add(Propiedad, cValor)
                    Case "AUTORIZACION"
                        If xApiEnvio.autorizacion Is Nothing Then
                            xApiEnvio.autorizacion = New Dictionary(Of String, String)()
                        End If
                        xApiEnvio.autorizacion.Add(Propiedad, cValor)

                    Case "DATOS"


                        ' Known remito fields go to the separate xAremito object, and any other
                        ' third segment falls to the generic datos dictionary at Case Else.
                        Select Case Propiedad.ToUpper
                            Case "token".ToUpper
                                xAremito.token = cValor
                            Case "devolucion".ToUpper
                                ' Int drops the fractional part by rounding down. Text that cannot
                                ' be read as a number raises an exception.
                                xAremito.devolucion = Int(cValor)
                            Case "nro_aremito".ToUpper
                                xAremito.nro_aremito = cValor
                            Case "cuit_destino".ToUpper
                                xAremito.cuit_destino = cValor
                            Case "fecha_emision".ToUpper
                                xAremito.fecha_emision = cValor
                            Case "productos".ToUpper
                                Select Case SubPropiedad.ToUpper()
                                    Case "itemcantidad".ToUpper
                                        ' The item count sizes the array with an upper bound of
                                        ' count minus one, so a count of 3 allows indices 0 to 2.
                                        ' ReDim without Preserve discards any products already
                                        ' loaded, so the count must come before the item fields.
                                        ReDim xAremito.productos(Int(cValor) - 1)
                                    Case Else
                                        ' nIndice must lie within the array sized by itemcantidad.
                                        ' The element is created before the field name is checked,
                                        ' so even a rejected field leaves an empty product at that
                                        ' index.
                                        If xAremito.productos(nIndice) Is Nothing Then
                                            xAremito.productos(nIndice) = New apienvioaremito.apienvioaremitoproducto()
                                        End If
                                        Select Case SubPropiedad.ToUpper()
                                            Case "nro_registro".ToUpper
                                                xAremito.productos(nIndice).nro_registro = cValor
                                            Case "cantidad".ToUpper
                                                cu = New Globalization.CultureInfo("en-US", False)
                                                confi = cu.NumberFormat
                                                xAremito.productos(nIndice).cantidad = Convert.ToDouble(cValor, confi)
                                            Case "contenido".ToUpper
                                                cu = New Globalization.CultureInfo("en-US", False)
                                                confi = cu.NumberFormat
                                                xAremito.productos(nIndice).contenido = Convert.ToDouble(cValor, confi)
                                            Case Else
                                                xRetorno = False
                                                strUltimoMensajeError = "nombre de campo de producto no valido"
                                        End Select
                                End Select
                            Case Else
                                ' Remito fields not handled above still go through the generic
                                ' datos dictionary, under the same duplicate-key rule as Add
                                ' elsewhere.
                                If xApiEnvio.datos Is Nothing Then
                                    xApiEnvio.datos = New Dictionary(Of String, String)()
                                End If
                                xApiEnvio.datos.Add(Propiedad, cValor)


                        End Select

                    Case Else
                        xRetorno = False
                        strUltimoMensajeError = "valor incorrecto"
                End Select
        End Select


        ' False covers only an unknown field name in a recognized group. Parse failures and
        ' duplicate keys surface as exceptions rather than as a return value.
        Return xRetorno
    End Function

End Class
