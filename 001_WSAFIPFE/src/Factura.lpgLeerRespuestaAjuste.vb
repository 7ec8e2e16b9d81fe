' Reads one value from a stored unified adjustment response, chosen by a dot-separated path such
' as LEVEL1.LEVEL2.LEVEL3.FIELD plus an array index. The path is upper-cased and cut into at most
' four segments. The first three segments choose a branch of nested Select Case blocks, and the
' branch then reads a property by reflection from the response, from one of its deduction,
' retention or amount arrays, or from the element nested inside an array item. Modo decides
' whether the test-service object lpgRespuestaAjuste or the production object
' lpgRespuestaAjusteReal is read. Failures come back as an empty string and are recorded in
' iUltimoNumeroError and strUltimoMensajeError.
Option Strict Off
Option Explicit On

Imports System
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Web.Script.Serialization


Partial Public Class Factura


    ''' <summary>
    ''' Returns the value of the requested field as text, or an empty string when the response is
    ''' missing or the lookup fails. nIndice selects the element for the array branches. It is
    ''' ignored for CANTIDAD, for TOTALESUNIFICADOS and for root or credit/debit-level properties.
    ''' </summary>
    Public Function lpgLeerRespuestaAjuste(ByVal cTexto As String, ByVal nIndice As Integer) As String

        ' Under version 1 the work is handed to lsgLeerRespuestaAjuste. This happens before the
        ' error fields are cleared, so on that path their reset depends on that method alone.
        If lpgVersion = 1 Then
            Return lsgLeerRespuestaAjuste(cTexto, nIndice)
        End If

        Dim c1 As String = ""
        Dim c2 As String
        Dim cLevel1 As String = ""
        Dim cLevel2 As String = ""
        Dim cLevel3 As String = ""

        ' Upper-casing is what lets the Case literals below match input in any casing. Property
        ' names are matched with IgnoreCase anyway. Only the whole string is trimmed, so spaces
        ' around the dots stay inside the segments and a segment like "DEDUCCIONES " would not
        ' match its Case.
        cTexto = cTexto.Trim.ToUpper

        ' c2 stays empty unless a branch completes. Clearing the error fields here means a stale
        ' error from an earlier call cannot be mistaken for one from this lookup.
        c2 = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        Dim n As Integer

        ' The four blocks below each peel off the text before the next dot. For
        ' "AJUSTECREDITO.DEDUCCIONES.DEDUCCION.X.Y" this gives cLevel1 = AJUSTECREDITO, cLevel2 =
        ' DEDUCCIONES, cLevel3 = DEDUCCION and c1 = X. The leftover "Y" is discarded.
        n = cTexto.IndexOf(".")
        If n >= 0 Then
            cLevel1 = cTexto.Substring(0, n)
            cTexto = cTexto.Substring(n + 1)
        Else
            ' With no dot left, the whole remainder becomes this segment and every later segment
            ' ends up empty. For example, "TOTALESUNIFICADOS" alone leaves cLevel2 empty.
            cLevel1 = cTexto
            cTexto = ""
        End If

        n = cTexto.IndexOf(".")
        If n >= 0 Then
            cLevel2 = cTexto.Substring(0, n)
            cTexto = cTexto.Substring(n + 1)
        Else
            cLevel2 = cTexto
            cTexto = ""
        End If

        n = cTexto.IndexOf(".")
        If n >= 0 Then
            cLevel3 = cTexto.Substring(0, n)
            cTexto = cTexto.Substring(n + 1)
        Else
            cLevel3 = cTexto
            cTexto = ""
        End If

        ' The fourth segment is read only by the DEDUCCION and RETENCION branches. There it names
        ' the property of the element nested inside each array item.
        n = cTexto.IndexOf(".")
        If n >= 0 Then
            c1 = cTexto.Substring(0, n)
            cTexto = cTexto.Substring(n + 1)
        Else
            c1 = cTexto
            cTexto = ""
        End If

        Dim o As Object
        Dim p, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12 As System.Reflection.PropertyInfo
        Dim ex As Exception

        Dim p13, p14, p15, p16, p17, p18, p19, p20, p21, p22, p23, p24 As System.Reflection.PropertyInfo
        Dim ex2 As Exception

        ' The test and production branches are built the same way over parallel types in the
        ' lpgAFIPTest and lpgAFIP namespaces. A change to one branch usually needs the same change
        ' in the other.
        If Modo = modoFiscal.Test Then
            ' When no response is stored, the method returns an empty string with the error number
            ' left at 0. Callers cannot tell this case apart from a field whose text is empty.
            If lpgRespuestaAjuste IsNot Nothing Then
                Try

                    ' Any exception inside the branches, including index errors and missing
                    ' objects, falls through to the single Catch below.
                    Select Case cLevel1

                        Case "TOTALESUNIFICADOS"
                            ' GetProperty returns Nothing for an unknown name. GetValue on Nothing
                            ' then throws, as does ToString on a property whose value is Nothing,
                            ' so a bad name or an unset value both end in error 199.
                            p = GetType(WSAFIPFE.lpgAFIPTest.LpgTotalesUnifcadosType).GetProperty(cLevel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                            o = p.GetValue(lpgRespuestaAjuste.totalesUnificados, Nothing)
                            c2 = o.ToString

                        Case "AJUSTECREDITO"
                            Select Case cLevel2
                                Case "DEDUCCIONES"
                                    Select Case cLevel3
                                        Case "DEDUCCION"
                                            ' Path "AJUSTECREDITO.DEDUCCIONES.DEDUCCION.X" with
                                            ' nIndice 0 reads property X of
                                            ' deducciones(0).deduccion. An nIndice at or beyond
                                            ' the array length throws and becomes error 199.
                                            p2 = GetType(WSAFIPFE.lpgAFIPTest.LpgDeduccionType).GetProperty(c1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p2.GetValue(lpgRespuestaAjuste.ajusteCredito.deducciones(nIndice).deduccion, Nothing)
                                            c2 = o.ToString

                                        ' CANTIDAD returns the array length, so callers can loop
                                        ' nIndice from 0 to length minus 1. If the array itself is
                                        ' Nothing, reading Length throws and the method returns an
                                        ' empty string.
                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjuste.ajusteCredito.deducciones.Length.ToString

                                        ' Any other third segment is treated as a property of the
                                        ' array item itself rather than of its nested deduccion.
                                        ' In that case the fourth segment is ignored.
                                        Case Else
                                            p3 = GetType(WSAFIPFE.lpgAFIPTest.LpgDeduccionReturnType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p3.GetValue(lpgRespuestaAjuste.ajusteCredito.deducciones(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                ' Retentions follow the same three-way pattern as deductions: a
                                ' nested element through RETENCION, the count through CANTIDAD, or
                                ' a property of the item.
                                Case "RETENCIONES"
                                    Select Case cLevel3
                                        Case "RETENCION"
                                            p4 = GetType(WSAFIPFE.lpgAFIPTest.LpgRetencionType).GetProperty(c1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p4.GetValue(lpgRespuestaAjuste.ajusteCredito.retenciones(nIndice).retencion, Nothing)
                                            c2 = o.ToString

                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjuste.ajusteCredito.retenciones.Length.ToString

                                        Case Else
                                            p5 = GetType(WSAFIPFE.lpgAFIPTest.LpgRetencionReturnType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p5.GetValue(lpgRespuestaAjuste.ajusteCredito.retenciones(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                ' Amount items have no nested element, so the third segment names
                                ' their property directly.
                                Case "IMPORTES"
                                    Select Case cLevel3
                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjuste.ajusteCredito.importes.Length.ToString

                                        Case Else
                                            p6 = GetType(WSAFIPFE.lpgAFIPTest.LpgImportesNetoAjustadoType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p6.GetValue(lpgRespuestaAjuste.ajusteCredito.importes(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select
                                ' Any other second segment is read as a property of ajusteCredito
                                ' itself, and the later segments are ignored.
                                Case Else
                                    p2 = GetType(WSAFIPFE.lpgAFIPTest.LpgAjusteCreditoRespType).GetProperty(cLevel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                    o = p2.GetValue(lpgRespuestaAjuste.ajusteCredito, Nothing)
                                    c2 = o.ToString

                            End Select

                        ' The debit side reads ajusteDebito with exactly the same path rules as
                        ' the credit side.
                        Case "AJUSTEDEBITO"
                            Select Case cLevel2
                                Case "DEDUCCIONES"
                                    Select Case cLevel3
                                        Case "DEDUCCION"
                                            p7 = GetType(WSAFIPFE.lpgAFIPTest.LpgDeduccionType).GetProperty(c1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p7.GetValue(lpgRespuestaAjuste.ajusteDebito.deducciones(nIndice).deduccion, Nothing)
                                            c2 = o.ToString

                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjuste.ajusteDebito.deducciones.Length.ToString

                                        Case Else
                                            p8 = GetType(WSAFIPFE.lpgAFIPTest.LpgDeduccionReturnType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p8.GetValue(lpgRespuestaAjuste.ajusteDebito.deducciones(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                Case "RETENCIONES"
                                    Select Case cLevel3
                                        Case "RETENCION"
                                            p9 = GetType(WSAFIPFE.lpgAFIPTest.LpgRetencionType).GetProperty(c1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p9.GetValue(lpgRespuestaAjuste.ajusteDebito.retenciones(nIndice).retencion, Nothing)
                                            c2 = o.ToString

                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjuste.ajusteDebito.retenciones.Length.ToString

                                        Case Else
                                            p10 = GetType(WSAFIPFE.lpgAFIPTest.LpgRetencionReturnType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p10.GetValue(lpgRespuestaAjuste.ajusteDebito.retenciones(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                Case "IMPORTES"
                                    Select Case cLevel3
                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjuste.ajusteDebito.importes.Length.ToString

                                        Case Else
                                            p11 = GetType(WSAFIPFE.lpgAFIPTest.LpgImportesNetoAjustadoType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p11.GetValue(lpgRespuestaAjuste.ajusteDebito.importes(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                Case Else
                                    p12 = GetType(WSAFIPFE.lpgAFIPTest.LpgAjusteDebitoRespType).GetProperty(cLevel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                    o = p12.GetValue(lpgRespuestaAjuste.ajusteDebito, Nothing)
                                    c2 = o.ToString

                            End Select

                        ' Any other first segment is read as a property of the response root. For
                        ' example, "X" alone reads property X of lpgRespuestaAjuste.
                        Case Else
                            p13 = GetType(WSAFIPFE.lpgAFIPTest.LpgAjusteUnificadoRespType).GetProperty(cLevel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                            o = p13.GetValue(lpgRespuestaAjuste, Nothing)
                            c2 = o.ToString
                    End Select

                Catch ex
                    ' c2 is assigned only as the last step of each branch. When an exception
                    ' occurs, the return value therefore stays empty, and the exception message is
                    ' kept for the caller.
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try
            End If

        Else
            ' The production branch also accepts the singular forms DEDUCCION, RETENCION and
            ' IMPORTE as the second segment. The test branch accepts only the plural forms.
            If lpgRespuestaAjusteReal IsNot Nothing Then
                Try

                    Select Case cLevel1

                        Case "TOTALESUNIFICADOS"
                            p = GetType(WSAFIPFE.lpgAFIP.LpgTotalesUnifcadosType).GetProperty(cLevel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                            o = p.GetValue(lpgRespuestaAjusteReal.totalesUnificados, Nothing)
                            c2 = o.ToString

                        Case "AJUSTECREDITO"
                            Select Case cLevel2
                                ' With a production response, "AJUSTECREDITO.DEDUCCION.CANTIDAD"
                                ' returns the deduction count. With a test response, the same path
                                ' falls to the Case Else and looks up a property named DEDUCCION
                                ' on the credit type.
                                Case "DEDUCCIONES", "DEDUCCION"
                                    Select Case cLevel3
                                        Case "DEDUCCION"
                                            p14 = GetType(WSAFIPFE.lpgAFIP.LpgDeduccionType).GetProperty(c1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p14.GetValue(lpgRespuestaAjusteReal.ajusteCredito.deducciones(nIndice).deduccion, Nothing)
                                            c2 = o.ToString

                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjusteReal.ajusteCredito.deducciones.Length.ToString

                                        Case Else
                                            p15 = GetType(WSAFIPFE.lpgAFIP.LpgDeduccionReturnType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p15.GetValue(lpgRespuestaAjusteReal.ajusteCredito.deducciones(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                ' The singular RETENCION here is accepted as a second segment, and
                                ' it also names the nested element when it appears as the third
                                ' segment.
                                Case "RETENCIONES", "RETENCION"
                                    Select Case cLevel3
                                        Case "RETENCION"
                                            p16 = GetType(WSAFIPFE.lpgAFIP.LpgRetencionType).GetProperty(c1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p16.GetValue(lpgRespuestaAjusteReal.ajusteCredito.retenciones(nIndice).retencion, Nothing)
                                            c2 = o.ToString

                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjusteReal.ajusteCredito.retenciones.Length.ToString

                                        Case Else
                                            p17 = GetType(WSAFIPFE.lpgAFIP.LpgRetencionReturnType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p17.GetValue(lpgRespuestaAjusteReal.ajusteCredito.retenciones(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                ' IMPORTE is accepted as the second segment only here on the
                                ' production side. The third segment is then either CANTIDAD or a
                                ' property of the amount item.
                                Case "IMPORTES", "IMPORTE"
                                    Select Case cLevel3
                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjusteReal.ajusteCredito.importes.Length.ToString

                                        Case Else
                                            p18 = GetType(WSAFIPFE.lpgAFIP.LpgImportesNetoAjustadoType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p18.GetValue(lpgRespuestaAjusteReal.ajusteCredito.importes(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select
                                Case Else
                                    ' p14 is assigned again here for the credit-level property. No
                                    ' value from the DEDUCCION case is carried over, because each
                                    ' case assigns it before use.
                                    p14 = GetType(WSAFIPFE.lpgAFIP.LpgAjusteCreditoRespType).GetProperty(cLevel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                    o = p14.GetValue(lpgRespuestaAjusteReal.ajusteCredito, Nothing)
                                    c2 = o.ToString

                            End Select

                        ' The production debit branch mirrors the production credit branch,
                        ' including the singular second-segment forms.
                        Case "AJUSTEDEBITO"
                            Select Case cLevel2
                                Case "DEDUCCIONES", "DEDUCCION"
                                    Select Case cLevel3
                                        Case "DEDUCCION"
                                            p19 = GetType(WSAFIPFE.lpgAFIP.LpgDeduccionType).GetProperty(c1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p19.GetValue(lpgRespuestaAjusteReal.ajusteDebito.deducciones(nIndice).deduccion, Nothing)
                                            c2 = o.ToString

                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjusteReal.ajusteDebito.deducciones.Length.ToString

                                        Case Else
                                            p20 = GetType(WSAFIPFE.lpgAFIP.LpgDeduccionReturnType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p20.GetValue(lpgRespuestaAjusteReal.ajusteDebito.deducciones(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                Case "RETENCIONES", "RETENCION"
                                    Select Case cLevel3
                                        Case "RETENCION"
                                            p21 = GetType(WSAFIPFE.lpgAFIP.LpgRetencionType).GetProperty(c1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p21.GetValue(lpgRespuestaAjusteReal.ajusteDebito.retenciones(nIndice).retencion, Nothing)
                                            c2 = o.ToString

                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjusteReal.ajusteDebito.retenciones.Length.ToString

                                        Case Else
                                            p22 = GetType(WSAFIPFE.lpgAFIP.LpgRetencionReturnType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p22.GetValue(lpgRespuestaAjusteReal.ajusteDebito.retenciones(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                Case "IMPORTES", "IMPORTE"
                                    Select Case cLevel3
                                        Case "CANTIDAD"
                                            c2 = lpgRespuestaAjusteReal.ajusteDebito.importes.Length.ToString

                                        Case Else
                                            p23 = GetType(WSAFIPFE.lpgAFIP.LpgImportesNetoAjustadoType).GetProperty(cLevel3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                            o = p23.GetValue(lpgRespuestaAjusteReal.ajusteDebito.importes(nIndice), Nothing)
                                            c2 = o.ToString

                                    End Select

                                Case Else
                                    p24 = GetType(WSAFIPFE.lpgAFIP.LpgAjusteDebitoRespType).GetProperty(cLevel2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                    o = p24.GetValue(lpgRespuestaAjusteReal.ajusteDebito, Nothing)
                                    c2 = o.ToString

                            End Select

                        ' Unmatched first segments are read from the root of the production
                        ' response, just as in the test branch.
                        Case Else
                            p13 = GetType(WSAFIPFE.lpgAFIP.LpgAjusteUnificadoRespType).GetProperty(cLevel1, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                            o = p13.GetValue(lpgRespuestaAjusteReal, Nothing)
                            c2 = o.ToString
                    End Select

                Catch ex2
                    ' The production path uses the same error number, 199, as the test path. From
                    ' the error code alone, callers cannot tell which response was being read.
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex2.Message
                End Try
            End If
        End If


        ' The result is always a string. Numbers and dates come back as their ToString form under
        ' the current culture, and an empty result has to be checked against iUltimoNumeroError to
        ' tell a real value from a failure.
        Return c2
    End Function



End Class
