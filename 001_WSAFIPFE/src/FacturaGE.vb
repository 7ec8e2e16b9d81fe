#If CONFIG = "Debug" Then
#Const conDebug = 1
#Else
#Const conDebug = 0
#End If
Imports WSAFIPFE.clsAfip
Imports WSAFIPFE.clsGlobal
Imports WSAFIPFE.Factura
Imports System
Imports System.Security

Partial Public Class Factura

    ''' <summary>
    ''' Sets one field of the milk settlement request from a dotted path (cTexto) and a text value
    ''' (cValor), or resets everything when cTexto is LIMPIAR. nIndice selects the item within a
    ''' list such as bonificacionPenalizacion, condicionVenta, otroImpuesto or remito. Returns False
    ''' only when an exception was caught. In that case iUltimoNumeroError and strUltimoMensajeError
    ''' describe it. Silently ignored values still return True.
    ''' </summary>
    Public Function lumCargarPropiedad(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As Boolean

        ' The LIMPIAR test runs on the untrimmed text, so "limpiar" or "Limpiar" resets but "
        ' LIMPIAR" with spaces does not. That text is trimmed further down and handled as an
        ' ordinary one-segment field path named LIMPIAR. A Nothing cTexto throws here, before any
        ' Try, so that exception reaches the caller instead of becoming error 199.
        If cTexto.ToUpper = "LIMPIAR" Then
            ' Only this reset clears the error state. A later call that succeeds leaves
            ' iUltimoNumeroError and strUltimoMensajeError as the last failure set them. Read them
            ' right after a call has returned False, or send LIMPIAR first, to avoid reading a
            ' stale failure.
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""
            ' Both requests are replaced whatever Modo is, so a reset leaves nothing behind in the
            ' mode that is not in use either. Every child object, array and list built by earlier
            ' calls is dropped along with the old instances. The next calls rebuild children only
            ' as their paths are used.
            xlumGenerarLiquidacion = New lumAFIPTest.GenerarLiquidacionSolicitud
            xlumGenerarLiquidacionReal = New lumAFIP.GenerarLiquidacionSolicitud
            ' The reset returns at once, so cValor, nIndice and nSubIndice play no part in a
            ' LIMPIAR call.
            Return True
        End If


        ' The four segment variables start as "" so that a short path leaves its deeper segments
        ' empty. The Catch joins all four into the error message, and empty ones add nothing to
        ' it.
        Dim cCampo As String = ""
        Dim cSubCampo As String = ""
        Dim cSubCampo2 As String = ""
        Dim cSubCampo3 As String = ""

        ' Every segment is upper-cased here, which is why each Case compares against
        ' "...".ToUpper. Callers may therefore use any case in the path.
        cTexto = cTexto.Trim.ToUpper
        Dim cTipo As String = ""
        ' lRet starts True, and only the two Catch blocks set it to False. Every path that does
        ' not throw therefore reports success, including a value that is quietly skipped.
        Dim lRet As Boolean = True

        ' The path is split at dots into at most four segments, cCampo, cSubCampo, cSubCampo2 and
        ' cSubCampo3. Missing segments stay "". "A.B" gives A, B, "", "". "A.B.C.D.E" gives A, B,
        ' C and D, and the text after the fourth dot is dropped.
        Dim lnPos As Integer = cTexto.IndexOf(".")
        ' Each of the four steps finds the first dot in what is left. It keeps the text before the
        ' dot as the segment and the text after it as the new remainder. For
        ' "LIQUIDACION.AJUSTE.FORMULARIOPAPEL.X" this first step gives cCampo = "LIQUIDACION" and
        ' leaves "AJUSTE.FORMULARIOPAPEL.X".
        If lnPos >= 0 Then
            ' Substring(0, lnPos) takes exactly lnPos characters, so the dot itself is excluded. A
            ' path that starts with a dot, such as ".X", gives an empty cCampo here and moves "X"
            ' into the next segment.
            cCampo = cTexto.Substring(0, lnPos)
            ' lnPos + 1 skips the dot. A path ending in a dot, such as "TAMBO.", leaves an empty
            ' remainder, so the next segment comes out as "", the same as if there had been no
            ' dot.
            cTexto = cTexto.Substring(lnPos + 1)
        Else
            ' With no dot, the whole remaining text becomes the one segment and the remainder
            ' becomes "". Every later IndexOf then returns -1, so the deeper segments stay empty.
            ' "CAMPO" thus gives cCampo = "CAMPO" plus three empty segments, and unless it names
            ' one of the groups below it is written to the root request.
            cCampo = cTexto
            cTexto = ""
        End If

        ' The second step repeats the split on the remainder. In the example, cSubCampo becomes
        ' "AJUSTE" and "FORMULARIOPAPEL.X" is left.
        lnPos = cTexto.IndexOf(".")
        If lnPos >= 0 Then
            cSubCampo = cTexto.Substring(0, lnPos)
            cTexto = cTexto.Substring(lnPos + 1)
        Else
            ' A two-segment path such as "LIQUIDACION.X" ends here with cSubCampo = "X", and
            ' cSubCampo2 and cSubCampo3 stay empty.
            cSubCampo = cTexto
            cTexto = ""
        End If


        ' The third step gives cSubCampo2 = "FORMULARIOPAPEL" in the example and leaves "X". Only
        ' the tambo, condicionventa, ajuste, otrosimpuesto and tambero branches read this segment.
        lnPos = cTexto.IndexOf(".")
        If lnPos >= 0 Then
            cSubCampo2 = cTexto.Substring(0, lnPos)
            cTexto = cTexto.Substring(lnPos + 1)
        Else
            cSubCampo2 = cTexto
            cTexto = ""
        End If

        ' The fourth and last step gives cSubCampo3 = "X" and an empty remainder. Only
        ' ubicacionTambo and formularioPapel read cSubCampo3. For every other path a fourth
        ' segment is parsed but never looked at.
        lnPos = cTexto.IndexOf(".")
        If lnPos >= 0 Then
            cSubCampo3 = cTexto.Substring(0, lnPos)
            cTexto = cTexto.Substring(lnPos + 1)
        Else
            cSubCampo3 = cTexto
            cTexto = ""
        End If

        ' These locals are declared once and used by whichever single branch runs. None of them
        ' keeps a value from one call to the next, and each branch assigns loPropiedad before
        ' reading it.
        Dim loPropiedad As System.Reflection.PropertyInfo
        Dim loNumberFormatInfoPropiedad As Globalization.NumberFormatInfo
        Dim lxVValor As Boolean

        ' Modo selects which request gets filled. Test mode fills xlumGenerarLiquidacion, typed on
        ' the lumAFIPTest proxy. Any other mode fills xlumGenerarLiquidacionReal, typed on
        ' lumAFIP. The two branches mirror each other line for line and must be changed together.
        ' Changing Modo between calls splits the values across the two objects.
        If Modo = modoFiscal.Test Then

            ' Everything in the test branch runs inside this Try, so a failed conversion, lookup,
            ' index or null access below becomes error 199 rather than an exception at the caller.
            ' A failure can happen after child objects or arrays were already created on first
            ' use, and those stay in the request.
            Try

                ' cCampo is upper case. Each Case label is therefore either written in upper case,
                ' like ITEMCANTIDAD, or written in its schema spelling and passed through ToUpper.
                ' A mixed-case label compared without ToUpper would never match.
                Select Case cCampo
                    ' Path form: BALANCELITROSPORCENTAJESSOLIDOS.field, with the field name in
                    ' cSubCampo. cSubCampo2 and cSubCampo3 are not read on this path, so any third
                    ' or fourth segment has no effect.
                    Case "balanceLitrosPorcentajesSolidos".ToUpper

                        ' The child object is created only on first use. Later calls reuse it, so
                        ' its fields accumulate across calls and are never reset except by
                        ' LIMPIAR.
                        If IsNothing(xlumGenerarLiquidacion.balanceLitrosPorcentajesSolidos) Then xlumGenerarLiquidacion.balanceLitrosPorcentajesSolidos = New lumAFIPTest.BalanceLitrosPorcentajesSolidosSolicitud

                        'INICIO =========================================================
                        Select Case cSubCampo

                    ' This inner Select has no other Case, so every second segment reaches this
                    ' point, ITEMCANTIDAD included, and is treated as a field name of
                    ' BalanceLitrosPorcentajesSolidosSolicitud.
                    Case Else
                        ' A flag value ("VERDADERO", "FALSO", "V", "F", "T", "1" or "0", in any
                        ' case) sent for a segment ending in NO is not written to that name. It
                        ' goes to the companion property whose name ends in "specified", and the
                        ' flag is inverted. For example ABCNO = "1" becomes ABCspecified = "F",
                        ' which the Boolean branch below turns into False. ABCNO = "0" becomes "T"
                        ' and so True. Any other value, such as a number like "25", leaves the
                        ' name alone and is written to ABCNO itself.
                        If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' Trim matters only when a segment had spaces around its dot. In "A.
                            ' BNO" the segment is " BNO", and the space is removed before the
                            ' suffix is swapped. On the path without the redirect, the segment
                            ' reaches GetProperty untrimmed.
                            cSubCampo = cSubCampo.Trim
                            ' Substring(0, Length - 2) drops the final two letters. "ABCNO" has
                            ' length 5, so the first 3 characters "ABC" are kept and
                            ' "ABCspecified" is the name looked up. Because And and Or do not
                            ' short-circuit in Visual Basic, the test above evaluated
                            ' cValor.ToUpper in full even for names not ending in NO.
                            cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                            ' This second test splits the seven flag words accepted above into two
                            ' groups. "VERDADERO", "1", "V" and "T" are stored as "F". "FALSO",
                            ' "F" and "0" are stored as "T". cValor = "1" needs no ToUpper because
                            ' digits have no case.
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' GetProperty is called with IgnoreCase so that the upper-cased segment,
                        ' and the lower-case "specified" suffix added above, still match the
                        ' declared property names. An unknown name returns Nothing. The next line
                        ' then throws NullReferenceException, which becomes error 199 with nothing
                        ' stored.
                        loPropiedad = GetType(lumAFIPTest.BalanceLitrosPorcentajesSolidosSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                        ' The type is matched by its upper-cased full name, for example
                        ' "SYSTEM.INT64" or "SYSTEM.DECIMAL". A nullable or enum property does not
                        ' match any of these names and falls through to the raw-text branch.
                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                        ' For this object the ladder knows Int64, Int32, Decimal, DateTime and
                        ' Boolean, tested by exact full name. There is no Int16 or Single case
                        ' here, so a property of either type would reach the raw-text branch at
                        ' the end.
                        If cTipoLinea = "SYSTEM.INT64" Then
                            ' CLng uses Visual Basic conversion rules. It reads the text with the
                            ' current culture, rounds a fractional value to the nearest whole
                            ' number with halves going to the even neighbour, and throws on empty
                            ' or non-numeric text. The Catch reports that as error 199.
                            loPropiedad.SetValue(xlumGenerarLiquidacion.balanceLitrosPorcentajesSolidos, CLng(cValor), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                            ' CInt behaves like CLng but only within the Int32 range. A value
                            ' beyond roughly 2.1 billion, in either direction, throws
                            ' OverflowException and is reported as error 199.
                            loPropiedad.SetValue(xlumGenerarLiquidacion.balanceLitrosPorcentajesSolidos, CInt(cValor), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                            ' Decimals are always parsed with en-US number rules, whatever the
                            ' machine's culture. "1234.56" therefore reads as 1234.56, and a comma
                            ' is taken as a group separator, not a decimal mark. The integer
                            ' branches use CLng and CInt, which follow the current culture
                            ' instead. Only the Decimal branch is pinned to en-US.
                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                            ' The False argument makes CultureInfo ignore the user overrides of
                            ' the machine's regional settings, so the en-US rules cannot be
                            ' changed locally. Convert.ToDecimal with this provider accepts a
                            ' sign, a point and group commas, so "-1,234.5" becomes -1234.5. Empty
                            ' text throws FormatException.
                            loPropiedad.SetValue(xlumGenerarLiquidacion.balanceLitrosPorcentajesSolidos, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                            ' Dates must be exactly eight digits, year then month then day, with
                            ' no separators and no time part. Any other shape makes ParseExact
                            ' throw FormatException, which is reported as error 199.
                            loPropiedad.SetValue(xlumGenerarLiquidacion.balanceLitrosPorcentajesSolidos, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                            ' lxVValor starts False so that the next line only has to switch it to
                            ' True. Any value outside the true group leaves it False and stores
                            ' False.
                            lxVValor = False
                            ' Only "VERDADERO", "1", "V" or "T" (letters in any case) give True.
                            ' Everything else gives False, including "TRUE", "SI" and an empty
                            ' string. This is also the branch that reads the "T" or "F" produced
                            ' by the NO-to-specified redirection.
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                            ' The Boolean is passed to SetValue as an object. A property declared
                            ' as Boolean receives it directly, with no further conversion.
                            loPropiedad.SetValue(xlumGenerarLiquidacion.balanceLitrosPorcentajesSolidos, lxVValor, Nothing)
                        Else
                            ' Any type not listed above receives the raw text. A String property
                            ' takes it as it is. Any other type, such as an enum, is rejected by
                            ' SetValue, and the exception is reported as error 199.
                            loPropiedad.SetValue(xlumGenerarLiquidacion.balanceLitrosPorcentajesSolidos, cValor, Nothing)
                        End If
                End Select
                    'FIN ===========================================================


                    Case "bonificacionPenalizacion".ToUpper

                        ' Path forms: BONIFICACIONPENALIZACION.ITEMCANTIDAD with a count in
                        ' cValor, then BONIFICACIONPENALIZACION.field with the item chosen by
                        ' nIndice. The list lives on the root request.
                        If IsNothing(xlumGenerarLiquidacion.bonificacionPenalizacion) Then
                            ' The one-slot array created here holds no object in slot 0, because
                            ' only ITEMCANTIDAD creates the items. Setting a field before
                            ' ITEMCANTIDAD makes SetValue run against Nothing. Reflection throws,
                            ' the Catch records error 199, and nothing is stored. Send
                            ' ITEMCANTIDAD first.
                            Dim lub(0) As lumAFIPTest.BonificacionPenalizacionSolicitud
                            xlumGenerarLiquidacion.bonificacionPenalizacion = lub
                        End If

                        'INICIO ===========================================================
                        Select Case cSubCampo
                            ' ITEMCANTIDAD always replaces the whole array, so any items filled
                            ' before it are lost. Send it once per list, before the item fields. A
                            ' count of 3 gives slots 0, 1 and 2, each holding a fresh object. A
                            ' count of 0 sets the list to Nothing, so the list is left out of the
                            ' request entirely. A non-numeric count makes CInt throw, which ends
                            ' up as error 199.
                            Case "ITEMCANTIDAD"
                                ' CInt(cValor) is evaluated again at each use below, and every use
                                ' sees the same text. "0", and text that rounds to 0 such as
                                ' "0.4", drop the list. An empty or non-numeric count throws here
                                ' before the old array is touched, so the previous list survives
                                ' that failure.
                                If CInt(cValor) = 0 Then
                                    xlumGenerarLiquidacion.bonificacionPenalizacion = Nothing
                                Else
                                    ' Visual Basic declares an array by its upper bound, not its
                                    ' length, which is why one is subtracted. A count of 3
                                    ' declares lub(2), giving three slots numbered 0 to 2. The new
                                    ' array replaces the old one only when the assignment below
                                    ' runs.
                                    Dim lub(CInt(cValor) - 1) As lumAFIPTest.BonificacionPenalizacionSolicitud
                                    xlumGenerarLiquidacion.bonificacionPenalizacion = lub
                                    ' Every slot gets its own new object so that the indexed
                                    ' SetValue calls that follow have a target. Without this loop
                                    ' each slot would be Nothing and every field call would fail.
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        ' The objects are built before any field call so that
                                        ' nIndice has something to address. Fields sent later, in
                                        ' any order, land on these objects.
                                        xlumGenerarLiquidacion.bonificacionPenalizacion(i) = New lumAFIPTest.BonificacionPenalizacionSolicitud
                                    Next
                                End If
                            ' Every second segment other than ITEMCANTIDAD is taken as a field of
                            ' one item. The item is picked by nIndice, and the field by name on
                            ' BonificacionPenalizacionSolicitud.
                            Case Else
                                If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubCampo = cSubCampo.Trim
                                    cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup is on the element type, not on the array. One
                                ' PropertyInfo therefore serves every item, and nIndice only
                                ' decides which object receives the value.
                                loPropiedad = GetType(lumAFIPTest.BonificacionPenalizacionSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                If cTipoLinea = "SYSTEM.INT64" Then
                                    ' nIndice is zero-based and must be below the count last sent
                                    ' with ITEMCANTIDAD. With a count of 2 the valid values are 0
                                    ' and 1. A value of 2 raises IndexOutOfRangeException, which
                                    ' is reported as error 199 and stores nothing.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.bonificacionPenalizacion(nIndice), CLng(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                    ' Each type branch reads the array again through the request.
                                    ' The array is the one built by the latest ITEMCANTIDAD, so an
                                    ' index chosen before a later recount now addresses a fresh,
                                    ' empty object.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.bonificacionPenalizacion(nIndice), CInt(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                    loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' Example: after ITEMCANTIDAD "2", a Decimal field sent with
                                    ' nIndice 1 and "15.5" stores 15.5 on the second item and
                                    ' leaves the first item untouched.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.bonificacionPenalizacion(nIndice), Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                    ' The stored DateTime carries no time part, so it is midnight
                                    ' of the given day, with an unspecified kind.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.bonificacionPenalizacion(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                    lxVValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.bonificacionPenalizacion(nIndice), lxVValor, Nothing)
                                Else
                                    ' A String field of an item takes the text as sent, empty text
                                    ' included. Only condicionVenta's descripcion has an
                                    ' empty-to-Nothing rule.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.bonificacionPenalizacion(nIndice), cValor, Nothing)
                                End If

                        End Select
                        'FIN ===========================================================


                    Case "conceptosBasicosMercadoExterno".ToUpper

                        ' conceptosBasicosMercadoExterno and conceptosBasicosMercadoInterno share
                        ' the same type but are separate objects. A path under one never touches
                        ' the other.
                        If IsNothing(xlumGenerarLiquidacion.conceptosBasicosMercadoExterno) Then xlumGenerarLiquidacion.conceptosBasicosMercadoExterno = New lumAFIPTest.ConceptosBasicosMercadoSolicitud

                        'INICIO =========================================================
                        Select Case cSubCampo

                            ' Path form: CONCEPTOSBASICOSMERCADOEXTERNO.field. This inner Select
                            ' has only Case Else, so every second segment is looked up as a field
                            ' of ConceptosBasicosMercadoSolicitud.
                            Case Else
                                If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubCampo = cSubCampo.Trim
                                    cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The PropertyInfo comes from the shared
                                ' ConceptosBasicosMercadoSolicitud type. Only the target passed to
                                ' SetValue below makes the value land on the external object.
                                loPropiedad = GetType(lumAFIPTest.ConceptosBasicosMercadoSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                If cTipoLinea = "SYSTEM.INT64" Then
                                    ' Example: an Int64 field sent with "100" stores 100 on the
                                    ' external object. The same field of the internal object keeps
                                    ' whatever value it had.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoExterno, CLng(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoExterno, CInt(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                    loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    ' The Decimal rules match every other branch: en-US, fixed,
                                    ' and independent of the machine culture.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoExterno, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoExterno, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                    lxVValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoExterno, lxVValor, Nothing)
                                Else
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoExterno, cValor, Nothing)
                                End If
                        End Select
                        'FIN ===========================================================

                    Case "conceptosBasicosMercadoInterno".ToUpper

                        ' Created on first use, like the external one. Each of the two objects
                        ' keeps its own values.
                        If IsNothing(xlumGenerarLiquidacion.conceptosBasicosMercadoInterno) Then xlumGenerarLiquidacion.conceptosBasicosMercadoInterno = New lumAFIPTest.ConceptosBasicosMercadoSolicitud

                        'INICIO =========================================================
                        Select Case cSubCampo

                            ' Path form: CONCEPTOSBASICOSMERCADOINTERNO.field. It is handled
                            ' exactly like the external branch, but every write goes to the
                            ' internal object.
                            Case Else
                                If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubCampo = cSubCampo.Trim
                                    cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The same type lookup as the external branch. The PropertyInfo
                                ' fits either object because both are of that type.
                                loPropiedad = GetType(lumAFIPTest.ConceptosBasicosMercadoSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                If cTipoLinea = "SYSTEM.INT64" Then
                                    ' Targeting conceptosBasicosMercadoInterno here is what keeps
                                    ' the internal and external values apart. Copying a line
                                    ' between the two branches without changing this target would
                                    ' cross them.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoInterno, CLng(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoInterno, CInt(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                    loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoInterno, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoInterno, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                    lxVValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoInterno, lxVValor, Nothing)
                                Else
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.conceptosBasicosMercadoInterno, cValor, Nothing)
                                End If
                        End Select
                        'FIN ===========================================================

                    Case "liquidacion".ToUpper

                        ' The liquidacion object is created for every LIQUIDACION path, including
                        ' TAMBERO and OTROSIMPUESTO, whose data lives on the root request.
                        If IsNothing(xlumGenerarLiquidacion.liquidacion) Then xlumGenerarLiquidacion.liquidacion = New lumAFIPTest.LiquidacionSolicitud

                        ' cSubCampo selects a child of the liquidacion group. The named children
                        ' come first. Any other name falls to the last Case Else, which writes to
                        ' LiquidacionSolicitud itself.
                        Select Case cSubCampo

                            ' Path form: LIQUIDACION.TAMBERO.field, with the field name in
                            ' cSubCampo2.
                            Case "tambero".ToUpper

                                ' Once created, the tambero object collects the fields from every
                                ' later LIQUIDACION.TAMBERO call until LIMPIAR replaces the whole
                                ' request.
                                If IsNothing(xlumGenerarLiquidacion.tambero) Then xlumGenerarLiquidacion.tambero = New lumAFIPTest.TamberoSolicitud

                                'INICIO =========================================================
                                Select Case cSubCampo2

                                    ' Only Case Else exists here, so every third segment is a
                                    ' TamberoSolicitud field name.
                                    Case Else
                                        ' The NO test uses cSubCampo2, the third segment, because
                                        ' that is where the field name sits on this path. The
                                        ' renamed value is also what the error message shows if
                                        ' the write then fails.
                                        If Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup matches the third segment against
                                        ' TamberoSolicitud case-insensitively. An unknown name
                                        ' yields Nothing, and reading PropertyType on the next
                                        ' line ends in error 199.
                                        loPropiedad = GetType(lumAFIPTest.TamberoSolicitud).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        ' This ladder has the same five types as the root and
                                        ' balance ladders, without Int16 or Single. The tambo
                                        ' ladders that follow also handle Int16.
                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambero, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambero, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambero, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            ' The Boolean stored here also covers a specified flag
                                            ' reached by the NO redirect, which arrives as "T" or
                                            ' "F".
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambero, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambero, cValor, Nothing)
                                        End If
                                End Select
                                'FIN ===========================================================

                            Case "tambo".ToUpper

                                ' Path forms: LIQUIDACION.TAMBO.field, or
                                ' LIQUIDACION.TAMBO.UBICACIONTAMBO.field for the location. The
                                ' tambo object is created here even when only its location is
                                ' being set, because ubicacionTambo hangs off it.
                                If IsNothing(xlumGenerarLiquidacion.tambo) Then xlumGenerarLiquidacion.tambo = New lumAFIPTest.Tambo

                                'INICIO =========================================================
                                Select Case cSubCampo2

                                    Case "ubicaciontambo".ToUpper
                                        ' ubicacionTambo is the only child reached through a
                                        ' fourth segment, for example
                                        ' LIQUIDACION.TAMBO.UBICACIONTAMBO.field. The NO check
                                        ' below therefore tests cSubCampo3, not cSubCampo2.
                                        If IsNothing(xlumGenerarLiquidacion.tambo.ubicacionTambo) Then xlumGenerarLiquidacion.tambo.ubicacionTambo = New lumAFIPTest.UbicacionTambo

                                        If Microsoft.VisualBasic.Right(cSubCampo3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo3 = cSubCampo3.Trim
                                            cSubCampo3 = cSubCampo3.Substring(0, cSubCampo3.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The property is looked up on UbicacionTambo using the
                                        ' fourth segment. A path that stops at UBICACIONTAMBO
                                        ' leaves cSubCampo3 empty, and the location object has
                                        ' already been created before that lookup.
                                        loPropiedad = GetType(lumAFIPTest.UbicacionTambo).GetProperty(cSubCampo3, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        ' This is the widest ladder in the method. Besides the
                                        ' five common types it also handles Int16 and Single,
                                        ' which sit between Int32 and Decimal.
                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo.ubicacionTambo, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            ' An Int32 location field follows CInt's rules:
                                            ' current culture, rounding of fractions, and error
                                            ' 199 on overflow or text that is not a number.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo.ubicacionTambo, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            ' CShort accepts only whole values from -32768 to
                                            ' 32767. Anything outside that range throws
                                            ' OverflowException, which is reported as error 199.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo.ubicacionTambo, CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.SINGLE" Then
                                            ' This is the only branch that handles Single. CSng
                                            ' follows the current culture, so the decimal mark
                                            ' expected here depends on the machine, unlike the
                                            ' en-US Decimal branch.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo.ubicacionTambo, CSng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            ' Location decimals use en-US rules, while the Single
                                            ' branch above uses the machine culture. On a machine
                                            ' whose decimal mark is a comma, the same text such as
                                            ' "12.5" may therefore be read differently by the two
                                            ' branches.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo.ubicacionTambo, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo.ubicacionTambo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            ' Booleans of the location, including any specified
                                            ' flag reached from a fourth segment ending in NO, are
                                            ' set here.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo.ubicacionTambo, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo.ubicacionTambo, cValor, Nothing)
                                        End If

                                    Case Else
                                        ' NROTAMBOINTERNO also ends in NO, so without this
                                        ' exclusion a value of "1" or "0" would be redirected to
                                        ' NROTAMBOINTERspecified with the flag inverted. With it,
                                        ' that value is written to NROTAMBOINTERNO as given. Any
                                        ' other segment added here that ends in NO but is not a
                                        ' flag needs the same exclusion.
                                        If cSubCampo2.ToUpper <> "NROTAMBOINTERNO" And Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup is on Tambo using the third segment. This
                                        ' branch writes to the tambo object itself, never to its
                                        ' location.
                                        loPropiedad = GetType(lumAFIPTest.Tambo).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            ' Int16 is handled for tambo fields. "32767" fits,
                                            ' while "40000" throws OverflowException and is
                                            ' reported as error 199.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo, CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo, lxVValor, Nothing)
                                        Else
                                            ' Text fields of tambo, and NROTAMBOINTERNO when it is
                                            ' a String property, take the value exactly as sent.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.tambo, cValor, Nothing)
                                        End If
                                End Select
                                'FIN ===========================================================

                            Case "condicionventa".ToUpper

                                'INICIO =========================================================
                                Select Case cSubCampo2
                                    ' Unlike the other lists, condicionVenta gets no default array
                                    ' when it is Nothing. Until ITEMCANTIDAD has been sent, every
                                    ' field call for this list fails in the Catch with error 199.
                                    Case "ITEMCANTIDAD"
                                        ' Path forms: LIQUIDACION.CONDICIONVENTA.ITEMCANTIDAD with
                                        ' a count, then LIQUIDACION.CONDICIONVENTA.field with
                                        ' nIndice. This list hangs off liquidacion, unlike
                                        ' otroImpuesto and tambero, which sit on the root request.
                                        If CInt(cValor) = 0 Then
                                            xlumGenerarLiquidacion.liquidacion.condicionVenta = Nothing
                                        Else
                                            ' The element type is lumAFIPTest.CondicionVenta,
                                            ' while the lists on the root request use ...Solicitud
                                            ' types. The production branch must use the matching
                                            ' lumAFIP type.
                                            Dim lucondicionVenta(CInt(cValor) - 1) As lumAFIPTest.CondicionVenta
                                            ' The new array is assigned to liquidacion before the
                                            ' loop fills it. Each object the loop creates is
                                            ' therefore stored in the array the request holds.
                                            xlumGenerarLiquidacion.liquidacion.condicionVenta = lucondicionVenta
                                            For i As Integer = 0 To CInt(cValor) - 1
                                                xlumGenerarLiquidacion.liquidacion.condicionVenta(i) = New lumAFIPTest.CondicionVenta
                                            Next
                                        End If
                                    ' Field names here are the third segment. The item is chosen
                                    ' by nIndice within the array from the latest ITEMCANTIDAD.
                                    Case Else
                                        If Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The element type CondicionVenta is used for the lookup.
                                        ' The same PropertyInfo is applied to whichever item
                                        ' nIndice picks.
                                        loPropiedad = GetType(lumAFIPTest.CondicionVenta).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.condicionVenta(nIndice), CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            ' Int32 fields of an item follow CInt's rules. An
                                            ' out-of-range nIndice fails on the array access
                                            ' before any conversion takes effect.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.condicionVenta(nIndice), CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            ' This list handles Int16, like the rest of the
                                            ' liquidacion group. An item field of that type stays
                                            ' within -32768 to 32767.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.condicionVenta(nIndice), CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.condicionVenta(nIndice), Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.condicionVenta(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.condicionVenta(nIndice), lxVValor, Nothing)
                                        Else
                                            ' On the raw-text path a String field such as
                                            ' descripcion is stored exactly as sent. The check
                                            ' that follows then decides whether an empty
                                            ' descripcion stays.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.condicionVenta(nIndice), cValor, Nothing)
                                            ' The raw text is stored first and then replaced by
                                            ' Nothing when it is empty. XmlSerializer leaves a
                                            ' null string out of the SOAP body, whereas an empty
                                            ' string would be sent as an empty element. Keep this
                                            ' check after the SetValue, or the empty value would
                                            ' overwrite the Nothing.
                                            If cSubCampo2.ToUpper = "descripcion".ToUpper And cValor = "" Then
                                                ' Example: LIQUIDACION.CONDICIONVENTA.DESCRIPCION
                                                ' with "" at nIndice 0 first stores "" and then sets
                                                ' item 0's descripcion back to Nothing. Text of a
                                                ' single space is not "" and is kept.
                                                xlumGenerarLiquidacion.liquidacion.condicionVenta(nIndice).descripcion = Nothing
                                            End If
                                        End If
                                End Select
                                'FIN ===========================================================

                            Case "ajuste".ToUpper

                                ' ajuste is created on first use and then reused. Its fields, its
                                ' tipoAjuste and its formularioPapel therefore accumulate across
                                ' calls until LIMPIAR.
                                If IsNothing(xlumGenerarLiquidacion.liquidacion.ajuste) Then xlumGenerarLiquidacion.liquidacion.ajuste = New lumAFIPTest.LiquidacionAjustadaSolicitud

                                'INICIO =========================================================
                                Select Case cSubCampo2

                                    ' Path form: LIQUIDACION.AJUSTE.TIPOAJUSTE. The text is mapped
                                    ' to a TipoAjuste member by hand instead of going through the
                                    ' reflection ladder. The ajuste object has already been
                                    ' created above, so even an ignored value leaves an empty
                                    ' ajuste in the request.
                                    Case "tipoajuste".ToUpper

                                        ' Only "0" or "FISICO" and "1" or "MONETARIO" are
                                        ' recognised, in any case. Any other value leaves
                                        ' tipoAjuste as it was. The call still returns True and
                                        ' records no error.
                                        Select Case cValor.ToUpper
                                            ' cValor was upper-cased by the Select, so "fisico"
                                            ' and "Fisico" match as well. "0" and "1" are plain
                                            ' digits, so a value such as "00" or " 0" does not
                                            ' match.
                                            Case "0", "FISICO".ToUpper
                                                xlumGenerarLiquidacion.liquidacion.ajuste.tipoAjuste = lumAFIPTest.TipoAjuste.FISICO
                                            Case "1", "MONETARIO".ToUpper
                                                ' Example: "monetario" is upper-cased to "MONETARIO"
                                                ' and selects the MONETARIO member, replacing any
                                                ' earlier choice made through "0" or "FISICO".
                                                xlumGenerarLiquidacion.liquidacion.ajuste.tipoAjuste = lumAFIPTest.TipoAjuste.MONETARIO
                                        End Select
                                    ' Path form: LIQUIDACION.AJUSTE.FORMULARIOPAPEL.field, with
                                    ' the field name in the fourth segment.
                                    Case "formulariopapel".ToUpper
                                        ' The paper form is created inside ajuste, which this
                                        ' branch already ensured exists. The chain from
                                        ' liquidacion through ajuste to formularioPapel is
                                        ' therefore complete before any write.
                                        If IsNothing(xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel) Then xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel = New lumAFIPTest.LiquidacionAjustePapelSolicitud

                                        ' The NO test works on the fourth segment here, in the
                                        ' same way as for the tambo location.
                                        If Microsoft.VisualBasic.Right(cSubCampo3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo3 = cSubCampo3.Trim
                                            cSubCampo3 = cSubCampo3.Substring(0, cSubCampo3.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The fourth segment is matched case-insensitively against
                                        ' LiquidacionAjustePapelSolicitud. The target of the write
                                        ' is the paper form inside ajuste.
                                        loPropiedad = GetType(lumAFIPTest.LiquidacionAjustePapelSolicitud).GetProperty(cSubCampo3, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        ' Like the rest of the liquidacion group, the paper form
                                        ' ladder handles Int16 but not Single.
                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel, CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste.formularioPapel, cValor, Nothing)
                                        End If
                                    ' Any third segment under AJUSTE other than TIPOAJUSTE and
                                    ' FORMULARIOPAPEL is a field of LiquidacionAjustadaSolicitud
                                    ' itself.
                                    Case Else
                                        If Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup is on the adjustment type, so a name that
                                        ' belongs to the paper form fails here unless it is sent
                                        ' under FORMULARIOPAPEL.
                                        loPropiedad = GetType(lumAFIPTest.LiquidacionAjustadaSolicitud).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste, CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            ' Decimal fields of ajuste use the same en-US parsing
                                            ' as every other Decimal branch.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion.ajuste, cValor, Nothing)
                                        End If
                                End Select
                                'FIN ===========================================================

                            Case "otrosimpuesto".ToUpper

                                ' Like tambero, this list sits on the root request even though it
                                ' is reached through LIQUIDACION. The path segment is
                                ' OTROSIMPUESTO, with an S, while the property is otroImpuesto.
                                ' Callers must spell the segment as the Select Case expects.
                                If IsNothing(xlumGenerarLiquidacion.otroImpuesto) Then
                                    ' This one-slot placeholder works like the one for
                                    ' bonificacionPenalizacion. Its single slot stays empty until
                                    ' ITEMCANTIDAD builds real items.
                                    Dim ai(0) As lumAFIPTest.OtroImpuestoSolicitud
                                    xlumGenerarLiquidacion.otroImpuesto = ai
                                End If

                                'INICIO ===========================================================
                                Select Case cSubCampo2
                                    ' The same replace-and-construct rule applies as for
                                    ' bonificacionPenalizacion. A count of 0 drops the list, and
                                    ' any later count discards the items already filled.
                                    Case "ITEMCANTIDAD"
                                        ' Path form: LIQUIDACION.OTROSIMPUESTO.ITEMCANTIDAD with
                                        ' the count in cValor. The resulting array is stored on
                                        ' the root request.
                                        If CInt(cValor) = 0 Then
                                            xlumGenerarLiquidacion.otroImpuesto = Nothing
                                        Else
                                            ' Example: "2" declares ai(1), which has two slots.
                                            ' The loop then gives each slot a new
                                            ' OtroImpuestoSolicitud.
                                            Dim ai(CInt(cValor) - 1) As lumAFIPTest.OtroImpuestoSolicitud
                                            xlumGenerarLiquidacion.otroImpuesto = ai
                                            For i As Integer = 0 To CInt(cValor) - 1
                                                xlumGenerarLiquidacion.otroImpuesto(i) = New lumAFIPTest.OtroImpuestoSolicitud
                                            Next
                                        End If
                                    ' Field names come from the third segment and go to the item
                                    ' at nIndice in the root-level otroImpuesto array.
                                    Case Else
                                        If Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup is on OtroImpuestoSolicitud. The same
                                        ' PropertyInfo then serves whichever item nIndice picks.
                                        loPropiedad = GetType(lumAFIPTest.OtroImpuestoSolicitud).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            ' Example: with a count of 3, nIndice 2 addresses the
                                            ' last item. nIndice 3 fails with error 199, and the
                                            ' error message ends in "3".
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.otroImpuesto(nIndice), CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.otroImpuesto(nIndice), CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.otroImpuesto(nIndice), CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            ' Tax amounts and other Decimal fields of an item use
                                            ' the fixed en-US parse, so "21.00" stores 21.
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.otroImpuesto(nIndice), Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.otroImpuesto(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.otroImpuesto(nIndice), lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacion.otroImpuesto(nIndice), cValor, Nothing)
                                        End If
                                End Select
                                'FIN ===========================================================


                            Case Else
                                ' Any segment under LIQUIDACION not handled above is written
                                ' directly to LiquidacionSolicitud, so new child objects need
                                ' their own Case placed before this one.
                                If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    ' Here the field name is the second segment, so the NO test
                                    ' and the rename work on cSubCampo.
                                    cSubCampo = cSubCampo.Trim
                                    cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Path form: LIQUIDACION.field. A path of LIQUIDACION alone leaves
                                ' cSubCampo empty, still falls to this Case Else, and is looked up
                                ' with an empty name.
                                loPropiedad = GetType(lumAFIPTest.LiquidacionSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                If cTipoLinea = "SYSTEM.INT64" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion, CLng(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion, CInt(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                    ' Int16 fields of LiquidacionSolicitud are converted with
                                    ' CShort and its -32768 to 32767 range.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion, CShort(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                    loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                    lxVValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                    ' Boolean fields of liquidacion, including specified flags
                                    ' reached by the redirect, are stored here.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion, lxVValor, Nothing)
                                Else
                                    ' String fields of liquidacion take the text unchanged. No
                                    ' empty-to-Nothing rule applies at this level.
                                    loPropiedad.SetValue(xlumGenerarLiquidacion.liquidacion, cValor, Nothing)
                                End If

                        End Select

                    ' The remito list has no default array. A value sent before
                    ' REMITO.ITEMCANTIDAD hits a Nothing array and ends up as error 199.
                    ' ITEMCANTIDAD must therefore come first, and sending it again discards the
                    ' numbers already stored.
                    Case "remito".ToUpper

                        'INICIO =========================================================
                        Select Case cSubCampo
                            ' Path forms: REMITO.ITEMCANTIDAD with the count, then REMITO.<any
                            ' name> with the number in cValor and the slot in nIndice.
                            Case "ITEMCANTIDAD"
                                ' "0" sets remito to Nothing, so the list is absent until a new
                                ' non-zero count is sent.
                                If CInt(cValor) = 0 Then
                                    xlumGenerarLiquidacion.remito = Nothing
                                Else
                                    ' A new Int64 array already holds 0 in every slot. The list is
                                    ' plain numbers, not objects, so there is nothing to construct
                                    ' per slot.
                                    Dim luremito(CInt(cValor) - 1) As Int64
                                    ' The local array is assigned to the request first. The loop
                                    ' below therefore writes into the array the request holds.
                                    xlumGenerarLiquidacion.remito = luremito
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xlumGenerarLiquidacion.remito(i) = 0
                                    Next
                                End If

                            Case Else
                                ' Any segment after REMITO other than ITEMCANTIDAD is accepted
                                ' here without checking its name. The value is stored as a whole
                                ' number at position nIndice. CLng follows Visual Basic conversion
                                ' rules, so a fractional text is rounded rather than rejected.
                                xlumGenerarLiquidacion.remito(nIndice) = CLng(cValor)
                        End Select
                        'FIN ===========================================================

                    Case Else
                        ' Fields with no dot, or with an unrecognised first segment, are written
                        ' directly to the root request. The NO redirection here works on cCampo
                        ' itself.
                        If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            ' The rename here changes cCampo itself. The Catch message therefore
                            ' shows the specified name if the lookup or write that follows fails.
                            cCampo = cCampo.Trim
                            cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' Root fields are looked up on GenerarLiquidacionSolicitud. A name equal
                        ' to one of the group Cases above never reaches this lookup, because the
                        ' group Case takes it first.
                        loPropiedad = GetType(lumAFIPTest.GenerarLiquidacionSolicitud).GetProperty(cCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                        ' Like the balance, bonificacion, concepts and tambero ladders, the root
                        ' ladder has no Int16 or Single case.
                        If cTipoLinea = "SYSTEM.INT64" Then
                            loPropiedad.SetValue(xlumGenerarLiquidacion, CLng(cValor), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                            loPropiedad.SetValue(xlumGenerarLiquidacion, CInt(cValor), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                            ' Root-level decimals use the same fixed en-US parse, so "1234.56"
                            ' stores 1234.56 on every machine.
                            loPropiedad.SetValue(xlumGenerarLiquidacion, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                            ' A root-level date must also be eight digits in year, month, day
                            ' order. The stored value has no time part.
                            loPropiedad.SetValue(xlumGenerarLiquidacion, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                            lxVValor = False
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                            loPropiedad.SetValue(xlumGenerarLiquidacion, lxVValor, Nothing)
                        Else
                            ' String fields of the root request take the text unchanged, empty
                            ' text included.
                            loPropiedad.SetValue(xlumGenerarLiquidacion, cValor, Nothing)
                        End If

                End Select

            Catch ex As Exception
                ' Every failure in test mode is reported as 199, and this function returns False.
                ' The message joins the segments and the index with no separators, after any
                ' NO-to-specified renaming. For example, a failure on
                ' LIQUIDACION.TAMBO.NROTAMBOINTERNO at index 0 ends "error
                ' propiedadLIQUIDACIONTAMBONROTAMBOINTERNO0". Values stored by earlier calls stay
                ' in place.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cCampo & cSubCampo & cSubCampo2 & cSubCampo3 & nIndice.ToString
                ' This is the only place in the test branch that reports failure. Control then
                ' falls to the shared Return at the end, which sends False.
                lRet = False
            End Try
        Else

            ' Production branch. It mirrors the test branch above but writes to
            ' xlumGenerarLiquidacionReal using the lumAFIP proxy types. Keep every Case,
            ' conversion and rule here identical to its test counterpart, or the two modes will
            ' accept different input.
            Try

                ' Production routing uses the same Cases as test mode. Every object created from
                ' here on is typed on lumAFIP, apart from the plain Int64 remito list, and every
                ' write goes to xlumGenerarLiquidacionReal.
                Select Case cCampo
                    ' Production balance path: BALANCELITROSPORCENTAJESSOLIDOS.field. The third
                    ' and fourth segments are not read.
                    Case "balanceLitrosPorcentajesSolidos".ToUpper

                        ' Created on first use, like the test version. Its values persist until
                        ' LIMPIAR.
                        If IsNothing(xlumGenerarLiquidacionReal.balanceLitrosPorcentajesSolidos) Then xlumGenerarLiquidacionReal.balanceLitrosPorcentajesSolidos = New lumAFIP.BalanceLitrosPorcentajesSolidosSolicitud

                        'INICIO =========================================================
                        Select Case cSubCampo

                    ' Only Case Else exists, so each second segment is looked up on the production
                    ' BalanceLitrosPorcentajesSolidosSolicitud.
                    Case Else
                        ' This is the same redirect as in test mode. With "FALSO", a segment
                        ' ending in NO becomes its specified name and the value becomes "T", which
                        ' the Boolean branch stores as True.
                        If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cSubCampo = cSubCampo.Trim
                            cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' The type here must be the lumAFIP one. A PropertyInfo taken from the
                        ' test type belongs to a different class, so SetValue against the
                        ' production object would throw and end as error 199.
                        loPropiedad = GetType(lumAFIP.BalanceLitrosPorcentajesSolidosSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                        If cTipoLinea = "SYSTEM.INT64" Then
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.balanceLitrosPorcentajesSolidos, CLng(cValor), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.balanceLitrosPorcentajesSolidos, CInt(cValor), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                            ' Production decimals use the same fixed en-US parse, so "0.25" stores
                            ' 0.25 whatever the server's culture.
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.balanceLitrosPorcentajesSolidos, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.balanceLitrosPorcentajesSolidos, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                            lxVValor = False
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.balanceLitrosPorcentajesSolidos, lxVValor, Nothing)
                        Else
                            ' Raw text is stored as sent on production balance fields. A
                            ' non-String target other than the types above rejects it and ends in
                            ' error 199.
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.balanceLitrosPorcentajesSolidos, cValor, Nothing)
                        End If
                End Select
                    'FIN ===========================================================


                    Case "bonificacionPenalizacion".ToUpper

                        ' As in test mode, this slot holds no object until ITEMCANTIDAD runs.
                        ' Field calls made before it fail as error 199.
                        If IsNothing(xlumGenerarLiquidacionReal.bonificacionPenalizacion) Then
                            ' This placeholder has the production element type. The first
                            ' production ITEMCANTIDAD replaces it.
                            Dim lub(0) As lumAFIP.BonificacionPenalizacionSolicitud
                            xlumGenerarLiquidacionReal.bonificacionPenalizacion = lub
                        End If

                        'INICIO ===========================================================
                        Select Case cSubCampo
                            ' Replaces the whole production array. Items filled earlier are lost,
                            ' and a count of 0 drops the list from the request.
                            Case "ITEMCANTIDAD"
                                ' Example: "0" sets the production list to Nothing, while "4"
                                ' builds four fresh items at indexes 0 to 3.
                                If CInt(cValor) = 0 Then
                                    xlumGenerarLiquidacionReal.bonificacionPenalizacion = Nothing
                                Else
                                    Dim lub(CInt(cValor) - 1) As lumAFIP.BonificacionPenalizacionSolicitud
                                    xlumGenerarLiquidacionReal.bonificacionPenalizacion = lub
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xlumGenerarLiquidacionReal.bonificacionPenalizacion(i) = New lumAFIP.BonificacionPenalizacionSolicitud
                                    Next
                                End If
                            ' Every name other than ITEMCANTIDAD is a field of the production item
                            ' at nIndice.
                            Case Else
                                If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubCampo = cSubCampo.Trim
                                    cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup is on the production
                                ' BonificacionPenalizacionSolicitud. Test and production items
                                ' never share a PropertyInfo.
                                loPropiedad = GetType(lumAFIP.BonificacionPenalizacionSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                If cTipoLinea = "SYSTEM.INT64" Then
                                    ' nIndice addresses the production array from the latest
                                    ' ITEMCANTIDAD. An index equal to the count, or a negative
                                    ' one, ends in error 199.
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.bonificacionPenalizacion(nIndice), CLng(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.bonificacionPenalizacion(nIndice), CInt(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                    loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.bonificacionPenalizacion(nIndice), Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.bonificacionPenalizacion(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                    lxVValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.bonificacionPenalizacion(nIndice), lxVValor, Nothing)
                                Else
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.bonificacionPenalizacion(nIndice), cValor, Nothing)
                                End If

                        End Select
                        'FIN ===========================================================


                    Case "conceptosBasicosMercadoExterno".ToUpper

                        ' The production external concepts object is created on first use and kept
                        ' until LIMPIAR.
                        If IsNothing(xlumGenerarLiquidacionReal.conceptosBasicosMercadoExterno) Then xlumGenerarLiquidacionReal.conceptosBasicosMercadoExterno = New lumAFIP.ConceptosBasicosMercadoSolicitud

                        'INICIO =========================================================
                        Select Case cSubCampo

                            Case Else
                                If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubCampo = cSubCampo.Trim
                                    cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup uses the production ConceptosBasicosMercadoSolicitud,
                                ' the type shared by the external and internal objects.
                                loPropiedad = GetType(lumAFIP.ConceptosBasicosMercadoSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                If cTipoLinea = "SYSTEM.INT64" Then
                                    ' Example: "250" on an Int64 field is stored on the production
                                    ' external object only.
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoExterno, CLng(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoExterno, CInt(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                    loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoExterno, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoExterno, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                    lxVValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoExterno, lxVValor, Nothing)
                                Else
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoExterno, cValor, Nothing)
                                End If
                        End Select
                        'FIN ===========================================================

                    Case "conceptosBasicosMercadoInterno".ToUpper

                        ' The production internal concepts object is separate from the external
                        ' one, even though both have the same type.
                        If IsNothing(xlumGenerarLiquidacionReal.conceptosBasicosMercadoInterno) Then xlumGenerarLiquidacionReal.conceptosBasicosMercadoInterno = New lumAFIP.ConceptosBasicosMercadoSolicitud

                        'INICIO =========================================================
                        Select Case cSubCampo

                            Case Else
                                If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubCampo = cSubCampo.Trim
                                    cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' Same type lookup as the production external branch. The target
                                ' on the lines below keeps the values on the internal side.
                                loPropiedad = GetType(lumAFIP.ConceptosBasicosMercadoSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                If cTipoLinea = "SYSTEM.INT64" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoInterno, CLng(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoInterno, CInt(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                    loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoInterno, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoInterno, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                    lxVValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoInterno, lxVValor, Nothing)
                                Else
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.conceptosBasicosMercadoInterno, cValor, Nothing)
                                End If
                        End Select
                        'FIN ===========================================================

                    Case "liquidacion".ToUpper

                        ' The production liquidacion object is created for every LIQUIDACION path,
                        ' before the child is chosen.
                        If IsNothing(xlumGenerarLiquidacionReal.liquidacion) Then xlumGenerarLiquidacionReal.liquidacion = New lumAFIP.LiquidacionSolicitud

                        ' The child routing is the same as in test mode: tambero, tambo,
                        ' condicionventa, ajuste and otrosimpuesto are handled first, then the
                        ' fields of LiquidacionSolicitud.
                        Select Case cSubCampo

                            Case "tambero".ToUpper

                                ' The production tambero also lives on the root request despite
                                ' the LIQUIDACION path.
                                If IsNothing(xlumGenerarLiquidacionReal.tambero) Then xlumGenerarLiquidacionReal.tambero = New lumAFIP.TamberoSolicitud

                                'INICIO =========================================================
                                Select Case cSubCampo2

                                    ' Every third segment under LIQUIDACION.TAMBERO is a field of
                                    ' the production TamberoSolicitud.
                                    Case Else
                                        If Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup uses the third segment on the production
                                        ' tambero type. An unknown name ends in error 199 with
                                        ' nothing stored.
                                        loPropiedad = GetType(lumAFIP.TamberoSolicitud).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            ' Example: "7" on an Int64 field stores 7 on the
                                            ' production tambero object, which sits on the root
                                            ' request.
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambero, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambero, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambero, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambero, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambero, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambero, cValor, Nothing)
                                        End If
                                End Select
                                'FIN ===========================================================

                            Case "tambo".ToUpper

                                ' The production tambo is created even when only its location is
                                ' being filled.
                                If IsNothing(xlumGenerarLiquidacionReal.tambo) Then xlumGenerarLiquidacionReal.tambo = New lumAFIP.Tambo

                                'INICIO =========================================================
                                Select Case cSubCampo2

                                    ' Production LIQUIDACION.TAMBO.UBICACIONTAMBO.field. The
                                    ' fourth segment names the field.
                                    Case "ubicaciontambo".ToUpper
                                        ' The production location is created inside the production
                                        ' tambo on first use and reused afterwards.
                                        If IsNothing(xlumGenerarLiquidacionReal.tambo.ubicacionTambo) Then xlumGenerarLiquidacionReal.tambo.ubicacionTambo = New lumAFIP.UbicacionTambo

                                        If Microsoft.VisualBasic.Right(cSubCampo3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo3 = cSubCampo3.Trim
                                            cSubCampo3 = cSubCampo3.Substring(0, cSubCampo3.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The fourth segment is looked up on the production
                                        ' UbicacionTambo, where the widest type ladder applies.
                                        loPropiedad = GetType(lumAFIP.UbicacionTambo).GetProperty(cSubCampo3, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo.ubicacionTambo, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo.ubicacionTambo, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            ' Int16 in the production location: "32767" fits,
                                            ' while "32768" overflows and ends as error 199.
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo.ubicacionTambo, CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.SINGLE" Then
                                            ' Single in production follows the machine culture,
                                            ' just as in test mode.
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo.ubicacionTambo, CSng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo.ubicacionTambo, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo.ubicacionTambo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo.ubicacionTambo, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo.ubicacionTambo, cValor, Nothing)
                                        End If

                                    Case Else
                                        ' Same exclusion as in test mode, so that NROTAMBOINTERNO
                                        ' keeps a "0" or "1" value as given.
                                        If cSubCampo2.ToUpper <> "NROTAMBOINTERNO" And Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup uses the third segment on the production
                                        ' Tambo. It writes to tambo itself, never to its location.
                                        loPropiedad = GetType(lumAFIP.Tambo).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            ' Int16 tambo fields in production use CShort, with
                                            ' the same range limit as in test mode.
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo, CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.tambo, cValor, Nothing)
                                        End If
                                End Select
                                'FIN ===========================================================

                            Case "condicionventa".ToUpper

                                'INICIO =========================================================
                                Select Case cSubCampo2
                                    ' condicionVenta has no default array in production either.
                                    ' ITEMCANTIDAD must come before its fields.
                                    Case "ITEMCANTIDAD"
                                        ' Production condicionVenta count. "0" removes the list
                                        ' from liquidacion, and any other whole number builds that
                                        ' many items.
                                        If CInt(cValor) = 0 Then
                                            xlumGenerarLiquidacionReal.liquidacion.condicionVenta = Nothing
                                        Else
                                            ' The element type is lumAFIP.CondicionVenta, matching
                                            ' the test branch's lumAFIPTest.CondicionVenta.
                                            Dim lucondicionVenta(CInt(cValor) - 1) As lumAFIP.CondicionVenta
                                            xlumGenerarLiquidacionReal.liquidacion.condicionVenta = lucondicionVenta
                                            For i As Integer = 0 To CInt(cValor) - 1
                                                xlumGenerarLiquidacionReal.liquidacion.condicionVenta(i) = New lumAFIP.CondicionVenta
                                            Next
                                        End If
                                    ' Third segments other than ITEMCANTIDAD are fields of the
                                    ' production item at nIndice.
                                    Case Else
                                        If Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup is on the production CondicionVenta type, and
                                        ' the write goes to the item that nIndice picks.
                                        loPropiedad = GetType(lumAFIP.CondicionVenta).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.condicionVenta(nIndice), CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.condicionVenta(nIndice), CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.condicionVenta(nIndice), CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.condicionVenta(nIndice), Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.condicionVenta(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.condicionVenta(nIndice), lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.condicionVenta(nIndice), cValor, Nothing)
                                            ' As in test mode, an empty descripcion becomes
                                            ' Nothing so the element is left out of the request.
                                            If cSubCampo2.ToUpper = "descripcion".ToUpper And cValor = "" Then
                                                ' Only descripcion has this rule. Other empty String
                                                ' fields of a production condicionVenta item keep
                                                ' "".
                                                xlumGenerarLiquidacionReal.liquidacion.condicionVenta(nIndice).descripcion = Nothing
                                            End If
                                        End If
                                End Select
                                'FIN ===========================================================

                            Case "ajuste".ToUpper

                                ' The production ajuste is created once and reused until LIMPIAR,
                                ' so its fields accumulate across calls.
                                If IsNothing(xlumGenerarLiquidacionReal.liquidacion.ajuste) Then xlumGenerarLiquidacionReal.liquidacion.ajuste = New lumAFIP.LiquidacionAjustadaSolicitud

                                'INICIO =========================================================
                                Select Case cSubCampo2

                                    ' Production LIQUIDACION.AJUSTE.TIPOAJUSTE is set by hand from
                                    ' the text, not through reflection.
                                    Case "tipoajuste".ToUpper

                                        ' Only 0/FISICO and 1/MONETARIO change tipoAjuste. Other
                                        ' values are ignored without an error.
                                        Select Case cValor.ToUpper
                                            ' Example: "fisico" is upper-cased and selects FISICO,
                                            ' while "2" matches nothing and the call still returns
                                            ' True.
                                            Case "0", "FISICO".ToUpper
                                                xlumGenerarLiquidacionReal.liquidacion.ajuste.tipoAjuste = lumAFIP.TipoAjuste.FISICO
                                            Case "1", "MONETARIO".ToUpper
                                                xlumGenerarLiquidacionReal.liquidacion.ajuste.tipoAjuste = lumAFIP.TipoAjuste.MONETARIO
                                        End Select
                                    ' Production LIQUIDACION.AJUSTE.FORMULARIOPAPEL.field. The
                                    ' paper form is created inside the production ajuste.
                                    Case "formulariopapel".ToUpper
                                        If IsNothing(xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel) Then xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel = New lumAFIP.LiquidacionAjustePapelSolicitud

                                        If Microsoft.VisualBasic.Right(cSubCampo3, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo3 = cSubCampo3.Trim
                                            cSubCampo3 = cSubCampo3.Substring(0, cSubCampo3.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The fourth segment is looked up on the production
                                        ' LiquidacionAjustePapelSolicitud.
                                        loPropiedad = GetType(lumAFIP.LiquidacionAjustePapelSolicitud).GetProperty(cSubCampo3, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel, CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste.formularioPapel, cValor, Nothing)
                                        End If
                                    ' The remaining third segments under AJUSTE are fields of the
                                    ' production LiquidacionAjustadaSolicitud.
                                    Case Else
                                        If Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup is on the production adjustment type. The
                                        ' paper form fields must go through FORMULARIOPAPEL
                                        ' instead.
                                        loPropiedad = GetType(lumAFIP.LiquidacionAjustadaSolicitud).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste, CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste, CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste, CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste, lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion.ajuste, cValor, Nothing)
                                        End If
                                End Select
                                'FIN ===========================================================

                            Case "otrosimpuesto".ToUpper

                                ' Production otroImpuesto, reached as LIQUIDACION.OTROSIMPUESTO
                                ' but stored on the root request.
                                If IsNothing(xlumGenerarLiquidacionReal.otroImpuesto) Then
                                    ' The production placeholder for otroImpuesto has one empty
                                    ' slot until ITEMCANTIDAD builds real items.
                                    Dim ai(0) As lumAFIP.OtroImpuestoSolicitud
                                    xlumGenerarLiquidacionReal.otroImpuesto = ai
                                End If

                                'INICIO ===========================================================
                                Select Case cSubCampo2
                                    ' Production OTROSIMPUESTO count. Sending it again drops the
                                    ' items already filled and builds fresh ones.
                                    Case "ITEMCANTIDAD"
                                        If CInt(cValor) = 0 Then
                                            xlumGenerarLiquidacionReal.otroImpuesto = Nothing
                                        Else
                                            ' A count of 2 declares ai(1), two production slots,
                                            ' each filled by the loop below.
                                            Dim ai(CInt(cValor) - 1) As lumAFIP.OtroImpuestoSolicitud
                                            xlumGenerarLiquidacionReal.otroImpuesto = ai
                                            For i As Integer = 0 To CInt(cValor) - 1
                                                xlumGenerarLiquidacionReal.otroImpuesto(i) = New lumAFIP.OtroImpuestoSolicitud
                                            Next
                                        End If
                                    ' Production tax fields come from the third segment and go to
                                    ' the item at nIndice.
                                    Case Else
                                        If Microsoft.VisualBasic.Right(cSubCampo2, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                            cSubCampo2 = cSubCampo2.Trim
                                            cSubCampo2 = cSubCampo2.Substring(0, cSubCampo2.Length - 2) & "specified"
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                                cValor = "F"
                                            Else
                                                cValor = "T"
                                            End If
                                        End If

                                        ' The lookup is on the production OtroImpuestoSolicitud,
                                        ' and the item is chosen by nIndice.
                                        loPropiedad = GetType(lumAFIP.OtroImpuestoSolicitud).GetProperty(cSubCampo2, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                        If cTipoLinea = "SYSTEM.INT64" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.otroImpuesto(nIndice), CLng(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.otroImpuesto(nIndice), CInt(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.otroImpuesto(nIndice), CShort(cValor), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.otroImpuesto(nIndice), Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.otroImpuesto(nIndice), DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                            lxVValor = False
                                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.otroImpuesto(nIndice), lxVValor, Nothing)
                                        Else
                                            loPropiedad.SetValue(xlumGenerarLiquidacionReal.otroImpuesto(nIndice), cValor, Nothing)
                                        End If
                                End Select
                                'FIN ===========================================================


                            Case Else
                                ' Production LIQUIDACION.field, with the field name in cSubCampo
                                ' and the NO rename applied to that segment.
                                If Microsoft.VisualBasic.Right(cSubCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                                    cSubCampo = cSubCampo.Trim
                                    cSubCampo = cSubCampo.Substring(0, cSubCampo.Length - 2) & "specified"
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                        cValor = "F"
                                    Else
                                        cValor = "T"
                                    End If
                                End If

                                ' The lookup is on the production LiquidacionSolicitud. The write
                                ' goes to the liquidacion object created at the start of this
                                ' Case.
                                loPropiedad = GetType(lumAFIP.LiquidacionSolicitud).GetProperty(cSubCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                                Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                                If cTipoLinea = "SYSTEM.INT64" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion, CLng(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT32" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion, CInt(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.INT16" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion, CShort(cValor), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                                    loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                                ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                                    lxVValor = False
                                    If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion, lxVValor, Nothing)
                                Else
                                    loPropiedad.SetValue(xlumGenerarLiquidacionReal.liquidacion, cValor, Nothing)
                                End If

                        End Select

                    ' The production remito list holds plain whole numbers on the root request.
                    Case "remito".ToUpper

                        'INICIO =========================================================
                        Select Case cSubCampo
                            ' ITEMCANTIDAD must come first for the production remito list too.
                            ' Resending it discards the stored numbers.
                            Case "ITEMCANTIDAD"
                                ' "0" drops the production remito list until a new non-zero count
                                ' is sent.
                                If CInt(cValor) = 0 Then
                                    xlumGenerarLiquidacionReal.remito = Nothing
                                Else
                                    ' A count of 3 declares luremito(2): three slots, each holding
                                    ' 0 until it is set.
                                    Dim luremito(CInt(cValor) - 1) As Int64
                                    xlumGenerarLiquidacionReal.remito = luremito
                                    For i As Integer = 0 To CInt(cValor) - 1
                                        xlumGenerarLiquidacionReal.remito(i) = 0
                                    Next
                                End If

                            Case Else
                                ' Stores the number at nIndice for any segment name other than
                                ' ITEMCANTIDAD.
                                xlumGenerarLiquidacionReal.remito(nIndice) = CLng(cValor)
                        End Select
                        'FIN ===========================================================

                    Case Else
                        ' Single-segment production paths. The NO redirect works on cCampo here.
                        If Microsoft.VisualBasic.Right(cCampo, 2).ToUpper = "NO" And (cValor.ToUpper = "VERDADERO" Or cValor.ToUpper = "FALSO" Or cValor.ToUpper = "V" Or cValor.ToUpper = "F" Or cValor.ToUpper = "T" Or cValor.ToUpper = "1" Or cValor.ToUpper = "0") Then
                            cCampo = cCampo.Trim
                            cCampo = cCampo.Substring(0, cCampo.Length - 2) & "specified"
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then
                                cValor = "F"
                            Else
                                cValor = "T"
                            End If
                        End If

                        ' Root fields of the production request. Group names matched above never
                        ' reach this lookup.
                        loPropiedad = GetType(lumAFIP.GenerarLiquidacionSolicitud).GetProperty(cCampo, Reflection.BindingFlags.IgnoreCase + Reflection.BindingFlags.Instance + Reflection.BindingFlags.Public)

                        Dim cTipoLinea As String = loPropiedad.PropertyType.FullName.ToUpper

                        If cTipoLinea = "SYSTEM.INT64" Then
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal, CLng(cValor), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.INT32" Then
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal, CInt(cValor), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.DECIMAL" Then
                            loNumberFormatInfoPropiedad = New System.Globalization.CultureInfo("en-US", False).NumberFormat
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal, Convert.ToDecimal(cValor, loNumberFormatInfoPropiedad), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.DATETIME" Then
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal, DateTime.ParseExact(cValor, "yyyyMMdd", Nothing), Nothing)
                        ElseIf cTipoLinea = "SYSTEM.BOOLEAN" Then
                            lxVValor = False
                            If cValor.ToUpper = "VERDADERO" Or cValor = "1" Or cValor.ToUpper = "V" Or cValor.ToUpper = "T" Then lxVValor = True
                            ' Production root Booleans, including any specified flag reached
                            ' through the NO redirect, are stored here.
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal, lxVValor, Nothing)
                        Else
                            loPropiedad.SetValue(xlumGenerarLiquidacionReal, cValor, Nothing)
                        End If

                End Select

            Catch ex As Exception
                ' Production failures use the same code 199 and the same message format as test
                ' mode. The function returns False, and values stored by earlier calls remain.
                iUltimoNumeroError = 199
                strUltimoMensajeError = ex.Message & " error propiedad" & cCampo & cSubCampo & cSubCampo2 & cSubCampo3 & nIndice.ToString
                ' This sets the shared return value to False. The error fields keep this failure
                ' until LIMPIAR clears them or another failure overwrites them.
                lRet = False
            End Try
        End If

        ' True unless an exception was caught. Unrecognised tipoAjuste values, or remito names
        ' other than ITEMCANTIDAD, are not reported as failures.
        Return lRet

    End Function

End Class
