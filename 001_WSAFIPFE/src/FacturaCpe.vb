Imports System.Globalization
Imports System.Reflection

Partial Public Class Factura

    ''' <summary>
    ''' Fills one value of the request that a first-generation waybill method sends (cpeVersion 0:
    ''' cpeAutorizar, cpeConfirmarArribo, cpeAnular, cpeDesvio), the counterpart of
    ''' CPELeerPropiedad. cMetodo names the method, cTexto the dotted path inside its request (for
    ''' example "cabecera.nroOrden" or "transporte.dominio"), cValor the value as text and nIndice
    ''' the element of a list. The text "LIMPIAR" starts an empty request. Test mode fills the
    ''' CPETest request and any other mode the CPE one. Setting a value also marks its
    ''' ...Specified companion, if it has one. A failure is error 199 and returns False.
    ''' </summary>
    Public Function CPECargarPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer) As Boolean
        Dim cSolicitud As String
        Select Case cMetodo.Trim.ToUpper
            Case "cpeAutorizar".ToUpper, "autorizarCPEAutomotor".ToUpper
                cSolicitud = "AutorizarAutomotorSolicitud"
            Case "cpeConfirmarArribo".ToUpper, "confirmarArriboCPE".ToUpper
                cSolicitud = "ConfirmarArriboSolicitud"
            Case "cpeAnular".ToUpper, "anularCPE".ToUpper
                cSolicitud = "AnularCPESolicitud"
            Case "cpeDesvio".ToUpper, "desvioCPEAutomotor".ToUpper
                cSolicitud = "DesvioAutomotorSolicitud"
            Case Else
                iUltimoNumeroError = 199
                strUltimoMensajeError = "Método desconocido " & cMetodo
                Return False
        End Select

        Dim fiSolicitud As FieldInfo = GetType(Factura).GetField(If(Modo = modoFiscal.Test, "xcpe", "xcpeReal") & cSolicitud, BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim cRuta As String = cTexto.Trim
        Try
            If cRuta.ToUpper = "LIMPIAR" Or fiSolicitud.GetValue(Me) Is Nothing Then
                fiSolicitud.SetValue(Me, Activator.CreateInstance(fiSolicitud.FieldType))
                If cRuta.ToUpper = "LIMPIAR" Then Return True
            End If

            Dim oObjeto As Object = fiSolicitud.GetValue(Me)
            Dim aPartes() As String = cRuta.Split("."c)
            For i As Integer = 0 To aPartes.Length - 1
                Dim piCampo As PropertyInfo = oObjeto.GetType.GetProperty(aPartes(i), BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public)
                If piCampo Is Nothing Then
                    Throw New ArgumentException("no existe " & aPartes(i))
                End If
                If i < aPartes.Length - 1 Then
                    ' The objects along the path are made on first use and kept until LIMPIAR.
                    Dim oHijo As Object = piCampo.GetValue(oObjeto, Nothing)
                    If oHijo Is Nothing Then
                        oHijo = Activator.CreateInstance(piCampo.PropertyType)
                        piCampo.SetValue(oObjeto, oHijo, Nothing)
                    End If
                    oObjeto = oHijo
                ElseIf piCampo.PropertyType.IsArray Then
                    ' A list grows to hold element nIndice.
                    Dim tElemento As Type = piCampo.PropertyType.GetElementType
                    Dim aLista As Array = piCampo.GetValue(oObjeto, Nothing)
                    If aLista Is Nothing OrElse aLista.Length <= nIndice Then
                        Dim aNueva As Array = Array.CreateInstance(tElemento, nIndice + 1)
                        If aLista IsNot Nothing Then Array.Copy(aLista, aNueva, aLista.Length)
                        aLista = aNueva
                    End If
                    aLista.SetValue(cpeValor(cValor, tElemento), nIndice)
                    piCampo.SetValue(oObjeto, aLista, Nothing)
                Else
                    piCampo.SetValue(oObjeto, cpeValor(cValor, piCampo.PropertyType), Nothing)
                    Dim piEspecificado As PropertyInfo = oObjeto.GetType.GetProperty(piCampo.Name & "Specified", BindingFlags.Instance Or BindingFlags.Public)
                    If piEspecificado IsNot Nothing Then piEspecificado.SetValue(oObjeto, True, Nothing)
                End If
            Next
            Return True
        Catch ex As Exception
            iUltimoNumeroError = 199
            strUltimoMensajeError = ex.Message & " error propiedad " & cTexto & nIndice.ToString
            Return False
        End Try
    End Function

    ' The text of a value as the request field's type, with the conversions of fecCargarPropiedad;
    ' a date may also carry its time (yyyyMMddHHmmss).
    Private Function cpeValor(ByVal cValor As String, ByVal tTipo As Type) As Object
        Select Case tTipo.FullName.ToUpper
            Case "SYSTEM.INT64"
                Return CLng(cValor)
            Case "SYSTEM.INT32"
                Return CInt(cValor)
            Case "SYSTEM.INT16"
                Return CShort(cValor)
            Case "SYSTEM.DECIMAL"
                Return Convert.ToDecimal(cValor, New CultureInfo("en-US", False).NumberFormat)
            Case "SYSTEM.DATETIME"
                Return DateTime.ParseExact(cValor, New String() {"yyyyMMdd", "yyyyMMddHHmmss"}, Nothing, DateTimeStyles.None)
            Case "SYSTEM.BOOLEAN"
                Return cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T"
            Case Else
                Return cValor
        End Select
    End Function

End Class
