' Reads one value from a stored consultation response of the Factura instance and returns it as
' text. The value is named by a dotted path of up to four segments, which is upper-cased and
' split. The first segment picks a section of the response, deeper segments walk into nested
' objects or arrays, and the last segment is found by case-insensitive reflection on the matching
' generated type. The Modo field decides which response is read: the test response with
' lpgAFIPTest types, or the production response with lpgAFIP types. Failures are not thrown to the
' caller; they give an empty result and set the shared last-error number and message fields.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Factura

    ''' <summary>
    ''' Returns the property value as a string, or an empty string when a checked response part is
    ''' Nothing or when any step fails. nIndice is used only by the CTG and detalleMuestraAnalisis
    ''' array paths, and those arrays are zero-based: if ITEMCANTIDAD reports 3, the valid indexes
    ''' are 0 to 2.
    ''' </summary>
    Public Function cgLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer) As String
        Dim bRet As Boolean
        Dim cStpPropiedad As String
        Dim cStpPropiedadHija As String
        Dim cStpSubPropiedadHija As String
        Dim cStpSubSubPropiedadHija As String

        Dim myProperty As System.Reflection.PropertyInfo
        Dim myPropertyHija As System.Reflection.PropertyInfo
        Dim myPropertySubHija As System.Reflection.PropertyInfo
        Dim myPropertySubSubHija As System.Reflection.PropertyInfo
        Dim myTypeHija As Type
        Dim myTypeSubHija As Type
        Dim myTypeSubSubHija As Type

        Dim objPropiedad As Object

        ' These empty defaults matter: a path with fewer than four segments leaves the deeper
        ' names empty, and the inner Select Case statements then compare against those empty
        ' names.
        cStpPropiedad = ""
        cStpPropiedadHija = ""
        cStpSubPropiedadHija = ""
        cStpSubSubPropiedadHija = ""

        ' The path is upper-cased once here, so every Case can compare against upper-cased
        ' literals and the caller may write the segments in any case. The reflection lookups later
        ' use IgnoreCase for the same reason.
        cTexto = cTexto.Trim.ToUpper
        ' Assigning the function name sets the fallback result. Paths that end without a Return,
        ' such as the ITEMCANTIDAD counts, return what this holds. So do failures caught below,
        ' and after a failure it is still empty.
        cgLeerPropiedad = ""
        bRet = True

        ' Holds the dot position for each of the four peeling steps that follow.
        Dim nPosPunto As Int32

        ' Each of these four blocks peels off one segment. The text before the first dot becomes
        ' the segment and the rest is kept; if no dot is left, the whole remainder becomes the
        ' segment. For "PRIMARIA.CTG.ITEMCANTIDAD" the segments are PRIMARIA, CTG, ITEMCANTIDAD
        ' and an empty fourth.
        nPosPunto = cTexto.IndexOf(".")
        If nPosPunto >= 0 Then
            cStpPropiedad = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cStpPropiedad = cTexto
            cTexto = ""
        End If
        nPosPunto = cTexto.IndexOf(".")
        If nPosPunto >= 0 Then
            cStpPropiedadHija = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cStpPropiedadHija = cTexto
            cTexto = ""
        End If
        nPosPunto = cTexto.IndexOf(".")
        If nPosPunto >= 0 Then
            cStpSubPropiedadHija = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cStpSubPropiedadHija = cTexto
            cTexto = ""
        End If
        ' Anything after a fourth dot stays in cTexto and is never read, so a five-segment path is
        ' handled as its first four segments.
        nPosPunto = cTexto.IndexOf(".")
        If nPosPunto >= 0 Then
            cStpSubSubPropiedadHija = cTexto.Substring(0, nPosPunto)
            cTexto = cTexto.Substring(nPosPunto + 1)
        Else
            cStpSubSubPropiedadHija = cTexto
            cTexto = ""
        End If


        ' The two branches mirror each other over different generated namespaces. A new path must
        ' be added to both, with lpgAFIPTest types here and lpgAFIP types below, or it will work
        ' in only one mode.
        If Modo = Factura.modoFiscal.Test Then
            Try

                Select Case cStpPropiedad

                    ' In the autorizacion section, a second segment that names the weights or
                    ' services summary reads a property of that summary. Any other second segment
                    ' falls out of the inner Select, which has no Case Else, and is read directly
                    ' from the authorization object further down.
                    Case "autorizacion".ToUpper

                        If xlpgRespuestaCGConsultar Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultar.autorizacion Is Nothing Then
                            Return ""
                        End If

                        Select Case cStpPropiedadHija

                            ' The singular and plural spellings lead to the same summary object.
                            ' The third segment names the summary property to read.
                            Case "pesoresumen".ToUpper, "pesosresumen".ToUpper

                                Dim cSubPadre As String = cStpSubPropiedadHija

                                ' GetProperty returns Nothing when no public instance property
                                ' matches the name. The GetValue call on Nothing then throws, and
                                ' the Catch records error 199.
                                myPropertyHija = GetType(lpgAFIPTest.CgPesosResumenType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                ' GetValue is called with no index arguments. If the property
                                ' value itself is Nothing, ToString throws, so an unset property
                                ' ends as an empty result with error 199, not as an empty string
                                ' without an error.
                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultar.autorizacion.pesosResumen, Nothing)
                                Return objPropiedad.ToString

                            Case "servicioresumen".ToUpper, "serviciosresumen".ToUpper

                                Dim cSubPadre As String = cStpSubPropiedadHija

                                myPropertyHija = GetType(lpgAFIPTest.CgServiciosResumenType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultar.autorizacion.serviciosResumen, Nothing)
                                Return objPropiedad.ToString
                        End Select

                        myProperty = GetType(lpgAFIPTest.CgAutorizacionType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                        objPropiedad = myProperty.GetValue(xlpgRespuestaCGConsultar.autorizacion, Nothing)
                        Return objPropiedad.ToString()

                    ' Three first-segment spellings all address the same primaria object. CTG and
                    ' CALIDAD get their own handling because they lead to arrays or nested
                    ' objects; any other second segment is a direct property of primaria.
                    Case "plantadepositoelevador".ToUpper, "primaria".ToUpper, "primario".ToUpper

                        If xlpgRespuestaCGConsultar Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultar.autorizacion Is Nothing Then
                            Return ""
                        End If

                        Select Case cStpPropiedadHija

                            Case "CTG".ToUpper

                                Select Case cStpSubPropiedadHija
                                    ' ITEMCANTIDAD is a pseudo-property that returns the number of
                                    ' CTG entries, so a caller can loop nIndice from 0 to the
                                    ' count minus 1. Under Option Strict Off the Integer is
                                    ' converted to the String result implicitly, and it is
                                    ' returned when the function reaches its end.
                                    Case "ITEMCANTIDAD"
                                        cgLeerPropiedad = xlpgRespuestaCGConsultar.primaria.ctg.Length
                                    Case Else
                                        myPropertySubHija = GetType(lpgAFIPTest.CgCTGType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                        ' nIndice picks the CTG element before its property is
                                        ' read. A negative or too-large index throws and ends in
                                        ' error 199.
                                        objPropiedad = myPropertySubHija.GetValue(xlpgRespuestaCGConsultar.primaria.ctg(nIndice), Nothing)
                                        Return objPropiedad.ToString
                                End Select

                            Case "calidad".ToUpper

                                Select Case cStpSubPropiedadHija

                                    ' Analysis details form the only four-level path. The fourth
                                    ' segment is either ITEMCANTIDAD, for the number of details,
                                    ' or a property of the detail at nIndice.
                                    Case "detallemuestraanalisis".ToUpper

                                        Select Case cStpSubSubPropiedadHija
                                            Case "ITEMCANTIDAD"
                                                cgLeerPropiedad = xlpgRespuestaCGConsultar.primaria.calidad.detalleMuestraAnalisis.Length
                                            Case Else
                                                myPropertySubSubHija = GetType(lpgAFIPTest.CgDetalleMuestraAnalisisType).GetProperty(cStpSubSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                                objPropiedad = myPropertySubSubHija.GetValue(xlpgRespuestaCGConsultar.primaria.calidad.detalleMuestraAnalisis(nIndice), Nothing)
                                                Return objPropiedad.ToString
                                        End Select

                                    ' Any other third segment under CALIDAD is read as a property
                                    ' of the quality object itself, with no index.
                                    Case Else

                                        myPropertySubHija = GetType(lpgAFIPTest.CgCalidadType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                        objPropiedad = myPropertySubHija.GetValue(xlpgRespuestaCGConsultar.primaria.calidad, Nothing)
                                        Return objPropiedad.ToString
                                End Select

                            Case Else

                                myPropertyHija = GetType(lpgAFIPTest.CgAutorizarPrimariaType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultar.primaria, Nothing)
                                Return objPropiedad.ToString
                        End Select

                    ' The retiro/transferencia section is guarded by null checks on the response
                    ' and its retiroTransferencia member; either being Nothing returns an empty
                    ' string without setting an error.
                    Case "RetiroTransferencia".ToUpper

                        If xlpgRespuestaCGConsultar Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultar.retiroTransferencia Is Nothing Then
                            Return ""
                        End If

                        Select Case cStpPropiedadHija

                            Case "certificadoDeposito".ToUpper

                                Select Case cStpSubPropiedadHija
                                    Case "ITEMCANTIDAD"
                                        ' The count for certificadoDeposito is the constant 0,
                                        ' returned as "0". Other third segments read a property of
                                        ' the single certificadoDeposito object, and nIndice is
                                        ' not used.
                                        cgLeerPropiedad = 0
                                    Case Else
                                        myPropertySubHija = GetType(lpgAFIPTest.CgCertificadoDepositoType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                        objPropiedad = myPropertySubHija.GetValue(xlpgRespuestaCGConsultar.retiroTransferencia.certificadoDeposito, Nothing)
                                        Return objPropiedad.ToString
                                End Select

                            Case Else

                                myPropertyHija = GetType(lpgAFIPTest.CgAutorizarRetiroTransferenciaType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultar.retiroTransferencia, Nothing)
                                Return objPropiedad.ToString
                        End Select

                    ' Preexistente and cabecera have only a Case Else, so every second segment is
                    ' looked up as a property of that section, and any third or fourth segment is
                    ' ignored.
                    Case "preexistente".ToUpper
                        If xlpgRespuestaCGConsultar Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultar.preexistente Is Nothing Then
                            Return ""
                        End If

                        Select Case cStpPropiedadHija

                            Case Else
                                myProperty = GetType(lpgAFIPTest.CgAutorizarPreexistenteType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myProperty.GetValue(xlpgRespuestaCGConsultar.preexistente, Nothing)
                                Return objPropiedad.ToString

                        End Select

                    Case "cabecera".ToUpper
                        If xlpgRespuestaCGConsultar Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultar.cabecera Is Nothing Then
                            Return ""
                        End If

                        Select Case cStpPropiedadHija

                            Case Else
                                myProperty = GetType(lpgAFIPTest.CgCabeceraAutorizarType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myProperty.GetValue(xlpgRespuestaCGConsultar.cabecera, Nothing)
                                Return objPropiedad.ToString

                        End Select

                    ' A first segment that names no section is read as a top-level property of the
                    ' whole response, typically from a one-segment path. This path has no Nothing
                    ' check, so a missing response makes GetValue throw, and the Catch reports it.
                    Case Else
                        myProperty = GetType(lpgAFIPTest.CgConsultarReturnType).GetProperty(cStpPropiedad, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                        objPropiedad = myProperty.GetValue(xlpgRespuestaCGConsultar, Nothing)
                        Return objPropiedad.ToString()
                End Select

            Catch ex As Exception
                ' Error 199 is stored with the exception message plus the segments and index,
                ' joined without separators. For PRIMARIA, CTG and index 2 the message ends in "
                ' error propiedadPRIMARIACTG2". The function then falls through to return the
                ' fallback result.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cStpPropiedad & cStpPropiedadHija & cStpSubPropiedadHija & cStpSubSubPropiedadHija & nIndice.ToString
                bRet = False
            End Try

        Else

            ' The production branch follows the same paths and rules as the test branch, resolved
            ' against the production response and lpgAFIP types. Its Cases appear in a different
            ' order, but each matches a distinct value, so the order does not change the result.
            Try

                Select Case cStpPropiedad


                    ' The guards and the sub-paths for CTG and CALIDAD match the test branch,
                    ' including the ITEMCANTIDAD counts and the nIndice element selection.
                    Case "plantadepositoelevador".ToUpper, "primaria".ToUpper, "primario".ToUpper

                        If xlpgRespuestaCGConsultarReal Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultarReal.autorizacion Is Nothing Then
                            Return ""
                        End If

                        Select Case cStpPropiedadHija

                            Case "CTG".ToUpper

                                Select Case cStpSubPropiedadHija
                                    Case "ITEMCANTIDAD"
                                        ' The CTG count works as in test mode, here read from the
                                        ' production response.
                                        cgLeerPropiedad = xlpgRespuestaCGConsultarReal.primaria.ctg.Length
                                    Case Else
                                        myPropertySubHija = GetType(lpgAFIP.CgCTGType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                        objPropiedad = myPropertySubHija.GetValue(xlpgRespuestaCGConsultarReal.primaria.ctg(nIndice), Nothing)
                                        Return objPropiedad.ToString
                                End Select

                            Case "calidad".ToUpper

                                Select Case cStpSubPropiedadHija

                                    Case "detallemuestraanalisis".ToUpper

                                        Select Case cStpSubSubPropiedadHija
                                            Case "ITEMCANTIDAD"
                                                ' The detail count is read from the production
                                                ' response; the detail at nIndice is resolved below
                                                ' with the lpgAFIP type.
                                                cgLeerPropiedad = xlpgRespuestaCGConsultarReal.primaria.calidad.detalleMuestraAnalisis.Length
                                            Case Else
                                                myPropertySubSubHija = GetType(lpgAFIP.CgDetalleMuestraAnalisisType).GetProperty(cStpSubSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                                objPropiedad = myPropertySubSubHija.GetValue(xlpgRespuestaCGConsultarReal.primaria.calidad.detalleMuestraAnalisis(nIndice), Nothing)
                                                Return objPropiedad.ToString
                                        End Select

                                    Case Else

                                        myPropertySubHija = GetType(lpgAFIP.CgCalidadType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                        objPropiedad = myPropertySubHija.GetValue(xlpgRespuestaCGConsultarReal.primaria.calidad, Nothing)
                                        Return objPropiedad.ToString
                                End Select

                            Case Else

                                myPropertyHija = GetType(lpgAFIP.CgAutorizarPrimariaType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultarReal.primaria, Nothing)
                                Return objPropiedad.ToString
                        End Select

                    ' The retiro/transferencia section in production mode returns an empty string
                    ' without an error when the response or that member is Nothing.
                    Case "RetiroTransferencia".ToUpper

                        If xlpgRespuestaCGConsultarReal Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultarReal.retiroTransferencia Is Nothing Then
                            Return ""
                        End If

                        Select Case cStpPropiedadHija

                            Case "certificadoDeposito".ToUpper

                                Select Case cStpSubPropiedadHija
                                    Case "ITEMCANTIDAD"
                                        ' The certificadoDeposito count is the constant 0 in
                                        ' production mode as well.
                                        cgLeerPropiedad = 0
                                    Case Else
                                        myPropertySubHija = GetType(lpgAFIP.CgCertificadoDepositoType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                        objPropiedad = myPropertySubHija.GetValue(xlpgRespuestaCGConsultarReal.retiroTransferencia.certificadoDeposito, Nothing)
                                        Return objPropiedad.ToString
                                End Select

                            Case Else

                                myPropertyHija = GetType(lpgAFIP.CgAutorizarRetiroTransferenciaType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultarReal.retiroTransferencia, Nothing)
                                Return objPropiedad.ToString
                        End Select

                    ' Here the authorization properties are reached through an explicit Case Else
                    ' instead of falling through after the Select, and the outcome is the same as
                    ' in test mode.
                    Case "autorizacion".ToUpper

                        If xlpgRespuestaCGConsultarReal Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultarReal.autorizacion Is Nothing Then
                            Return ""
                        End If
                        Select Case cStpPropiedadHija

                            ' The summary paths take the property name from the third segment,
                            ' just as in the test branch.
                            Case "pesoresumen".ToUpper, "pesosresumen".ToUpper
                                Dim cSubPadre As String = cStpSubPropiedadHija

                                myPropertyHija = GetType(lpgAFIP.CgPesosResumenType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultarReal.autorizacion.pesosResumen, Nothing)
                                Return objPropiedad.ToString

                            Case "servicioresumen".ToUpper, "serviciosresumen".ToUpper
                                Dim cSubPadre As String = cStpSubPropiedadHija

                                myPropertyHija = GetType(lpgAFIP.CgServiciosResumenType).GetProperty(cStpSubPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultarReal.autorizacion.serviciosResumen, Nothing)
                                Return objPropiedad.ToString
                            Case Else
                                myProperty = GetType(lpgAFIP.CgAutorizacionType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myProperty.GetValue(xlpgRespuestaCGConsultarReal.autorizacion, Nothing)
                                Return objPropiedad.ToString()

                        End Select

                    ' As in test mode, only the second segment is used for preexistente and
                    ' cabecera.
                    Case "preexistente".ToUpper
                        If xlpgRespuestaCGConsultarReal Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultarReal.preexistente Is Nothing Then
                            Return ""
                        End If
                        Select Case cStpPropiedadHija

                            Case Else
                                myPropertyHija = GetType(lpgAFIP.CgAutorizarPreexistenteType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultarReal.preexistente, Nothing)
                                Return objPropiedad.ToString

                        End Select

                    Case "cabecera".ToUpper

                        If xlpgRespuestaCGConsultarReal Is Nothing Then
                            Return ""
                        End If

                        If xlpgRespuestaCGConsultarReal.cabecera Is Nothing Then
                            Return ""
                        End If
                        Select Case cStpPropiedadHija

                            Case Else
                                myPropertyHija = GetType(lpgAFIP.CgCabeceraAutorizarType).GetProperty(cStpPropiedadHija, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                                objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultarReal.cabecera, Nothing)
                                Return objPropiedad.ToString

                        End Select

                    ' A first segment that matches no section is read as a top-level property of
                    ' the production response.
                    Case Else
                        myPropertyHija = GetType(lpgAFIP.CgConsultarReturnType).GetProperty(cStpPropiedad, System.Reflection.BindingFlags.IgnoreCase Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

                        objPropiedad = myPropertyHija.GetValue(xlpgRespuestaCGConsultarReal, Nothing)
                        Return objPropiedad.ToString
                End Select

            Catch ex As Exception
                ' The error is reported as in the test branch and nothing is rethrown. A caller
                ' must read iUltimoNumeroError and strUltimoMensajeError to tell a failure from a
                ' property that is really empty, and this method does not reset those fields when
                ' it succeeds.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cStpPropiedad & cStpPropiedadHija & cStpSubPropiedadHija & cStpSubSubPropiedadHija & nIndice.ToString
                bRet = False
            End Try
        End If


    End Function

End Class
