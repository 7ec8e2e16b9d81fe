' Reads one value out of a stored consultation response by evaluating a dotted path against it.
' The path is upper-cased and split into up to four segments. Modo then picks either the test
' response (lpgAFIPTest types) or the production response (lpgAFIP types), and the first and
' second segments choose a branch. Within a branch, the final name is resolved by reflection as a
' public instance property matched case-insensitively. The response fields are only read here; if
' the chosen one is Nothing the result is an empty string. Failures are not thrown but recorded in
' iUltimoNumeroError and strUltimoMensajeError, which every call resets first, so callers inspect
' those fields after each read.
Partial Public Class Factura

    Public Function lpgajustar() As Boolean

    End Function

    ''' <summary>
    ''' Returns the requested value as text, or an empty string when nothing was found or an error
    ''' was recorded. nIndice selects the element of liquidaciones for every path except CANTIDAD.
    ''' For example, "ajuste.req.foo" with nIndice 0 reads the FOO property (matched
    ''' case-insensitively) of liquidaciones(0).ajuste.req.
    ''' </summary>
    Public Function lpgLeerRespuestaConsulta(ByVal cTexto As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        Dim cCampoOriginal As String
        Dim cSubCampoOriginal As String
        Dim cSuperCampoOriginal As String
        Dim cInferCampoOriginal As String
        Dim cValor As String

        ' The segments start as empty strings, not Nothing, so the later Trim calls in the error
        ' message and the Select Case comparisons work even when the path has fewer than four
        ' parts.
        cCampoOriginal = ""
        cSubCampoOriginal = ""
        cSuperCampoOriginal = ""
        cInferCampoOriginal = ""

        ' Upper-casing lets the Select Case labels be written in capitals, but it also upper-cases
        ' property names. This is why every GetProperty call below needs BindingFlags.IgnoreCase;
        ' without it no mixed-case property would match.
        cTexto = cTexto.Trim().ToUpper()
        cValor = ""

        ' Inicializaciones varias:

        Me.iUltimoNumeroError = 0
        ' Both error fields are cleared on every call, so after a successful read they reflect
        ' only this call and never a previous failure.
        Me.strUltimoMensajeError = ""

        Dim nPuntoPos As Integer

        ' Each of the four blocks below peels off the text before the next dot and keeps the
        ' remainder. When no dot is left, the whole remainder becomes the segment and the text
        ' becomes empty. "AJUSTE.REQ" therefore yields "AJUSTE", "REQ", "", "". Anything after a
        ' fourth dot is discarded.
        nPuntoPos = cTexto.IndexOf(".")
        If nPuntoPos >= 0 Then
            cCampoOriginal = cTexto.Substring(0, nPuntoPos)
            cTexto = cTexto.Substring(nPuntoPos + 1)
        Else
            cCampoOriginal = cTexto
            cTexto = ""
        End If

        ' Second segment: the branch selector under AJUSTE, or the property name under
        ' AUTORIZACION, LIQUIDACION and AJUSTE's own fields.
        nPuntoPos = cTexto.IndexOf(".")
        If nPuntoPos >= 0 Then
            cSubCampoOriginal = cTexto.Substring(0, nPuntoPos)
            cTexto = cTexto.Substring(nPuntoPos + 1)
        Else
            cSubCampoOriginal = cTexto
            cTexto = ""
        End If

        ' Third segment: the property name used only by the AJUSTE.REQ and
        ' AJUSTE.TOTALESUNIFICADOS branches.
        nPuntoPos = cTexto.IndexOf(".")
        If nPuntoPos >= 0 Then
            cSuperCampoOriginal = cTexto.Substring(0, nPuntoPos)
            cTexto = cTexto.Substring(nPuntoPos + 1)
        Else
            cSuperCampoOriginal = cTexto
            cTexto = ""
        End If

        ' Fourth segment: split off the same way as the others, though none of the branches below
        ' reads it.
        nPuntoPos = cTexto.IndexOf(".")
        If nPuntoPos >= 0 Then
            cInferCampoOriginal = cTexto.Substring(0, nPuntoPos)
            cTexto = cTexto.Substring(nPuntoPos + 1)
        Else
            cInferCampoOriginal = cTexto
            cTexto = ""
        End If

        ' The test and production branches are structurally identical. They differ only in which
        ' response field is read and which generated type namespace the property lookups use, so a
        ' change to one branch normally has to be mirrored in the other.
        If Me.Modo = modoFiscal.Test Then
            ' With no stored response, the method returns "" without setting an error number.
            If lsgRespuestaConsulta IsNot Nothing Then
                Try

                    ' The first segment names a section of a liquidaciones element. Unrecognised
                    ' names fall through to Case Else and are treated as properties of the element
                    ' itself.
                    Select Case cCampoOriginal
                        Case "CANTIDAD"
                            ' The count ignores nIndice. If liquidaciones is Nothing, the
                            ' resulting exception is caught below and reported as error 199.
                            cValor = lsgRespuestaConsulta.liquidaciones.Length.ToString
                        Case "AJUSTE"

                            ' Under AJUSTE, REQ and TOTALESUNIFICADOS descend one more level and
                            ' take the property name from the third segment. Any other second
                            ' segment is read directly as a property of ajuste.
                            Select Case cSubCampoOriginal
                                Case "REQ"

                                    Dim pi As System.Reflection.PropertyInfo
                                    Dim valor As Object
                                    ' GetProperty returns Nothing for an unknown name. The
                                    ' following GetValue call then throws, and that exception ends
                                    ' up in the Catch below as error 199.
                                    pi = GetType(lpgAFIPTest.LsgAjusteBaseReqType). _
                                    GetProperty(cSuperCampoOriginal, _
                                                System.Reflection.BindingFlags.IgnoreCase _
                                                Or System.Reflection.BindingFlags.Instance _
                                                Or System.Reflection.BindingFlags.Public)
                                    ' An nIndice outside the bounds of liquidaciones, or a Nothing
                                    ' ajuste or req, also throws here and is caught the same way.
                                    valor = pi.GetValue(lsgRespuestaConsulta.liquidaciones(nIndice). _
                                                            ajuste.req, Nothing)

                                    ' A property whose value is Nothing makes ToString throw, so
                                    ' an unset field is reported as error 199 rather than returned
                                    ' as an empty string.
                                    cValor = valor.ToString
                                Case "TOTALESUNIFICADOS"

                                    Dim pi As System.Reflection.PropertyInfo
                                    Dim valor As Object
                                    pi = GetType(lpgAFIPTest.LsgTotalesUnificadosType). _
                                    GetProperty(cSuperCampoOriginal, _
                                                System.Reflection.BindingFlags.IgnoreCase _
                                                Or System.Reflection.BindingFlags.Instance _
                                                Or System.Reflection.BindingFlags.Public)
                                    valor = pi.GetValue(lsgRespuestaConsulta.liquidaciones(nIndice). _
                                                            ajuste.totalesUnificados, Nothing)

                                    cValor = valor.ToString
                                Case Else

                                    ' Here the second segment is the property name, e.g.
                                    ' "AJUSTE.XYZ" reads property XYZ of ajuste.
                                    Dim pi As System.Reflection.PropertyInfo
                                    Dim valor As Object
                                    pi = GetType(lpgAFIPTest.LsgAjusteBaseRespType). _
                                    GetProperty(cSubCampoOriginal, _
                                                System.Reflection.BindingFlags.IgnoreCase _
                                                Or System.Reflection.BindingFlags.Instance _
                                                Or System.Reflection.BindingFlags.Public)
                                    valor = pi.GetValue(lsgRespuestaConsulta.liquidaciones(nIndice). _
                                                            ajuste, Nothing)

                                    cValor = valor.ToString
                            End Select
                        Case "AUTORIZACION"
                            ' AUTORIZACION.name reads a property of the element's autorizacion
                            ' object; the third segment is not used.
                            Dim pi As System.Reflection.PropertyInfo
                            Dim valor As Object
                            pi = GetType(lpgAFIPTest.LsgResp2Type). _
                            GetProperty(cSubCampoOriginal, _
                                        System.Reflection.BindingFlags.IgnoreCase _
                                        Or System.Reflection.BindingFlags.Instance _
                                        Or System.Reflection.BindingFlags.Public)
                            valor = pi.GetValue(lsgRespuestaConsulta.liquidaciones(nIndice). _
                                                    autorizacion, Nothing)

                            cValor = valor.ToString
                        Case "LIQUIDACION"
                            ' LIQUIDACION.name reads a property of the element's liquidacion
                            ' object in the same way.
                            Dim pi As System.Reflection.PropertyInfo
                            Dim valor As Object
                            pi = GetType(lpgAFIPTest.LsgBaseType). _
                            GetProperty(cSubCampoOriginal, _
                                        System.Reflection.BindingFlags.IgnoreCase _
                                        Or System.Reflection.BindingFlags.Instance _
                                        Or System.Reflection.BindingFlags.Public)
                            valor = pi.GetValue(lsgRespuestaConsulta.liquidaciones(nIndice). _
                                                    liquidacion, Nothing)

                            cValor = valor.ToString
                        Case Else
                            ' The first segment itself is the property name, read directly from
                            ' liquidaciones(nIndice). "NOMBRE" thus reads property NOMBRE of that
                            ' element.
                            Dim pi As System.Reflection.PropertyInfo
                            Dim valor As Object
                            pi = GetType(lpgAFIPTest.LsgConsultaReturnType). _
                            GetProperty(cCampoOriginal, _
                                        System.Reflection.BindingFlags.IgnoreCase _
                                        Or System.Reflection.BindingFlags.Instance _
                                        Or System.Reflection.BindingFlags.Public)
                            valor = pi.GetValue(lsgRespuestaConsulta.liquidaciones(nIndice), Nothing)

                            cValor = valor.ToString
                    End Select

                Catch ex As Exception
                    ' Every failure in this branch maps to the single code 199. The message
                    ' carries the first three path segments followed by the exception text, and
                    ' cValor stays "" as the return value.
                    Me.iUltimoNumeroError = 199
                    Me.strUltimoMensajeError = cCampoOriginal.Trim + "." + cSubCampoOriginal.Trim() + "." + _
                                                cSuperCampoOriginal.Trim + ex.Message
                End Try
            End If

        Else
            ' Production path, mirroring the test branch above but reading
            ' lsgRespuestaConsultaReal and resolving properties against lpgAFIP types.
            If lsgRespuestaConsultaReal IsNot Nothing Then
                Try

                    Select Case cCampoOriginal
                        Case "CANTIDAD"
                            ' As in the test branch, the count does not depend on nIndice.
                            cValor = lsgRespuestaConsultaReal.liquidaciones.Length.ToString
                        Case "AJUSTE"

                            Select Case cSubCampoOriginal
                                Case "REQ"

                                    Dim pi As System.Reflection.PropertyInfo
                                    Dim valor As Object
                                    pi = GetType(lpgAFIP.LsgAjusteBaseReqType). _
                                    GetProperty(cSuperCampoOriginal, _
                                                System.Reflection.BindingFlags.IgnoreCase _
                                                Or System.Reflection.BindingFlags.Instance _
                                                Or System.Reflection.BindingFlags.Public)
                                    valor = pi.GetValue(lsgRespuestaConsultaReal.liquidaciones(nIndice). _
                                                            ajuste.req, Nothing)

                                    cValor = valor.ToString
                                Case "TOTALESUNIFICADOS"

                                    Dim pi As System.Reflection.PropertyInfo
                                    Dim valor As Object
                                    pi = GetType(lpgAFIP.LsgTotalesUnificadosType). _
                                    GetProperty(cSuperCampoOriginal, _
                                                System.Reflection.BindingFlags.IgnoreCase _
                                                Or System.Reflection.BindingFlags.Instance _
                                                Or System.Reflection.BindingFlags.Public)
                                    valor = pi.GetValue(lsgRespuestaConsultaReal.liquidaciones(nIndice). _
                                                            ajuste.totalesUnificados, Nothing)

                                    cValor = valor.ToString
                                Case Else

                                    Dim pi As System.Reflection.PropertyInfo
                                    Dim valor As Object
                                    pi = GetType(lpgAFIP.LsgAjusteBaseRespType). _
                                    GetProperty(cSubCampoOriginal, _
                                                System.Reflection.BindingFlags.IgnoreCase _
                                                Or System.Reflection.BindingFlags.Instance _
                                                Or System.Reflection.BindingFlags.Public)
                                    valor = pi.GetValue(lsgRespuestaConsultaReal.liquidaciones(nIndice). _
                                                            ajuste, Nothing)

                                    cValor = valor.ToString
                            End Select
                        Case "AUTORIZACION"
                            Dim pi As System.Reflection.PropertyInfo
                            Dim valor As Object
                            pi = GetType(lpgAFIP.LsgResp2Type). _
                            GetProperty(cSubCampoOriginal, _
                                        System.Reflection.BindingFlags.IgnoreCase _
                                        Or System.Reflection.BindingFlags.Instance _
                                        Or System.Reflection.BindingFlags.Public)
                            valor = pi.GetValue(lsgRespuestaConsultaReal.liquidaciones(nIndice). _
                                                    autorizacion, Nothing)

                            cValor = valor.ToString
                        Case "LIQUIDACION"
                            Dim pi As System.Reflection.PropertyInfo
                            Dim valor As Object
                            pi = GetType(lpgAFIP.LsgBaseType). _
                            GetProperty(cSubCampoOriginal, _
                                        System.Reflection.BindingFlags.IgnoreCase _
                                        Or System.Reflection.BindingFlags.Instance _
                                        Or System.Reflection.BindingFlags.Public)
                            valor = pi.GetValue(lsgRespuestaConsultaReal.liquidaciones(nIndice). _
                                                    liquidacion, Nothing)

                            cValor = valor.ToString
                        Case Else
                            Dim pi As System.Reflection.PropertyInfo
                            Dim valor As Object
                            ' Unrecognised first segments are again resolved as properties of the
                            ' selected liquidaciones element.
                            pi = GetType(lpgAFIP.LsgConsultaReturnType). _
                            GetProperty(cCampoOriginal, _
                                        System.Reflection.BindingFlags.IgnoreCase _
                                        Or System.Reflection.BindingFlags.Instance _
                                        Or System.Reflection.BindingFlags.Public)
                            valor = pi.GetValue(lsgRespuestaConsultaReal.liquidaciones(nIndice), Nothing)

                            cValor = valor.ToString
                    End Select

                Catch ex As Exception
                    ' Same error code and message format as the test branch, so callers handle
                    ' both modes alike.
                    Me.iUltimoNumeroError = 199
                    Me.strUltimoMensajeError = cCampoOriginal.Trim + "." + cSubCampoOriginal.Trim() + "." + _
                                                cSuperCampoOriginal.Trim + ex.Message
                End Try
            End If

        End If

        ' Reached on success, on a caught failure and when no response is stored. Only the error
        ' fields distinguish a genuinely empty value from a failure.
        Return cValor

    End Function


End Class
