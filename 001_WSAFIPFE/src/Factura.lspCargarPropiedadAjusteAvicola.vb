Imports System.Reflection

Partial Public Class Factura


    ''' <summary>
    ''' Sets one field of the settlement-adjustment request from a dotted path and a text value. It
    ''' works on the lspAFIPTest proxy types when Modo is Test and on the lspAFIP types for any
    ''' other mode. It returns False only when an exception was caught, and then iUltimoNumeroError
    ''' holds 199 and strUltimoMensajeError holds the detail. nIndice is the zero-based element of
    ''' whichever array the path passes through. nSubIndice is read only for the associated-purchase
    ''' array inside a detail item. cTexto must not be Nothing, because it is read before either Try
    ''' block starts.
    ''' </summary>
    Public Function lspCargarPropiedadAjusteAvicola(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean
        ' The reset word is compared before trimming. A value with surrounding spaces is treated
        ' as an ordinary property path, not as a reset.
        If cTexto.ToUpper = "LIMPIAR" Then
            ' Only this reset path clears the error fields. A successful call with any other path
            ' leaves iUltimoNumeroError and strUltimoMensajeError as an earlier failure set them.
            ' A caller that checks them after a True result may therefore still see 199 from a
            ' previous call.
            iUltimoNumeroError = 0
            Me.strUltimoMensajeError = ""
            ' This discards every field set so far on the test and production requests. Later
            ' calls rebuild the nested objects and placeholder arrays on demand.
            xlspGenerarAjusteAvicola = New lspAFIPTest.GenerarAjusteAvicolaSolicitud
            ' Both requests are replaced whatever Modo currently is, so a reset in test mode also
            ' clears the production request, and the reverse. cValor is never read on this path,
            ' so it can be anything here, even Nothing.
            xlspGenerarAjusterRealAvicola = New lspAFIP.GenerarAjusteAvicolaSolicitud
            Return True
        End If
        ' ok is declared outside both Try blocks and only the two Catch blocks set it to False. It
        ' therefore records whether an exception happened, not whether a value was actually
        ' stored.
        Dim ok As Boolean
        ' The segment variables are declared here, outside the Try blocks, so each Catch can still
        ' join every segment into its message even when the failure happens deep in the tree.
        Dim cPropiedadObjetoPadre As String = ""
        Dim cPropiedadObjetoHijo As String
        Dim cPropiedadObjetoNieto As String = ""
        Dim cPropiedadObjetoBisNieto As String = ""
        Dim cPropiedadObjetoTataraNieto As String = ""
        ' Every segment is upper-cased here, which is why each Case label below is written with
        ' ToUpper or in capitals. Property lookups later ignore case, so the caller's spelling of
        ' the path does not matter.
        cTexto = cTexto.Trim.ToUpper
        cPropiedadObjetoHijo = ""
        ' Starting at True means every path that finishes without throwing reports success. That
        ' includes the ITEMCANTIDAD paths, which only resize arrays, and the rejected tipoAjuste
        ' letter.
        ok = True
        Dim n As Integer
        ' The path is cut into at most four segments. For example,
        ' "AJUSTEFINANCIERO.GASTO.IMPORTE" gives parent AJUSTEFINANCIERO, child GASTO, grandchild
        ' IMPORTE and an empty fourth segment. A path with no dot leaves the child, grandchild and
        ' fourth segment empty. Any text after a fourth dot stays in cTexto and is never read.
        n = cTexto.IndexOf(".")
        ' IndexOf returns -1 only when there is no dot, which is the only case that takes the Else
        ' branch. A leading dot gives n = 0, so the parent becomes empty and the rest of the path
        ' shifts down one level.
        If n >= 0 Then
            ' For ITEMDETALLEAJUSTELIQUIDACION.AJUSTECOMPRAASOCIADA.ITEMCANTIDAD, n is 28, and
            ' this takes the 28 characters before the dot as the parent.
            cPropiedadObjetoPadre = cTexto.Substring(0, n)
            ' Skipping n + 1 drops the dot itself. In the example above it leaves
            ' AJUSTECOMPRAASOCIADA.ITEMCANTIDAD for the next cut.
            cTexto = cTexto.Substring(n + 1)
        Else
            ' With no dot, the whole trimmed text is the parent. cTexto becomes empty, so each
            ' later IndexOf returns -1 and every lower segment comes out empty.
            cPropiedadObjetoPadre = cTexto
            cTexto = ""
        End If
        ' The same cut runs on what remains. In the example, AJUSTECOMPRAASOCIADA becomes the
        ' child and ITEMCANTIDAD is left over.
        n = cTexto.IndexOf(".")
        If n >= 0 Then
            cPropiedadObjetoHijo = cTexto.Substring(0, n)
            cTexto = cTexto.Substring(n + 1)
        Else
            ' A two-segment path such as EMISOR.COMPROBANTEAAJUSTAR stops here with an empty
            ' grandchild. Under a parent that routes by grandchild, that empty name reaches the
            ' reflective lookup and ends in the Catch without setting anything.
            cPropiedadObjetoHijo = cTexto
            cTexto = ""
        End If
        ' Third cut. In the example, ITEMCANTIDAD has no dot after it, so it becomes the
        ' grandchild through the Else branch.
        n = cTexto.IndexOf(".")
        If n >= 0 Then
            cPropiedadObjetoNieto = cTexto.Substring(0, n)
            cTexto = cTexto.Substring(n + 1)
        Else
            ' The last part of a three-part path lands here and empties cTexto, which leaves the
            ' fourth segment empty.
            cPropiedadObjetoNieto = cTexto
            cTexto = ""
        End If
        ' The fourth segment never selects a property. It only appears in the error message.
        n = cTexto.IndexOf(".")
        If n >= 0 Then
            cPropiedadObjetoBisNieto = cTexto.Substring(0, n)
            cTexto = cTexto.Substring(n + 1)
        Else
            cPropiedadObjetoBisNieto = cTexto
            cTexto = ""
        End If


        ' The two branches below are the same tree written twice, once over the lspAFIPTest types
        ' and once over the lspAFIP types. A path or field handled in one branch has to be added
        ' to the other as well.
        If Modo = modoFiscal.Test Then
            ' Inside this Try, the mode alone decides which request object is written. Nothing in
            ' this branch reads or writes xlspGenerarAjusterRealAvicola.
            Try
                ' Every failure inside this Try ends in the Catch with error 199 and a False
                ' result. This covers an unknown property name, because GetProperty returns
                ' Nothing and reading PropertyType then throws. It also covers a value that cannot
                ' be converted and an index outside an array.
                Select Case cPropiedadObjetoPadre
                    ' The singular and plural spellings address the same array.
                    Case "bonificacionpenalizacion".ToUpper, "bonificacionespenalizaciones".ToUpper
                        ' The placeholder array has one slot but no object in it. Setting a field
                        ' before ITEMCANTIDAD has filled the array therefore fails at SetValue,
                        ' and the failure is reported through the Catch.
                        If xlspGenerarAjusteAvicola.bonificacionesPenalizaciones Is Nothing Then
                            ' With this placeholder, index 0 exists but holds Nothing, so a field
                            ' set on index 0 fails with a null reference. Index 1 is out of range.
                            ' Both failures reach the Catch.
                            Dim xconsulta(0) As lspAFIPTest.BonificacionPenalizacionAvicola
                            xlspGenerarAjusteAvicola.bonificacionesPenalizaciones = xconsulta
                        End If
                        ' The child segment chooses between rebuilding the bonus array and setting
                        ' one field on element nIndice. No child name other than ITEMCANTIDAD gets
                        ' special handling here.
                        Select Case cPropiedadObjetoHijo
                            ' ITEMCANTIDAD must come before any field of the array's elements. It
                            ' replaces the whole array with N new objects, so anything already set
                            ' on the old elements is dropped. A value of "3" gives indexes 0 to 2,
                            ' each a fresh object. Zero removes the array altogether.
                            Case "ITEMCANTIDAD"
                                ' CInt converts the text by Visual Basic rules. Non-numeric text
                                ' throws into the Catch. Fractional text is rounded to the nearest
                                ' whole number, with halves going to the even neighbour, so 2.5
                                ' gives 2.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarAjusteAvicola.bonificacionesPenalizaciones = Nothing
                                Else
                                    ' The upper bound is the count minus one, so a count of 3
                                    ' declares xconsulta(2), which has three slots. A negative
                                    ' count gives a bound below -1, which cannot size an array and
                                    ' throws into the Catch.
                                    Dim xconsulta(CInt(cValor) - 1) As lspAFIPTest.BonificacionPenalizacionAvicola
                                    xlspGenerarAjusteAvicola.bonificacionesPenalizaciones = xconsulta
                                    ' Each slot gets its own new object, so a field later set on
                                    ' one index never shows up on another. The loop bound is
                                    ' evaluated once, before the first pass.
                                    For i = 0 To CInt(cValor) - 1
                                        xlspGenerarAjusteAvicola.bonificacionesPenalizaciones(i) = New lspAFIPTest.BonificacionPenalizacionAvicola
                                    Next
                                End If
                            Case Else
                                ' A segment ending in NO that receives a yes/no value is
                                ' redirected to the matching "specified" property, with the value
                                ' inverted. For example, "FECHANO" with "1" sets FECHAspecified to
                                ' False, and with "0" sets it to True. Any other field whose own
                                ' name ends in NO is redirected the same way when it receives one
                                ' of these values.
                                If Right(cPropiedadObjetoHijo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    ' The check above already found NO as the last two characters,
                                    ' so this Trim can only strip leading spaces. Such spaces can
                                    ' appear after a dot, where the earlier whole-path Trim did
                                    ' not reach.
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Trim
                                    ' A segment that is exactly NO is cut down to an empty name,
                                    ' which then becomes plain specified.
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Substring(0, cPropiedadObjetoHijo.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                    ' The rewritten value is the single letter T or F. The Boolean
                                    ' conversion below reads T as True and F as False. If the
                                    ' renamed property is not Boolean, the letter goes through
                                    ' that property's own conversion instead, so an integer
                                    ' property would throw on it.
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' GetProperty ignores case, so the upper-cased segment still finds
                                ' the proxy property. The lower-case "specified" suffix added
                                ' above also matches a property spelled with a capital S.
                                Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.BonificacionPenalizacionAvicola).GetProperty(cPropiedadObjetoHijo, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                ' The conversion is picked from the target property's type name,
                                ' so any field of the proxy class can be reached without a case of
                                ' its own. Types not listed here, including enums and nullable
                                ' types, receive the raw string, which SetValue rejects unless the
                                ' property is a String. That is why the enum fields tipoAjuste and
                                ' tipoIVANulo have their own cases.
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    ' Integer text goes through Visual Basic conversion rules.
                                    ' Non-numeric text or a value outside the range of the target
                                    ' type throws and lands in the Catch.
                                    Case "SYSTEM.INT64"
                                        ' The element is looked up anew on every call, so nIndice
                                        ' must address a slot that ITEMCANTIDAD has filled. A
                                        ' value of 9999999999 fits this Long branch but would
                                        ' overflow the Integer branch below.
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.bonificacionesPenalizaciones(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        ' Int32 accepts values up to 2147483647. A larger text
                                        ' such as 3000000000 throws an overflow and reaches the
                                        ' Catch.
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.bonificacionesPenalizaciones(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        ' Int16 holds only -32768 to 32767, so 40000 fails here
                                        ' even though it would fit the wider branches above.
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.bonificacionesPenalizaciones(nIndice), CType(cValor, Short), Nothing)
                                    ' A fixed en-US format makes the dot the decimal separator
                                    ' whatever the machine's regional settings are. "1234.50"
                                    ' reads as 1234.5. "1234,50" reads as 123450, because the
                                    ' comma is taken as a group separator.
                                    Case "SYSTEM.DECIMAL"
                                        ' Passing False as the second argument ignores any user
                                        ' overrides of the en-US settings on the machine, so the
                                        ' separators are always the stock dot and comma. The
                                        ' format object is built again each time this branch runs.
                                        Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' Convert.ToDecimal with a provider accepts a sign,
                                        ' surrounding spaces, group separators and a decimal
                                        ' point, but no exponent. So 1E3 throws, while -1,234.5
                                        ' gives -1234.5.
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.bonificacionesPenalizaciones(nIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                    ' A date must be exactly eight digits: year, month and day
                                    ' with no separators. Any other form throws.
                                    Case "SYSTEM.DATETIME"
                                        ' Passing Nothing as the provider makes ParseExact use the
                                        ' current culture's format settings. The result has
                                        ' midnight as its time of day.
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.bonificacionesPenalizaciones(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    ' Only VERDADERO, V and T (in any case) and 1 give True. Every
                                    ' other text gives False, including "TRUE" and an empty
                                    ' string.
                                    Case "SYSTEM.BOOLEAN"
                                        ' The flag starts False, so any text outside the true
                                        ' list, including FALSO, F and 0, yields False without a
                                        ' test of its own.
                                        Dim vvalor As Boolean = False
                                        ' The test for 1 has no ToUpper because digits have no
                                        ' case. The value is not trimmed, so a 1 with a leading
                                        ' space gives False.
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.bonificacionesPenalizaciones(nIndice), vvalor, Nothing)
                                    Case Else
                                        ' String properties receive cValor exactly as passed, with
                                        ' its case and spaces intact. Only the path was
                                        ' upper-cased and trimmed.
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.bonificacionesPenalizaciones(nIndice), cValor, Nothing)
                                End Select
                        End Select
                    ' The adjustment type is an enum, so it is mapped by hand, and only C and D
                    ' are accepted.
                    Case "tipoajuste".ToUpper
                        ' The letter is upper-cased first, so c and d are accepted. It is not
                        ' trimmed, so C followed by a space falls to Case Else.
                        Select Case cValor.ToUpper
                            Case "C"
                                ' The test and production enums are separate types, so each branch
                                ' has to name its own TipoAjuste.
                                xlspGenerarAjusteAvicola.tipoAjuste = lspAFIPTest.TipoAjuste.C
                            Case "D"
                                xlspGenerarAjusteAvicola.tipoAjuste = lspAFIPTest.TipoAjuste.D
                            ' An unknown letter records error 199 without throwing. ok stays True
                            ' and tipoAjuste keeps its previous value.
                            Case Else
                                iUltimoNumeroError = 199
                                ' With cValor X, this message reads error XTIPOAJUSTE. The child
                                ' segment of a one-part path is empty, and nothing separates the
                                ' parts.
                                strUltimoMensajeError = "error " & cValor & cPropiedadObjetoPadre & cPropiedadObjetoHijo
                        End Select
                    ' A bare AJUSTEFINANCIERO with no child still creates the empty financial
                    ' adjustment before the empty child name fails in the Catch. A failed call can
                    ' therefore leave this object behind in the request.
                    Case "ajustefinanciero".ToUpper
                        ' The financial adjustment is created on first use, so its fields can
                        ' arrive in any order.
                        If xlspGenerarAjusteAvicola.ajusteFinanciero Is Nothing Then xlspGenerarAjusteAvicola.ajusteFinanciero = New lspAFIPTest.AjusteFinancieroSolicitud
                        ' The child picks one of the two arrays, or, for any other name, a field
                        ' of the financial adjustment itself.
                        Select Case cPropiedadObjetoHijo
                            Case "gasto".ToUpper
                                ' Unlike tributo, gasto gets no placeholder array. Every field of
                                ' an expense therefore needs the gasto ITEMCANTIDAD to have been
                                ' sent first.
                                Select Case cPropiedadObjetoNieto
                                    ' A count of 2 gives gasto(0) and gasto(1). Sending a count of
                                    ' 2 again later still replaces both with fresh objects, so the
                                    ' count must not be resent once expense fields are filled.
                                    Case "ITEMCANTIDAD"
                                        If CInt(cValor) = 0 Then
                                            ' Setting Nothing, rather than an empty array, leaves
                                            ' the request with no expense list at all.
                                            xlspGenerarAjusteAvicola.ajusteFinanciero.gasto = Nothing
                                        Else
                                            Dim consulta(CInt(cValor) - 1) As lspAFIPTest.GastoSolicitud
                                            xlspGenerarAjusteAvicola.ajusteFinanciero.gasto = consulta
                                            For i = 0 To CInt(cValor) - 1
                                                xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(i) = New lspAFIPTest.GastoSolicitud
                                            Next
                                        End If
                                    ' tipoIVANulo is an enum, so it is handled before the
                                    ' reflective fallback. The numeric codes 0, 1, 2 and 3 select
                                    ' NG, EX, NA and TF.
                                    Case "TIPOIVANULO"
                                        Select Case cValor.ToString
                                            Case "EX", 1
                                                ' Each choice writes to the expense at nIndice,
                                                ' which must already have been created by the gasto
                                                ' count.
                                                xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.EX
                                            Case "NA", 2
                                                xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.NA
                                            Case "NG", 0
                                                xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.NG
                                            Case "TF", 3
                                                xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.TF
                                        End Select
                                    Case Else
                                        ' Expense fields get the same NO redirect as bonus fields.
                                        ' It is checked against the grandchild segment because
                                        ' expenses sit three levels down.
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Nothing here checks nIndice against the count. An
                                        ' expense index equal to the count throws out of range in
                                        ' the SetValue lines and is reported through the Catch.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.GastoSolicitud).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice), CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice), CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice), CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice), vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.gasto(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' Tax items live in their own array beside the expenses, with their
                            ' own count and indexes. nIndice 0 under tributo and nIndice 0 under
                            ' gasto address two different objects.
                            Case "tributo".ToUpper
                                ' As with the bonuses, the placeholder holds an empty slot, so tax
                                ' fields need ITEMCANTIDAD first.
                                If xlspGenerarAjusteAvicola.ajusteFinanciero.tributo Is Nothing Then
                                    Dim consulta(0) As lspAFIPTest.TributoSolicitud
                                    xlspGenerarAjusteAvicola.ajusteFinanciero.tributo = consulta
                                End If
                                Select Case cPropiedadObjetoNieto
                                    ' A nonzero tax count replaces the placeholder slot created
                                    ' just above, so the placeholder never survives once a count
                                    ' has been sent.
                                    Case "ITEMCANTIDAD"
                                        If CInt(cValor) = 0 Then
                                            ' Zero removes the tax list. The next tax field call
                                            ' then rebuilds the empty placeholder above and fails
                                            ' on its Nothing slot.
                                            xlspGenerarAjusteAvicola.ajusteFinanciero.tributo = Nothing
                                        Else
                                            Dim consulta(CInt(cValor) - 1) As lspAFIPTest.TributoSolicitud
                                            xlspGenerarAjusteAvicola.ajusteFinanciero.tributo = consulta
                                            For i = 0 To CInt(cValor) - 1
                                                xlspGenerarAjusteAvicola.ajusteFinanciero.tributo(i) = New lspAFIPTest.TributoSolicitud
                                            Next
                                        End If
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' GetProperty searches only public instance members, so a
                                        ' shared or non-public member of the tax type is never
                                        ' found, and the call ends in the Catch.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.TributoSolicitud).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.tributo(nIndice), CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.tributo(nIndice), CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.tributo(nIndice), CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.tributo(nIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.tributo(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.tributo(nIndice), vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero.tributo(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            Case Else
                                ' codLocalidadDestino and codProvinciaDestino themselves end in
                                ' NO. They are excluded from the specified-flag redirect, so they
                                ' keep the value as given even when it is 0 or 1. The other
                                ' branches have no such exclusion.
                                If Right(cPropiedadObjetoHijo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") And cPropiedadObjetoHijo.ToUpper <> "codLocalidadDestino".ToUpper And cPropiedadObjetoHijo.ToUpper <> "codProvinciaDestino".ToUpper Then
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Trim
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Substring(0, cPropiedadObjetoHijo.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Fields of the financial adjustment itself are set directly on
                                ' the object created above, with no index. nIndice matters on this
                                ' path only for the Catch message.
                                Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.AjusteFinancieroSolicitud).GetProperty(cPropiedadObjetoHijo, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero, Convert.ToDecimal(cValor, nf), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim vvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero, vvalor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.ajusteFinanciero, cValor, Nothing)
                                End Select
                        End Select
                    Case "emisor".ToUpper
                        ' The issuer is created on first use, so its fields can arrive in any
                        ' order.
                        If xlspGenerarAjusteAvicola.emisor Is Nothing Then xlspGenerarAjusteAvicola.emisor = New lspAFIPTest.EmisorAjusteSolicitud
                        ' Only comprobanteAAjustar has a nested object under the issuer. Every
                        ' other child name is a direct field of the issuer.
                        Select Case cPropiedadObjetoHijo
                            Case "comprobanteAAjustar".ToUpper
                                ' The voucher being adjusted is a single object, created on first
                                ' use. No index is read on this path.
                                If xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar Is Nothing Then xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar = New lspAFIPTest.ComprobanteAAjustar
                                ' This Select has only a Case Else, so every grandchild name,
                                ' ITEMCANTIDAD included, is looked up as a property of the
                                ' voucher.
                                Select Case cPropiedadObjetoNieto
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' A failure from here on still leaves the issuer and
                                        ' voucher objects created above in the request.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.ComprobanteAAjustar).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar, CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar, Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar, vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor.comprobanteAAjustar, cValor, Nothing)
                                        End Select
                                End Select
                            ' Direct issuer fields. A three-part path such as EMISOR.X.Y, with X
                            ' other than the voucher, ignores Y and sets X.
                            Case Else
                                If Right(cPropiedadObjetoHijo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Trim
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Substring(0, cPropiedadObjetoHijo.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.EmisorAjusteSolicitud).GetProperty(cPropiedadObjetoHijo, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor, Convert.ToDecimal(cValor, nf), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim vvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor, vvalor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.emisor, cValor, Nothing)
                                End Select
                        End Select
                    Case "itemDetalleAjusteLiquidacion".ToUpper
                        ' The placeholder holds an empty slot. Any path that reaches into an item,
                        ' including its nested adjustments, needs ITEMCANTIDAD at this level
                        ' first.
                        If xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion Is Nothing Then
                            Dim consulta(0) As lspAFIPTest.ItemDetalleAjusteAvicolaSolicitud
                            xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion = consulta
                        End If
                        ' The child chooses among the two nested adjustments of item nIndice, its
                        ' associated purchases, the item count, and any direct field of the item.
                        Select Case cPropiedadObjetoHijo
                            Case "ajustemonetario".ToUpper
                                ' The monetary adjustment hangs off item nIndice, which must
                                ' already exist. The adjustment itself is created on first use.
                                If xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario Is Nothing Then xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario = New lspAFIPTest.AjusteAvicolaMonetarioSolicitud
                                ' With only a Case Else, each grandchild is treated as a field of
                                ' the monetary adjustment.
                                Select Case cPropiedadObjetoNieto
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' nIndice picks the item, not the adjustment. Each item
                                        ' holds at most one monetary adjustment, so no second
                                        ' index is read.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.AjusteAvicolaMonetarioSolicitud).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, cValor, Nothing)
                                        End Select
                                End Select
                            Case "ajustefisico".ToUpper
                                ' The physical adjustment follows the same rule as the monetary
                                ' one: item nIndice must exist, and the adjustment is created on
                                ' first use.
                                If xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico Is Nothing Then xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico = New lspAFIPTest.AjusteAvicolaFisicoSolicitud
                                ' The physical adjustment has no counted children, so the
                                ' grandchild always names one of its fields.
                                Select Case cPropiedadObjetoNieto
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' With nIndice 1, this writes to the physical adjustment
                                        ' of the second detail item. That item exists only after
                                        ' an item count of at least 2.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.AjusteAvicolaFisicoSolicitud).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, cValor, Nothing)
                                        End Select
                                End Select
                            ' Both spellings address the ajusteCompraAsociada array of item
                            ' nIndice. Its ITEMCANTIDAD counts the associated purchases of that
                            ' one item, and fields then go to element nSubIndice of that item.
                            Case "liquidacioncompraasociada".ToUpper, "ajusteCompraAsociada".ToUpper
                                ' Unlike the item array, this array gets no placeholder. Its
                                ' fields fail with a null reference until the count has been sent
                                ' for item nIndice.
                                Select Case cPropiedadObjetoNieto
                                    Case "ITEMCANTIDAD"
                                        ' Zero removes the associated purchases of item nIndice
                                        ' only. The other items keep theirs.
                                        If CInt(cValor) = 0 Then
                                            xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada = Nothing
                                        Else
                                            ' The size comes from cValor, and the array goes to
                                            ' item nIndice only. For nIndice 1 and value 3, item 1
                                            ' gets three purchases at nSubIndice 0 to 2, and item
                                            ' 0 is untouched.
                                            Dim consulta(CInt(cValor) - 1) As lspAFIPTest.LiquidacionCompraAsociada
                                            xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada = consulta
                                            For i = 0 To CInt(cValor) - 1
                                                xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(i) = New lspAFIPTest.LiquidacionCompraAsociada
                                            Next
                                        End If
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Both indexes matter here: nIndice selects the item and
                                        ' nSubIndice the purchase within it. Either one out of
                                        ' range throws into the Catch, whose message shows nIndice
                                        ' but not nSubIndice.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.LiquidacionCompraAsociada).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' ITEMCANTIDAD at this level rebuilds the whole list of detail items.
                            ' It therefore has to precede every other path under
                            ' itemDetalleAjusteLiquidacion, including each item's nested
                            ' adjustments and associated purchases.
                            Case "ITEMCANTIDAD"
                                ' Zero drops every item together with all of its nested
                                ' adjustments and purchases.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion = Nothing
                                Else
                                    ' Resending the count after items are filled discards them
                                    ' all, because each slot gets a new empty item.
                                    Dim consulta(CInt(cValor) - 1) As lspAFIPTest.ItemDetalleAjusteAvicolaSolicitud
                                    xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion = consulta
                                    For i = 0 To CInt(cValor) - 1
                                        xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(i) = New lspAFIPTest.ItemDetalleAjusteAvicolaSolicitud
                                    Next
                                End If
                            ' Direct fields of a detail item go to item nIndice. That item must be
                            ' a real object, because the placeholder slot is empty.
                            Case Else
                                If Right(cPropiedadObjetoHijo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Trim
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Substring(0, cPropiedadObjetoHijo.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.ItemDetalleAjusteAvicolaSolicitud).GetProperty(cPropiedadObjetoHijo, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim vvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice), vvalor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarAjusteAvicola.itemDetalleAjusteLiquidacion(nIndice), cValor, Nothing)
                                End Select
                        End Select
                    Case Else
                        ' A single-segment path sets a field of the request itself. The same NO
                        ' redirect and type conversions apply, with the request as the target.
                        If Right(cPropiedadObjetoPadre, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cPropiedadObjetoPadre = cPropiedadObjetoPadre.Trim
                            cPropiedadObjetoPadre = cPropiedadObjetoPadre.Substring(0, cPropiedadObjetoPadre.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        ' The request type itself is searched, so a top-level field not listed in
                        ' the Cases above is reached by its name alone. For a one-part path this
                        ' is the only lookup.
                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIPTest.GenerarAjusteAvicolaSolicitud).GetProperty(cPropiedadObjetoPadre, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola, CType(cValor, Long), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola, CType(cValor, Integer), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola, CType(cValor, Short), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola, Convert.ToDecimal(cValor, nf), Nothing)
                            Case "SYSTEM.DATETIME"
                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim vvalor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola, vvalor, Nothing)
                            Case Else
                                ' A top-level String field receives cValor unchanged.
                                infoPropiedad.SetValue(xlspGenerarAjusteAvicola, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' The segments and the index are joined with no separator. A failure on
                ' AJUSTEFINANCIERO, GASTO, IMPORTE with index 2 ends the message with
                ' "AJUSTEFINANCIEROGASTOIMPORTE2". A segment already rewritten by the NO rule
                ' appears in its "specified" form.
                iUltimoNumeroError = 199
                ' ex.Message comes first, then the fixed text, then the segments. nSubIndice is
                ' not included, so failures in different associated purchases of the same item
                ' give the same ending.
                strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedadObjetoPadre & cPropiedadObjetoHijo & cPropiedadObjetoNieto & cPropiedadObjetoBisNieto & nIndice.ToString
                ' This is the only statement in the test branch that makes the result False.
                ok = False
            End Try
        Else
            ' The production branch applies the same rules as the test branch to
            ' xlspGenerarAjusterRealAvicola using the lspAFIP types.
            Try
                ' The dispatch on the parent segment is the same, but every object created below
                ' is an lspAFIP type and every write lands on xlspGenerarAjusterRealAvicola.
                ' Test-mode calls made earlier therefore have no effect on this request.
                Select Case cPropiedadObjetoPadre
                    Case "bonificacionpenalizacion".ToUpper, "bonificacionespenalizaciones".ToUpper
                        ' As in the test branch, this placeholder slot is empty until ITEMCANTIDAD
                        ' fills the array.
                        If xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones Is Nothing Then
                            ' The placeholder only guarantees that the array is not Nothing. Its
                            ' single element is still empty, so the ITEMCANTIDAD case below is
                            ' what makes elements usable.
                            Dim xconsulta(0) As lspAFIP.BonificacionPenalizacionAvicola
                            xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones = xconsulta
                        End If
                        Select Case cPropiedadObjetoHijo
                            ' As in the test branch, this replaces every bonus element, so it must
                            ' come before the elements' fields.
                            Case "ITEMCANTIDAD"
                                ' CInt is applied to the same text up to three times in this case:
                                ' once for this test, once for the size and once for the loop
                                ' bound. Each conversion gives the same number.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones = Nothing
                                Else
                                    ' A count of 1 declares xconsulta(0), a single element. That
                                    ' is the same size as the placeholder, but the slot now holds
                                    ' a real object.
                                    Dim xconsulta(CInt(cValor) - 1) As lspAFIP.BonificacionPenalizacionAvicola
                                    xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones = xconsulta
                                    For i = 0 To CInt(cValor) - 1
                                        xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones(i) = New lspAFIP.BonificacionPenalizacionAvicola
                                    Next
                                End If
                            Case Else
                                ' The NO redirect works on the child segment here because bonus
                                ' fields sit two levels down. For example, a child ending in NO
                                ' with value V is renamed to its specified form and receives F.
                                If Right(cPropiedadObjetoHijo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Trim
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Substring(0, cPropiedadObjetoHijo.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' The production proxy type is searched here, so names must match
                                ' the lspAFIP class, ignoring case.
                                Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.BonificacionPenalizacionAvicola).GetProperty(cPropiedadObjetoHijo, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        ' nIndice is the bonus element. With three bonuses created
                                        ' by a count of 3, nIndice 3 is one past the end and
                                        ' throws out of range into the Catch.
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' With en-US numbers, 0.5 gives 0.5 and 1,000.25 gives
                                        ' 1000.25. A trailing minus, as in 5-, is also accepted
                                        ' and gives -5.
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones(nIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Eight digits that name an impossible day, such as month
                                        ' 13, also throw, because ParseExact validates the date as
                                        ' well as the layout.
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim vvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones(nIndice), vvalor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.bonificacionesPenalizaciones(nIndice), cValor, Nothing)
                                End Select
                        End Select
                    Case "tipoajuste".ToUpper
                        ' A path with more segments after TIPOAJUSTE still arrives here. The extra
                        ' segments are ignored, and only cValor decides the value.
                        Select Case cValor.ToUpper
                            Case "C"
                                xlspGenerarAjusterRealAvicola.tipoAjuste = lspAFIP.TipoAjuste.C
                            Case "D"
                                xlspGenerarAjusterRealAvicola.tipoAjuste = lspAFIP.TipoAjuste.D
                            Case Else
                                ' As in the test branch, an unknown letter records error 199
                                ' without throwing, and ok stays True.
                                iUltimoNumeroError = 199
                                ' Since ok is untouched, a caller that relies only on the return
                                ' value will not notice the rejected letter. iUltimoNumeroError is
                                ' the only signal.
                                strUltimoMensajeError = "error " & cValor & cPropiedadObjetoPadre & cPropiedadObjetoHijo
                        End Select
                    Case "ajustefinanciero".ToUpper
                        ' The production financial adjustment is created here on first use.
                        ' LIMPIAR is the only path in this method that removes it again.
                        If xlspGenerarAjusterRealAvicola.ajusteFinanciero Is Nothing Then xlspGenerarAjusterRealAvicola.ajusteFinanciero = New lspAFIP.AjusteFinancieroSolicitud
                        Select Case cPropiedadObjetoHijo
                            Case "gasto".ToUpper
                                ' gasto has no placeholder here either, so its ITEMCANTIDAD must
                                ' come before any expense field.
                                Select Case cPropiedadObjetoNieto
                                    ' The expense count sizes gasto directly, with no placeholder
                                    ' before it.
                                    Case "ITEMCANTIDAD"
                                        If CInt(cValor) = 0 Then
                                            ' A zero count leaves gasto Nothing. Any expense field
                                            ' sent afterwards fails in the Catch until a nonzero
                                            ' count is sent again.
                                            xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto = Nothing
                                        Else
                                            ' For a value of 2 this declares consulta(1), giving
                                            ' gasto(0) and gasto(1).
                                            Dim consulta(CInt(cValor) - 1) As lspAFIP.GastoSolicitud
                                            xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto = consulta
                                            For i = 0 To CInt(cValor) - 1
                                                xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(i) = New lspAFIP.GastoSolicitud
                                            Next
                                        End If
                                    ' The numeric codes 0, 1, 2 and 3 select NG, EX, NA and TF,
                                    ' matching the test branch.
                                    Case "TIPOIVANULO"
                                        Select Case cValor.ToString
                                            Case "EX", 1
                                                xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.EX
                                            Case "NA", 2
                                                xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.NA
                                            Case "NG", 0
                                                xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.NG
                                            Case "TF", 3
                                                xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.TF
                                        End Select
                                    Case Else
                                        ' The same NO redirect applies to the grandchild. A
                                        ' grandchild such as TIPOIVANULO never reaches this point,
                                        ' because its Case is matched first.
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' The production GastoSolicitud type is searched, and the
                                        ' element written is gasto(nIndice) of the production
                                        ' request.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.GastoSolicitud).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice), CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice), CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice), CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                ' Decimal text keeps its scale, so 10.50 is stored
                                                ' as 10.50, not 10.5.
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice), vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.gasto(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            Case "tributo".ToUpper
                                ' The tax placeholder is created only when tributo is Nothing,
                                ' which is also the state right after a zero count.
                                If xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo Is Nothing Then
                                    Dim consulta(0) As lspAFIP.TributoSolicitud
                                    xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo = consulta
                                End If
                                Select Case cPropiedadObjetoNieto
                                    Case "ITEMCANTIDAD"
                                        If CInt(cValor) = 0 Then
                                            xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo = Nothing
                                        Else
                                            ' Each nonzero count builds a new array, so tax fields
                                            ' already set are lost. The count must come before the
                                            ' first tax field.
                                            Dim consulta(CInt(cValor) - 1) As lspAFIP.TributoSolicitud
                                            xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo = consulta
                                            For i = 0 To CInt(cValor) - 1
                                                xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo(i) = New lspAFIP.TributoSolicitud
                                            Next
                                        End If
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' Lookups for tax fields use the production
                                        ' TributoSolicitud, and the write goes to
                                        ' tributo(nIndice).
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.TributoSolicitud).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo(nIndice), CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo(nIndice), CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo(nIndice), CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo(nIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo(nIndice), vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero.tributo(nIndice), cValor, Nothing)
                                        End Select
                                End Select
                            Case Else
                                ' The same two destination codes ending in NO are kept out of the
                                ' specified-flag redirect.
                                If Right(cPropiedadObjetoHijo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") And cPropiedadObjetoHijo.ToUpper <> "codLocalidadDestino".ToUpper And cPropiedadObjetoHijo.ToUpper <> "codProvinciaDestino".ToUpper Then
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Trim
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Substring(0, cPropiedadObjetoHijo.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                ' Direct fields of the production financial adjustment. The two
                                ' destination codes arrive here unchanged, so a value of 1 or 0 is
                                ' converted according to the type of that code property.
                                Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.AjusteFinancieroSolicitud).GetProperty(cPropiedadObjetoHijo, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero, Convert.ToDecimal(cValor, nf), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim vvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero, vvalor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.ajusteFinanciero, cValor, Nothing)
                                End Select
                        End Select
                    Case "emisor".ToUpper
                        ' The production issuer is created on first use, separately from the test
                        ' issuer.
                        If xlspGenerarAjusterRealAvicola.emisor Is Nothing Then xlspGenerarAjusterRealAvicola.emisor = New lspAFIP.EmisorAjusteSolicitud
                        Select Case cPropiedadObjetoHijo
                            Case "comprobanteAAjustar".ToUpper
                                ' The voucher is a single object, so calls with different nIndice
                                ' values all write to the same voucher.
                                If xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar Is Nothing Then xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar = New lspAFIP.ComprobanteAAjustar
                                ' With only a Case Else, the empty grandchild of a two-part path
                                ' is looked up as a property name and ends in the Catch.
                                Select Case cPropiedadObjetoNieto
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.ComprobanteAAjustar).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar, CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar, Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar, vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor.comprobanteAAjustar, cValor, Nothing)
                                        End Select
                                End Select
                            Case Else
                                ' Direct issuer fields of the production request. The NO redirect
                                ' applies here with no names excluded.
                                If Right(cPropiedadObjetoHijo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Trim
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Substring(0, cPropiedadObjetoHijo.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.EmisorAjusteSolicitud).GetProperty(cPropiedadObjetoHijo, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor, Convert.ToDecimal(cValor, nf), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim vvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor, vvalor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.emisor, cValor, Nothing)
                                End Select
                        End Select
                    Case "itemDetalleAjusteLiquidacion".ToUpper
                        ' This is a one-slot placeholder with no item in it. Item-level paths need
                        ' the count below before they can write anything.
                        If xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion Is Nothing Then
                            Dim consulta(0) As lspAFIP.ItemDetalleAjusteAvicolaSolicitud
                            xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion = consulta
                        End If
                        ' The test branch dispatches on the same child names, so a new child added
                        ' here needs a matching Case there.
                        Select Case cPropiedadObjetoHijo
                            Case "ajustemonetario".ToUpper
                                ' Item nIndice must already exist here, as in the test branch.
                                If xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario Is Nothing Then xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario = New lspAFIP.AjusteAvicolaMonetarioSolicitud
                                ' Every grandchild is a field of the monetary adjustment for item
                                ' nIndice.
                                Select Case cPropiedadObjetoNieto
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' For nIndice 2, this writes to the monetary adjustment of
                                        ' the third item, which exists only after an item count of
                                        ' at least 3.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.AjusteAvicolaMonetarioSolicitud).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteMonetario, cValor, Nothing)
                                        End Select
                                End Select
                            Case "ajustefisico".ToUpper
                                ' Creating the physical adjustment needs item nIndice to be a real
                                ' object. With only the placeholder, reading ajusteFisico throws a
                                ' null reference into the Catch.
                                If xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico Is Nothing Then xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico = New lspAFIP.AjusteAvicolaFisicoSolicitud
                                Select Case cPropiedadObjetoNieto
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' The production physical-adjustment type is searched, and
                                        ' the value goes to the adjustment of item nIndice.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.AjusteAvicolaFisicoSolicitud).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteFisico, cValor, Nothing)
                                        End Select
                                End Select
                            ' This addresses element nSubIndice of item nIndice, and the count is
                            ' kept per item.
                            Case "liquidacioncompraasociada".ToUpper, "ajusteCompraAsociada".ToUpper
                                ' No placeholder is made for the purchases, so the count below
                                ' must be sent for each item before that item's purchase fields.
                                Select Case cPropiedadObjetoNieto
                                    Case "ITEMCANTIDAD"
                                        If CInt(cValor) = 0 Then
                                            ' Only item nIndice loses its purchases. The count for
                                            ' another item has to be sent with that item's own
                                            ' nIndice.
                                            xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada = Nothing
                                        Else
                                            ' For nIndice 0 and value 2, item 0 gets purchases 0
                                            ' and 1, which are reached later with nSubIndice 0 and
                                            ' 1.
                                            Dim consulta(CInt(cValor) - 1) As lspAFIP.LiquidacionCompraAsociada
                                            xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada = consulta
                                            For i = 0 To CInt(cValor) - 1
                                                xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(i) = New lspAFIP.LiquidacionCompraAsociada
                                            Next
                                        End If
                                    Case Else
                                        If Right(cPropiedadObjetoNieto, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Trim
                                            cPropiedadObjetoNieto = cPropiedadObjetoNieto.Substring(0, cPropiedadObjetoNieto.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If
                                        ' The purchase field is found on the production
                                        ' LiquidacionCompraAsociada type and written at nSubIndice
                                        ' within item nIndice.
                                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.LiquidacionCompraAsociada).GetProperty(cPropiedadObjetoNieto, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), CType(cValor, Short), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                Dim vvalor As Boolean = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), vvalor, Nothing)
                                            Case Else
                                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice).ajusteCompraAsociada(nSubIndice), cValor, Nothing)
                                        End Select
                                End Select
                            ' This rebuilds the whole list of detail items, so it must precede
                            ' every other path under it.
                            Case "ITEMCANTIDAD"
                                ' Zero clears the production item list. The next item path
                                ' rebuilds only the empty placeholder, not the items.
                                If CInt(cValor) = 0 Then
                                    xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion = Nothing
                                Else
                                    ' A count of 4 declares consulta(3), which gives four items
                                    ' with nIndice 0 to 3.
                                    Dim consulta(CInt(cValor) - 1) As lspAFIP.ItemDetalleAjusteAvicolaSolicitud
                                    xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion = consulta
                                    For i = 0 To CInt(cValor) - 1
                                        xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(i) = New lspAFIP.ItemDetalleAjusteAvicolaSolicitud
                                    Next
                                End If
                            ' Direct item fields: the item at nIndice is written, with no nested
                            ' object in between.
                            Case Else
                                If Right(cPropiedadObjetoHijo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Trim
                                    cPropiedadObjetoHijo = cPropiedadObjetoHijo.Substring(0, cPropiedadObjetoHijo.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If
                                Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.ItemDetalleAjusteAvicolaSolicitud).GetProperty(cPropiedadObjetoHijo, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                                Select Case infoPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice), Convert.ToDecimal(cValor, nf), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice), Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        Dim vvalor As Boolean = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice), vvalor, Nothing)
                                    Case Else
                                        infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola.itemDetalleAjusteLiquidacion(nIndice), cValor, Nothing)
                                End Select
                        End Select
                    ' One-part paths that match none of the parents above set a field of the
                    ' production request itself.
                    Case Else
                        If Right(cPropiedadObjetoPadre, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cPropiedadObjetoPadre = cPropiedadObjetoPadre.Trim
                            cPropiedadObjetoPadre = cPropiedadObjetoPadre.Substring(0, cPropiedadObjetoPadre.Length - 2) & "specified" 'toda propiedad que termine en NO en realidad la propiedad es noSpecified, pasar a mayuscula o minuscula no tiene efectos
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If
                        ' The production request type is searched. Any name that is neither one of
                        ' its fields nor handled above ends in the Catch.
                        Dim infoPropiedad As PropertyInfo = GetType(lspAFIP.GenerarAjusteAvicolaSolicitud).GetProperty(cPropiedadObjetoPadre, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.IgnoreCase)
                        Select Case infoPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola, CType(cValor, Long), Nothing)
                            Case "SYSTEM.INT32"
                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola, CType(cValor, Integer), Nothing)
                            Case "SYSTEM.INT16"
                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola, CType(cValor, Short), Nothing)
                            Case "SYSTEM.DECIMAL"
                                Dim nf As System.Globalization.NumberFormatInfo = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola, Convert.ToDecimal(cValor, nf), Nothing)
                            Case "SYSTEM.DATETIME"
                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola, Date.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                Dim vvalor As Boolean = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then vvalor = True
                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola, vvalor, Nothing)
                            Case Else
                                ' A top-level String field receives cValor as given.
                                infoPropiedad.SetValue(xlspGenerarAjusterRealAvicola, cValor, Nothing)
                        End Select
                End Select
            Catch ex As Exception
                ' Error reporting here matches the test branch: code 199, segments joined without
                ' separators, and a False result.
                iUltimoNumeroError = 199
                ' For a failure at request level, the lower segments are empty, so the message
                ' ends with just the parent and the index. A one-part path FOO with index 0 ends
                ' in FOO0.
                strUltimoMensajeError = ex.Message & " error propiedad" & cPropiedadObjetoPadre & cPropiedadObjetoHijo & cPropiedadObjetoNieto & cPropiedadObjetoBisNieto & nIndice.ToString
                ' This is the only statement in the production branch that makes the result False.
                ok = False
            End Try
        End If
        ' Both branches fall through to this single return, so the LIMPIAR reset at the top is the
        ' only path that leaves early.
        Return ok
    End Function

End Class
