Imports System.IO
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Mail
Imports WSAFIPFEC.WSDLFACTURACIONELECTRONICA
Imports System.Xml.Serialization

Partial Public Class Factura

#Region "Remitos"
    ''' <summary>
    ''' Writes the remito data as a pipe-delimited text file at cfile: one header line, one line per
    ''' remito followed by one line per item of that remito, then a footer line. Each line ends with
    ''' a carriage return only, with no line feed.
    ''' </summary>
    Function rtGenerarArchivo(ByVal cfile As String) As Boolean
        ' The result stays True unless the batch check or the exception handler sets it to False.
        rtGenerarArchivo = True
        Dim sbuf As String = ""
        Try
            ' The header line has no trailing "|" after the CUIT, unlike every other line.
            sbuf += arbaremito.cabecera.TIPO_REGISTRO & "|"
            sbuf += cuit
            sbuf += vbCr

            ' WriteAllText creates or overwrites the file, so a previous run's content is
            ' discarded and every later write appends to this header.
            File.WriteAllText(cfile, sbuf)
            ' Como esto se genera a archivo, lo de debajo hay que mandarlo a archivos
            sbuf = ""
            ' Only zero or one remito passes. With zero, the loop is skipped and the file gets
            ' just the header and footer. On False the header line is already on disk.
            If arbaremito.remito.Length > 1 Then
                strUltimoMensajeError = "modo lote no soportado"
                iUltimoNumeroError = 90
                Return False
            End If
            ' Each remito line holds 44 fields in this fixed order, each followed by "|", so the
            ' line ends with "|" and then the carriage return.
            For i As Integer = 0 To arbaremito.remito.Length - 1 Step 1
                sbuf += arbaremito.remito(i).TIPO_REGISTRO & "|"
                sbuf += arbaremito.remito(i).FECHA_EMISION & "|"
                sbuf += arbaremito.remito(i).CODIGO_UNICO & "|"
                sbuf += arbaremito.remito(i).FECHA_SALIDA_TRANSPORTE & "|"
                sbuf += arbaremito.remito(i).HORA_SALIDA_TRANSPORTE & "|"
                sbuf += arbaremito.remito(i).SUJETO_GENERADOR & "|"
                sbuf += arbaremito.remito(i).DESTINATARIO_CONSUMIDOR_FINAL & "|"
                sbuf += arbaremito.remito(i).DESTINATARIO_TIPO_DOCUMENTO & "|"
                sbuf += arbaremito.remito(i).DESTINATARIO_DOCUMENTO & "|"
                sbuf += arbaremito.remito(i).DESTINATARIO_CUIT & "|"
                sbuf += arbaremito.remito(i).DESTINATARIO_RAZON_SOCIAL & "|"
                sbuf += arbaremito.remito(i).DESTINATARIO_TENEDOR & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_CALLE & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_NUMERO & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_COMPLE & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_PISO & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_DTO & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_BARRIO & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_CODIGOPOSTAL & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_LOCALIDAD & "|"
                sbuf += arbaremito.remito(i).DESTINO_DOMICILIO_PROVINCIA & "|"
                sbuf += arbaremito.remito(i).PROPIO_DESTINO_DOMICILIO_CODIGO & "|"
                sbuf += arbaremito.remito(i).ENTREGA_DOMICILIO_ORIGEN & "|"
                sbuf += arbaremito.remito(i).ORIGEN_CUIT & "|"
                sbuf += arbaremito.remito(i).ORIGEN_RAZON_SOCIAL & "|"
                sbuf += arbaremito.remito(i).EMISOR_TENEDOR & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_CALLE & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_NUMERO & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_COMPLE & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_PISO & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_DTO & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_BARRIO & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_CODIGOPOSTAL & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_LOCALIDAD & "|"
                sbuf += arbaremito.remito(i).ORIGEN_DOMICILIO_PROVINCIA & "|"
                sbuf += arbaremito.remito(i).TRANSPORTISTA_CUIT & "|"
                sbuf += arbaremito.remito(i).TIPO_RECORRIDO & "|"
                sbuf += arbaremito.remito(i).RECORRIDO_LOCALIDAD & "|"
                sbuf += arbaremito.remito(i).RECORRIDO_CALLE & "|"
                sbuf += arbaremito.remito(i).RECORRIDO_RUTA & "|"
                sbuf += arbaremito.remito(i).PATENTE_VEHICULO & "|"
                sbuf += arbaremito.remito(i).PATENTE_ACOPLADO & "|"
                sbuf += arbaremito.remito(i).PRODUCTO_NO_TERM_DEV & "|"
                sbuf += arbaremito.remito(i).IMPORTE & "|"
                sbuf += vbCr
                ' The remito line is appended before its items, so its items follow it directly in
                ' the file.
                File.AppendAllText(cfile, sbuf)
                ' If items is Nothing, reading Length throws. The catch then returns False, and
                ' the file keeps the lines already written.
                For u As Integer = 0 To arbaremito.remito(i).items.Length - 1 Step 1
                    ' Clearing sbuf for each item keeps the remito line from being appended again
                    ' in front of every item.
                    sbuf = ""
                    sbuf += arbaremito.remito(i).items(u).TIPO_REGISTRO & "|"
                    sbuf += arbaremito.remito(i).items(u).CODIGO_UNICO_PRODUCTO & "|"
                    sbuf += arbaremito.remito(i).items(u).RENTAS_CODIGO_UNIDAD_MEDIDA & "|"
                    sbuf += arbaremito.remito(i).items(u).CANTIDAD & "|"
                    sbuf += arbaremito.remito(i).items(u).PROPIO_CODIGO_PRODUCTO & "|"
                    sbuf += arbaremito.remito(i).items(u).PROPIO_DESCRIPCION_PRODUCTO & "|"
                    sbuf += arbaremito.remito(i).items(u).PROPIO_DESCRIPCION_UNIDAD_MEDIDA & "|"
                    sbuf += arbaremito.remito(i).items(u).CANTIDAD_AJUSTADA & "|"
                    sbuf += vbCr
                    File.AppendAllText(cfile, sbuf)
                Next
            Next
            ' sbuf still holds the last line written, so it must be cleared before the footer is
            ' built.
            sbuf = ""
            sbuf += arbaremito.pie.TIPO_REGISTRO & "|"
            ' The total is copied from the footer object as given and is not counted from the
            ' remito array.
            sbuf += arbaremito.pie.CANTIDAD_TOTAL_REMITOS & "|"
            sbuf += vbCr
            File.AppendAllText(cfile, sbuf)
        Catch ex As Exception
            ' Any exception lands here, such as an I/O failure or a missing cabecera, remito or
            ' pie object. It gets the same error number as the batch rejection, and whatever lines
            ' were already appended stay in the file.
            iUltimoNumeroError = "90"
            strUltimoMensajeError = ex.Message
            rtGenerarArchivo = False
        End Try
    End Function
#End Region

End Class
