' Reads one value from a stored response to a contract-coefficient adjustment call, addressed by a
' dotted path of up to four segments plus an array index. The path is upper-cased and split into
' segments. The first segment picks the unified totals, the credit adjustment, the debit
' adjustment or a top-level property of the response. Deeper segments reach into the percepcion or
' importe arrays, where "CANTIDAD" gives an array length and any other name is resolved by
' case-insensitive reflection. Modo chooses whether the test or the production response field is
' read, and failures are reported through iUltimoNumeroError and strUltimoMensajeError instead of
' being thrown.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services.Protocols
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Security.Cryptography.Pkcs

Partial Public Class Factura

 'Respuesta ajuste

        Friend Function lsgLeerRespuestaAjuste(ByVal cTexto As String, ByVal nIndice As Integer) As String
            ' Holds the four path segments; a segment the path does not reach stays an empty
            ' string.
            Dim propiedad1 As String = ""
            Dim txtresultado As String
            Dim propiedad2 As String = ""
            Dim propiedad3 As String = ""
            Dim propiedad4 As String = ""
            ' Upper-casing lets the Select Case labels match however the caller cased the path,
            ' and every reflection lookup below passes IgnoreCase, so an upper-cased name still
            ' finds a mixed-case property.
            cTexto = cTexto.Trim.ToUpper
            txtresultado = ""
            ' The error state is reset on every call, so after a successful read the caller sees 0
            ' even if an earlier call failed.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            ' Peels off the first segment. For example, "AjusteCredito.Importes.Cantidad" gives
            ' propiedad1 = "AJUSTECREDITO" and leaves "IMPORTES.CANTIDAD" in cTexto.
            If cTexto.IndexOf(".") >= 0 Then
                propiedad1 = cTexto.Substring(0, cTexto.IndexOf("."))
                cTexto = cTexto.Substring(cTexto.IndexOf(".") + 1)
            Else
                ' With no dot left, the whole remainder is the segment and cTexto is emptied, so
                ' every later segment becomes "".
                propiedad1 = cTexto
                cTexto = ""
            End If

            ' The same peeling is repeated for the second segment. Continuing the example,
            ' propiedad2 = "IMPORTES" and cTexto = "CANTIDAD".
            If cTexto.IndexOf(".") >= 0 Then
                propiedad2 = cTexto.Substring(0, cTexto.IndexOf("."))
                cTexto = cTexto.Substring(cTexto.IndexOf(".") + 1)
            Else
                propiedad2 = cTexto
                cTexto = ""
            End If

            ' Third segment. In the example no dot remains, so propiedad3 = "CANTIDAD" and
            ' propiedad4 ends up as "".
            If cTexto.IndexOf(".") >= 0 Then
                propiedad3 = cTexto.Substring(0, cTexto.IndexOf("."))
                cTexto = cTexto.Substring(cTexto.IndexOf(".") + 1)
            Else
                propiedad3 = cTexto
                cTexto = ""
            End If


            ' Fourth and last segment. Anything after a fourth dot stays in cTexto and is ignored,
            ' so "A.B.C.D.E" yields propiedad4 = "D".
            If cTexto.IndexOf(".") >= 0 Then
                propiedad4 = cTexto.Substring(0, cTexto.IndexOf("."))
                cTexto = cTexto.Substring(cTexto.IndexOf(".") + 1)
            Else
                propiedad4 = cTexto
                cTexto = ""
            End If

            ' The test and production branches mirror each other line for line, but they read from
            ' lpgAFIPTest or lpgAFIP types on different response fields. Any change to the path
            ' grammar must be made in both branches.
            If Modo = modoFiscal.Test Then

                ' When no response is stored, nothing is read: the result is "" and the error
                ' number stays 0. A caller therefore cannot tell a missing response from an empty
                ' value.
                If lsgRespuestaAjuste IsNot Nothing Then
                    Try
                        ' The first segment selects the part of the response to read.
                        Select Case propiedad1
                            Case "TOTALESUNIFICADOS"
                                ' GetProperty returns Nothing for an unknown name. The following
                                ' GetValue call then throws, and the Catch turns that into error
                                ' 199. A property whose value is Nothing fails the same way at
                                ' ToString.
                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LsgTotalesUnificadosType).GetProperty(propiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.totalesUnificados, Nothing).ToString()
                            Case "AJUSTECREDITO"
                                Select Case propiedad2
                                    ' Singular and plural, retention and perception spellings all
                                    ' lead to the same percepcion array.
                                    Case "RETENCIONES", "PERCEPCIONES", "RETENCION", "PERCEPCION"
                                        Select Case propiedad3
                                            ' A path such as
                                            ' "AJUSTECREDITO.PERCEPCIONES.RETENCION.<name>" takes
                                            ' the property name from the fourth segment. The
                                            ' three-segment form
                                            ' "AJUSTECREDITO.PERCEPCIONES.<name>" below reads the
                                            ' same element.
                                            Case "RETENCION"
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LsgPercepcionType).GetProperty(propiedad4, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                ' nIndice indexes the array, so for a three-element
                                                ' array only 0 to 2 work. An out-of-range index
                                                ' throws and is caught as error 199.
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.ajusteCredito.percepcion(nIndice), Nothing).ToString()
                                            Case "CANTIDAD"
                                                ' CANTIDAD returns the element count as text and
                                                ' ignores nIndice. For example, an array of three
                                                ' elements gives "3", which lets a caller loop
                                                ' nIndice from 0 to count minus 1.
                                                txtresultado = lsgRespuestaAjuste.ajusteCredito.percepcion.Length.ToString()
                                            Case Else
                                                ' Here the third segment is the property name of
                                                ' percepcion(nIndice).
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LsgPercepcionType).GetProperty(propiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.ajusteCredito.percepcion(nIndice), Nothing).ToString()
                                        End Select
                                    ' The importe array has no four-segment form: the third
                                    ' segment is either CANTIDAD or the property name.
                                    Case "IMPORTES", "IMPORTE"
                                        Select Case propiedad3
                                            Case "CANTIDAD"
                                                txtresultado = lsgRespuestaAjuste.ajusteCredito.importe.Length.ToString()
                                            Case Else
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LpgImportesNetoAjustadoType).GetProperty(propiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.ajusteCredito.importe(nIndice), Nothing).ToString()
                                        End Select
                                    ' Any other second segment is read as a property of the
                                    ' ajusteCredito object itself.
                                    Case Else
                                        Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LsgAjusteCredDebRespType).GetProperty(propiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                        txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.ajusteCredito, Nothing).ToString()
                                End Select
                            ' The debit adjustment uses the same path grammar as the credit
                            ' adjustment, applied to ajusteDebito.
                            Case "AJUSTEDEBITO"
                                Select Case propiedad2
                                    Case "RETENCIONES", "PERCEPCIONES", "RETENCION", "PERCEPCION"
                                        Select Case propiedad3

                                            ' Four-segment form: the property name comes from
                                            ' propiedad4.
                                            Case "RETENCION"
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LsgPercepcionType).GetProperty(propiedad4, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.ajusteDebito.percepcion(nIndice), Nothing).ToString()
                                            ' Element count of ajusteDebito.percepcion; nIndice is
                                            ' not used.
                                            Case "CANTIDAD"
                                                txtresultado = lsgRespuestaAjuste.ajusteDebito.percepcion.Length.ToString()
                                            Case Else
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LsgPercepcionType).GetProperty(propiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.ajusteDebito.percepcion(nIndice), Nothing).ToString()
                                        End Select
                                    ' Importe lines of the debit adjustment, addressed by nIndice.
                                    Case "IMPORTES", "IMPORTE"
                                        Select Case propiedad3
                                            Case "CANTIDAD"
                                                txtresultado = lsgRespuestaAjuste.ajusteDebito.importe.Length.ToString()
                                            Case Else
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LpgImportesNetoAjustadoType).GetProperty(propiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.ajusteDebito.importe(nIndice), Nothing).ToString()
                                        End Select
                                    ' Any other second segment is read directly from ajusteDebito.
                                    Case Else
                                        Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LsgAjusteCredDebRespType).GetProperty(propiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                        txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste.ajusteDebito, Nothing).ToString()
                                End Select
                            ' Any other first segment names a property of the whole response, as
                            ' in a one-segment path where the remaining segments stay empty.
                            Case Else
                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIPTest.LsgAjustarXCoeContratoReturnType).GetProperty(propiedad1, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjuste, Nothing).ToString()
                        End Select
                    Catch ex As Exception
                        ' Every failure in the lookup, such as an unknown name, a Nothing value or
                        ' a bad index, is reported as 199 with the exception message. txtresultado
                        ' keeps its prior value, which is "" because the failing assignment never
                        ' completes.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message
                    End Try
                End If
            Else
                  ' Production branch. It reads lsgRespuestaAjusteReal through the lpgAFIP types,
                  ' using the same segment rules as the test branch above.
                  If lsgRespuestaAjusteReal IsNot Nothing Then
                    Try
                        Select Case propiedad1
                            Case "TOTALESUNIFICADOS"
                                ' The totals type here is LpgTotalesUnifcadosType, spelled as it
                                ' stands, unlike the test type LsgTotalesUnificadosType.
                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LpgTotalesUnifcadosType).GetProperty(propiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.totalesUnificados, Nothing).ToString()
                            Case "AJUSTECREDITO"
                                Select Case propiedad2
                                    Case "RETENCIONES", "PERCEPCIONES", "RETENCION", "PERCEPCION"
                                        Select Case propiedad3
                                            Case "RETENCION"
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LsgPercepcionType).GetProperty(propiedad4, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                ' Four-segment retention read; the property name
                                                ' comes from propiedad4.
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.ajusteCredito.percepcion(nIndice), Nothing).ToString()
                                            Case "CANTIDAD"
                                                txtresultado = lsgRespuestaAjusteReal.ajusteCredito.percepcion.Length.ToString()
                                            Case Else
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LsgPercepcionType).GetProperty(propiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.ajusteCredito.percepcion(nIndice), Nothing).ToString()
                                        End Select
                                    Case "IMPORTES", "IMPORTE"
                                        Select Case propiedad3
                                            Case "CANTIDAD"
                                                ' Count of importe elements in the production credit
                                                ' adjustment.
                                                txtresultado = lsgRespuestaAjusteReal.ajusteCredito.importe.Length.ToString()
                                            Case Else
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LpgImportesNetoAjustadoType).GetProperty(propiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.ajusteCredito.importe(nIndice), Nothing).ToString()
                                        End Select
                                    Case Else
                                        Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LsgAjusteCredDebRespType).GetProperty(propiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                        txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.ajusteCredito, Nothing).ToString()
                                End Select
                            ' Debit adjustment in production, following the same grammar as the
                            ' credit branch.
                            Case "AJUSTEDEBITO"
                                Select Case propiedad2
                                    Case "RETENCIONES", "PERCEPCIONES", "RETENCION", "PERCEPCION"
                                        Select Case propiedad3

                                            Case "RETENCION"
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LsgPercepcionType).GetProperty(propiedad4, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.ajusteDebito.percepcion(nIndice), Nothing).ToString()
                                            Case "CANTIDAD"
                                                ' Count of percepcion elements in the production
                                                ' debit adjustment.
                                                txtresultado = lsgRespuestaAjusteReal.ajusteDebito.percepcion.Length.ToString()
                                            Case Else
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LsgPercepcionType).GetProperty(propiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.ajusteDebito.percepcion(nIndice), Nothing).ToString()
                                        End Select
                                    Case "IMPORTES", "IMPORTE"
                                        Select Case propiedad3
                                            Case "CANTIDAD"
                                                txtresultado = lsgRespuestaAjusteReal.ajusteDebito.importe.Length.ToString()
                                            Case Else
                                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LpgImportesNetoAjustadoType).GetProperty(propiedad3, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.ajusteDebito.importe(nIndice), Nothing).ToString()
                                        End Select
                                    Case Else
                                        Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LsgAjusteCredDebRespType).GetProperty(propiedad2, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                        txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal.ajusteDebito, Nothing).ToString()
                                End Select
                            Case Else
                                ' The fallback reads a top-level property of the production
                                ' response.
                                Dim infoPropiedad As System.Reflection.PropertyInfo = GetType(lpgAFIP.LsgAjustarXCoeContratoReturnType).GetProperty(propiedad1, Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
                                txtresultado = infoPropiedad.GetValue(lsgRespuestaAjusteReal, Nothing).ToString()
                        End Select
                    Catch ex As Exception
                        ' Production failures use the same error number 199 as test failures, so
                        ' callers handle both modes alike.
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message
                    End Try
                End If
            End If
            ' Returns the value's ToString text, or "" when no response was stored or the lookup
            ' failed. Callers should check iUltimoNumeroError to tell these cases apart.
            Return txtresultado
        End Function


    End Class
