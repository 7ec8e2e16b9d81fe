Imports QRCoder
Imports System.Drawing.Imaging
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel

Partial Public Class Factura

    ''' <summary>
    ''' Applies one dotted key and its text value to the shipping note being built for the mode in
    ''' Modo. The key LIMPIAR resets everything. For list keys, nIndice picks the item. Returns True
    ''' when the key was applied. Returns False and sets error 199 with a message when it could not
    ''' be.
    ''' </summary>
    Friend Function rhCargarPropiedad(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean
        ' Starts True and becomes False only in the Catch blocks.
        Dim Encontre As Boolean
        ' Campo, SubCampo, Campo2, Campo3 and Campo4 receive the dot-separated key parts in order.
        ' They start empty, so a short key leaves the deeper parts as empty strings. No Case label
        ' matches an empty part, and the NO rewrite leaves it alone because Right of an empty
        ' string is empty.
        Dim Campo As String = ""
        ' SubCampo gets its value only after the LIMPIAR check, because the reset path returns
        ' before any part is read.
        Dim SubCampo As String
        Dim Campo2 As String = ""
        Dim Campo3 As String = ""
        Dim Campo4 As String = ""
        ' nIndice2 is only the loop counter used when ITEMCANTIDAD rebuilds a list. The item a
        ' field write goes to always comes from the caller's nIndice.
        Dim nIndice2 As Integer

        ' The check runs before trimming, so LIMPIAR with surrounding spaces is not a reset and is
        ' parsed as a property key instead. The reset clears the test and the production objects
        ' alike, whatever Modo is, and it always returns True.
        If cTexto.ToUpper = "LIMPIAR" Then

            ' This method clears the error fields only here. A later key that succeeds leaves an
            ' earlier error in place.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            ' A fresh root drops every note field, trip, receiver and depositary set before.
            xrhRemito = New rhAFIPTest.RemitoBaseType

            ' xrhRemito was just replaced, so its trip is already gone. Clearing these vehicle
            ' fields as well stops the next ferroviario or automotor key from attaching the
            ' previous note's vehicle to the new trip.
            xrhferroviario = Nothing
            xrhautomotor = Nothing
            ' Lists restart as one slot holding Nothing, not as Nothing itself. ITEMCANTIDAD must
            ' still size them before any field is written.
            xrhRegistrarRecepcionMercaderia = New rhAFIPTest.MercaderiaKgType(0) {}

            xrhRealRemito = New rhAFIP.RemitoBaseType

            xrhRealferroviario = Nothing
            xrhRealautomotor = Nothing
            ' The kind objects are cleared so the next keys start from new objects instead of
            ' adding to the previous note's data.
            xrhReceptorExtranjero = Nothing
            xrhReceptorNacional = Nothing
            xrhReceptorNacionalNoCat = Nothing
            xrhTransporteExtranjero = Nothing
            xrhTransporteNacional = Nothing
            xrhRealReceptorExtranjero = Nothing
            xrhRealReceptorNacional = Nothing
            xrhRealReceptorNacionalNoCat = Nothing
            xrhRealTransporteExtranjero = Nothing
            xrhRealTransporteNacional = Nothing

            xrhReceptores = New rhAFIPTest.ReceptoresType(0) {}
            xrhRealReceptores = New rhAFIP.ReceptoresType(0) {}

            ' The goods list inside the note root needs no line of its own here, because it went
            ' away with the old root objects replaced above.
            xrhRealRegistrarRecepcionMercaderia = New rhAFIP.MercaderiaKgType(0) {}

            Return True

        End If

        ' The whole key is upper-cased, which is why every Case label below is written with
        ' ToUpper. A new label must also be compared in upper case or it will never match. cValor
        ' is not trimmed and keeps its case here.
        cTexto = cTexto.Trim
        ' Each Case label is upper-cased with the same String.ToUpper call as the key, so both
        ' sides of every comparison fold letters the same way under the current culture. cTexto
        ' must not be Nothing: the LIMPIAR test and the splitting run outside any Try, so a
        ' Nothing key raises to the caller instead of becoming error 199.
        cTexto = cTexto.ToUpper

        SubCampo = ""
        Encontre = True

        ' The key is cut on dots into at most five parts, left to right, and any part not present
        ' stays empty. For example, viaje.vehiculo.ferroviario.arrayIdVagon.itemcantidad gives
        ' VIAJE, VEHICULO, FERROVIARIO, ARRAYIDVAGON and ITEMCANTIDAD.
        Dim nPuntoAt As Integer = cTexto.IndexOf(".")
        ' IndexOf finds the first dot. The text before it becomes the part, and the rest keeps any
        ' further dots for the next step. A key that starts with a dot leaves Campo empty, which
        ' reaches the root-property lookup and fails as error 199.
        If nPuntoAt >= 0 Then
            Campo = cTexto.Substring(0, nPuntoAt)
            cTexto = cTexto.Substring(nPuntoAt + 1)
        Else
            ' With no dot left, the whole remainder is this part. Emptying cTexto makes every
            ' later step see an empty string, so the deeper parts stay empty.
            Campo = cTexto
            cTexto = ""
        End If

        ' Two dots in a row leave an empty part between them. For example, VIAJE..X gives SubCampo
        ' empty and Campo2 X, because after the first cut the remainder starts with a dot at
        ' position 0.
        nPuntoAt = cTexto.IndexOf(".")
        If nPuntoAt >= 0 Then
            SubCampo = cTexto.Substring(0, nPuntoAt)
            cTexto = cTexto.Substring(nPuntoAt + 1)
        Else
            SubCampo = cTexto
            cTexto = ""
        End If

        ' Parts are not trimmed one by one, so spaces around a dot stay inside a part. For
        ' example, receptor. nacional gives SubCampo " NACIONAL", which matches no Case label and
        ' goes to the property lookup, where the name with a space is not found and ends as error
        ' 199.
        nPuntoAt = cTexto.IndexOf(".")
        If nPuntoAt >= 0 Then
            Campo2 = cTexto.Substring(0, nPuntoAt)
            cTexto = cTexto.Substring(nPuntoAt + 1)
        Else
            Campo2 = cTexto
            cTexto = ""
        End If

        nPuntoAt = cTexto.IndexOf(".")
        If nPuntoAt >= 0 Then
            Campo3 = cTexto.Substring(0, nPuntoAt)
            cTexto = cTexto.Substring(nPuntoAt + 1)
        Else
            Campo3 = cTexto
            cTexto = ""
        End If

        ' Text after a fifth dot is dropped without error.
        nPuntoAt = cTexto.IndexOf(".")
        ' Campo4 is read only by the rail locomotive and wagon lists and the trailer list, where
        ' it tells sizing apart from writing. Every other path ignores it.
        If nPuntoAt >= 0 Then
            Campo4 = cTexto.Substring(0, nPuntoAt)
            cTexto = cTexto.Substring(nPuntoAt + 1)
        Else
            Campo4 = cTexto
            cTexto = ""
        End If

        ' Reused for every reflection lookup below. It is Nothing whenever GetProperty finds no
        ' match, and each lookup is followed at once by a read of its PropertyType, which is where
        ' an unknown name throws.
        Dim oPropiedad As System.Reflection.PropertyInfo
        ' Rebuilt on each decimal write. Only its decimal and group separators are used.
        Dim piNumberFormat As System.Globalization.NumberFormatInfo
        ' Holds the parsed truth value for Boolean properties. It is reset to False before each
        ' use, so a value from an earlier branch never carries over.
        Dim lBooleano As Boolean

        ' Test mode fills only the rhAFIPTest objects, and any other mode fills only the rhAFIP
        ' ones. The two sets never share data, so keys sent before a change of Modo stay in the
        ' other set.
        If Modo = modoFiscal.Test Then

            ' The whole test branch sits in one Try. Any exception from a conversion, a lookup, an
            ' index or a Nothing value becomes error 199 and a False result, and it never reaches
            ' the caller.
            Try

                ' Campo picks the target. Three names address lists held in their own fields, one
                ' sets the authorisation value, and others address the note root's goods, trip,
                ' depositary and receiver. Every other name, an empty one included, is read as a
                ' property of the root.
                Select Case Campo
                    Case "receptores".ToUpper

                        ' After LIMPIAR, or on first use, this list has a single slot that holds
                        ' Nothing. Writing a field before ITEMCANTIDAD therefore fails with error
                        ' 199, so ITEMCANTIDAD must be the first key sent for the list.
                        If xrhReceptores Is Nothing Then
                            ' This guard matters after ITEMCANTIDAD 0 has set the list to Nothing.
                            ' The next receptores key of any kind, even a field write that then
                            ' fails, turns the list back into one empty slot instead of Nothing.
                            xrhReceptores = New rhAFIPTest.ReceptoresType(0) {}
                        End If

                        Select Case SubCampo
                            ' ITEMCANTIDAD is a literal in upper case and is compared with the
                            ' upper-cased part, so the sizing word can be sent in any case. Any
                            ' other word goes to the property lookup.
                            Case "ITEMCANTIDAD"
                                ' A count of 0 sets the whole list to Nothing. Any other count
                                ' throws away the current items and builds that many new, empty
                                ' ones. Sending ITEMCANTIDAD again after the fields wipes them.
                                ' Example: 3 gives slots 0, 1 and 2.
                                If CInt(cValor) = 0 Then
                                    xrhReceptores = Nothing
                                Else
                                    ' ReDim without Preserve takes an upper bound, which is the
                                    ' count minus one. A negative count gives a bound below -1, so
                                    ' ReDim throws and the call ends as error 199.
                                    ReDim xrhReceptores(CInt(cValor) - 1)
                                    ' Every slot gets its own new object, so nIndice can address
                                    ' any item below the count without a separate creation step,
                                    ' and items never share state.
                                    For nIndice2 = 0 To CInt(cValor) - 1
                                        xrhReceptores(nIndice2) = New rhAFIPTest.ReceptoresType
                                    Next
                                End If
                            ' The NO checks combine their tests with And, not AndAlso, so
                            ' cValor.ToUpper is evaluated on every reflection path whether or not
                            ' the part ends in NO. A Nothing cValor therefore fails there, inside
                            ' the Try, and ends as error 199.
                            Case Else

                                ' A key part ending in NO whose value is VERDADERO, FALSO, V, F,
                                ' T, 1 or 0 in any case does not set a property of that name. It
                                ' is rewritten to the Specified flag of the name without the NO,
                                ' and the truth value is inverted. Setting a Specified flag to
                                ' False is how the generated web service classes leave an optional
                                ' element out of the request. A property whose own name ends in
                                ' those two letters cannot be given one of these seven values
                                ' through this path.
                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    ' Trim only strips spaces that survived the key split. A part
                                    ' such as " FECHANO" is rewritten correctly, but a trailing
                                    ' space already stopped Right from seeing NO, so that part
                                    ' goes to the lookup unchanged and fails.
                                    SubCampo = SubCampo.Trim
                                    ' Worked example: FECHANO with value 1 becomes FECHAspecified
                                    ' with value F, and the Boolean case below turns that into
                                    ' False. FECHANO with value 0 becomes FECHAspecified set to
                                    ' True. The lowercase suffix still matches because the lookup
                                    ' below ignores case.
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    ' The inversion happens here, not in the Boolean case.
                                    ' VERDADERO, 1, V and T mean "leave it out", so the flag gets
                                    ' F. FALSO, F and 0 mean "send it", so it gets T.
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' GetProperty returns Nothing when no public instance property has
                                ' this name in any case. The next line then throws, and the Catch
                                ' records error 199, so a misspelt key is reported rather than
                                ' ignored.
                                oPropiedad = GetType(rhAFIPTest.ReceptoresType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                ' Only Int64, Int32, Int16, Decimal, DateTime and Boolean are
                                ' converted. Every other property type gets the raw string,
                                ' including enums and types whose full name begins with
                                ' System.Nullable, and SetValue throws unless the property accepts
                                ' a String. That failure ends as error 199.
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    ' CLng uses Visual Basic conversion rules. It accepts the &H
                                    ' hexadecimal form, so &H1F stores 31, and it rounds
                                    ' fractional text halves to even, so 2.5 stores 2. GetProperty
                                    ' with IgnoreCase also throws when two properties differ only
                                    ' in case, and that too ends as error 199.
                                    Case "SYSTEM.INT64"
                                        ' nIndice is zero based and must be below the count last
                                        ' given by ITEMCANTIDAD. A larger index throws and ends as
                                        ' error 199.
                                        oPropiedad.SetValue(xrhReceptores(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        ' CLng, CInt and CShort read the text with the current
                                        ' culture and throw on overflow. For example, 40000 sent
                                        ' to an Int16 property is reported as error 199.
                                        oPropiedad.SetValue(xrhReceptores(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        ' The Int16 range is -32768 to 32767. Values outside it
                                        ' fail in CShort before SetValue is reached, so the
                                        ' property keeps its previous value.
                                        oPropiedad.SetValue(xrhReceptores(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        ' The decimal point is always a period, whatever the
                                        ' machine culture. Commas are read as thousands
                                        ' separators, so 12.50 gives 12.5 while 12,50 gives 1250.
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' The False argument turns off user overrides, so
                                        ' separators changed in the machine's regional settings
                                        ' cannot alter the period. Convert.ToDecimal parses with
                                        ' the Number style, which allows a sign and surrounding
                                        ' spaces but no exponent, so 1E3 fails as error 199.
                                        oPropiedad.SetValue(xrhReceptores(nIndice), Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Dates must be exactly eight digits, year then month then
                                        ' day, with no separators. Any other form throws and ends
                                        ' as error 199.
                                        oPropiedad.SetValue(xrhReceptores(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        ' Only VERDADERO, 1, V and T in any case count as true.
                                        ' Every other value, TRUE and SI among them, sets False
                                        ' without an error.
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhReceptores(nIndice), lBooleano, Nothing)
                                    Case Else
                                        ' String properties take cValor exactly as sent. An empty
                                        ' string is stored as an empty value, not treated as
                                        ' leaving the field unset.
                                        oPropiedad.SetValue(xrhReceptores(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' Both names fill the same goods-by-weight list, with the same sizing rule as
                    ' the receivers.
                    Case "registrarrecepcionmercaderia".ToUpper, "arraymercaderiaperdida".ToUpper

                        ' The goods-by-weight list lives in its own field and is never attached to
                        ' xrhRemito here. As with the receivers, the next key after ITEMCANTIDAD 0
                        ' restores one empty slot.
                        If xrhRegistrarRecepcionMercaderia Is Nothing Then
                            xrhRegistrarRecepcionMercaderia = New rhAFIPTest.MercaderiaKgType(0) {}
                        End If

                        Select Case SubCampo
                            ' Both key names size the same list. So
                            ' arraymercaderiaperdida.ITEMCANTIDAD wipes items already written
                            ' through registrarrecepcionmercaderia, and the other way round.
                            Case "ITEMCANTIDAD"
                                If CInt(cValor) = 0 Then
                                    xrhRegistrarRecepcionMercaderia = Nothing
                                Else
                                    ' For example, a count of 2 gives upper bound 1, and items 0
                                    ' and 1 each get a new MercaderiaKgType.
                                    ReDim xrhRegistrarRecepcionMercaderia(CInt(cValor) - 1)
                                    For nIndice2 = 0 To CInt(cValor) - 1
                                        xrhRegistrarRecepcionMercaderia(nIndice2) = New rhAFIPTest.MercaderiaKgType
                                    Next
                                End If
                            Case Else

                                ' The NO rewrite and the conversions below work as on the receiver
                                ' path. Only the target type and the list differ.
                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' A name missing from MercaderiaKgType gives Nothing and ends as
                                ' error 199, even when the same name exists on the other goods
                                ' type used for arrayMercaderia.
                                oPropiedad = GetType(rhAFIPTest.MercaderiaKgType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        ' With ITEMCANTIDAD 2, nIndice 0 and 1 are valid. nIndice
                                        ' 2 or a negative index throws on the array access before
                                        ' SetValue runs.
                                        oPropiedad.SetValue(xrhRegistrarRecepcionMercaderia(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRegistrarRecepcionMercaderia(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRegistrarRecepcionMercaderia(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' Weights use a period for decimals. 1500.75 and 1,500.75
                                        ' both give 1500.75, because the comma is read as a group
                                        ' separator.
                                        oPropiedad.SetValue(xrhRegistrarRecepcionMercaderia(nIndice), Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' The eight digits give a DateTime at midnight with no
                                        ' time zone attached. Seven or nine digits, or any
                                        ' separator, throw and end as error 199.
                                        oPropiedad.SetValue(xrhRegistrarRecepcionMercaderia(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRegistrarRecepcionMercaderia(nIndice), lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' The fresh instance is overwritten on every path below. Only cValor decides
                    ' the result.
                    Case "autorizarremito".ToUpper
                        xrhAutorizarRemito = New rhAFIPTest.AutorizacionSimpleType
                        ' Here the letters are compared without regard to case, unlike
                        ' tipomovimiento and tipoemisor. A value other than A or D must be numeric
                        ' and is stored as the enum's underlying number. Text throws and ends as
                        ' error 199.
                        Select Case cValor.ToUpper
                            Case "A"
                                ' The chosen value goes into its own field, not into xrhRemito, so
                                ' it is not part of the note root built by the other keys.
                                xrhAutorizarRemito = rhAFIPTest.AutorizacionSimpleType.A
                            Case "D"
                                xrhAutorizarRemito = rhAFIPTest.AutorizacionSimpleType.D
                            Case Else
                                ' A value that is not a number fails in CInt. The field is then
                                ' left holding the default value assigned by the New above, not
                                ' the earlier choice, because that assignment has already run.
                                xrhAutorizarRemito = CInt(cValor)
                        End Select

                    ' All four names address the same goods list.
                    Case "arrayMercaderia".ToUpper, "mercaderia".ToUpper, "arrayMercaderias".ToUpper, "mercaderias".ToUpper
                        ' ReDim of an unset list gives one slot holding Nothing. ITEMCANTIDAD has
                        ' to come before any goods field, or the write fails with error 199.
                        If xrhRemito.arrayMercaderia Is Nothing Then
                            ReDim xrhRemito.arrayMercaderia(0)
                        End If

                        ' Unlike the two lists above, this goods list lives inside xrhRemito. It
                        ' therefore stays with the note root and is dropped by LIMPIAR together
                        ' with it.
                        Select Case SubCampo
                            Case "ITEMCANTIDAD"
                                ' Zero removes the goods list. Any other count replaces it with
                                ' that many new items and discards the earlier ones.
                                If CInt(cValor) = 0 Then
                                    xrhRemito.arrayMercaderia = Nothing
                                Else
                                    ' ReDim on a property builds a new array of the given bound
                                    ' and assigns it through the property's setter, so the old
                                    ' items are no longer referenced from the root.
                                    ReDim xrhRemito.arrayMercaderia(CInt(cValor) - 1)
                                    For nIndice2 = 0 To CInt(cValor) - 1
                                        ' Each slot gets its own MercaderiaType. If one instance
                                        ' were shared, every item would show the values written
                                        ' last.
                                        xrhRemito.arrayMercaderia(nIndice2) = New rhAFIPTest.MercaderiaType
                                    Next
                                End If

                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Goods fields follow the same NO rewrite and type rules as the
                                ' receiver fields, applied to item nIndice.
                                oPropiedad = GetType(rhAFIPTest.MercaderiaType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        ' Same CLng rules as for the receivers: hexadecimal &H
                                        ' text is accepted and fractions are rounded halves to
                                        ' even.
                                        oPropiedad.SetValue(xrhRemito.arrayMercaderia(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRemito.arrayMercaderia(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRemito.arrayMercaderia(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        oPropiedad.SetValue(xrhRemito.arrayMercaderia(nIndice), Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Goods dates follow the same exact eight-digit rule, year
                                        ' first, with the current culture's calendar reading the
                                        ' digits.
                                        oPropiedad.SetValue(xrhRemito.arrayMercaderia(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRemito.arrayMercaderia(nIndice), lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRemito.arrayMercaderia(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' The trip is created on first use and kept, so fields sent across several
                    ' calls build up on the same object.
                    Case "viaje".ToUpper
                        If xrhRemito.viaje Is Nothing Then
                            xrhRemito.viaje = New rhAFIPTest.ViajeType
                        End If
                        ' Key depth grows with nesting. A trip field needs two parts, a carrier or
                        ' vehicle field needs four, such as viaje.transportista.nacional.<field>,
                        ' and a rail or trailer list needs five.
                        Select Case SubCampo
                            Case "transportista".ToUpper

                                ' The carrier container is created once and reused. Only its Item
                                ' changes when the national or foreign kind is written.
                                If xrhRemito.viaje.transportista Is Nothing Then
                                    xrhRemito.viaje.transportista = New rhAFIPTest.TransportistaComplexType
                                End If

                                ' Campo2 picks the carrier kind. Nacional and extranjero fill
                                ' separate objects, and any other Campo2 is treated as a property
                                ' of the carrier itself.
                                Select Case Campo2
                                    Case "nacional".ToUpper

                                        ' The national carrier object lives in its own field
                                        ' across calls, so its fields can arrive one key at a time
                                        ' and build up on the same object. Only LIMPIAR discards
                                        ' it.
                                        If xrhTransporteNacional Is Nothing Then
                                            xrhTransporteNacional = New rhAFIPTest.TransporteNacionalComplexType
                                        End If

                                        ' This Select has only a Case Else, so every Campo3 goes
                                        ' to the property lookup. A field that needs its own
                                        ' handling would need its own Case placed before Case
                                        ' Else.
                                        Select Case Campo3
                                            Case Else

                                                ' A key that stops at nacional leaves Campo3 empty,
                                                ' and the lookup of an empty name fails. So
                                                ' viaje.transportista.nacional alone ends as error
                                                ' 199: the national object has been created but is
                                                ' not attached, because the Item assignment comes
                                                ' after SetValue.
                                                If Right(Campo3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                                    Campo3 = Campo3.Trim
                                                    Campo3 = Campo3.Substring(0, Campo3.Length - 2) + "specified"
                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        cValor = "F"
                                                    Else
                                                        cValor = "T"
                                                    End If
                                                End If

                                                ' Campo3 is the field name for the national carrier.
                                                ' Any name is accepted here, and unknown names end
                                                ' as error 199.
                                                oPropiedad = GetType(rhAFIPTest.TransporteNacionalComplexType).GetProperty(Campo3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                                    Case "SYSTEM.INT64"
                                                        ' nIndice plays no part on this path. There is only
                                                        ' one national carrier object, and every field write
                                                        ' goes to it.
                                                        oPropiedad.SetValue(xrhTransporteNacional, CLng(cValor), Nothing)
                                                    Case "SYSTEM.INT32"
                                                        oPropiedad.SetValue(xrhTransporteNacional, CInt(cValor), Nothing)
                                                    Case "SYSTEM.INT16"
                                                        oPropiedad.SetValue(xrhTransporteNacional, CShort(cValor), Nothing)
                                                    Case "SYSTEM.DECIMAL"
                                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                        oPropiedad.SetValue(xrhTransporteNacional, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                                    Case "SYSTEM.DATETIME"
                                                        oPropiedad.SetValue(xrhTransporteNacional, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                    Case "SYSTEM.BOOLEAN"
                                                        lBooleano = False
                                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                            lBooleano = True
                                                        End If
                                                        oPropiedad.SetValue(xrhTransporteNacional, lBooleano, Nothing)
                                                    Case Else
                                                        oPropiedad.SetValue(xrhTransporteNacional, cValor, Nothing)
                                                End Select
                                                ' The carrier's Item is reattached after every
                                                ' national key. If keys for both nacional and
                                                ' extranjero are sent, Item holds whichever kind was
                                                ' written last. The other object stays filled but is
                                                ' no longer the one attached.
                                                xrhRemito.viaje.transportista.Item = xrhTransporteNacional
                                        End Select

                                    Case "extranjero".ToUpper

                                        ' The foreign carrier is kept across calls in the same
                                        ' way. Filling it does not clear the national carrier, so
                                        ' both objects can hold data, and only Item shows which
                                        ' one the trip carries.
                                        If xrhTransporteExtranjero Is Nothing Then
                                            xrhTransporteExtranjero = New rhAFIPTest.TransporteExtranjeroComplexType
                                        End If

                                        Select Case Campo3
                                            Case Else

                                                If Right(Campo3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                                    Campo3 = Campo3.Trim
                                                    Campo3 = Campo3.Substring(0, Campo3.Length - 2) + "specified"
                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        cValor = "F"
                                                    Else
                                                        cValor = "T"
                                                    End If
                                                End If

                                                ' A failing lookup here, such as an empty Campo3,
                                                ' leaves Item unchanged. A national carrier attached
                                                ' earlier therefore stays attached.
                                                oPropiedad = GetType(rhAFIPTest.TransporteExtranjeroComplexType).GetProperty(Campo3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                                    Case "SYSTEM.INT64"
                                                        oPropiedad.SetValue(xrhTransporteExtranjero, CLng(cValor), Nothing)
                                                    Case "SYSTEM.INT32"
                                                        oPropiedad.SetValue(xrhTransporteExtranjero, CInt(cValor), Nothing)
                                                    Case "SYSTEM.INT16"
                                                        oPropiedad.SetValue(xrhTransporteExtranjero, CShort(cValor), Nothing)
                                                    Case "SYSTEM.DECIMAL"
                                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                        oPropiedad.SetValue(xrhTransporteExtranjero, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                                    Case "SYSTEM.DATETIME"
                                                        oPropiedad.SetValue(xrhTransporteExtranjero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                    Case "SYSTEM.BOOLEAN"
                                                        lBooleano = False
                                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                            lBooleano = True
                                                        End If
                                                        oPropiedad.SetValue(xrhTransporteExtranjero, lBooleano, Nothing)
                                                    Case Else
                                                        oPropiedad.SetValue(xrhTransporteExtranjero, cValor, Nothing)
                                                End Select
                                                ' Same rule as the national carrier: the kind
                                                ' written last is the one attached to the carrier.
                                                xrhRemito.viaje.transportista.Item = xrhTransporteExtranjero
                                        End Select

                                    ' Any Campo2 other than the two kind names is a field of the
                                    ' carrier container. A misspelt kind such as NACIONALL reaches
                                    ' this lookup and fails as error 199 instead of creating a
                                    ' kind object.
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                    cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIPTest.TransportistaComplexType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' The container's own fields are set directly on
                                                ' xrhRemito.viaje.transportista, separately from
                                                ' whichever kind object sits in its Item.
                                                oPropiedad.SetValue(xrhRemito.viaje.transportista, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhRemito.viaje.transportista, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhRemito.viaje.transportista, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhRemito.viaje.transportista, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhRemito.viaje.transportista, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhRemito.viaje.transportista, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhRemito.viaje.transportista, cValor, Nothing)
                                        End Select

                                End Select
                            Case "vehiculo".ToUpper

                                ' The vehicle container is created on first use and kept across
                                ' calls, like the carrier container.
                                If xrhRemito.viaje.vehiculo Is Nothing Then
                                    xrhRemito.viaje.vehiculo = New rhAFIPTest.VehiculoType
                                End If

                                ' Campo2 picks the vehicle kind. Ferroviario and automotor fill
                                ' separate objects, and any other value is treated as a property
                                ' of the vehicle itself.
                                Select Case Campo2
                                    Case "ferroviario".ToUpper

                                        ' The rail object survives across calls, so its lists can
                                        ' be sized in one call and filled in later ones until
                                        ' LIMPIAR clears it.
                                        If xrhferroviario Is Nothing Then
                                            xrhferroviario = New rhAFIPTest.FerroviarioType
                                        End If

                                        Select Case Campo3
                                            ' An ITEMCANTIDAD in Campo4 sizes the locomotive list
                                            ' and fills every slot with an empty string, so slots
                                            ' not written later hold empty strings rather than
                                            ' Nothing. Any other Campo4 writes cValor at position
                                            ' nIndice.
                                            Case "arrayIdLocomotora".ToUpper
                                                ' Campo4 decides between sizing and writing. A key
                                                ' with no fifth part leaves Campo4 empty, so
                                                ' viaje.vehiculo.ferroviario.arrayIdLocomotora
                                                ' writes cValor at nIndice.
                                                Select Case Campo4
                                                    Case "itemcantidad".ToUpper
                                                        If CInt(cValor) = 0 Then
                                                            ' After a count of 0, any write to this list fails
                                                            ' on the Nothing list and ends as error 199 until
                                                            ' the list is sized again.
                                                            xrhferroviario.arrayIdLocomotora = Nothing
                                                        Else
                                                            ReDim xrhferroviario.arrayIdLocomotora(CInt(cValor) - 1)
                                                            For nIndice2 = 0 To CInt(cValor) - 1
                                                                xrhferroviario.arrayIdLocomotora(nIndice2) = ""
                                                            Next
                                                        End If
                                                    Case Else
                                                        ' nIndice must be below the count last given by
                                                        ' ITEMCANTIDAD. A larger index throws and ends as
                                                        ' error 199.
                                                        xrhferroviario.arrayIdLocomotora(nIndice) = cValor
                                                End Select

                                            ' The wagon list follows the same rules as the
                                            ' locomotive list: size it first, and empty strings
                                            ' fill the unused slots.
                                            Case "arrayIdVagon".ToUpper
                                                Select Case Campo4
                                                    Case "itemcantidad".ToUpper
                                                        If CInt(cValor) = 0 Then
                                                            xrhferroviario.arrayIdVagon = Nothing
                                                        Else
                                                            ' For example, a count of 2 followed by a write at
                                                            ' nIndice 1 alone leaves slot 0 holding an empty
                                                            ' string and slot 1 holding cValor.
                                                            ReDim xrhferroviario.arrayIdVagon(CInt(cValor) - 1)
                                                            For nIndice2 = 0 To CInt(cValor) - 1
                                                                xrhferroviario.arrayIdVagon(nIndice2) = ""
                                                            Next
                                                        End If
                                                    Case Else
                                                        ' Wagon identifiers are stored exactly as sent, and
                                                        ' a second write at the same index replaces the
                                                        ' first.
                                                        xrhferroviario.arrayIdVagon(nIndice) = cValor
                                                End Select

                                        End Select
                                        ' The object is attached after every ferroviario key, even
                                        ' when Campo3 matched neither list, so a key that only
                                        ' names the kind still selects it. As with the carrier,
                                        ' the vehicle kind written last wins.
                                        xrhRemito.viaje.vehiculo.Item = xrhferroviario


                                    Case "automotor".ToUpper

                                        ' The road vehicle object is kept across calls until
                                        ' LIMPIAR, like the rail object.
                                        If xrhautomotor Is Nothing Then
                                            xrhautomotor = New rhAFIPTest.AutomotorType
                                        End If

                                        ' Only the three names below are handled for the road
                                        ' vehicle. There is no property lookup and no NO rewrite
                                        ' on this path.
                                        Select Case Campo3
                                            ' The trailer list follows the same sizing rule. Each
                                            ' entry takes cValor exactly as sent, with no trimming
                                            ' or case change.
                                            Case "arrayDominioAcoplado".ToUpper
                                                Select Case Campo4
                                                    Case "itemcantidad".ToUpper
                                                        If CInt(cValor) = 0 Then
                                                            xrhautomotor.arrayDominioAcoplado = Nothing
                                                        Else
                                                            ' For example, a count of 3 gives trailer slots 0, 1
                                                            ' and 2, each an empty string until written.
                                                            ReDim xrhautomotor.arrayDominioAcoplado(CInt(cValor) - 1)
                                                            For nIndice2 = 0 To CInt(cValor) - 1
                                                                xrhautomotor.arrayDominioAcoplado(nIndice2) = ""
                                                            Next
                                                        End If
                                                    Case Else
                                                        ' nIndice must be below the last count given.
                                                        ' Otherwise the array access throws and ends as
                                                        ' error 199.
                                                        xrhautomotor.arrayDominioAcoplado(nIndice) = cValor
                                                End Select

                                            Case "cuitconductor".ToUpper
                                                If cValor = "" Then
                                                    cValor = "0"
                                                End If

                                            Case "dominiovehiculo".ToUpper
                                                ' The vehicle registration is stored as sent, empty
                                                ' text included, on the object that is attached
                                                ' right after this Select.
                                                xrhautomotor.dominioVehiculo = cValor

                                        End Select
                                        ' The object is attached after every automotor key,
                                        ' including keys that matched no field. A later
                                        ' ferroviario key replaces it in Item.
                                        xrhRemito.viaje.vehiculo.Item = xrhautomotor


                                    ' Any Campo2 other than ferroviario or automotor is a field of
                                    ' the vehicle container itself, looked up on VehiculoType with
                                    ' the usual NO rewrite.
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                        cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                        cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIPTest.VehiculoType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                ' Vehicle container fields are written on
                                                ' xrhRemito.viaje.vehiculo itself, not on the kind
                                                ' object held in its Item.
                                                oPropiedad.SetValue(xrhRemito.viaje.vehiculo, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhRemito.viaje.vehiculo, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhRemito.viaje.vehiculo, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhRemito.viaje.vehiculo, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhRemito.viaje.vehiculo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhRemito.viaje.vehiculo, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhRemito.viaje.vehiculo, cValor, Nothing)
                                        End Select

                                End Select
                            ' The NO rewrite below also applies to trip fields, so a trip part
                            ' ending in NO with a truth value sets that field's Specified flag
                            ' instead.
                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Fields of the trip itself: every SubCampo except transportista
                                ' and vehiculo lands here.
                                oPropiedad = GetType(rhAFIPTest.ViajeType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        oPropiedad.SetValue(xrhRemito.viaje, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRemito.viaje, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRemito.viaje, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        oPropiedad.SetValue(xrhRemito.viaje, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        oPropiedad.SetValue(xrhRemito.viaje, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRemito.viaje, lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRemito.viaje, cValor, Nothing)
                                End Select

                        End Select
                    Case "tipomovimiento".ToUpper
                        ' These codes must match exactly, so a lowercase env is not recognised. It
                        ' goes to CInt, which fails with error 199. PLA is accepted as another
                        ' name for CAN, and REP for RET.
                        Select Case cValor.ToString
                            Case "ENV"
                                xrhRemito.tipoMovimiento = rhAFIPTest.TipoMovimientoSimpleType.ENV
                            ' Two input codes map to one enum member, so the stored value cannot
                            ' show which of the two codes was sent.
                            Case "PLA", "CAN"
                                xrhRemito.tipoMovimiento = rhAFIPTest.TipoMovimientoSimpleType.CAN
                            Case "RED"
                                xrhRemito.tipoMovimiento = rhAFIPTest.TipoMovimientoSimpleType.RED
                            Case "REP", "RET"
                                xrhRemito.tipoMovimiento = rhAFIPTest.TipoMovimientoSimpleType.RET
                            Case Else
                                ' A numeric value is stored as the enum's underlying number.
                                ' Nothing checks that the number names a member.
                                xrhRemito.tipoMovimiento = CInt(cValor)
                        End Select

                    ' The match is exact here as well. Lowercase i or u, or an empty value, goes
                    ' to CInt, fails, and ends as error 199.
                    Case "tipoemisor".ToUpper
                        Select Case cValor.ToString
                            Case "I"
                                xrhRemito.tipoEmisor = rhAFIPTest.TipoEmisorSimpleType.I
                            Case "U"
                                xrhRemito.tipoEmisor = rhAFIPTest.TipoEmisorSimpleType.U
                            Case Else
                                xrhRemito.tipoEmisor = CInt(cValor)
                        End Select

                    Case "esentregamostrador".ToUpper
                        ' Only S or SI in upper case set S. Every other value, si included, sets N
                        ' without an error.
                        Select Case cValor.ToString
                            Case "S", "SI"
                                xrhRemito.esEntregaMostrador = rhAFIPTest.SiNoSimpleType.S
                            Case Else
                                xrhRemito.esEntregaMostrador = rhAFIPTest.SiNoSimpleType.N
                        End Select

                    Case "esMercaderiaEnConsignacion".ToUpper
                        ' Same rule as esentregamostrador: only S or SI in upper case mean yes.
                        Select Case cValor.ToString
                            Case "S", "SI"
                                xrhRemito.esMercaderiaEnConsignacion = rhAFIPTest.SiNoSimpleType.S
                            Case Else
                                xrhRemito.esMercaderiaEnConsignacion = rhAFIPTest.SiNoSimpleType.N
                        End Select

                    Case "depositario".ToUpper

                        ' The depositary is created on first use and kept across calls.
                        If xrhRemito.depositario Is Nothing Then
                            xrhRemito.depositario = New rhAFIPTest.DepositarioType
                        End If

                        ' tipodepositario is matched before the lookup, so its codes are set
                        ' directly. Every other SubCampo goes through reflection on
                        ' DepositarioType.
                        Select Case SubCampo
                            Case "tipodepositario".ToUpper
                                Select Case cValor.ToString
                                    Case "D"
                                        xrhRemito.depositario.tipoDepositario = rhAFIPTest.TipoDepositarioSimpleType.D
                                    Case "E"
                                        xrhRemito.depositario.tipoDepositario = rhAFIPTest.TipoDepositarioSimpleType.E
                                    Case "I"
                                        xrhRemito.depositario.tipoDepositario = rhAFIPTest.TipoDepositarioSimpleType.I
                                    Case Else
                                        xrhRemito.depositario.tipoDepositario = CInt(cValor)
                                End Select
                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                oPropiedad = GetType(rhAFIPTest.DepositarioType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        oPropiedad.SetValue(xrhRemito.depositario, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRemito.depositario, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRemito.depositario, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        oPropiedad.SetValue(xrhRemito.depositario, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        oPropiedad.SetValue(xrhRemito.depositario, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRemito.depositario, lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRemito.depositario, cValor, Nothing)
                                End Select

                        End Select

                    Case "receptor".ToUpper

                        ' The receiver is created on first use and kept across calls.
                        If xrhRemito.receptor Is Nothing Then
                            xrhRemito.receptor = New rhAFIPTest.ReceptorComplexType
                        End If

                        ' SubCampo picks the receiver kind. Nacional, NacionalNoCat and extranjero
                        ' fill separate objects, and any other value is treated as a field of the
                        ' receiver itself.
                        Select Case SubCampo
                            Case "nacional".ToUpper

                                ' The national receiver object is kept across calls, so its fields
                                ' can arrive one key at a time until LIMPIAR.
                                If xrhReceptorNacional Is Nothing Then
                                    xrhReceptorNacional = New rhAFIPTest.ReceptorNacionalComplexType
                                End If

                                ' Only Case Else is present, so Campo2 is always read as a field
                                ' of the national receiver. receptor.nacional with no third part
                                ' fails the lookup and does not attach the object.
                                Select Case Campo2
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                        cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                        cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIPTest.ReceptorNacionalComplexType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                oPropiedad.SetValue(xrhReceptorNacional, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhReceptorNacional, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhReceptorNacional, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhReceptorNacional, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhReceptorNacional, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhReceptorNacional, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhReceptorNacional, cValor, Nothing)
                                        End Select
                                        ' The receiver's Item is reattached after every national
                                        ' key. When several kinds are written, the one written
                                        ' last is attached.
                                        xrhRemito.receptor.Item = xrhReceptorNacional
                                End Select

                            ' The kind name is compared as NACIONALNOCAT, and only whole-part
                            ' matches count, so longer or shorter spellings fall to the container
                            ' lookup in Case Else.
                            Case "NacionalNoCat".ToUpper

                                If xrhReceptorNacionalNoCat Is Nothing Then
                                    xrhReceptorNacionalNoCat = New rhAFIPTest.ReceptorNacionalNoCategComplexType
                                End If

                                Select Case Campo2
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                        cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                        cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIPTest.ReceptorNacionalNoCategComplexType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                oPropiedad.SetValue(xrhReceptorNacionalNoCat, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhReceptorNacionalNoCat, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhReceptorNacionalNoCat, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhReceptorNacionalNoCat, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhReceptorNacionalNoCat, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhReceptorNacionalNoCat, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhReceptorNacionalNoCat, cValor, Nothing)
                                        End Select
                                        ' Last kind written wins, as with the national receiver.
                                        xrhRemito.receptor.Item = xrhReceptorNacionalNoCat
                                End Select


                            Case "extranjero".ToUpper

                                ' The foreign receiver is kept across calls as well. Filling it
                                ' leaves the other receiver kinds' data in place.
                                If xrhReceptorExtranjero Is Nothing Then
                                    xrhReceptorExtranjero = New rhAFIPTest.ReceptorExtranjeroComplexType
                                End If

                                ' As with the other kinds, an empty or unknown Campo2 fails the
                                ' lookup, and Item then keeps whatever kind was attached before.
                                Select Case Campo2
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                        cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                        cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIPTest.ReceptorExtranjeroComplexType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                oPropiedad.SetValue(xrhReceptorExtranjero, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhReceptorExtranjero, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhReceptorExtranjero, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhReceptorExtranjero, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhReceptorExtranjero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhReceptorExtranjero, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhReceptorExtranjero, cValor, Nothing)
                                        End Select
                                        ' Last kind written wins, as with the other receiver
                                        ' kinds.
                                        xrhRemito.receptor.Item = xrhReceptorExtranjero
                                End Select

                            ' Any SubCampo that names none of the three kinds is a field of the
                            ' receiver container, set on xrhRemito.receptor itself.
                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Fields of the receiver container itself, outside any kind.
                                oPropiedad = GetType(rhAFIPTest.ReceptorComplexType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        oPropiedad.SetValue(xrhRemito.receptor, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRemito.receptor, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRemito.receptor, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        oPropiedad.SetValue(xrhRemito.receptor, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        oPropiedad.SetValue(xrhRemito.receptor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRemito.receptor, lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRemito.receptor, cValor, Nothing)
                                End Select

                        End Select

                    ' Every remaining Campo is read as a property of RemitoBaseType. Deeper parts
                    ' are ignored here, so a key X.Y where X is a root property sets X and drops Y
                    ' without an error.
                    Case Else

                        ' A one-part key that is exactly NO, with a truth value, is rewritten to
                        ' the bare word specified, because nothing comes before the two removed
                        ' letters.
                        If Right(Campo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                            Campo = Campo.Trim
                            Campo = Campo.Substring(0, Campo.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' A one-part key, or any top-level name not handled above, is taken as a
                        ' property of the note root.
                        oPropiedad = GetType(rhAFIPTest.RemitoBaseType).GetProperty(Campo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' Root numbers go through the same conversions. For example, 007
                                ' sent to an Int32 or Int64 root property stores 7.
                                oPropiedad.SetValue(xrhRemito, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                oPropiedad.SetValue(xrhRemito, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                oPropiedad.SetValue(xrhRemito, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                oPropiedad.SetValue(xrhRemito, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                            Case "SYSTEM.DATETIME"
                                ' Root dates also need exactly eight digits, year then month then
                                ' day. The stored time of day is midnight.
                                oPropiedad.SetValue(xrhRemito, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                lBooleano = False
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lBooleano = True
                                End If
                                oPropiedad.SetValue(xrhRemito, lBooleano, Nothing)
                            Case Else
                                ' Root string properties take cValor unchanged. A second call with
                                ' the same key replaces the earlier value.
                                oPropiedad.SetValue(xrhRemito, cValor, Nothing)
                        End Select

                End Select
            Catch ex As Exception
                ' Every failure in this branch is reported the same way with code 199: an unknown
                ' key, a bad number or date, or an index outside a list. Work done earlier is not
                ' rolled back, so containers created or lists sized before the failure stay as
                ' they are.
                iUltimoNumeroError = 199
                ' The key parts are joined with no separator and may already carry the Specified
                ' rewrite. Campo4 is not included. For key viaje.xyz at index 0 the message ends
                ' in " error propiedadVIAJEXYZ0".
                strUltimoMensajeError = ex.Message + " error propiedad" + Campo + SubCampo + Campo2 + Campo3 + nIndice.ToString
                ' False tells the caller that the key was not applied. The code and message set
                ' above say why.
                Encontre = False
            End Try

        Else

            ' This branch repeats the test branch step for step, using the rhAFIP types and the
            ' xrhReal fields. A change made to one branch has to be made to the other, or test and
            ' production notes will be built differently.
            Try

                ' A top-level name handled only in the test Select would be read here as a root
                ' property, so it usually fails as error 199 in this mode.
                Select Case Campo
                    Case "receptores".ToUpper

                        ' Same start state as the test list: one slot holding Nothing, so
                        ' ITEMCANTIDAD comes first.
                        If xrhRealReceptores Is Nothing Then
                            ' After ITEMCANTIDAD 0 has set this list to Nothing, the next
                            ' receptores key in this mode restores one empty slot, the same as in
                            ' test mode.
                            xrhRealReceptores = New rhAFIP.ReceptoresType(0) {}
                        End If

                        Select Case SubCampo
                            Case "ITEMCANTIDAD"
                                ' Zero sets the production receiver list to Nothing. Any other
                                ' count rebuilds it empty, discarding the items already filled.
                                If CInt(cValor) = 0 Then
                                    xrhRealReceptores = Nothing
                                Else
                                    ' For example, a count of 2 gives upper bound 1, and nIndice 0
                                    ' and 1 then address two new rhAFIP receivers. A negative
                                    ' count makes ReDim throw and ends as error 199.
                                    ReDim xrhRealReceptores(CInt(cValor) - 1)
                                    For nIndice2 = 0 To CInt(cValor) - 1
                                        xrhRealReceptores(nIndice2) = New rhAFIP.ReceptoresType
                                    Next
                                End If
                            Case Else

                                ' For example, a receiver part ending in NO with the value FALSO
                                ' becomes that field's Specified flag set to T, which the Boolean
                                ' case turns into True.
                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Same lookup and conversion rules as the test receivers, applied
                                ' to rhAFIP.ReceptoresType.
                                oPropiedad = GetType(rhAFIP.ReceptoresType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        ' Arrays here are zero based. A negative nIndice, or one
                                        ' at or above the last count, throws and ends as error
                                        ' 199.
                                        oPropiedad.SetValue(xrhRealReceptores(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRealReceptores(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRealReceptores(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' Examples: .5 is accepted and gives one half, -3.25 keeps
                                        ' its sign, and 3,25 gives 325 because the comma is taken
                                        ' as a group separator.
                                        oPropiedad.SetValue(xrhRealReceptores(nIndice), Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' ParseExact is given no provider, so the current
                                        ' culture's calendar reads the eight digits.
                                        oPropiedad.SetValue(xrhRealReceptores(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRealReceptores(nIndice), lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRealReceptores(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    ' Both names share one production list, as in test mode.
                    Case "registrarrecepcionmercaderia".ToUpper, "arraymercaderiaperdida".ToUpper

                        ' This production list is separate from xrhRealRemito, and this method
                        ' never links it to the note root.
                        If xrhRealRegistrarRecepcionMercaderia Is Nothing Then
                            xrhRealRegistrarRecepcionMercaderia = New rhAFIP.MercaderiaKgType(0) {}
                        End If

                        Select Case SubCampo
                            Case "ITEMCANTIDAD"
                                ' The count rebuilds the list from scratch. Send it before the
                                ' item fields.
                                If CInt(cValor) = 0 Then
                                    xrhRealRegistrarRecepcionMercaderia = Nothing
                                Else
                                    ' The two key names share this list, so sizing through either
                                    ' name discards items written through the other.
                                    ReDim xrhRealRegistrarRecepcionMercaderia(CInt(cValor) - 1)
                                    For nIndice2 = 0 To CInt(cValor) - 1
                                        xrhRealRegistrarRecepcionMercaderia(nIndice2) = New rhAFIP.MercaderiaKgType
                                    Next
                                End If
                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' A name missing from rhAFIP.MercaderiaKgType gives Nothing and
                                ' ends as error 199 on the next line.
                                oPropiedad = GetType(rhAFIP.MercaderiaKgType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        oPropiedad.SetValue(xrhRealRegistrarRecepcionMercaderia(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRealRegistrarRecepcionMercaderia(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRealRegistrarRecepcionMercaderia(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' The parse does not depend on the machine's culture. For
                                        ' example, 10.25 always gives ten and a quarter.
                                        oPropiedad.SetValue(xrhRealRegistrarRecepcionMercaderia(nIndice), Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        ' Any text that is not exactly eight digits, including an
                                        ' empty value, throws here and ends as error 199.
                                        oPropiedad.SetValue(xrhRealRegistrarRecepcionMercaderia(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRealRegistrarRecepcionMercaderia(nIndice), lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRealRegistrarRecepcionMercaderia(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    Case "autorizarremito".ToUpper
                        ' The instance is always replaced below. Letters are compared without
                        ' case, and other values must be numeric.
                        xrhRealAutorizarRemito = New rhAFIP.AutorizacionSimpleType
                        Select Case cValor.ToUpper
                            Case "A"
                                ' The production authorisation value lives in its own field,
                                ' outside xrhRealRemito.
                                xrhRealAutorizarRemito = rhAFIP.AutorizacionSimpleType.A
                            Case "D"
                                xrhRealAutorizarRemito = rhAFIP.AutorizacionSimpleType.D
                            Case Else
                                ' When CInt fails, the field already holds the default assigned by
                                ' the New above, not the earlier choice.
                                xrhRealAutorizarRemito = CInt(cValor)
                        End Select

                    Case "arrayMercaderia".ToUpper, "mercaderia".ToUpper, "arrayMercaderias".ToUpper, "mercaderias".ToUpper
                        ' One slot holding Nothing until ITEMCANTIDAD sizes the list.
                        If xrhRealRemito.arrayMercaderia Is Nothing Then
                            ReDim xrhRealRemito.arrayMercaderia(0)
                        End If

                        ' This goods list lives inside xrhRealRemito, so it is dropped when
                        ' LIMPIAR replaces the production root.
                        Select Case SubCampo
                            Case "ITEMCANTIDAD"
                                ' Zero removes the production goods list. Any other count discards
                                ' the earlier items.
                                If CInt(cValor) = 0 Then
                                    xrhRealRemito.arrayMercaderia = Nothing
                                Else
                                    ' For example, a count of 4 gives items 0 to 3, each a new
                                    ' rhAFIP.MercaderiaType, and all goods written before are
                                    ' lost.
                                    ReDim xrhRealRemito.arrayMercaderia(CInt(cValor) - 1)
                                    For nIndice2 = 0 To CInt(cValor) - 1
                                        xrhRealRemito.arrayMercaderia(nIndice2) = New rhAFIP.MercaderiaType
                                    Next
                                End If

                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                oPropiedad = GetType(rhAFIP.MercaderiaType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        oPropiedad.SetValue(xrhRealRemito.arrayMercaderia(nIndice), CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRealRemito.arrayMercaderia(nIndice), CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRealRemito.arrayMercaderia(nIndice), CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        ' For example, 1,234.5 is read as 1234.5, because the
                                        ' comma is a group separator and the period is the decimal
                                        ' point.
                                        oPropiedad.SetValue(xrhRealRemito.arrayMercaderia(nIndice), Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        oPropiedad.SetValue(xrhRealRemito.arrayMercaderia(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRealRemito.arrayMercaderia(nIndice), lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRealRemito.arrayMercaderia(nIndice), cValor, Nothing)
                                End Select

                        End Select

                    Case "viaje".ToUpper
                        ' The trip is created once per production root and kept. LIMPIAR replaces
                        ' xrhRealRemito and the trip with it.
                        If xrhRealRemito.viaje Is Nothing Then
                            xrhRealRemito.viaje = New rhAFIP.ViajeType
                        End If
                        Select Case SubCampo
                            Case "transportista".ToUpper

                                If xrhRealRemito.viaje.transportista Is Nothing Then
                                    xrhRealRemito.viaje.transportista = New rhAFIP.TransportistaComplexType
                                End If

                                ' Campo2 chooses national, foreign or a carrier container field,
                                ' in the same way as in test mode.
                                Select Case Campo2
                                    Case "nacional".ToUpper

                                        ' Kept across calls so national carrier fields can be sent
                                        ' one key at a time.
                                        If xrhRealTransporteNacional Is Nothing Then
                                            xrhRealTransporteNacional = New rhAFIP.TransporteNacionalComplexType
                                        End If

                                        ' Only Case Else is present, so every Campo3 is read as a
                                        ' national carrier field name.
                                        Select Case Campo3
                                            Case Else

                                                ' An empty Campo3, from viaje.transportista.nacional
                                                ' with nothing after it, fails the lookup. The
                                                ' object is kept, but Item stays as it was.
                                                If Right(Campo3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                                    Campo3 = Campo3.Trim
                                                    Campo3 = Campo3.Substring(0, Campo3.Length - 2) + "specified"
                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        cValor = "F"
                                                    Else
                                                        cValor = "T"
                                                    End If
                                                End If

                                                oPropiedad = GetType(rhAFIP.TransporteNacionalComplexType).GetProperty(Campo3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                                    Case "SYSTEM.INT64"
                                                        oPropiedad.SetValue(xrhRealTransporteNacional, CLng(cValor), Nothing)
                                                    Case "SYSTEM.INT32"
                                                        oPropiedad.SetValue(xrhRealTransporteNacional, CInt(cValor), Nothing)
                                                    Case "SYSTEM.INT16"
                                                        oPropiedad.SetValue(xrhRealTransporteNacional, CShort(cValor), Nothing)
                                                    Case "SYSTEM.DECIMAL"
                                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                        oPropiedad.SetValue(xrhRealTransporteNacional, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                                    Case "SYSTEM.DATETIME"
                                                        oPropiedad.SetValue(xrhRealTransporteNacional, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                    Case "SYSTEM.BOOLEAN"
                                                        lBooleano = False
                                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                            lBooleano = True
                                                        End If
                                                        oPropiedad.SetValue(xrhRealTransporteNacional, lBooleano, Nothing)
                                                    Case Else
                                                        oPropiedad.SetValue(xrhRealTransporteNacional, cValor, Nothing)
                                                End Select
                                                ' Reattached after every key. Whichever carrier kind
                                                ' is written last is the one attached.
                                                xrhRealRemito.viaje.transportista.Item = xrhRealTransporteNacional
                                        End Select

                                    Case "extranjero".ToUpper

                                        ' The foreign carrier is kept across calls too. Filling it
                                        ' does not clear the national carrier.
                                        If xrhRealTransporteExtranjero Is Nothing Then
                                            xrhRealTransporteExtranjero = New rhAFIP.TransporteExtranjeroComplexType
                                        End If

                                        Select Case Campo3
                                            Case Else

                                                If Right(Campo3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                                    Campo3 = Campo3.Trim
                                                    Campo3 = Campo3.Substring(0, Campo3.Length - 2) + "specified"
                                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                        cValor = "F"
                                                    Else
                                                        cValor = "T"
                                                    End If
                                                End If

                                                ' An unknown or empty Campo3 fails here before the
                                                ' Item assignment, so the foreign carrier is not
                                                ' attached by that call.
                                                oPropiedad = GetType(rhAFIP.TransporteExtranjeroComplexType).GetProperty(Campo3, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                                    Case "SYSTEM.INT64"
                                                        oPropiedad.SetValue(xrhRealTransporteExtranjero, CLng(cValor), Nothing)
                                                    Case "SYSTEM.INT32"
                                                        oPropiedad.SetValue(xrhRealTransporteExtranjero, CInt(cValor), Nothing)
                                                    Case "SYSTEM.INT16"
                                                        oPropiedad.SetValue(xrhRealTransporteExtranjero, CShort(cValor), Nothing)
                                                    Case "SYSTEM.DECIMAL"
                                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                        oPropiedad.SetValue(xrhRealTransporteExtranjero, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                                    Case "SYSTEM.DATETIME"
                                                        oPropiedad.SetValue(xrhRealTransporteExtranjero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                                    Case "SYSTEM.BOOLEAN"
                                                        lBooleano = False
                                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                            lBooleano = True
                                                        End If
                                                        oPropiedad.SetValue(xrhRealTransporteExtranjero, lBooleano, Nothing)
                                                    Case Else
                                                        oPropiedad.SetValue(xrhRealTransporteExtranjero, cValor, Nothing)
                                                End Select
                                                ' Last carrier kind written wins, as with the
                                                ' national one.
                                                xrhRealRemito.viaje.transportista.Item = xrhRealTransporteExtranjero
                                        End Select

                                    ' Any other Campo2 is a field of
                                    ' rhAFIP.TransportistaComplexType itself, including misspelt
                                    ' kind names, which fail as error 199.
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                    cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                    cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIP.TransportistaComplexType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                oPropiedad.SetValue(xrhRealRemito.viaje.transportista, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhRealRemito.viaje.transportista, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhRealRemito.viaje.transportista, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhRealRemito.viaje.transportista, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhRealRemito.viaje.transportista, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhRealRemito.viaje.transportista, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhRealRemito.viaje.transportista, cValor, Nothing)
                                        End Select

                                End Select
                            Case "vehiculo".ToUpper

                                ' The production vehicle container is created on first use and
                                ' kept until the root is replaced.
                                If xrhRealRemito.viaje.vehiculo Is Nothing Then
                                    xrhRealRemito.viaje.vehiculo = New rhAFIP.VehiculoType
                                End If

                                ' There are three paths, as in test mode: ferroviario, automotor,
                                ' or a field of the vehicle container.
                                Select Case Campo2
                                    Case "ferroviario".ToUpper

                                        ' Kept across calls until LIMPIAR.
                                        If xrhRealferroviario Is Nothing Then
                                            xrhRealferroviario = New rhAFIP.FerroviarioType
                                        End If

                                        Select Case Campo3
                                            Case "arrayIdLocomotora".ToUpper
                                                ' Campo4 either sizes the list or, for any other
                                                ' value including an empty one, writes cValor at
                                                ' nIndice.
                                                Select Case Campo4
                                                    Case "itemcantidad".ToUpper
                                                        ' After zero, a write to this list fails on Nothing
                                                        ' and ends as error 199 until a new count is sent.
                                                        If CInt(cValor) = 0 Then
                                                            xrhRealferroviario.arrayIdLocomotora = Nothing
                                                        Else
                                                            ' Slots start as empty strings. Write each
                                                            ' locomotive at an index below this count.
                                                            ReDim xrhRealferroviario.arrayIdLocomotora(CInt(cValor) - 1)
                                                            For nIndice2 = 0 To CInt(cValor) - 1
                                                                xrhRealferroviario.arrayIdLocomotora(nIndice2) = ""
                                                            Next
                                                        End If
                                                    Case Else
                                                        ' For example, after a count of 2, nIndice 2 is out
                                                        ' of range and fails as error 199.
                                                        xrhRealferroviario.arrayIdLocomotora(nIndice) = cValor
                                                End Select

                                            Case "arrayIdVagon".ToUpper
                                                Select Case Campo4
                                                    Case "itemcantidad".ToUpper
                                                        If CInt(cValor) = 0 Then
                                                            xrhRealferroviario.arrayIdVagon = Nothing
                                                        Else
                                                            ' Same sizing rule as the locomotive list.
                                                            ReDim xrhRealferroviario.arrayIdVagon(CInt(cValor) - 1)
                                                            For nIndice2 = 0 To CInt(cValor) - 1
                                                                xrhRealferroviario.arrayIdVagon(nIndice2) = ""
                                                            Next
                                                        End If
                                                    Case Else
                                                        ' Wagon identifiers are stored exactly as sent, and
                                                        ' a later write at the same index replaces the
                                                        ' earlier one.
                                                        xrhRealferroviario.arrayIdVagon(nIndice) = cValor
                                                End Select

                                        End Select
                                        ' Attached after every ferroviario key, even when no list
                                        ' was named.
                                        xrhRealRemito.viaje.vehiculo.Item = xrhRealferroviario


                                    Case "automotor".ToUpper

                                        ' The production road vehicle is kept across calls until
                                        ' LIMPIAR.
                                        If xrhRealautomotor Is Nothing Then
                                            xrhRealautomotor = New rhAFIP.AutomotorType
                                        End If

                                        ' Only the three names below are handled for the road
                                        ' vehicle. There is no property lookup and no NO rewrite
                                        ' on this path.
                                        Select Case Campo3
                                            Case "arrayDominioAcoplado".ToUpper
                                                Select Case Campo4
                                                    Case "itemcantidad".ToUpper
                                                        If CInt(cValor) = 0 Then
                                                            xrhRealautomotor.arrayDominioAcoplado = Nothing
                                                        Else
                                                            ' Same sizing rule. Entries take cValor as sent.
                                                            ReDim xrhRealautomotor.arrayDominioAcoplado(CInt(cValor) - 1)
                                                            For nIndice2 = 0 To CInt(cValor) - 1
                                                                xrhRealautomotor.arrayDominioAcoplado(nIndice2) = ""
                                                            Next
                                                        End If
                                                    Case Else
                                                        ' nIndice must be below the last count given, or the
                                                        ' array access throws and ends as error 199.
                                                        xrhRealautomotor.arrayDominioAcoplado(nIndice) = cValor
                                                End Select

                                            Case "cuitconductor".ToUpper
                                                If cValor = "" Then
                                                    cValor = "0"
                                                End If

                                            Case "dominiovehiculo".ToUpper
                                                ' The registration is stored as sent, on the object
                                                ' that is attached right after this Select.
                                                xrhRealautomotor.dominioVehiculo = cValor

                                        End Select
                                        ' Attached after every automotor key, replacing any
                                        ' ferroviario vehicle in Item.
                                        xrhRealRemito.viaje.vehiculo.Item = xrhRealautomotor


                                    ' Vehicle container fields are looked up on
                                    ' rhAFIP.VehiculoType and written on the container, not on its
                                    ' kind object.
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                        cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                        cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIP.VehiculoType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                oPropiedad.SetValue(xrhRealRemito.viaje.vehiculo, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhRealRemito.viaje.vehiculo, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhRealRemito.viaje.vehiculo, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhRealRemito.viaje.vehiculo, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhRealRemito.viaje.vehiculo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhRealRemito.viaje.vehiculo, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhRealRemito.viaje.vehiculo, cValor, Nothing)
                                        End Select

                                End Select
                            ' Every SubCampo other than transportista and vehiculo is a field of
                            ' the production trip itself.
                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                oPropiedad = GetType(rhAFIP.ViajeType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        oPropiedad.SetValue(xrhRealRemito.viaje, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRealRemito.viaje, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRealRemito.viaje, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        oPropiedad.SetValue(xrhRealRemito.viaje, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        oPropiedad.SetValue(xrhRealRemito.viaje, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRealRemito.viaje, lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRealRemito.viaje, cValor, Nothing)
                                End Select

                        End Select
                    Case "tipomovimiento".ToUpper
                        ' Codes must match in upper case. PLA maps to CAN and REP to RET. Anything
                        ' else must be numeric.
                        Select Case cValor.ToString
                            Case "ENV"
                                xrhRealRemito.tipoMovimiento = rhAFIP.TipoMovimientoSimpleType.ENV
                            Case "PLA", "CAN"
                                xrhRealRemito.tipoMovimiento = rhAFIP.TipoMovimientoSimpleType.CAN
                            Case "RED"
                                xrhRealRemito.tipoMovimiento = rhAFIP.TipoMovimientoSimpleType.RED
                            Case "REP", "RET"
                                xrhRealRemito.tipoMovimiento = rhAFIP.TipoMovimientoSimpleType.RET
                            Case Else
                                ' For example, 1 stores the member whose underlying value is 1,
                                ' while lowercase env fails in CInt as error 199.
                                xrhRealRemito.tipoMovimiento = CInt(cValor)
                        End Select
                    Case "tipoemisor".ToUpper
                        Select Case cValor.ToString
                            Case "I"
                                xrhRealRemito.tipoEmisor = rhAFIP.TipoEmisorSimpleType.I
                            Case "U"
                                xrhRealRemito.tipoEmisor = rhAFIP.TipoEmisorSimpleType.U
                            Case Else
                                xrhRealRemito.tipoEmisor = CInt(cValor)
                        End Select

                    Case "esentregamostrador".ToUpper
                        ' Only S or SI in upper case set S. Everything else sets N.
                        Select Case cValor.ToString
                            Case "S", "SI"
                                xrhRealRemito.esEntregaMostrador = rhAFIP.SiNoSimpleType.S
                            Case Else
                                xrhRealRemito.esEntregaMostrador = rhAFIP.SiNoSimpleType.N
                        End Select

                    Case "esMercaderiaEnConsignacion".ToUpper
                        ' Only S or SI in upper case set S.
                        Select Case cValor.ToString
                            Case "S", "SI"
                                xrhRealRemito.esMercaderiaEnConsignacion = rhAFIP.SiNoSimpleType.S
                            Case Else
                                xrhRealRemito.esMercaderiaEnConsignacion = rhAFIP.SiNoSimpleType.N
                        End Select

                    Case "depositario".ToUpper

                        ' The production depositary is created on first use and kept across calls
                        ' on xrhRealRemito.
                        If xrhRealRemito.depositario Is Nothing Then
                            xrhRealRemito.depositario = New rhAFIP.DepositarioType
                        End If

                        Select Case SubCampo
                            Case "tipodepositario".ToUpper
                                Select Case cValor.ToString
                                    Case "D"
                                        xrhRealRemito.depositario.tipoDepositario = rhAFIP.TipoDepositarioSimpleType.D
                                    Case "E"
                                        xrhRealRemito.depositario.tipoDepositario = rhAFIP.TipoDepositarioSimpleType.E
                                    Case "I"
                                        xrhRealRemito.depositario.tipoDepositario = rhAFIP.TipoDepositarioSimpleType.I
                                    Case Else
                                        ' A failing CInt here leaves any earlier depositary type
                                        ' in place, because the assignment never runs.
                                        xrhRealRemito.depositario.tipoDepositario = CInt(cValor)
                                End Select
                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                oPropiedad = GetType(rhAFIP.DepositarioType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        oPropiedad.SetValue(xrhRealRemito.depositario, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRealRemito.depositario, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRealRemito.depositario, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        oPropiedad.SetValue(xrhRealRemito.depositario, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        oPropiedad.SetValue(xrhRealRemito.depositario, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRealRemito.depositario, lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRealRemito.depositario, cValor, Nothing)
                                End Select

                        End Select

                    Case "receptor".ToUpper

                        If xrhRealRemito.receptor Is Nothing Then
                            xrhRealRemito.receptor = New rhAFIP.ReceptorComplexType
                        End If

                        ' SubCampo picks the production receiver kind the same way as in test
                        ' mode. Unknown names are read as container fields.
                        Select Case SubCampo
                            Case "nacional".ToUpper

                                ' National, unregistered and foreign receivers can all hold data
                                ' at the same time. Item shows which one is attached.
                                If xrhRealReceptorNacional Is Nothing Then
                                    xrhRealReceptorNacional = New rhAFIP.ReceptorNacionalComplexType
                                End If

                                ' Only Case Else is present, so an empty Campo2 fails the lookup
                                ' and leaves Item unchanged.
                                Select Case Campo2
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                        cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                        cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIP.ReceptorNacionalComplexType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                oPropiedad.SetValue(xrhRealReceptorNacional, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhRealReceptorNacional, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhRealReceptorNacional, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhRealReceptorNacional, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhRealReceptorNacional, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhRealReceptorNacional, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhRealReceptorNacional, cValor, Nothing)
                                        End Select
                                        ' Last receiver kind written wins.
                                        xrhRealRemito.receptor.Item = xrhRealReceptorNacional
                                End Select

                            Case "NacionalNoCat".ToUpper

                                ' The object is kept across calls, so its fields can be sent one
                                ' key at a time until LIMPIAR.
                                If xrhRealReceptorNacionalNoCat Is Nothing Then
                                    xrhRealReceptorNacionalNoCat = New rhAFIP.ReceptorNacionalNoCategComplexType
                                End If

                                ' Every Campo2 is read as a field of
                                ' rhAFIP.ReceptorNacionalNoCategComplexType.
                                Select Case Campo2
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                        cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                        cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIP.ReceptorNacionalNoCategComplexType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                oPropiedad.SetValue(xrhRealReceptorNacionalNoCat, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhRealReceptorNacionalNoCat, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhRealReceptorNacionalNoCat, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhRealReceptorNacionalNoCat, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhRealReceptorNacionalNoCat, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhRealReceptorNacionalNoCat, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhRealReceptorNacionalNoCat, cValor, Nothing)
                                        End Select
                                        ' Last receiver kind written wins.
                                        xrhRealRemito.receptor.Item = xrhRealReceptorNacionalNoCat
                                End Select

                            Case "extranjero".ToUpper

                                ' The foreign receiver persists across calls, separately from the
                                ' other two kinds.
                                If xrhRealReceptorExtranjero Is Nothing Then
                                    xrhRealReceptorExtranjero = New rhAFIP.ReceptorExtranjeroComplexType
                                End If

                                ' Every Campo2 is a field name of the foreign receiver. An empty
                                ' one fails before Item is changed.
                                Select Case Campo2
                                    Case Else

                                        If Right(Campo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                        cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                        cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                            Campo2 = Campo2.Trim
                                            Campo2 = Campo2.Substring(0, Campo2.Length - 2) + "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        oPropiedad = GetType(rhAFIP.ReceptorExtranjeroComplexType).GetProperty(Campo2, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                                            Case "SYSTEM.INT64"
                                                oPropiedad.SetValue(xrhRealReceptorExtranjero, CLng(cValor), Nothing)
                                            Case "SYSTEM.INT32"
                                                oPropiedad.SetValue(xrhRealReceptorExtranjero, CInt(cValor), Nothing)
                                            Case "SYSTEM.INT16"
                                                oPropiedad.SetValue(xrhRealReceptorExtranjero, CShort(cValor), Nothing)
                                            Case "SYSTEM.DECIMAL"
                                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                                oPropiedad.SetValue(xrhRealReceptorExtranjero, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                            Case "SYSTEM.DATETIME"
                                                oPropiedad.SetValue(xrhRealReceptorExtranjero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                            Case "SYSTEM.BOOLEAN"
                                                lBooleano = False
                                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                    lBooleano = True
                                                End If
                                                oPropiedad.SetValue(xrhRealReceptorExtranjero, lBooleano, Nothing)
                                            Case Else
                                                oPropiedad.SetValue(xrhRealReceptorExtranjero, cValor, Nothing)
                                        End Select
                                        ' Last receiver kind written wins.
                                        xrhRealRemito.receptor.Item = xrhRealReceptorExtranjero
                                End Select

                            ' Fields of the production receiver container itself, set on
                            ' xrhRealRemito.receptor.
                            Case Else

                                If Right(SubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                                    SubCampo = SubCampo.Trim
                                    SubCampo = SubCampo.Substring(0, SubCampo.Length - 2) + "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                oPropiedad = GetType(rhAFIP.ReceptorComplexType).GetProperty(SubCampo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                                Select Case oPropiedad.PropertyType.FullName.ToUpper
                                    Case "SYSTEM.INT64"
                                        oPropiedad.SetValue(xrhRealRemito.receptor, CLng(cValor), Nothing)
                                    Case "SYSTEM.INT32"
                                        oPropiedad.SetValue(xrhRealRemito.receptor, CInt(cValor), Nothing)
                                    Case "SYSTEM.INT16"
                                        oPropiedad.SetValue(xrhRealRemito.receptor, CShort(cValor), Nothing)
                                    Case "SYSTEM.DECIMAL"
                                        piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                        oPropiedad.SetValue(xrhRealRemito.receptor, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                                    Case "SYSTEM.DATETIME"
                                        oPropiedad.SetValue(xrhRealRemito.receptor, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                    Case "SYSTEM.BOOLEAN"
                                        lBooleano = False
                                        If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                            lBooleano = True
                                        End If
                                        oPropiedad.SetValue(xrhRealRemito.receptor, lBooleano, Nothing)
                                    Case Else
                                        oPropiedad.SetValue(xrhRealRemito.receptor, cValor, Nothing)
                                End Select

                        End Select

                    ' Deeper parts are ignored here. A key X.Y, where X is a root property, sets X
                    ' and drops Y without an error.
                    Case Else

                        ' Same NO rewrite as in test mode: a true value makes the Specified flag
                        ' False.
                        If Right(Campo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or
                                cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or
                                cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then

                            Campo = Campo.Trim
                            Campo = Campo.Substring(0, Campo.Length - 2) + "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' Unknown names give Nothing here, and the next line throws into error
                        ' 199.
                        oPropiedad = GetType(rhAFIP.RemitoBaseType).GetProperty(Campo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.IgnoreCase)
                        ' A misspelt or empty Campo gives Nothing here, so reading PropertyType on
                        ' the next line throws and ends as error 199.
                        Select Case oPropiedad.PropertyType.FullName.ToUpper
                            Case "SYSTEM.INT64"
                                ' For example, 007 stores 7, and &H10 stores 16 under Visual Basic
                                ' conversion rules.
                                oPropiedad.SetValue(xrhRealRemito, CLng(cValor), Nothing)
                            Case "SYSTEM.INT32"
                                oPropiedad.SetValue(xrhRealRemito, CInt(cValor), Nothing)
                            Case "SYSTEM.INT16"
                                oPropiedad.SetValue(xrhRealRemito, CShort(cValor), Nothing)
                            Case "SYSTEM.DECIMAL"
                                ' Period as decimal point. Commas count as thousands separators.
                                piNumberFormat = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                oPropiedad.SetValue(xrhRealRemito, Convert.ToDecimal(cValor, piNumberFormat), Nothing)
                            Case "SYSTEM.DATETIME"
                                ' Exactly eight digits, year then month then day.
                                oPropiedad.SetValue(xrhRealRemito, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                            Case "SYSTEM.BOOLEAN"
                                lBooleano = False
                                ' Only VERDADERO, 1, V and T in any case are true.
                                If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                    lBooleano = True
                                End If
                                oPropiedad.SetValue(xrhRealRemito, lBooleano, Nothing)
                            Case Else
                                oPropiedad.SetValue(xrhRealRemito, cValor, Nothing)
                        End Select

                End Select
            Catch ex As Exception
                ' Same code and message layout as in test mode. Earlier changes in this call are
                ' kept.
                iUltimoNumeroError = 199
                ' For example, the key receptor.nacional.xyz at index 0 gives a message ending in
                ' " error propiedadRECEPTORNACIONALXYZ0", because the parts are upper case and
                ' Campo3 is empty.
                strUltimoMensajeError = ex.Message + " error propiedad" + Campo + SubCampo + Campo2 + Campo3 + nIndice.ToString
                Encontre = False
            End Try

        End If

        ' True unless one of the Catch blocks ran.
        Return Encontre

    End Function

End Class
