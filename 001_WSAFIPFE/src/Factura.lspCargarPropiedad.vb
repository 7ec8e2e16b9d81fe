Partial Public Class Factura

    ''' <summary>
    ''' Sets one field of the pending settlement request from a dotted path such as
    ''' "dte.itemcantidad" or "itemDetalleLiquidacion.raza.X", with cValor as text. nIndice picks
    ''' the element of an item list and nSubIndice the element of a list nested in an item. It
    ''' returns False when the step fails and records the cause in iUltimoNumeroError and
    ''' strUltimoMensajeError. Those two values stay set until the next "LIMPIAR", even after later
    ''' calls succeed.
    ''' </summary>
    Public Function lspCargarPropiedad(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean

        ' A local that every branch fills with its own reflection lookup just before the type
        ' switch. It is therefore never read with a property found by an earlier path or an
        ' earlier call, and it is Nothing whenever the generated class has no member of the
        ' requested name.
        Dim xlspPropiedad As System.Reflection.PropertyInfo
        ' Set only in the Decimal cases, from the fixed en-US culture built in the same step.
        ' Every other case leaves it unset, and nothing outside this method reads it.
        Dim xlsNumberFormat As System.Globalization.NumberFormatInfo
        ' Rebuilt each time a Decimal field is assigned rather than kept between calls, so each
        ' Decimal value costs one CultureInfo construction. The False argument used with it also
        ' stops local overrides from changing the separators.
        Dim xlsProvider As System.Globalization.CultureInfo

        ' The reset word is compared before the path is trimmed, so " limpiar " with padding is
        ' not taken as a reset. It falls through and is looked up as a property named LIMPIAR
        ' instead. A path of Nothing fails on this line, outside any Try, so the exception reaches
        ' the caller.
        If cTexto.ToUpper = "LIMPIAR" Then

            ' This is the only place the last error is cleared. A successful call after a failed
            ' one leaves the old error in place.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' Both requests are replaced whatever Modo is, so a reset also drops anything filled
            ' in the other mode.
            xlspGenerarLiquidacion = New lspAFIPTest.GenerarLiquidacionSolicitud
            ' The real-mode request is replaced as well, so every list, sub-object and field
            ' stored on the old instance is gone. The first-use checks further down rebuild a
            ' container only when a later path reaches it, so after a reset each list again needs
            ' its ITEMCANTIDAD before its fields.
            xlspGenerarRealLiquidacion = New lspAFIP.GenerarLiquidacionSolicitud

            ' A reset returns before any path parsing, so cValor, nIndice and nSubIndice are
            ' ignored. The call reports success whatever Modo holds, because the reset happens
            ' ahead of the Modo test.
            Return True
        End If

        ' Holds the first segment. It picks the structure, and in the final Case Else it is also
        ' the field name looked up on the request itself, which the NO redirect may rewrite in
        ' place before the lookup.
        Dim cTipoEstructura As String = ""
        ' Holds the second segment. Depending on the structure it is a field name, the
        ' ITEMCANTIDAD count word, or the name of a nested object such as FRIGORIFICO, RAZA or
        ' OPERADOR.
        Dim cPropiedad As String
        ' Holds the third segment. It is read only by the nested branches, where it is the field
        ' name or ITEMCANTIDAD for the list nested inside an item.
        Dim cComplemento As String = ""
        ' Holds the fourth segment. No lookup reads it, and it ends up only in the error message
        ' text.
        Dim cTipoPropiedadEstructura As String = ""
        ' The reported result. Only the two Catch blocks change it to False, so any path that runs
        ' to its end without an exception returns True.
        Dim lRetorno As Boolean

        ' Every Case label below is compared against upper case, which is why the labels are
        ' written as "name".ToUpper. Property lookups later use IgnoreCase, so the upper-cased
        ' names still match the generated members.
        cTexto = cTexto.Trim.ToUpper
        cPropiedad = ""
        ' From this point only a caught exception can change the flag, so every branch below
        ' either stores a value or throws.
        lRetorno = True

        'Buscamos tipo estructura
        Dim X As Integer = cTexto.IndexOf(".")

        ' The first segment picks the structure. For "dte.itemcantidad" it is "DTE" and the rest
        ' is "ITEMCANTIDAD". A path with no dot is taken as a property of the request itself,
        ' handled by the final Case Else.
        If X >= 0 Then
            ' Worked trace: "ITEMDETALLELIQUIDACION.RAZA.X" splits here into
            ' ITEMDETALLELIQUIDACION and the remainder "RAZA.X". The next split gives RAZA, the
            ' third gives X, and nothing is left for the fourth segment.
            cTipoEstructura = cTexto.Substring(0, X)
            ' X + 1 steps past the dot itself, so the remainder begins with the second segment and
            ' no segment ever holds a dot.
            cTexto = cTexto.Substring(X + 1)
        Else
            ' With no dot the whole path is a single name. It is still compared with the structure
            ' names first, so "DTE" alone enters the dte branch. Only a name that matches no
            ' structure becomes a field of the request.
            cTipoEstructura = cTexto
            ' Emptying the remainder makes each later IndexOf return -1. All the remaining
            ' segments then come out with no text, and the later splits do nothing more.
            cTexto = ""
        End If

        'Buscamos prop estructura
        X = cTexto.IndexOf(".")

        ' The second segment is the property inside the structure, or the nested structure
        ' (frigorifico, raza, operador, liquidacionCompraAsociada).
        If X >= 0 Then
            ' For "DTE.ITEMCANTIDAD" this is ITEMCANTIDAD. For "RECEPTOR.OPERADOR.X" it is
            ' OPERADOR, with "X" left for the next split.
            cPropiedad = cTexto.Substring(0, X)
            cTexto = cTexto.Substring(X + 1)
        Else
            ' The two-segment form, such as "REMITO.X", ends here with the field name as the whole
            ' remainder. That is the usual shape for list and single-object fields.
            cPropiedad = cTexto
            cTexto = ""
        End If

        'Buscamos prop >complemento
        X = cTexto.IndexOf(".")

        ' The third segment is used only by the nested structures, where it names the property to
        ' set, or ITEMCANTIDAD for the nested list.
        If X >= 0 Then
            ' In "A.B.C.D" this takes C and leaves "D" for the last split.
            cComplemento = cTexto.Substring(0, X)
            cTexto = cTexto.Substring(X + 1)
        Else
            ' A three-segment path such as "RECEPTOR.OPERADOR.X" ends here, with X as the field
            ' name inside the nested object.
            cComplemento = cTexto
            cTexto = ""
        End If
        'Buscamos tipo estructura>prop
        X = cTexto.IndexOf(".")

        ' The fourth segment is never used to find a property and appears only in the error text.
        ' Anything after it is dropped. With "A.B.C.D.E" this holds "D" and "E" is lost.
        If X >= 0 Then
            ' Takes whatever lies between the third and fourth dots. Nothing after this point
            ' reads it except the error message.
            cTipoPropiedadEstructura = cTexto.Substring(0, X)
            cTexto = cTexto.Substring(X + 1)
        Else
            cTipoPropiedadEstructura = cTexto
            cTexto = ""
        End If


        ' Modo decides which of the two requests receives the value. A caller that switches Modo
        ' part-way fills two separate objects, and neither holds the whole set of fields.
        If Modo = Factura.modoFiscal.Test Then

            ' Every failure from here on, including conversion errors, unknown names and
            ' out-of-range indexes, is caught below and turned into error 199 with a False return.
            Try

                ' The labels are upper-cased structure names. A first segment that matches none of
                ' them, with or without further segments, goes to the final Case Else and is
                ' treated as a field of the request.
                Select Case cTipoEstructura

                    ' datosLiquidacion is a single object and is created on first use. Repeated
                    ' calls keep adding fields to the same instance.
                    Case "datosliquidacion".ToUpper

                        ' Created before the choice between frigorifico and the direct fields,
                        ' because both routes dereference datosLiquidacion. nIndice plays no part
                        ' anywhere under this structure.
                        If xlspGenerarLiquidacion.datosLiquidacion Is Nothing Then
                            xlspGenerarLiquidacion.datosLiquidacion = New lspAFIPTest.DatosLiquidacionSolicitud
                        End If

                        ' FRIGORIFICO is the only nested object handled under datosLiquidacion.
                        ' Every other second segment is a field of datosLiquidacion itself.
                        Select Case cPropiedad
                            ' frigorifico is one level deeper, so its field name comes from the
                            ' third segment, for example "datosliquidacion.frigorifico.X".
                            Case "frigorifico".ToUpper
                                ' Created on first use and then reused.
                                ' "datosliquidacion.frigorifico.A" followed by
                                ' "datosliquidacion.frigorifico.B" therefore fill the same
                                ' instance, and the second call does not clear the first.
                                If xlspGenerarLiquidacion.datosLiquidacion.frigorifico Is Nothing Then
                                    xlspGenerarLiquidacion.datosLiquidacion.frigorifico = New lspAFIPTest.FrigorificoSolicitud
                                End If

                                ' This Select has only Case Else, so every third segment goes
                                ' through the same redirect and reflection lookup on
                                ' FrigorificoSolicitud.
                                Select Case cComplemento
                                    Case Else

                                        ' A field name ending in NO that receives a boolean-like
                                        ' value ("VERDADERO", "FALSO", "V", "F", "T", "1", "0") is
                                        ' not set directly. It is redirected to the matching
                                        ' "specified" flag. "1" and "0" count as boolean-like
                                        ' here, so an integer field whose name ends in NO would
                                        ' also be redirected by them.
                                        If Microsoft.VisualBasic.Strings.Right(cComplemento, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            ' The outer Trim touched only the two ends of the
                                            ' whole path, so a space next to an inner dot can
                                            ' remain inside a segment. Trimming before the cut
                                            ' keeps that space out of the name given to
                                            ' GetProperty, which ignores case but not spaces.
                                            cComplemento = cComplemento.Trim

                                            ' The last two characters are cut and "specified" is
                                            ' appended. "XNO" becomes "Xspecified", found through
                                            ' the IgnoreCase lookup.
                                            cComplemento = cComplemento.Substring(0, cComplemento.Length - 2) & "specified"

                                            ' The value is inverted before it is stored: "V", "1",
                                            ' "T" or "VERDADERO" become "F", which the Boolean
                                            ' case reads as False. Any other accepted word becomes
                                            ' "T", which reads as True. So "0" sets the flag to
                                            ' True.
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        'Despues va>tipoestructura>cambia
                                        xlspPropiedad = GetType(lspAFIPTest.FrigorificoSolicitud).GetProperty(cComplemento, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                        ' GetProperty returns Nothing for a name the generated
                                        ' class lacks, and reading PropertyType then throws. An
                                        ' unknown field therefore ends as error 199, not as a
                                        ' silent no-op. The type is matched by full name, so enum
                                        ' and Nullable properties fall to Case Else.
                                        Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                            ' The branch is chosen by the type the generated class
                                            ' declares for the field, not by the look of cValor.
                                            ' "12" becomes a Long for a Long field but would be
                                            ' stored as text for a String field.
                                            Case "SYSTEM.INT64"                         'Long
                                                ' VB text-to-integer conversion throws on
                                                ' non-numeric text and on values outside the target
                                                ' range. Both cases end in the Catch.
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion.frigorifico, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"                         'Integer
                                                ' VB's string-to-integer conversion rounds a
                                                ' fraction instead of rejecting it, sending halves
                                                ' to the even neighbour. "2.5" stores 2 and "3.5"
                                                ' stores 4. Text above 2147483647 overflows into the
                                                ' Catch.
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion.frigorifico, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.DECIMAL"                       'Decimal
                                                ' Passing False for useUserOverride keeps the
                                                ' machine's regional settings from changing the
                                                ' separators. "." is always the decimal point here,
                                                ' whatever the server's culture.
                                                xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                                ' Convert.ToDecimal with a provider accepts a sign,
                                                ' group separators and a decimal point but no
                                                ' exponent. "-1,234.50" becomes -1234.50, while
                                                ' "1E3" throws and is recorded as error 199.
                                                xlsNumberFormat = xlsProvider.NumberFormat

                                                ' "1234.5" becomes 1234.5. A comma is read as a
                                                ' group separator, so "1,5" becomes 15, not one and
                                                ' a half.
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion.frigorifico, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                            ' ParseExact gives a value with an unspecified
                                            ' DateTimeKind, so no time-zone shift takes place
                                            ' before it is stored.
                                            Case "SYSTEM.DATETIME"

                                                ' Only exactly eight digits in year, month, day
                                                ' order are accepted, and the time is midnight.
                                                ' Separators, extra characters or an invalid day
                                                ' throw and are recorded as error 199.
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion.frigorifico, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                            Case "SYSTEM.BOOLEAN"

                                                Dim lValor As Boolean = False

                                                ' Only "VERDADERO", "V", "T" and "1" are true, in
                                                ' any letter case. Every other text is False,
                                                ' including "true" and "si", and no error is raised
                                                ' for them.
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                                    ' A value rewritten by the NO redirect reaches this
                                                    ' test as "T" or "F". "T" therefore sets True, and
                                                    ' "F" leaves the False default in place.
                                                    lValor = True
                                                End If

                                                ' The property is declared Boolean, so the boxed
                                                ' value reaches SetValue with no further conversion.
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion.frigorifico, lValor, Nothing)

                                            Case Else
                                                ' Text is assigned unchanged. That only works for
                                                ' String properties; for enums or other types,
                                                ' SetValue does not convert and throws.
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion.frigorifico, cValor, Nothing)
                                        End Select

                                        ' Exit Select leaves the field-name Select. That is the
                                        ' same point the branch would reach by running to its end,
                                        ' so control then passes out of the datosliquidacion
                                        ' branch and the Try.
                                        Exit Select
                                End Select
                            ' Every second segment other than FRIGORIFICO, ITEMCANTIDAD included,
                            ' is looked up as a field of datosLiquidacion. This structure has no
                            ' count.
                            Case Else

                                ' These two destination fields are excluded because their names
                                ' end in "NO" themselves ("destino"). Without the exclusion, a
                                ' code of "1" or "0" would be sent to a nonexistent
                                ' "...Destispecified" property and fail.
                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") _
                                           AndAlso (cPropiedad.ToUpper <> "codLocalidadDestino".ToUpper And cPropiedad.ToUpper <> "codProvinciaDestino".ToUpper) Then
                                    ' Only a leading space can remain at this point. A trailing
                                    ' one would have stopped the last two characters from reading
                                    ' NO, and the redirect would not have started.
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIPTest.DatosLiquidacionSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' Besides the Long, Integer, Decimal, DateTime and Boolean
                                ' handling seen under frigorifico, this switch also converts Short
                                ' fields of datosLiquidacion.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        ' A bad or out-of-range value throws during CType, before
                                        ' SetValue runs. The field therefore keeps whatever it
                                        ' held before this call.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        ' Short fields reject values above 32767 or below -32768.
                                        ' An overflow is caught like any other conversion error.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        ' Every type switch in the method uses the same
                                        ' eight-digit pattern, so a date sent with separators
                                        ' fails wherever the field sits.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion, lValor, Nothing)

                                    Case Else
                                        ' cValor is never trimmed anywhere in this method. Spaces
                                        ' at either end of the value text therefore reach a String
                                        ' field unchanged.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.datosLiquidacion, cValor, Nothing)
                                End Select

                        End Select

                    Case "dte".ToUpper

                        ' A missing list starts as one slot holding Nothing, not a ready element.
                        ' Setting a field before sending ITEMCANTIDAD targets Nothing and fails
                        ' with error 199. So the count must always be sent first.
                        If xlspGenerarLiquidacion.dte Is Nothing Then
                            ' VB array bounds are inclusive, so dtes(0) has exactly one slot. That
                            ' slot starts as Nothing, because no element is created here.
                            Dim dtes(0) As lspAFIPTest.DTESolicitud
                            xlspGenerarLiquidacion.dte = dtes

                        End If
                        ' ITEMCANTIDAD is already written in capitals, so it matches the
                        ' upper-cased path without a ToUpper call.
                        Select Case cPropiedad
                            ' ITEMCANTIDAD is a pseudo-field that sizes the list rather than
                            ' setting a property of an element.
                            Case "ITEMCANTIDAD"
                                ' A count of 0 removes the list from the request altogether, not
                                ' leaving an empty array. Non-numeric text throws before anything
                                ' changes.
                                If CType(cValor, Integer) = 0 Then
                                    ' The list becomes Nothing rather than an empty array, so the
                                    ' next dte field call runs the placeholder step again and gets
                                    ' one empty slot. A cValor of Nothing converts to 0 under VB
                                    ' rules and also lands here.
                                    xlspGenerarLiquidacion.dte = Nothing
                                Else
                                    ' Resizing builds a new array, so every element filled before
                                    ' this call is discarded. Send the count once, before the
                                    ' fields of the elements.
                                    Dim dtes(CType(cValor, Integer) - 1) As lspAFIPTest.DTESolicitud
                                    xlspGenerarLiquidacion.dte = dtes

                                    ' Each slot gets its own fresh element, so indexes 0 to
                                    ' count-1 are ready to be filled.
                                    For X = 0 To CType(cValor, Integer) - 1
                                        xlspGenerarLiquidacion.dte(X) = New lspAFIPTest.DTESolicitud
                                    Next

                                End If
                                ' Leaves the property Select straight after the resize. The list
                                ' branches without this line reach the same point by falling out
                                ' of their Case, because VB Case blocks never run into the next
                                ' one.
                                Exit Select
                            ' Any second segment other than ITEMCANTIDAD names a field of the dte
                            ' element at nIndice.
                            Case Else

                                ' The redirect runs before the lookup. When it applies, the
                                ' property found below is the rewritten "specified" name rather
                                ' than the name in the path.
                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIPTest.DTESolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' The property is resolved on the element type, not on an
                                ' instance, so the lookup succeeds even when dte(nIndice) is
                                ' Nothing. SetValue then fails for lack of a target, and the Catch
                                ' records it as 199.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        ' nIndice is zero-based. An index at or past the count
                                        ' from ITEMCANTIDAD throws IndexOutOfRange, which is
                                        ' recorded as error 199.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.dte(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.dte(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.dte(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        ' VB evaluates arguments left to right, so the array
                                        ' element is read before the date is parsed. When both the
                                        ' index and the date are bad, the message describes the
                                        ' index error.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.dte(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.dte(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.dte(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' remito follows the same pattern as dte: send the count first, then fill each
                    ' element by nIndice.
                    Case "remito".ToUpper

                        ' The remito list starts from the same one-slot placeholder. Its only slot
                        ' stays Nothing until a count arrives.
                        If xlspGenerarLiquidacion.remito Is Nothing Then
                            Dim aItems(0) As lspAFIPTest.RemitoSolicitud
                            xlspGenerarLiquidacion.remito = aItems

                        End If
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' 0 drops the list. Any other count rebuilds it empty, losing
                                ' earlier values.
                                If CType(cValor, Integer) = 0 Then
                                    ' The list is set to Nothing rather than to an empty array.
                                    ' The next remito field call therefore rebuilds the one-slot
                                    ' placeholder.
                                    xlspGenerarLiquidacion.remito = Nothing
                                Else
                                    ' A count of 2 gives aItems(1), that is slots 0 and 1.
                                    Dim aItems(CType(cValor, Integer) - 1) As lspAFIPTest.RemitoSolicitud
                                    xlspGenerarLiquidacion.remito = aItems

                                    For X = 0 To CType(cValor, Integer) - 1
                                        ' Each slot gets its own instance, so a field set through
                                        ' one index never shows up at another.
                                        xlspGenerarLiquidacion.remito(X) = New lspAFIPTest.RemitoSolicitud
                                    Next

                                End If
                                Exit Select
                            ' Any second segment other than ITEMCANTIDAD is a field of the remito
                            ' element at nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIPTest.RemitoSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' The remito switch covers Long, Integer, Decimal, DateTime and
                                ' Boolean. Every other declared type takes the text assignment in
                                ' Case Else.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        ' nIndice counts from zero and must be below the last
                                        ' remito count. A negative index throws in the same way as
                                        ' one that is too large.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.remito(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.remito(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.remito(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.remito(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.remito(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.remito(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' tributo follows the same sizing rules. Unlike dte and remito, it also
                    ' converts Short fields.
                    Case "tributo".ToUpper

                        ' The tributo list starts from the same one-slot placeholder as dte and
                        ' remito.
                        If xlspGenerarLiquidacion.tributo Is Nothing Then
                            Dim aItems(0) As lspAFIPTest.TributoSolicitud
                            xlspGenerarLiquidacion.tributo = aItems

                        End If
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' The list is replaced on every count, including the same count
                                ' sent twice.
                                If CType(cValor, Integer) = 0 Then
                                    xlspGenerarLiquidacion.tributo = Nothing
                                Else
                                    ' The count text has already been converted once in the test
                                    ' above. Bad text therefore fails before this array is built,
                                    ' and the old tributo list stays in place.
                                    Dim aItems(CType(cValor, Integer) - 1) As lspAFIPTest.TributoSolicitud
                                    xlspGenerarLiquidacion.tributo = aItems

                                    For X = 0 To CType(cValor, Integer) - 1
                                        ' A fresh element goes into every index, so nothing set
                                        ' before this count survives, not even at indexes below
                                        ' the old count.
                                        xlspGenerarLiquidacion.tributo(X) = New lspAFIPTest.TributoSolicitud
                                    Next

                                End If
                                Exit Select
                            ' Any other second segment is a field of the tributo element at
                            ' nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIPTest.TributoSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.tributo(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.tributo(nIndice), CType(cValor, Integer), Nothing)
                                    ' The Short conversion follows the same VB rules as the wider
                                    ' integers, so "12.5" rounds to 12 instead of failing.
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.tributo(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.tributo(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.tributo(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.tributo(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.tributo(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' emisor is a single object created on first use. It has no count and ignores
                    ' nIndice.
                    Case "emisor".ToUpper

                        ' emisor is created once per request, and every later emisor path fills
                        ' this same object.
                        If xlspGenerarLiquidacion.emisor Is Nothing Then
                            xlspGenerarLiquidacion.emisor = New lspAFIPTest.EmisorSolicitud

                        End If
                        ' With only Case Else, every second segment under emisor, ITEMCANTIDAD
                        ' included, is looked up as a field name of emisor.
                        Select Case cPropiedad

                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIPTest.EmisorSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' This switch converts Short fields as well, as the tributo and
                                ' datosLiquidacion switches do.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        ' emisor is a single object, so nIndice is ignored and the
                                        ' value goes straight onto it.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.emisor, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.emisor, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.emisor, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.emisor, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.emisor, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.emisor, lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.emisor, cValor, Nothing)
                                End Select

                        End Select

                    ' gasto is a list sized by ITEMCANTIDAD, like dte.
                    Case "gasto".ToUpper

                        ' gasto starts from the one-slot placeholder. tipoIVANulo and every other
                        ' gasto field need the count to have been sent first.
                        If xlspGenerarLiquidacion.gasto Is Nothing Then
                            Dim aItems(0) As lspAFIPTest.GastoSolicitud
                            xlspGenerarLiquidacion.gasto = aItems

                        End If
                        Select Case cPropiedad
                            ' This ITEMCANTIDAD block has no Exit Select. VB does not fall through
                            ' between Case blocks, so control still leaves once the block ends.
                            Case "ITEMCANTIDAD"
                                ' Sending 0 sets the list to Nothing. A later field for gasto then
                                ' recreates the one empty slot described above.
                                If CType(cValor, Integer) = 0 Then
                                    xlspGenerarLiquidacion.gasto = Nothing
                                Else
                                    ' A count of 4 yields aItems(3), four slots, each filled below
                                    ' with its own element.
                                    Dim aItems(CType(cValor, Integer) - 1) As lspAFIPTest.GastoSolicitud
                                    xlspGenerarLiquidacion.gasto = aItems

                                    For X = 0 To CType(cValor, Integer) - 1
                                        xlspGenerarLiquidacion.gasto(X) = New lspAFIPTest.GastoSolicitud
                                    Next

                                End If
                            ' tipoIVANulo is an enum, which the reflective path below cannot
                            ' assign from text, so it is mapped here by hand.
                            Case "tipoivanulo".ToUpper

                                ' Matching is case-sensitive and exact. Either the letter code or
                                ' its digit is accepted, so "EX" and "1" give the same value.
                                ' Anything else, including "ex" in lower case or an empty value,
                                ' silently becomes NG.
                                Select Case cValor
                                    ' cValor is compared exactly as received, with no upper-casing
                                    ' or trimming. " EX" with a leading space also ends as NG, and
                                    ' so does a value of Nothing, which equals none of the labels.
                                    Case "EX", "1"
                                        ' The element at nIndice must already exist. With only the
                                        ' placeholder slot this assignment throws a null
                                        ' reference, and the call fails with 199.
                                        xlspGenerarLiquidacion.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.EX

                                    Case "NA", "2"
                                        xlspGenerarLiquidacion.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.NA

                                    Case "TF", "3"
                                        xlspGenerarLiquidacion.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.TF

                                    Case Else
                                        ' Every unmatched value maps to NG, so a mistyped code
                                        ' still returns True. Only a missing element or a bad
                                        ' index makes this route fail.
                                        xlspGenerarLiquidacion.gasto(nIndice).tipoIVANulo = lspAFIPTest.TipoIVANulo.NG

                                End Select

                            ' All other gasto fields go through the reflective path on the element
                            ' at nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIPTest.GastoSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.gasto(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.gasto(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.gasto(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.gasto(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.gasto(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.gasto(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.gasto(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' guia is another list sized by ITEMCANTIDAD.
                    Case "guia".ToUpper

                        ' guia follows the same placeholder and count rules as the other lists.
                        If xlspGenerarLiquidacion.guia Is Nothing Then
                            Dim aItems(0) As lspAFIPTest.GuiaSolicitud
                            xlspGenerarLiquidacion.guia = aItems

                        End If
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' 0 removes the list, and a new count discards previous elements.
                                If CType(cValor, Integer) = 0 Then
                                    ' Clearing to Nothing means the next guia field call brings
                                    ' back only the one empty slot.
                                    xlspGenerarLiquidacion.guia = Nothing
                                Else
                                    Dim aItems(CType(cValor, Integer) - 1) As lspAFIPTest.GuiaSolicitud
                                    xlspGenerarLiquidacion.guia = aItems

                                    For X = 0 To CType(cValor, Integer) - 1
                                        ' A new element goes into every slot, so earlier guia
                                        ' values are lost even when the new count equals the old
                                        ' one.
                                        xlspGenerarLiquidacion.guia(X) = New lspAFIPTest.GuiaSolicitud
                                    Next

                                End If
                            ' Any other second segment is a field of the guia element at nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIPTest.GuiaSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        ' The array element is the first argument, so an index
                                        ' beyond the guia count fails before the value is
                                        ' converted.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.guia(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.guia(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.guia(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.guia(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.guia(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.guia(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.guia(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' Item details are a list. Each element can also hold a raza object and its
                    ' own nested list, addressed through the third segment and nSubIndice.
                    Case "itemDetalleLiquidacion".ToUpper

                        ' The item list starts from the same one-slot placeholder. Both raza and
                        ' the nested list hang off its elements, so they need the count first as
                        ' well.
                        If xlspGenerarLiquidacion.itemDetalleLiquidacion Is Nothing Then
                            Dim iIdl(0) As lspAFIPTest.ItemDetalleLiquidacionSolicitud

                            xlspGenerarLiquidacion.itemDetalleLiquidacion = iIdl
                        End If

                        ' Four routes share this Select: the count, the raza object, the nested
                        ' list under either of its two names, and direct fields of the item.
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' Resizing the item list also throws away every raza and nested
                                ' list built under the old elements.
                                If CType(cValor, Integer) = 0 Then
                                    xlspGenerarLiquidacion.itemDetalleLiquidacion = Nothing
                                Else
                                    ' A count of 2 yields iIdl(1), items 0 and 1. Each has no raza
                                    ' and no nested list until a path creates them.
                                    Dim iIdl(CType(cValor, Integer) - 1) As lspAFIPTest.ItemDetalleLiquidacionSolicitud
                                    xlspGenerarLiquidacion.itemDetalleLiquidacion = iIdl
                                    For X = 0 To CType(cValor, Integer) - 1
                                        xlspGenerarLiquidacion.itemDetalleLiquidacion(X) = New lspAFIPTest.ItemDetalleLiquidacionSolicitud
                                    Next
                                End If

                            ' The item at nIndice must already exist from ITEMCANTIDAD. The raza
                            ' object is then created on first use and shared by later calls for
                            ' the same item.
                            Case "RAZA"
                                Dim cPropiedadEstructura As String
                                cPropiedadEstructura = cComplemento

                                ' If no count was sent, the slot is Nothing, and reading raza
                                ' throws a null reference that is recorded as 199.
                                If xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza Is Nothing Then
                                    xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza = New lspAFIPTest.Raza

                                End If

                                'Recuperamos la propiedad de la prop estructura
                                xlspPropiedad = GetType(lspAFIPTest.Raza).GetProperty(cComplemento, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' The "NO" to "specified" redirect is not applied to raza fields,
                                ' so the value is converted as given.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        ' The raza object is the target, so nIndice picks the item
                                        ' and nSubIndice plays no part.
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza, CType(cValor, Short), Nothing)

                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza, lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).raza, cValor, Nothing)
                                End Select
                            ' Both names lead to the same liquidacionCompraAsociada list on item
                            ' nIndice. The second spelling is recognised only in test mode.
                            Case "liquidacionCompraAsociada".ToUpper, "ajustecompreasociada".ToUpper
                                Dim cPropiedadSub As String

                                cPropiedadSub = cComplemento
                                ' The third segment is either ITEMCANTIDAD, which sizes this
                                ' item's nested list, or the name of a field in one of its
                                ' elements.
                                Select Case cPropiedadSub
                                    ' Reached by a path such as
                                    ' "ITEMDETALLELIQUIDACION.LIQUIDACIONCOMPRAASOCIADA.ITEMCANTIDAD".
                                    ' nIndice chooses which item's nested list is sized, and that
                                    ' item must already exist.
                                    Case "ITEMCANTIDAD"
                                        ' A count of 0 removes only this item's nested list. Other
                                        ' items keep theirs.
                                        If CType(cValor, Integer) = 0 Then
                                            xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada = Nothing
                                        Else
                                            ' Dim ICA(n - 1) gives n slots, and the loop below
                                            ' fills each with its own element.
                                            Dim ICA(CType(cValor, Integer) - 1) As lspAFIPTest.LiquidacionCompraAsociada

                                            xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada = ICA

                                            For X = 0 To CType(cValor, Integer) - 1
                                                ' Only X moves in this loop. nIndice stays on one
                                                ' item, so the nested lists of other items are left
                                                ' untouched.
                                                xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(X) = New lspAFIPTest.LiquidacionCompraAsociada
                                            Next
                                        End If
                                    ' Any other third segment names a field of nested element
                                    ' nSubIndice within item nIndice.
                                    Case Else

                                        ' The same "NO" redirect applies, tested on the third
                                        ' segment because that is where the field name is.
                                        If Microsoft.VisualBasic.Strings.Right(cComplemento, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cComplemento = cComplemento.Trim

                                            cComplemento = cComplemento.Substring(0, cComplemento.Length - 2) & "specified"

                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        ' The lookup uses the third segment after any redirect, so
                                        ' a rewritten name resolves to its "specified" flag.
                                        xlspPropiedad = GetType(lspAFIPTest.LiquidacionCompraAsociada).GetProperty(cComplemento, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                        Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"                         'Long
                                                ' nSubIndice selects the element within the nested
                                                ' list of item nIndice. Both must point at existing
                                                ' elements.
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"                         'Integer
                                                ' nSubIndice counts from zero inside the nested
                                                ' list. The item must exist first, then its nested
                                                ' list, and only then can a field be set.
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CType(cValor, Short), Nothing)

                                            Case "SYSTEM.DECIMAL"                       'Decimal
                                                xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                                xlsNumberFormat = xlsProvider.NumberFormat
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"

                                                Dim lValor As Boolean = False

                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                                    lValor = True
                                                End If

                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), lValor, Nothing)
                                            Case Else
                                                xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), cValor, Nothing)
                                        End Select
                                End Select

                            ' A second segment that is none of the names above is a field of item
                            ' nIndice itself.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Recuperamos la propiedad de la prop estructura
                                xlspPropiedad = GetType(lspAFIPTest.ItemDetalleLiquidacionSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' Item fields can be Short as well, so this switch offers the full
                                ' set of typed conversions used in the method.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice), lValor, Nothing)
                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.itemDetalleLiquidacion(nIndice), cValor, Nothing)
                                End Select

                        End Select
                    ' receptor is a single object. Its operador sub-object is created on first use
                    ' when addressed as "receptor.operador.X".
                    Case "receptor".ToUpper

                        ' receptor is created once per request. operador under it is created only
                        ' when a path names it.
                        If xlspGenerarLiquidacion.receptor Is Nothing Then
                            xlspGenerarLiquidacion.receptor = New lspAFIPTest.ReceptorSolicitud
                        End If

                        ' OPERADOR is the only nested name here. Every other second segment is a
                        ' direct receptor field.
                        Select Case cPropiedad

                            Case "operador".ToUpper
                                ' Created on first use and then shared, so successive
                                ' "receptor.operador.X" paths fill the same operador.
                                If xlspGenerarLiquidacion.receptor.operador Is Nothing Then
                                    xlspGenerarLiquidacion.receptor.operador = New lspAFIPTest.ReceptorOperadorSolicitud
                                End If

                                ' For operador the field name is the third segment, so the
                                ' redirect is tested there, not on "OPERADOR".
                                If Microsoft.VisualBasic.Strings.Right(cComplemento, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cComplemento = cComplemento.Trim

                                    cComplemento = cComplemento.Substring(0, cComplemento.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' The field name comes from the third segment, possibly rewritten
                                ' by the redirect just above.
                                xlspPropiedad = GetType(lspAFIPTest.ReceptorOperadorSolicitud).GetProperty(cComplemento, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor.operador, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor.operador, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor.operador, CType(cValor, Short), Nothing)

                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor.operador, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor.operador, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor.operador, lValor, Nothing)
                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor.operador, cValor, Nothing)
                                End Select
                            ' Any second segment other than OPERADOR, ITEMCANTIDAD included, names
                            ' a field of receptor.
                            Case Else

                                ' Any other second segment is a direct field of receptor. The
                                ' redirect applies to it as in the other branches.
                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIPTest.ReceptorSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' The receptor switch converts Short fields too.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor, lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarLiquidacion.receptor, cValor, Nothing)
                                End Select

                        End Select

                    ' A path with one segment sets a field of the request itself, for example "X"
                    ' with its value.
                    Case Else

                        ' Here the redirect is tested on the first segment, the only name the path
                        ' has.
                        If Microsoft.VisualBasic.Strings.Right(cTipoEstructura, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cTipoEstructura = cTipoEstructura.Trim

                            ' The rewrite is stored back into the first segment. If the lookup
                            ' then fails, the error message shows the rewritten name, such as
                            ' "Xspecified" for a path "XNO".
                            cTipoEstructura = cTipoEstructura.Substring(0, cTipoEstructura.Length - 2) & "specified"

                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If

                        End If

                        'Despues va>tipoestructura>cambia
                        xlspPropiedad = GetType(lspAFIPTest.GenerarLiquidacionSolicitud).GetProperty(cTipoEstructura, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                        ' Only the first segment is used at this level. "X.Y" sets request field X
                        ' and Y is ignored, and a misspelled structure such as "DTES.X" is looked
                        ' up as a request field named DTES.
                        Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"                         'Long
                                ' Request-level fields ignore both nIndice and nSubIndice.
                                xlspPropiedad.SetValue(xlspGenerarLiquidacion, CType(cValor, Long), Nothing)
                            Case "SYSTEM.INT32"                         'Integer
                                xlspPropiedad.SetValue(xlspGenerarLiquidacion, CType(cValor, Integer), Nothing)
                            Case "SYSTEM.INT16"                         'Short
                                xlspPropiedad.SetValue(xlspGenerarLiquidacion, CType(cValor, Short), Nothing)
                            Case "SYSTEM.DECIMAL"                       'Decimal
                                xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                xlsNumberFormat = xlsProvider.NumberFormat
                                xlspPropiedad.SetValue(xlspGenerarLiquidacion, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                            Case "SYSTEM.DATETIME"

                                xlspPropiedad.SetValue(xlspGenerarLiquidacion, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"

                                Dim lValor As Boolean = False

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                    lValor = True
                                End If

                                xlspPropiedad.SetValue(xlspGenerarLiquidacion, lValor, Nothing)

                            Case Else
                                xlspPropiedad.SetValue(xlspGenerarLiquidacion, cValor, Nothing)
                        End Select

                End Select
            Catch ex As Exception
                ' 199 is the only code this method records, whatever the cause. The message is the
                ' exception text plus the path pieces and nIndice, joined with no separators. For
                ' "dte.x" at index 2 it ends in "DTEX2".
                iUltimoNumeroError = 199
                ' Worked example: the path "dte.XNO" with value "V" and nIndice 3 rewrites the
                ' second segment to "Xspecified" before the lookup. A failure then ends the
                ' message with "DTEXspecified3", showing the rewritten name rather than the one in
                ' the path.
                strUltimoMensajeError = ex.Message & " error propiedad" & cTipoEstructura & cPropiedad & cComplemento & cTipoPropiedadEstructura & nIndice.ToString
                ' Fields set by earlier calls stay in the request. A failure rejects only this one
                ' assignment, or this resize if the count text was bad.
                lRetorno = False
            End Try


        Else
            'Modo REAL
            Try


                ' Real mode mirrors the test branch field for field against the lspAFIP types. A
                ' change in one branch has to be repeated in the other, or the two modes will
                ' accept different paths.
                Select Case cTipoEstructura

                    ' The real-mode datosLiquidacion is a different object from the test-mode one,
                    ' so values stored under the other Modo are not visible here.
                    Case "datosliquidacion".ToUpper

                        ' As in test mode, datosLiquidacion is created once and filled field by
                        ' field.
                        If xlspGenerarRealLiquidacion.datosLiquidacion Is Nothing Then
                            ' Created before the frigorifico choice, because both routes
                            ' dereference it.
                            xlspGenerarRealLiquidacion.datosLiquidacion = New lspAFIP.DatosLiquidacionSolicitud
                        End If

                        ' FRIGORIFICO is again the only nested object, and any other second
                        ' segment is a field of the real datosLiquidacion.
                        Select Case cPropiedad
                            Case "frigorifico".ToUpper
                                If xlspGenerarRealLiquidacion.datosLiquidacion.frigorifico Is Nothing Then
                                    ' Created once and then reused by later
                                    ' "datosliquidacion.frigorifico.X" paths sent while Modo is
                                    ' not Test.
                                    xlspGenerarRealLiquidacion.datosLiquidacion.frigorifico = New lspAFIP.FrigorificoSolicitud
                                End If

                                ' The only label is Case Else, so every third segment goes through
                                ' the redirect and the lookup on lspAFIP.FrigorificoSolicitud.
                                Select Case cComplemento
                                    Case Else

                                        ' Boolean-like values on a name ending in NO go to the
                                        ' "specified" flag with the value inverted, so "V" ends as
                                        ' False.
                                        If Microsoft.VisualBasic.Strings.Right(cComplemento, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            ' Removes a space left next to an inner dot, because
                                            ' GetProperty ignores case but not spaces.
                                            cComplemento = cComplemento.Trim

                                            cComplemento = cComplemento.Substring(0, cComplemento.Length - 2) & "specified"

                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        'Despues va>tipoestructura>cambia
                                        xlspPropiedad = GetType(lspAFIP.FrigorificoSolicitud).GetProperty(cComplemento, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                        ' The declared type of the lspAFIP property decides the
                                        ' conversion. This switch handles Long, Integer, Decimal,
                                        ' DateTime and Boolean, and every other type takes the
                                        ' text path.
                                        Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"                         'Long
                                                ' Non-numeric text or a value outside the Long range
                                                ' throws into the Catch, leaving the field
                                                ' unchanged.
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion.frigorifico, CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"                         'Integer
                                                ' Fractional text is rounded to a whole number under
                                                ' VB conversion, with halves to the even neighbour,
                                                ' so "7.5" stores 8.
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion.frigorifico, CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.DECIMAL"                       'Decimal
                                                ' A fixed en-US format keeps "." as the decimal
                                                ' point on any server culture.
                                                xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                                xlsNumberFormat = xlsProvider.NumberFormat

                                                ' "1,5" is read as 15 here as well, because the
                                                ' comma is taken as a thousands separator.
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion.frigorifico, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"

                                                ' Exactly eight digits are required. The time of day
                                                ' is midnight and the kind is unspecified.
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion.frigorifico, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                            Case "SYSTEM.BOOLEAN"

                                                Dim lValor As Boolean = False

                                                ' After a redirect the value is "T" or "F", so it
                                                ' maps straight to True or False here. Any other
                                                ' unmatched text quietly gives False.
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                                    lValor = True
                                                End If

                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion.frigorifico, lValor, Nothing)

                                            Case Else
                                                ' The text is stored as received, because cValor is
                                                ' never trimmed in this method.
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion.frigorifico, cValor, Nothing)
                                        End Select

                                        ' Leaves the field-name Select. The datosliquidacion
                                        ' branch then ends, and control passes out of the Try with
                                        ' the result still True.
                                        Exit Select
                                End Select
                            ' Every second segment but FRIGORIFICO is a field of the real
                            ' datosLiquidacion.
                            Case Else

                                ' The two destination codes are excluded for the same reason as in
                                ' test mode: their names end in "no", and a code of "1" or "0"
                                ' must reach the field itself.
                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") _
                                           AndAlso (cPropiedad.ToUpper <> "codLocalidadDestino".ToUpper And cPropiedad.ToUpper <> "codProvinciaDestino".ToUpper) Then
                                    ' Only leading spaces can remain here, because a trailing one
                                    ' would have failed the NO check.
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIP.DatosLiquidacionSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' This switch converts Short fields as well as the set handled
                                ' under frigorifico.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion, lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.datosLiquidacion, cValor, Nothing)
                                End Select

                        End Select

                    ' The real dte is a separate array from the test-mode one, so a caller that
                    ' changes Modo must send the counts again.
                    Case "dte".ToUpper

                        ' A missing list gets one empty slot, so the count must be sent before any
                        ' dte field.
                        If xlspGenerarRealLiquidacion.dte Is Nothing Then
                            ' dtes(0) has one slot, which holds Nothing until a count fills it.
                            Dim dtes(0) As lspAFIP.DTESolicitud
                            xlspGenerarRealLiquidacion.dte = dtes

                        End If
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' 0 removes the list from the request. Any other count rebuilds
                                ' it.
                                If CType(cValor, Integer) = 0 Then
                                    ' The list becomes Nothing instead of an empty array, so the
                                    ' next real dte field recreates the single placeholder slot. A
                                    ' cValor of Nothing converts to 0 and ends here too.
                                    xlspGenerarRealLiquidacion.dte = Nothing
                                Else
                                    ' The new array replaces the old one, and values set on
                                    ' previous elements are lost.
                                    Dim dtes(CType(cValor, Integer) - 1) As lspAFIP.DTESolicitud
                                    ' A count of 3 gives dtes(2), indexes 0 to 2. A negative count
                                    ' fails in array creation, before the old list is replaced.
                                    xlspGenerarRealLiquidacion.dte = dtes

                                    For X = 0 To CType(cValor, Integer) - 1
                                        ' Every slot receives a fresh instance, independent of the
                                        ' others.
                                        xlspGenerarRealLiquidacion.dte(X) = New lspAFIP.DTESolicitud
                                    Next

                                End If
                                ' Leaves the property Select straight after the resize.
                                Exit Select
                            ' Any second segment other than ITEMCANTIDAD names a field of the real
                            ' dte element at nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIP.DTESolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' PropertyType is read from the lookup on lspAFIP.DTESolicitud. A
                                ' name that class lacks leaves the lookup with Nothing, and
                                ' reading the type throws into the Catch.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        ' nIndice must be below the last count sent. Otherwise the
                                        ' index error is recorded as 199.
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.dte(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.dte(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.dte(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        ' The element is evaluated before the date is parsed. When
                                        ' both are wrong, the recorded message is about the index.
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.dte(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.dte(nIndice), lValor, Nothing)

                                    Case Else
                                        ' For a String field the text is stored exactly as
                                        ' received.
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.dte(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    Case "remito".ToUpper

                        ' The real remito list starts from the same one-slot placeholder.
                        If xlspGenerarRealLiquidacion.remito Is Nothing Then
                            Dim aItems(0) As lspAFIP.RemitoSolicitud
                            xlspGenerarRealLiquidacion.remito = aItems

                        End If
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' The remito count works exactly like dte: 0 clears, anything else
                                ' rebuilds empty elements.
                                If CType(cValor, Integer) = 0 Then
                                    xlspGenerarRealLiquidacion.remito = Nothing
                                Else
                                    ' A count of 2 gives aItems(1): slots 0 and 1, each filled
                                    ' below.
                                    Dim aItems(CType(cValor, Integer) - 1) As lspAFIP.RemitoSolicitud
                                    xlspGenerarRealLiquidacion.remito = aItems

                                    For X = 0 To CType(cValor, Integer) - 1
                                        xlspGenerarRealLiquidacion.remito(X) = New lspAFIP.RemitoSolicitud
                                    Next

                                End If
                                Exit Select
                            ' Any other second segment is a field of the real remito element at
                            ' nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIP.RemitoSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' The switch handles Long, Integer, Decimal, DateTime and Boolean,
                                ' and any other declared type takes the text path.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.remito(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.remito(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.remito(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.remito(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.remito(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.remito(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    Case "tributo".ToUpper

                        ' The real tributo list also starts from a single empty slot.
                        If xlspGenerarRealLiquidacion.tributo Is Nothing Then
                            Dim aItems(0) As lspAFIP.TributoSolicitud
                            xlspGenerarRealLiquidacion.tributo = aItems

                        End If
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' The tributo count works the same way. Send it before the fields.
                                If CType(cValor, Integer) = 0 Then
                                    xlspGenerarRealLiquidacion.tributo = Nothing
                                Else
                                    ' Built only after the count has converted above, so bad count
                                    ' text leaves the old list as it was.
                                    Dim aItems(CType(cValor, Integer) - 1) As lspAFIP.TributoSolicitud
                                    xlspGenerarRealLiquidacion.tributo = aItems

                                    For X = 0 To CType(cValor, Integer) - 1
                                        xlspGenerarRealLiquidacion.tributo(X) = New lspAFIP.TributoSolicitud
                                    Next

                                End If
                                Exit Select
                            ' Any other second segment is a field of the real tributo element at
                            ' nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIP.TributoSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.tributo(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.tributo(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        ' "12.5" rounds to 12 under VB's conversion, and text
                                        ' outside the Short range throws.
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.tributo(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.tributo(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.tributo(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.tributo(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.tributo(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    Case "emisor".ToUpper

                        ' emisor has no count. It is created once and every call sets one of its
                        ' fields.
                        If xlspGenerarRealLiquidacion.emisor Is Nothing Then
                            ' Created once, and every real emisor path fills this same object,
                            ' ignoring nIndice.
                            xlspGenerarRealLiquidacion.emisor = New lspAFIP.EmisorSolicitud

                        End If
                        ' The only label is Case Else, so every second segment is treated as an
                        ' emisor field name.
                        Select Case cPropiedad

                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIP.EmisorSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' Short fields are converted here, as for tributo and
                                ' datosLiquidacion.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.emisor, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.emisor, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.emisor, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.emisor, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.emisor, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.emisor, lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.emisor, cValor, Nothing)
                                End Select

                        End Select

                    Case "gasto".ToUpper

                        ' The real gasto list starts from the one-slot placeholder.
                        If xlspGenerarRealLiquidacion.gasto Is Nothing Then
                            Dim aItems(0) As lspAFIP.GastoSolicitud
                            xlspGenerarRealLiquidacion.gasto = aItems

                        End If
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' Clearing or resizing gasto also discards any tipoIVANulo already
                                ' chosen for its elements.
                                If CType(cValor, Integer) = 0 Then
                                    xlspGenerarRealLiquidacion.gasto = Nothing
                                Else
                                    ' A count of 4 yields aItems(3), four slots.
                                    Dim aItems(CType(cValor, Integer) - 1) As lspAFIP.GastoSolicitud
                                    xlspGenerarRealLiquidacion.gasto = aItems

                                    For X = 0 To CType(cValor, Integer) - 1
                                        xlspGenerarRealLiquidacion.gasto(X) = New lspAFIP.GastoSolicitud
                                    Next

                                End If
                            ' tipoIVANulo is an enum and cannot go through the text-based SetValue
                            ' path, so it is mapped here.
                            Case "tipoivanulo".ToUpper

                                ' The comparison is case-sensitive. Unmatched text, lower case
                                ' included, is stored as NG without raising an error.
                                Select Case cValor
                                    ' The value is compared as received, so " EX" with a space, or
                                    ' "Ex", ends as NG.
                                    Case "EX", "1"
                                        ' The element at nIndice must exist. The placeholder slot
                                        ' is Nothing, and this assignment then throws into the
                                        ' Catch.
                                        xlspGenerarRealLiquidacion.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.EX

                                    Case "NA", "2"
                                        xlspGenerarRealLiquidacion.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.NA

                                    Case "TF", "3"
                                        xlspGenerarRealLiquidacion.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.TF

                                    Case Else
                                        ' Any unmatched text lands here, and the call still
                                        ' returns True.
                                        xlspGenerarRealLiquidacion.gasto(nIndice).tipoIVANulo = lspAFIP.TipoIVANulo.NG

                                End Select

                            ' Other gasto fields take the reflective path on the element at
                            ' nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIP.GastoSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.gasto(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.gasto(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.gasto(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.gasto(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.gasto(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.gasto(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.gasto(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    Case "guia".ToUpper

                        ' The real guia list starts from the one-slot placeholder.
                        If xlspGenerarRealLiquidacion.guia Is Nothing Then
                            Dim aItems(0) As lspAFIP.GuiaSolicitud
                            xlspGenerarRealLiquidacion.guia = aItems

                        End If
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' guia follows the same count-first rule as the other lists.
                                If CType(cValor, Integer) = 0 Then
                                    ' The list becomes Nothing, so the next guia field call gets
                                    ' one empty slot again.
                                    xlspGenerarRealLiquidacion.guia = Nothing
                                Else
                                    Dim aItems(CType(cValor, Integer) - 1) As lspAFIP.GuiaSolicitud
                                    xlspGenerarRealLiquidacion.guia = aItems

                                    For X = 0 To CType(cValor, Integer) - 1
                                        ' New elements go into every slot, so values from before
                                        ' this count are lost even if the same count is sent
                                        ' again.
                                        xlspGenerarRealLiquidacion.guia(X) = New lspAFIP.GuiaSolicitud
                                    Next

                                End If
                            ' Any other second segment is a field of the real guia element at
                            ' nIndice.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIP.GuiaSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        ' The array element is the first argument, so an index
                                        ' past the guia count fails before the value is converted.
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.guia(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.guia(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.guia(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.guia(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.guia(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.guia(nIndice), lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.guia(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    Case "itemDetalleLiquidacion".ToUpper

                        ' The real item list starts from the one-slot placeholder, so raza and
                        ' nested-list paths also need the count first.
                        If xlspGenerarRealLiquidacion.itemDetalleLiquidacion Is Nothing Then
                            Dim iIdl(0) As lspAFIP.ItemDetalleLiquidacionSolicitud

                            xlspGenerarRealLiquidacion.itemDetalleLiquidacion = iIdl
                        End If

                        ' Four routes share this Select: the count, raza, the nested list, and
                        ' direct item fields.
                        Select Case cPropiedad
                            Case "ITEMCANTIDAD"
                                ' Resizing the items drops their raza objects and nested lists
                                ' along with the old elements.
                                If CType(cValor, Integer) = 0 Then
                                    xlspGenerarRealLiquidacion.itemDetalleLiquidacion = Nothing
                                Else
                                    ' A count of 2 gives items 0 and 1, each without raza or
                                    ' nested list until a path creates them.
                                    Dim iIdl(CType(cValor, Integer) - 1) As lspAFIP.ItemDetalleLiquidacionSolicitud
                                    xlspGenerarRealLiquidacion.itemDetalleLiquidacion = iIdl
                                    For X = 0 To CType(cValor, Integer) - 1
                                        xlspGenerarRealLiquidacion.itemDetalleLiquidacion(X) = New lspAFIP.ItemDetalleLiquidacionSolicitud
                                    Next
                                End If

                            Case "RAZA"
                                Dim cPropiedadEstructura As String
                                cPropiedadEstructura = cComplemento

                                ' raza is created on first use for item nIndice, which must
                                ' already exist from ITEMCANTIDAD.
                                If xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza Is Nothing Then
                                    ' Created once per item and shared by later raza paths for the
                                    ' same nIndice.
                                    xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza = New lspAFIP.Raza

                                End If

                                'Recuperamos la propiedad de la prop estructura
                                xlspPropiedad = GetType(lspAFIP.Raza).GetProperty(cComplemento, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' Raza fields are converted as given. The "NO" redirect is not
                                ' applied here.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    ' nIndice picks the item, and nSubIndice plays no part for
                                    ' raza.
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza, CType(cValor, Short), Nothing)

                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza, lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).raza, cValor, Nothing)
                                End Select
                            ' In real mode only this name reaches the nested list. The third
                            ' segment picks ITEMCANTIDAD or a field name.
                            Case "liquidacionCompraAsociada".ToUpper
                                Dim cPropiedadSub As String

                                cPropiedadSub = cComplemento
                                ' The third segment decides between sizing the nested list and
                                ' setting a field of one of its elements.
                                Select Case cPropiedadSub
                                    ' Reached by
                                    ' "ITEMDETALLELIQUIDACION.LIQUIDACIONCOMPRAASOCIADA.ITEMCANTIDAD",
                                    ' with nIndice choosing the item.
                                    Case "ITEMCANTIDAD"
                                        ' A count of 0 removes only the nested list of item
                                        ' nIndice.
                                        If CType(cValor, Integer) = 0 Then
                                            xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada = Nothing
                                        Else
                                            ' A count of n gives n slots, and the loop gives each
                                            ' its own element.
                                            Dim ICA(CType(cValor, Integer) - 1) As lspAFIP.LiquidacionCompraAsociada

                                            xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada = ICA

                                            For X = 0 To CType(cValor, Integer) - 1
                                                ' Only X changes in this loop, so the nested lists
                                                ' of other items stay as they were.
                                                xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(X) = New lspAFIP.LiquidacionCompraAsociada
                                            Next
                                        End If
                                    ' Any other third segment names a field of element nSubIndice
                                    ' in the nested list of item nIndice.
                                    Case Else

                                        ' The redirect is tested on the third segment, which holds
                                        ' the field name at this depth.
                                        If Microsoft.VisualBasic.Strings.Right(cComplemento, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cComplemento = cComplemento.Trim

                                            cComplemento = cComplemento.Substring(0, cComplemento.Length - 2) & "specified"

                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If

                                        End If

                                        ' The lookup uses the third segment as possibly rewritten
                                        ' by the redirect above.
                                        xlspPropiedad = GetType(lspAFIP.LiquidacionCompraAsociada).GetProperty(cComplemento, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                        Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"                         'Long
                                                ' nSubIndice indexes the nested list of item
                                                ' nIndice. Both must point at existing elements.
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CType(cValor, Long), Nothing)
                                            Case "SYSTEM.INT32"                         'Integer
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CType(cValor, Integer), Nothing)
                                            Case "SYSTEM.INT16"
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), CType(cValor, Short), Nothing)

                                            Case "SYSTEM.DECIMAL"                       'Decimal
                                                xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                                xlsNumberFormat = xlsProvider.NumberFormat
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"

                                                Dim lValor As Boolean = False

                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                                    lValor = True
                                                End If

                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), lValor, Nothing)
                                            Case Else
                                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice).liquidacionCompraAsociada(nSubIndice), cValor, Nothing)
                                        End Select
                                End Select


                            ' The remaining second segments are fields of item nIndice itself.
                            Case Else

                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Recuperamos la propiedad de la prop estructura
                                xlspPropiedad = GetType(lspAFIP.ItemDetalleLiquidacionSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' Item fields can be Short, so this switch includes that case.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice), CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice), CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice), CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice), System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice), System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice), lValor, Nothing)
                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.itemDetalleLiquidacion(nIndice), cValor, Nothing)
                                End Select

                        End Select
                    ' receptor and its operador are created on first use. An operador field is
                    ' addressed as "receptor.operador.X".
                    Case "receptor".ToUpper

                        ' receptor is created once, and operador is created only when a path names
                        ' it.
                        If xlspGenerarRealLiquidacion.receptor Is Nothing Then
                            xlspGenerarRealLiquidacion.receptor = New lspAFIP.ReceptorSolicitud
                        End If

                        ' OPERADOR is the only nested name. Everything else is a direct receptor
                        ' field.
                        Select Case cPropiedad

                            Case "operador".ToUpper
                                ' Shared by later "receptor.operador.X" paths while Modo stays the
                                ' same.
                                If xlspGenerarRealLiquidacion.receptor.operador Is Nothing Then
                                    xlspGenerarRealLiquidacion.receptor.operador = New lspAFIP.ReceptorOperadorSolicitud
                                End If

                                ' For operador the field name comes from the third segment, so
                                ' that is where the "NO" suffix is checked.
                                If Microsoft.VisualBasic.Strings.Right(cComplemento, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cComplemento = cComplemento.Trim

                                    cComplemento = cComplemento.Substring(0, cComplemento.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                ' An unknown operador field gives Nothing here, and the type read
                                ' below throws into the Catch.
                                xlspPropiedad = GetType(lspAFIP.ReceptorOperadorSolicitud).GetProperty(cComplemento, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor.operador, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor.operador, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor.operador, CType(cValor, Short), Nothing)

                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor.operador, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor.operador, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor.operador, lValor, Nothing)
                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor.operador, cValor, Nothing)
                                End Select

                            ' Anything but OPERADOR, ITEMCANTIDAD included, is looked up as a
                            ' receptor field.
                            Case Else

                                ' A direct receptor field gets the same redirect as every other
                                ' branch that applies it.
                                If Microsoft.VisualBasic.Strings.Right(cPropiedad, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cPropiedad = cPropiedad.Trim

                                    cPropiedad = cPropiedad.Substring(0, cPropiedad.Length - 2) & "specified"

                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If

                                End If

                                'Despues va>tipoestructura>cambia
                                xlspPropiedad = GetType(lspAFIP.ReceptorSolicitud).GetProperty(cPropiedad, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                                ' The receptor switch includes Short fields.
                                Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"                         'Long
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor, CType(cValor, Long), Nothing)
                                    Case "SYSTEM.INT32"                         'Integer
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor, CType(cValor, Integer), Nothing)
                                    Case "SYSTEM.INT16"                         'Short
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor, CType(cValor, Short), Nothing)
                                    Case "SYSTEM.DECIMAL"                       'Decimal
                                        xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                        xlsNumberFormat = xlsProvider.NumberFormat
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                                    Case "SYSTEM.BOOLEAN"

                                        Dim lValor As Boolean = False

                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                            lValor = True
                                        End If

                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor, lValor, Nothing)

                                    Case Else
                                        xlspPropiedad.SetValue(xlspGenerarRealLiquidacion.receptor, cValor, Nothing)
                                End Select

                        End Select

                    ' A path with one segment addresses a field of the real request itself.
                    Case Else

                        ' With one segment the redirect is tested on the first segment, which
                        ' holds the field name.
                        If Microsoft.VisualBasic.Strings.Right(cTipoEstructura, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cTipoEstructura = cTipoEstructura.Trim

                            ' The rewritten name is stored back into the first segment, so a
                            ' failed lookup shows it in the error message.
                            cTipoEstructura = cTipoEstructura.Substring(0, cTipoEstructura.Length - 2) & "specified"

                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If

                        End If
                        'Despues va>tipoestructura>cambia
                        xlspPropiedad = GetType(lspAFIP.GenerarLiquidacionSolicitud).GetProperty(cTipoEstructura, (Reflection.BindingFlags.IgnoreCase Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public))

                        ' Only the first segment counts here. "X.Y" sets request field X and drops
                        ' Y, and a misspelled structure such as "GUIAS.X" is looked up as a
                        ' request field named GUIAS.
                        Select Case xlspPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"                         'Long
                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion, CType(cValor, Long), Nothing)
                            Case "SYSTEM.INT32"                         'Integer
                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion, CType(cValor, Integer), Nothing)
                            Case "SYSTEM.INT16"                         'Short
                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion, CType(cValor, Short), Nothing)
                            Case "SYSTEM.DECIMAL"                       'Decimal
                                xlsProvider = New System.Globalization.CultureInfo("en-US", False)
                                xlsNumberFormat = xlsProvider.NumberFormat
                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion, System.Convert.ToDecimal(cValor, xlsNumberFormat), Nothing)

                            Case "SYSTEM.DATETIME"

                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion, System.DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)

                            Case "SYSTEM.BOOLEAN"

                                Dim lValor As Boolean = False

                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then

                                    lValor = True
                                End If

                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion, lValor, Nothing)

                            Case Else
                                xlspPropiedad.SetValue(xlspGenerarRealLiquidacion, cValor, Nothing)
                        End Select

                End Select
            Catch ex As Exception
                ' The error record is shared by both modes. A failure here overwrites any error
                ' left by a test-mode call.
                iUltimoNumeroError = 199
                ' The message layout matches test mode. For "guia.X" at index 0 it ends "GUIAX0",
                ' with the segments run together and the index last.
                strUltimoMensajeError = ex.Message & " error propiedad" & cTipoEstructura & cPropiedad & cComplemento & cTipoPropiedadEstructura & nIndice.ToString
                ' Earlier assignments stay in the real request. Only this call reports failure.
                lRetorno = False

            End Try
        End If

        ' True means this one call stored its value, or was a reset. It does not mean the request
        ' as a whole is complete or valid.
        Return lRetorno

    End Function

End Class
