Imports WSAFIPFEC

Partial Public Class Factura
    ''' <summary>
    ''' Reads one value from the last response stored for the operation named by cMetodo and returns
    ''' it as text. cTexto is a dotted path of up to four segments: section, property, sub-property
    ''' and sub-sub-property. nIndice selects the element of a top-level item array and nSubIndice
    ''' the element of a nested array. cValor is used only as the output file path when the section
    ''' is PDF. Any failure returns "" and sets iUltimoNumeroError to 199, with the exception text
    ''' in strUltimoMensajeError.
    ''' </summary>
    Friend Function cpe2LeerPropiedad(cMetodo As String, cTexto As String, cValor As String, nIndice As Integer, nSubIndice As Integer) As String
        Dim lOk As Boolean
        ' The four path segments start as "", so a path with fewer dots leaves the later ones
        ' empty. An empty segment passed to GetProperty finds no property, so a path that is too
        ' short fails with error 199 wherever that segment is read through reflection.
        Dim cApartado As String = ""
        Dim nPos As Integer
        Dim cPropiedad As String = ""
        Dim cSubPropiedad As String = ""
        Dim cSubSubPropiedad As String = ""
        ' cValorRetorno stays "" until the last step of a successful read. Writing a PDF, hitting
        ' an unmatched Case, or a throw before that step therefore returns this starting value.
        ' The plant lists are the one place where text is stored earlier.
        Dim cValorRetorno As String = ""
        ' Trim and uppercase before splitting so that each segment compares equal to the Case
        ' labels built with .ToUpper. The property lookups are case-insensitive, so uppercasing
        ' does not affect them. cMetodo is uppercased but not trimmed, so a method name with
        ' surrounding spaces matches no Case.
        cTexto = cTexto.Trim.ToUpper
        ' This line and the trim above run outside every Try. A Nothing cTexto or cMetodo throws
        ' NullReferenceException to the caller instead of becoming error 199.
        cMetodo = cMetodo.ToUpper

        ' lOk starts True and each Catch below sets it False. The returned string does not carry
        ' this flag.
        lOk = True
        ' Each of the four blocks peels off the text up to the first dot. For
        ' "ORIGEN.COORDENADASGPS.LATITUD" the result is cApartado "ORIGEN", cPropiedad
        ' "COORDENADASGPS", cSubPropiedad "LATITUD" and cSubSubPropiedad "". When no dot is left,
        ' the whole remainder goes into the current segment and every later segment stays "".
        nPos = cTexto.IndexOf(".")
        ' nPos is zero-based. For "CABECERA.NRO", IndexOf gives 8, Substring(0, 8) is "CABECERA",
        ' and Substring(9) leaves "NRO" for the next block.
        If nPos >= 0 Then
            ' A leading dot gives nPos 0, so Substring(0, 0) returns "" and ".X" yields an empty
            ' section. In a detail response that empty section reaches Case Else and fails with
            ' error 199. In a list response it matches nothing and returns "".
            cApartado = cTexto.Substring(0, nPos)
            ' A trailing dot leaves an empty remainder. "CABECERA." yields cApartado "CABECERA"
            ' and cPropiedad "", and the header read then fails with error 199 because no property
            ' has an empty name.
            cTexto = cTexto.Substring(nPos + 1)
        Else
            ' With no dot at all, the whole text is the section. "PDF", or a bare top-level name
            ' such as "X", arrives with cPropiedad, cSubPropiedad and cSubSubPropiedad all empty.
            cApartado = cTexto
            cTexto = ""
        End If
        ' Each block works on what the previous block left in cTexto, so the four blocks must run
        ' in this order. Reordering them would put segments into the wrong variables.
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            ' When this block finds no dot, cPropiedad gets the rest and cTexto becomes "". The
            ' third and fourth IndexOf calls then return -1, and both later segments end up ""
            ' with no further checks.
            cPropiedad = cTexto
            cTexto = ""
        End If
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cSubPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            ' Only the nested readers below use the third segment: COORDENADASGPS under truck
            ' ORIGEN, RAMAL under rail TRANSPORTE, COORDENADAS under producer localities and
            ' UNIDADMEDIDA under packaging types.
            cSubPropiedad = cTexto
            cTexto = ""
        End If
        ' The fourth segment takes everything up to the next dot. Any text after a fourth dot is
        ' dropped, so "A.B.C.D.E" reads as if it were "A.B.C.D".
        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cSubSubPropiedad = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            ' cSubSubPropiedad is read only by the LATITUD and LONGITUD branches of producer
            ' localities. Every other path ignores a fourth segment, so "CABECERA.X.Y.Z" reads the
            ' same value as "CABECERA.X", although the error text would list all four parts.
            cSubSubPropiedad = cTexto
            cTexto = ""
        End If
        ' The generic authorize and query names are resolved here to the truck or rail operation
        ' by cpeVersion: 20 selects automotor and 21 selects ferroviario. These lines must stay
        ' after the uppercasing above, and they must produce uppercased names so that they match
        ' the Case lists below. With any other cpeVersion the generic name is left as it is,
        ' matches no Case, and the method returns "" without setting an error.
        If cpeVersion = 20 And cMetodo.ToUpper = "cpeautorizar".ToUpper Then cMetodo = "cpeAutorizarcpeAutomotor".ToUpper
        ' Only the exact generic names are rewritten. Explicit names such as "AUTOMOTOR" or
        ' "DETALLEFERROVIARIO" select their branch whatever cpeVersion holds. At most one of the
        ' four lines takes effect, because a rewritten name no longer equals either generic name.
        If cpeVersion = 21 And cMetodo.ToUpper = "cpeautorizar".ToUpper Then cMetodo = "cpeAutorizarcpeFerroviario".ToUpper
        ' The same version switch applies to queries. With cpeVersion 20, "cpeConsultar" becomes
        ' the truck query and reads the truck detail response below, exactly as "DETALLEAUTOMOTOR"
        ' does.
        If cpeVersion = 20 And cMetodo.ToUpper = "cpeconsultar".ToUpper Then cMetodo = "cpeconsultarcpeAutomotor".ToUpper
        If cpeVersion = 21 And cMetodo.ToUpper = "cpeconsultar".ToUpper Then cMetodo = "cpeConsultarcpeFerroviario".ToUpper
        ' There is no Case Else here. An unknown method name returns "" and leaves the error
        ' fields untouched, so callers cannot tell it apart from an empty value.
        Select Case cMetodo
            ' Truck waybill detail. Sections map to the nested objects of the detail response.
            Case "automotor".ToUpper, "detalleautomotor".ToUpper, "cpeAutorizarcpeAutomotor".ToUpper, "cpeconsultarcpeAutomotor".ToUpper
                ' Modo picks both the proxy namespace and the stored response. Test uses CPE2TEST
                ' types with the xcpe2 fields, and any other mode uses CPE2 types with the
                ' xcpe2Real fields. The type given to GetType must match the type of the object
                ' passed to GetValue, so the two branches have to be changed together.
                If Modo = modoFiscal.Test Then
                    ' Each Try covers one mode of one operation. An exception inside it skips the
                    ' rest of that branch after the error fields are set, and only the final
                    ' Return runs afterwards.
                    Try
                        ' For a two-segment path such as "DESTINO.X", the section picks which
                        ' nested object of the truck detail response is read, and the second
                        ' segment names the property on it. The type given to GetType in each Case
                        ' has to be the declared type of that nested object.
                        Select Case cApartado
                            ' If the stored response exists but its cabecera is Nothing, GetValue
                            ' has no target object and throws. That is reported as error 199 like
                            ' an unknown property.
                            Case "cabecera".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                ' GetProperty with IgnoreCase lets the uppercased segment match
                                ' the proxy's mixed-case property name. An unknown name returns
                                ' Nothing, and calling GetValue on it throws, which lands in the
                                ' Catch as error 199.
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CabeceraRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                ' If no detail response has been stored yet, this field access
                                ' throws and is reported through the Catch like any other failure.
                                valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.cabecera, Nothing)
                                ' A property whose value is Nothing makes ToString throw, so an
                                ' absent field reports error 199 instead of returning "".
                                cValorRetorno = valor.ToString
                            ' If property X holds a Decimal or Date, ToString formats it with the
                            ' current culture. Callers that parse the returned text must use the
                            ' same culture settings.
                            Case "destinatario".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DestinatarioRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.destinatario, Nothing)
                                cValorRetorno = valor.ToString
                            ' If a property read this way holds an array or another object,
                            ' ToString returns its type name rather than its contents. This is why
                            ' TRANSPORTE.DOMINIO gets its own handling below.
                            Case "destino".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DestinoRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.destino, Nothing)
                                cValorRetorno = valor.ToString
                            ' Truck cargo data is typed DatosCargaAutomotorRespuesta. The rail
                            ' branch uses a different cargo type further down, so the two detail
                            ' branches cannot share this lookup.
                            Case "datoscarga".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DatosCargaAutomotorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.datosCarga, Nothing)
                                cValorRetorno = valor.ToString
                            ' A Boolean property comes back as "True" or "False", the text that
                            ' Boolean.ToString produces, not as a number.
                            Case "intervinientes".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.IntervinientesAutomotorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.intervinientes, Nothing)
                                cValorRetorno = valor.ToString
                            ' "ORIGEN.COORDENADASGPS" with no third segment leaves cSubPropiedad
                            ' "" and fails with error 199. The same happens for any GPS read when
                            ' origen or its coordenadasGPS is Nothing.
                            Case "origen".ToUpper
                                ' Under ORIGEN, COORDENADASGPS sits one level deeper, so the third
                                ' segment names the property, as in
                                ' "ORIGEN.COORDENADASGPS.LATITUD". Any other second segment is
                                ' read directly from the origin object.
                                Select Case cPropiedad
                                    Case "coordenadasGPS".ToUpper
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CoordenadasGPSRespuesta).GetProperty(cSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.origen.coordenadasGPS, Nothing)
                                        cValorRetorno = valor.ToString
                                    ' Every second segment except COORDENADASGPS reaches this
                                    ' branch. A bare "ORIGEN" arrives here with an empty
                                    ' cPropiedad, so it fails with error 199 rather than returning
                                    ' the origin as a whole.
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.OrigenAutomotorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.origen, Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            ' Like every named nested section, RETIROPRODUCTOR needs a property
                            ' segment. "RETIROPRODUCTOR" alone reaches this Case with an empty
                            ' cPropiedad and fails; it never falls through to the top-level Case
                            ' Else.
                            Case "retiroproductor".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.RetiroProductorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.retiroProductor, Nothing)
                                cValorRetorno = valor.ToString
                            ' Reading .dominio needs a transporte object. If transporte is
                            ' Nothing, the DOMINIO read throws and the call ends with error 199,
                            ' just as the reflection branch does.
                            Case "transporte".ToUpper
                                Select Case cPropiedad
                                    ' dominio is an array of strings, so it is joined with single
                                    ' spaces instead of being read through reflection. Two entries
                                    ' "X" and "Y" come back as "X Y".
                                    Case "dominio".ToUpper
                                        cValorRetorno = Join(xcpe2DetalleAutomotorRespuesta.transporte.dominio, " ")
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.TransporteAutomotorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta.transporte, Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            ' PDF is checked before Case Else, so the bytes are written to disk
                            ' instead of being turned into text. cValor is the target path, and
                            ' WriteAllBytes creates or overwrites the file. The return value stays
                            ' "" on success. A missing pdf array makes WriteAllBytes throw
                            ' ArgumentNullException, which is reported as error 199.
                            Case "PDF".ToUpper
                                System.IO.File.WriteAllBytes(cValor, xcpe2DetalleAutomotorRespuesta.pdf)
                            Case Else
                                ' Single-segment paths fall here and read a top-level property of
                                ' the whole detail response, using the section name as the
                                ' property name.
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DetalleAutomotorRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleAutomotorRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        ' Error 199 covers every failure in this method: unknown property, index
                        ' out of range, missing object or value, and file write errors.
                        iUltimoNumeroError = 199
                        ' The path parts and nIndice are appended without separators. For the path
                        ' "DESTINO.PLANTA" with nIndice 0 the message ends in " error
                        ' propiedadDESTINOPLANTA0". Only the Catch blocks set the error fields, so
                        ' a successful read leaves any earlier values in place.
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    ' The production branch accepts the same paths as the test branch, with CPE2
                    ' types and the xcpe2Real truck detail response.
                    Try
                        ' Callers use one path syntax for both modes, and only Modo decides which
                        ' branch runs. The section labels and nesting here must therefore stay in
                        ' step with the test branch above.
                        Select Case cApartado
                            Case "cabecera".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CabeceraRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                ' The production field is separate from the test field. If this
                                ' field holds Nothing, for example because responses were stored
                                ' only while Modo was Test, the read fails with error 199.
                                valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.cabecera, Nothing)
                                cValorRetorno = valor.ToString
                            Case "destinatario".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DestinatarioRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.destinatario, Nothing)
                                cValorRetorno = valor.ToString
                            Case "destino".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DestinoRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.destino, Nothing)
                                cValorRetorno = valor.ToString
                            Case "datoscarga".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DatosCargaAutomotorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.datosCarga, Nothing)
                                cValorRetorno = valor.ToString
                            Case "intervinientes".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.IntervinientesAutomotorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.intervinientes, Nothing)
                                cValorRetorno = valor.ToString
                            ' As in test mode, the GPS coordinates of the origin need a third
                            ' segment naming the property.
                            Case "origen".ToUpper
                                Select Case cPropiedad
                                    Case "coordenadasGPS".ToUpper
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CoordenadasGPSRespuesta).GetProperty(cSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.origen.coordenadasGPS, Nothing)
                                        cValorRetorno = valor.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.OrigenAutomotorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.origen, Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            Case "retiroproductor".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.RetiroProductorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.retiroProductor, Nothing)
                                cValorRetorno = valor.ToString
                            Case "transporte".ToUpper
                                Select Case cPropiedad
                                    ' Same joining of the dominio array as in test mode.
                                    Case "dominio".ToUpper
                                        cValorRetorno = Join(xcpe2RealDetalleAutomotorRespuesta.transporte.dominio, " ")
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.TransporteAutomotorRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta.transporte, Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            ' This writes the pdf of the production truck detail response. With
                            ' Modo set to Test, the same path writes the pdf of the test response
                            ' instead.
                            Case "PDF".ToUpper
                                System.IO.File.WriteAllBytes(cValor, xcpe2RealDetalleAutomotorRespuesta.pdf)
                            Case Else
                                ' Named sections are matched first. A top-level property whose
                                ' name equals one of the labels above, such as CABECERA, can never
                                ' be reached as a single-segment path here; it goes to its own
                                ' Case and fails there for lack of a property segment.
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DetalleAutomotorRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleAutomotorRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Rail waybill detail. Unlike the truck case, ORIGEN has no GPS sub-level, and
            ' TRANSPORTE has RAMAL one level deeper.
            Case "ferroviario".ToUpper, "detalleferroviario".ToUpper, "cpeAutorizarcpeFerroviario".ToUpper, "cpeConsultarcpeFerroviario".ToUpper
                ' CABECERA, DESTINATARIO and DESTINO reuse the header, recipient and destination
                ' types of the truck branch. Cargo, participants, origin and transport have
                ' rail-specific types.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "cabecera".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CabeceraRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta.cabecera, Nothing)
                                cValorRetorno = valor.ToString
                            Case "destinatario".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DestinatarioRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta.destinatario, Nothing)
                                cValorRetorno = valor.ToString
                            Case "destino".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DestinoRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta.destino, Nothing)
                                cValorRetorno = valor.ToString
                            Case "datoscarga".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DatosCargaFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta.datosCarga, Nothing)
                                cValorRetorno = valor.ToString
                            Case "intervinientes".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.IntervinientesFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta.intervinientes, Nothing)
                                cValorRetorno = valor.ToString
                            ' Rail ORIGEN has no nested level, so "ORIGEN.X" reads X straight from
                            ' origen and any third segment is ignored. A GPS path written for
                            ' trucks is looked up as a property of OrigenFerroviariaRespuesta
                            ' instead.
                            Case "origen".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.OrigenFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta.origen, Nothing)
                                cValorRetorno = valor.ToString
                            ' "TRANSPORTE.RAMAL" with no third segment leaves the property name
                            ' empty and fails with error 199. A ramal object that is Nothing also
                            ' fails with error 199.
                            Case "transporte".ToUpper
                                Select Case cPropiedad
                                    ' "TRANSPORTE.RAMAL.X" reads property X of the ramal object,
                                    ' so the third segment names the property.
                                    Case "ramal".ToUpper
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.Ramal).GetProperty(cSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta.transporte.ramal, Nothing)
                                        cValorRetorno = valor.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.TransporteFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta.transporte, Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            ' cValor is the file path, and the return value stays "" after
                            ' writing.
                            Case "PDF".ToUpper
                                System.IO.File.WriteAllBytes(cValor, xcpe2DetalleFerroviarioRespuesta.pdf)
                            ' A single segment such as "X" reads X from the rail detail response
                            ' as a whole. The names accepted here come from
                            ' DetalleFerroviariaRespuesta, so they can differ from those in the
                            ' truck Case Else.
                            Case Else
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DetalleFerroviariaRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2DetalleFerroviarioRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    ' The production rail branch mirrors the test branch, with CPE2 types and the
                    ' xcpe2Real rail detail response.
                    Try
                        ' The method name picks truck or rail, not the stored data. Calling a rail
                        ' name when only a truck response was stored reads whatever the rail field
                        ' holds, or fails with error 199 if it is Nothing.
                        Select Case cApartado
                            Case "cabecera".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CabeceraRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta.cabecera, Nothing)
                                cValorRetorno = valor.ToString
                            Case "destinatario".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DestinatarioRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta.destinatario, Nothing)
                                cValorRetorno = valor.ToString
                            Case "destino".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DestinoRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta.destino, Nothing)
                                cValorRetorno = valor.ToString
                            Case "datoscarga".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DatosCargaFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta.datosCarga, Nothing)
                                cValorRetorno = valor.ToString
                            Case "intervinientes".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.IntervinientesFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta.intervinientes, Nothing)
                                cValorRetorno = valor.ToString
                            Case "origen".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.OrigenFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta.origen, Nothing)
                                cValorRetorno = valor.ToString
                            Case "transporte".ToUpper
                                Select Case cPropiedad
                                    ' RAMAL is matched before Case Else, so the ramal object
                                    ' itself is never converted with ToString. Only one of its
                                    ' properties, named by the third segment, is returned.
                                    Case "ramal".ToUpper
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.Ramal).GetProperty(cSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta.transporte.ramal, Nothing)
                                        cValorRetorno = valor.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.TransporteFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta.transporte, Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            Case "PDF".ToUpper
                                System.IO.File.WriteAllBytes(cValor, xcpe2RealDetalleFerroviarioRespuesta.pdf)
                            Case Else
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DetalleFerroviariaRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealDetalleFerroviarioRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Province lookup list. "PROVINCIA.ITEMCANTIDAD" returns the array length, and any
            ' other property is read from element nIndice. Arrays are zero-based, so valid indexes
            ' run from 0 to ITEMCANTIDAD minus 1. An index outside that range throws and becomes
            ' error 199.
            Case "cpeconsultarprovincia".ToUpper, "consultarprovincia".ToUpper
                ' In each mode the list comes from its own response field. "PROVINCIA.X" with
                ' nIndice 2 reads X of the third province in that field.
                If Modo = modoFiscal.Test Then
                    Try
                        ' A section other than PROVINCIA matches nothing and returns "" without an
                        ' error.
                        Select Case cApartado
                            Case "provincia".ToUpper
                                ' A bare "PROVINCIA" leaves cPropiedad empty, which is not
                                ' ITEMCANTIDAD. It therefore goes to the element read and fails
                                ' with error 199 instead of returning the count.
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        ' An empty list gives "0". A list that is Nothing throws
                                        ' and is reported as error 199.
                                        cValorRetorno = xcpe2ConsultarProvinciasRespuesta.provincia.Length.ToString
                                    Case Else
                                        ' The element type CodigoDescripcion is shared by
                                        ' provinces, grain types, localities by province and units
                                        ' of measure. The same property names therefore work on
                                        ' all four lists.
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CodigoDescripcion).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2ConsultarProvinciasRespuesta.provincia(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "provincia".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        ' The test and production fields are separate. A count
                                        ' taken in one mode says nothing about which indexes are
                                        ' valid in the other.
                                        cValorRetorno = xcpe2RealConsultarProvinciasRespuesta.provincia.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CodigoDescripcion).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarProvinciasRespuesta.provincia(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Plant list, read with the same ITEMCANTIDAD and nIndice rules over PlantaResponse
            ' elements.
            Case "cpeconsultarplanta".ToUpper, "consultarplanta".ToUpper, "cpeconsultarplantas".ToUpper, "consultarplantas".ToUpper
                ' Four spellings reach this list: singular or plural, with or without the cpe
                ' prefix. Its elements are PlantaResponse objects rather than CodigoDescripcion.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "planta".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2ConsultarPlantasRespuesta.planta.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.PlantaResponse).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        ' The whole element is converted before the property read,
                                        ' so an out-of-range nIndice or a Nothing element already
                                        ' fails here. If this succeeds and GetValue then throws,
                                        ' cValorRetorno still holds this element text until the
                                        ' Catch below clears it.
                                        cValorRetorno = xcpe2ConsultarPlantasRespuesta.planta(nIndice).ToString
                                        valor = propiedad1.GetValue(xcpe2ConsultarPlantasRespuesta.planta(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        ' Clearing here keeps the rule that a failed read returns "", even though
                        ' element text was stored before GetValue ran.
                        cValorRetorno = ""
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "planta".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarPlantasRespuesta.planta.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.PlantaResponse).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        cValorRetorno = xcpe2RealConsultarPlantasRespuesta.planta(nIndice).ToString
                                        valor = propiedad1.GetValue(xcpe2RealConsultarPlantasRespuesta.planta(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        cValorRetorno = ""
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Grain type list, read with the same ITEMCANTIDAD and nIndice rules over code and
            ' description entries.
            Case "cpeconsultartipograno".ToUpper, "consultartipograno".ToUpper, "cpeconsultagrano".ToUpper, "consultagrano".ToUpper, "cpeconsultatipograno".ToUpper, "consultatipograno".ToUpper, "consultatipograno".ToUpper, "cpeconsultagrano".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            ' "GRANO.X" with nIndice 1 reads X of the second grain entry. A
                            ' section spelled TIPOGRANO matches nothing here and returns ""
                            ' without setting an error.
                            Case "grano".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2ConsultarTiposGranoRespuesta.grano.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CodigoDescripcion).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2ConsultarTiposGranoRespuesta.grano(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "grano".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarTiposGranoRespuesta.grano.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CodigoDescripcion).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarTiposGranoRespuesta.grano(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Localities of a province, read with the same list rules.
            Case "cpeConsultarLocalidadProvincia".ToUpper, "ConsultarLocalidadProvincia".ToUpper
                ' This list also uses the section LOCALIDAD, as the producer localities below do.
                ' The method name alone decides which response is read and whether a COORDENADAS
                ' level exists.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "localidad".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2ConsultarLocalidadesPorProvincia.localidad.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CodigoDescripcion).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2ConsultarLocalidadesPorProvincia.localidad(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "localidad".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarLocalidadesPorProvincia.localidad.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CodigoDescripcion).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarLocalidadesPorProvincia.localidad(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If

            ' Producer localities hold a nested coordenadas array. nIndice selects the locality
            ' and nSubIndice the coordinate entry, and both must be in range.
            Case "cpeConsultarLocalidadesPorProductor".ToUpper, "ConsultarLocalidadesPorProductor".ToUpper, "cpeconsultarLocalidadesProductor".ToUpper, "consultarLocalidadesProductor".ToUpper
                ' nIndice and nSubIndice together address one coordinate. With nIndice 1 and
                ' nSubIndice 0, the reads below use localidad(1).coordenadas(0). Both indexes are
                ' zero-based, and they are checked only by the array access itself.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "localidad".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        ' LOCALIDAD.ITEMCANTIDAD gives the number of localities,
                                        ' for example "2", and ignores both indexes.
                                        cValorRetorno = xcpe2ConsultarLocalidadesProductorRespuesta.localidad.Length.ToString
                                    ' Three path forms apply under coordenadas.
                                    ' "LOCALIDAD.COORDENADAS.ITEMCANTIDAD" counts the entries of
                                    ' locality nIndice. "LOCALIDAD.COORDENADAS.LATITUD.X" and
                                    ' "LOCALIDAD.COORDENADAS.LONGITUD.X" read property X of that
                                    ' point, so they need all four segments. Any other third
                                    ' segment is read from coordinate entry nSubIndice itself.
                                    Case "coordenadas".ToUpper
                                        Select Case cSubPropiedad
                                            Case "itemcantidad".ToUpper
                                                ' The coordinate count uses nIndice only. nSubIndice
                                                ' may hold any value when asking how many
                                                ' coordinates locality nIndice has.
                                                cValorRetorno = xcpe2ConsultarLocalidadesProductorRespuesta.localidad(nIndice).coordenadas.Length.ToString
                                            Case "latitud".ToUpper
                                                ' The fourth segment names the Coordenada property.
                                                ' With a three-segment path it is "", GetProperty
                                                ' returns Nothing and the read fails with error 199.
                                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.GMS).GetProperty(cSubSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                Dim valor As Object
                                                ' With nIndice 2 and nSubIndice 1,
                                                ' "LOCALIDAD.COORDENADAS.LATITUD.X" reads X of
                                                ' localidad(2).coordenadas(1).latitud. A latitud
                                                ' that is Nothing makes GetValue throw, which gives
                                                ' error 199.
                                                valor = propiedad1.GetValue(xcpe2ConsultarLocalidadesProductorRespuesta.localidad(nIndice).coordenadas(nSubIndice).latitud, Nothing)
                                                cValorRetorno = valor.ToString
                                            ' LONGITUD mirrors LATITUD: it uses the same GMS type
                                            ' and needs the same four-segment form.
                                            Case "longitud".ToUpper
                                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.GMS).GetProperty(cSubSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                Dim valor As Object
                                                valor = propiedad1.GetValue(xcpe2ConsultarLocalidadesProductorRespuesta.localidad(nIndice).coordenadas(nSubIndice).longitud, Nothing)
                                                cValorRetorno = valor.ToString
                                            Case Else
                                                ' CoordenadasGPS is the type read for a coordinate
                                                ' entry, and the third segment names its property.
                                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CoordenadasGPSSolicitud).GetProperty(cSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                Dim valor As Object
                                                ' Here the fourth segment is ignored. A property of
                                                ' the coordinate entry that is named ITEMCANTIDAD,
                                                ' LATITUD or LONGITUD is never read through this
                                                ' branch, because the Cases above catch those names
                                                ' first.
                                                valor = propiedad1.GetValue(xcpe2ConsultarLocalidadesProductorRespuesta.localidad(nIndice).coordenadas(nSubIndice), Nothing)
                                                cValorRetorno = valor.ToString
                                        End Select
                                    Case Else
                                        ' Any other second segment is a property of locality
                                        ' nIndice itself.
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.LocalidadProductor).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        ' "LOCALIDAD.X" reads X of localidad(nIndice), ignoring
                                        ' nSubIndice and any later segments. An out-of-range
                                        ' nIndice throws IndexOutOfRangeException, which is
                                        ' reported as error 199.
                                        valor = propiedad1.GetValue(xcpe2ConsultarLocalidadesProductorRespuesta.localidad(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    ' The production branch for producer localities accepts the same path forms,
                    ' with CPE2 types.
                    Try
                        ' The production branch has the same three levels over the production
                        ' producer-locality response. GMS and CoordenadasGPSSolicitud here are the
                        ' CPE2 types, which must match that field's element types.
                        Select Case cApartado
                            Case "localidad".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarLocalidadesProductorRespuesta.localidad.Length.ToString
                                    Case "coordenadas".ToUpper
                                        Select Case cSubPropiedad
                                            Case "itemcantidad".ToUpper
                                                cValorRetorno = xcpe2RealConsultarLocalidadesProductorRespuesta.localidad(nIndice).coordenadas.Length.ToString
                                            Case "latitud".ToUpper
                                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.GMS).GetProperty(cSubSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                Dim valor As Object
                                                valor = propiedad1.GetValue(xcpe2RealConsultarLocalidadesProductorRespuesta.localidad(nIndice).coordenadas(nSubIndice).latitud, Nothing)
                                                cValorRetorno = valor.ToString
                                            Case "longitud".ToUpper
                                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.GMS).GetProperty(cSubSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                Dim valor As Object
                                                valor = propiedad1.GetValue(xcpe2RealConsultarLocalidadesProductorRespuesta.localidad(nIndice).coordenadas(nSubIndice).longitud, Nothing)
                                                cValorRetorno = valor.ToString
                                            Case Else
                                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CoordenadasGPSSolicitud).GetProperty(cSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                Dim valor As Object
                                                valor = propiedad1.GetValue(xcpe2RealConsultarLocalidadesProductorRespuesta.localidad(nIndice).coordenadas(nSubIndice), Nothing)
                                                cValorRetorno = valor.ToString
                                        End Select

                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.LocalidadProductor).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarLocalidadesProductorRespuesta.localidad(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Rail waybills by operative number. The response holds a cartaPorte list, a PDF and
            ' top-level properties of the summary.
            Case "ConsultacpeFerroviariaPorNroOperativo".ToUpper, "cpeconsultacpeFerroviariaPorNroOperativo".ToUpper
                ' The section accepts CARTAPORTE or CARTAPORTES. Entries are
                ' ConsultaOperativoCPEFerroviariaRespuesta objects, while single-segment paths
                ' read the CartaPorteFerroviariaResumenRespuesta summary itself.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        ' Counts the cartaPorte entries. Any other property is
                                        ' read from entry nIndice.
                                        cValorRetorno = xcpe2CartaPorteFerroviarioResumenRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.ConsultaOperativoCPEFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        ' When ITEMCANTIDAD returns "4", nIndice 0 to 3 are valid.
                                        ' nIndice 4 throws IndexOutOfRangeException, and for
                                        ' "CARTAPORTE.X" the message ends in " error
                                        ' propiedadCARTAPORTEX4".
                                        valor = propiedad1.GetValue(xcpe2CartaPorteFerroviarioResumenRespuesta.cartaPorte(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            ' Same PDF handling as the detail responses: cValor is the file path
                            ' and "" is returned on success.
                            Case "PDF".ToUpper
                                System.IO.File.WriteAllBytes(cValor, xcpe2CartaPorteFerroviarioResumenRespuesta.pdf)
                            Case Else
                                ' A single section names a top-level property of the summary
                                ' response.
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CartaPorteFerroviariaResumenRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2CartaPorteFerroviarioResumenRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealCartaPorteFerroviarioResumenRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.ConsultaOperativoCPEFerroviariaRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealCartaPorteFerroviarioResumenRespuesta.cartaPorte(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            Case "PDF".ToUpper
                                System.IO.File.WriteAllBytes(cValor, xcpe2RealCartaPorteFerroviarioResumenRespuesta.pdf)
                            Case Else
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CartaPorteFerroviariaResumenRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealCartaPorteFerroviarioResumenRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Waybills pending resolution: a cartaPorte list of CPEResumenRespuesta entries plus
            ' top-level properties of the response.
            Case "cpeconsultarcpePPendientesDeResolucion".ToUpper, "consultarcpePPendientesDeResolucion".ToUpper
                ' This response has no PDF Case. "PDF" therefore falls to Case Else and is looked
                ' up as a top-level property of ConsultarCPEPPendientesDeResolucionRespuesta. It
                ' either fails with error 199 or returns ToString text, and no file is written to
                ' cValor.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2ConsultarcpePPendientesDeResolucionRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CPEResumenRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        ' Entries are CPEResumenRespuesta, the same element type
                                        ' as in the destination query below. A property path that
                                        ' works on one list works on the other.
                                        valor = propiedad1.GetValue(xcpe2ConsultarcpePPendientesDeResolucionRespuesta.cartaPorte(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            Case Else
                                ' A single section names a top-level property of the
                                ' pending-resolution response.
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.ConsultarCPEPPendientesDeResolucionRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2ConsultarcpePPendientesDeResolucionRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarcpePPendientesDeResolucionRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CPEResumenRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarcpePPendientesDeResolucionRespuesta.cartaPorte(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            Case Else
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.ConsultarCPEPPendientesDeResolucionRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealConsultarcpePPendientesDeResolucionRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Waybills by destination use the same CPEResumenRespuesta element type as the pending
            ' list, with the same ITEMCANTIDAD and nIndice rules.
            Case "cpeconsultarcpePPendientesDestino".ToUpper, "consultarcpePPendientesDestino".ToUpper, "cpeconsultarPorDestino".ToUpper, "consultarPorDestino".ToUpper
                ' The names ending in "PPendientesDestino" and in "PorDestino", with or without
                ' the cpe prefix, all read the same destination response. Like the pending list,
                ' it has no PDF Case.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2ConsultarcpePorDestinoRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CPEResumenRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2ConsultarcpePorDestinoRespuesta.cartaPorte(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            Case Else
                                ' The type comes from the stored object at run time rather than
                                ' from a fixed type. If the field is Nothing, GetType() throws
                                ' NullReferenceException before any lookup, and the call ends with
                                ' error 199.
                                Dim propiedad1 As System.Reflection.PropertyInfo = xcpe2ConsultarcpePorDestinoRespuesta.GetType().GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2ConsultarcpePorDestinoRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarcpePorDestinoRespuesta.cartaPorte.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CPEResumenRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarcpePorDestinoRespuesta.cartaPorte(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                            Case Else
                                ' Production uses the same run-time lookup. The property names
                                ' accepted here follow whatever type the production destination
                                ' field holds.
                                Dim propiedad1 As System.Reflection.PropertyInfo = xcpe2RealConsultarcpePorDestinoRespuesta.GetType().GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealConsultarcpePorDestinoRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' All these operation names read the same stored response, xcpe2CartaPorteRespuesta in
            ' test mode or xcpe2RealCartaPorteRespuesta otherwise. Any one of the names reaches
            ' the same value.
            Case "informarcontingencia".ToUpper, "cpeInformarContingencia".ToUpper, "cartaporte".ToUpper, "cerrarcontingencia".ToUpper, "cpecerrarContingencia".ToUpper, "cpecerrarContingenciaFerroviara".ToUpper, "anularcpe".ToUpper, "cpeAnularcpe".ToUpper, "cpeRegresarAOrigen".ToUpper, "cpeRegresarAOrigenAutomotor".ToUpper, "cpeRegresarAOrigenFerroviario".ToUpper, "cartaporte".ToUpper, "cpeCartaCorte".ToUpper
                If Modo = modoFiscal.Test Then
                    Try
                        ' A bare "CABECERA" or "CARTAPORTE" reaches this Case with an empty
                        ' cPropiedad and fails with error 199. It never falls to the top-level
                        ' Case Else.
                        Select Case cApartado
                            ' The CARTAPORTE and CABECERA sections both read from the response
                            ' header, so "CARTAPORTE.X" and "CABECERA.X" return the same value.
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper, "cabecera".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CabeceraRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2CartaPorteRespuesta.cabecera, Nothing)
                                cValorRetorno = valor.ToString
                            ' The response's pdf bytes go to the file named in cValor. An empty or
                            ' invalid path, or a folder that does not exist, makes WriteAllBytes
                            ' throw, which is reported as error 199.
                            Case "PDF".ToUpper
                                System.IO.File.WriteAllBytes(cValor, xcpe2CartaPorteRespuesta.pdf)
                            ' Any other single section names a top-level property of the shared
                            ' CartaPorteRespuesta.
                            Case Else
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CartaPorteRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2CartaPorteRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "cartaporte".ToUpper, "cartaportes".ToUpper, "cabecera".ToUpper
                                Dim cPropiedad1 As String = cPropiedad
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CabeceraRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealCartaPorteRespuesta.cabecera, Nothing)
                                cValorRetorno = valor.ToString
                            Case "PDF".ToUpper
                                System.IO.File.WriteAllBytes(cValor, xcpe2RealCartaPorteRespuesta.pdf)
                            Case Else
                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CartaPorteRespuesta).GetProperty(cApartado, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                Dim valor As Object
                                valor = propiedad1.GetValue(xcpe2RealCartaPorteRespuesta, Nothing)
                                cValorRetorno = valor.ToString
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If

            ' Addresses for a tax ID, read with the usual ITEMCANTIDAD and nIndice list rules over
            ' DomicilioPUCRespuesta entries.
            Case "consultarDomiciliosPorCUIT".ToUpper, "cpeconsultarDomiciliosPorCUIT".ToUpper, "consultarDomicilioPorCUIT".ToUpper, "cpeconsultarDomicilioPorCUIT".ToUpper
                ' Test mode reads xcpeConsultarDomiciliosPorCUITRespuesta and production reads
                ' xcpe2RealConsultarDomiciliosPorCUITRespuesta. Section DOMICILIO with nIndice 0
                ' reads the first address.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "domicilio".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        ' An empty address list gives "0", and then every element
                                        ' read fails with error 199 whatever nIndice is.
                                        cValorRetorno = xcpeConsultarDomiciliosPorCUITRespuesta.domicilio.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.DomicilioPUCRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpeConsultarDomiciliosPorCUITRespuesta.domicilio(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "domicilio".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarDomiciliosPorCUITRespuesta.domicilio.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.DomicilioPUCRespuesta).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarDomiciliosPorCUITRespuesta.domicilio(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Units of measure, read as a list of code and description entries.
            Case "ConsultarUnidadesMedida".ToUpper, "cpeConsultarUnidadesMedida".ToUpper
                ' UNIDADMEDIDA is one section word. "UNIDADMEDIDA.X" reads X of unit nIndice,
                ' while "UNIDAD.MEDIDA.X" is parsed as section UNIDAD, matches nothing, and
                ' returns "" without setting an error.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "unidadmedida".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2ConsultarUnidadesMedidaRespuesta.unidadMedida.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CodigoDescripcion).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2ConsultarUnidadesMedidaRespuesta.unidadMedida(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "unidadmedida".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarUnidadesMedidaRespuesta.unidadMedida.Length.ToString
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CodigoDescripcion).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarUnidadesMedidaRespuesta.unidadMedida(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
            ' Each packaging type carries a nested unidadMedida list. nIndice selects the
            ' packaging type and nSubIndice the unit.
            Case "ConsultarTipoEmbalaje".ToUpper, "cpeConsultarTipoEmbalaje".ToUpper
                ' Labels are built with ToUpper, so TIPOEMBALAJE matches however the caller
                ' capitalises it. The top-level list and each nested unidadMedida list have their
                ' own ITEMCANTIDAD.
                If Modo = modoFiscal.Test Then
                    Try
                        Select Case cApartado
                            Case "tipoEmbalaje".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2ConsultarTiposEmbalajeRespuesta.tipoEmbalaje.Length.ToString
                                    ' "TIPOEMBALAJE.UNIDADMEDIDA.ITEMCANTIDAD" counts the units of
                                    ' packaging type nIndice. Any other third segment names a
                                    ' property of unit nSubIndice.
                                    Case "unidadmedida".ToUpper
                                        Select Case cSubPropiedad
                                            Case "itemcantidad".ToUpper
                                                ' If packaging type 1 holds three units,
                                                ' "TIPOEMBALAJE.UNIDADMEDIDA.ITEMCANTIDAD" with
                                                ' nIndice 1 returns "3". nSubIndice 0 to 2 are then
                                                ' valid for that type.
                                                cValorRetorno = xcpe2ConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice).unidadMedida.Length.ToString
                                            Case Else
                                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.CodigoDescripcion).GetProperty(cSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                Dim valor As Object
                                                ' The error text includes nIndice but not
                                                ' nSubIndice. Out-of-range unit indexes therefore
                                                ' produce the same message ending for every
                                                ' nSubIndice value.
                                                valor = propiedad1.GetValue(xcpe2ConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice).unidadMedida(nSubIndice), Nothing)
                                                cValorRetorno = valor.ToString
                                        End Select
                                    Case Else
                                        ' Any other second segment is a property of packaging type
                                        ' nIndice itself.
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2TEST.TipoEmbalajeUnidadMedida).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2ConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                Else
                    Try
                        Select Case cApartado
                            Case "tipoEmbalaje".ToUpper
                                Select Case cPropiedad
                                    Case "itemcantidad".ToUpper
                                        cValorRetorno = xcpe2RealConsultarTiposEmbalajeRespuesta.tipoEmbalaje.Length.ToString
                                    ' Same nested unit rules as in test mode, over the xcpe2Real
                                    ' response.
                                    Case "unidadmedida".ToUpper
                                        Select Case cSubPropiedad
                                            Case "itemcantidad".ToUpper
                                                cValorRetorno = xcpe2RealConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice).unidadMedida.Length.ToString
                                            Case Else
                                                Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.CodigoDescripcion).GetProperty(cSubPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                                Dim valor As Object
                                                ' The production unit read takes
                                                ' tipoEmbalaje(nIndice).unidadMedida(nSubIndice)
                                                ' from the production response, typed
                                                ' CPE2.CodigoDescripcion like the other code lists.
                                                valor = propiedad1.GetValue(xcpe2RealConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice).unidadMedida(nSubIndice), Nothing)
                                                cValorRetorno = valor.ToString
                                        End Select
                                    Case Else
                                        Dim propiedad1 As System.Reflection.PropertyInfo = GetType(CPE2.TipoEmbalajeUnidadMedida).GetProperty(cPropiedad, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim valor As Object
                                        valor = propiedad1.GetValue(xcpe2RealConsultarTiposEmbalajeRespuesta.tipoEmbalaje(nIndice), Nothing)
                                        cValorRetorno = valor.ToString
                                End Select
                        End Select
                    Catch ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = ex.Message & " error propiedad" & cApartado & cPropiedad & cSubPropiedad & cSubSubPropiedad & nIndice.ToString
                        lOk = False
                    End Try
                End If
        End Select

        ' The result is "" after a PDF write, after an unmatched method or section, and after any
        ' error. Only iUltimoNumeroError tells an error apart, and since success does not reset
        ' it, callers have to clear it before the call to rely on it.
        Return cValorRetorno
    End Function
End Class
