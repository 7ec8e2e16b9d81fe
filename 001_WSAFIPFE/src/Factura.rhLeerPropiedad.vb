Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.ServiceModel.Channels
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports System.Xml.Xsl
Imports System.IO


Partial Public Class Factura

#Region "QUARILOR"
    ''' <summary>
    ''' Reads one value from the last stored delivery-note service response, chosen by cMetodo and a
    ''' dotted path in cTexto, and returns it as text. Test mode reads the rhAFIPTest types and the
    ''' xrh fields; any other mode reads the rhAFIP types and the xrhReal fields. cValor is used
    ''' only as a file path, where the path asks for a QR image. nIndice selects a zero-based array
    ''' entry. An unknown method or path returns an empty string. Failures also return an empty
    ''' string and set error 199.
    ''' </summary>
    Friend Function rhLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        ' The four segment slots hold the cut path in order, from the outermost name to the
        ' innermost. They start empty, so a path with fewer segments leaves the deeper slots as
        ' empty strings. An empty slot matches no named Case below and adds nothing to the error
        ' message.
        Dim cTextoMetodo As String = ""
        Dim cTextoMetodo1 As String = ""
        Dim cTextoMetodo2 As String = ""
        Dim cTextoMetodo3 As String = ""
        ' Holds the position of the next dot in what is left of the path, or -1 when IndexOf finds
        ' none. Each of the four cuts below reads it again on the shrinking remainder.
        Dim nIndiceTexto As Integer
        ' Most branches share this slot for the raw value fetched by reflection. It is turned into
        ' text only at the end of each branch, so the runtime type of the value decides how
        ' ToString formats the result.
        Dim oValor As Object = Nothing
        Dim bResultado As Boolean

        'LIMPIO ESPACIOS EN BLANCO
        cTexto = cTexto.Trim.ToUpper
        ' This is the default result. An unmatched method, an unmatched path, a failure caught
        ' below and the QR file writes all return this empty string.
        rhLeerPropiedad = ""
        ' The path above and the method name here are both upper-cased, so they can be compared
        ' with the upper-cased literals in the cases below. Reflection lookups then match property
        ' names through IgnoreCase. Example: " remito.Viaje " becomes "REMITO.VIAJE".
        cMetodo = cMetodo.ToUpper
        bResultado = True

        'EXTRAIGO NOMBRES DE DADA TEXTO DE METODOS Y PROPIEDAD
        nIndiceTexto = cTexto.IndexOf(".")
        ' The path is cut left to right at most four times, into cTextoMetodo, cTextoMetodo1,
        ' cTextoMetodo2 and cTextoMetodo3. Example: "REMITO.VIAJE.VEHICULO.DOMINIOVEHICULO" gives
        ' REMITO, VIAJE, VEHICULO and DOMINIOVEHICULO. Segments the path does not reach stay
        ' empty. With five or more segments, everything after the fourth dot is dropped without
        ' any error. An empty path leaves all four segments empty.
        If nIndiceTexto >= 0 Then
            'SI CONTIENE EL TEXTO INICIAL REMOVIDO, EN CASO CONTRARIO ES UNA SOLA PROPIEDAD
            cTextoMetodo = cTexto.Substring(0, nIndiceTexto)
            ' The dot itself is skipped, so the rest starts after it. A trailing dot leaves an
            ' empty next segment: "REMITO." gives REMITO and an empty second segment. A leading
            ' dot leaves an empty first segment: ".QR" gives an empty first segment and QR as the
            ' second. An empty first segment matches no named case, falls to a property lookup
            ' with an empty name, and ends in error 199.
            cTexto = cTexto.Substring(nIndiceTexto + 1)
        Else
            'SOLO TEXTO ES LA PROPIEDAD
            cTextoMetodo = cTexto
            ' With no dot, the whole rest is this segment and cTexto becomes empty. The later cuts
            ' then find no dot, and their segments stay empty.
            cTexto = ""
        End If
        ' The second cut works on the remainder the first cut left. Example:
        ' REMITO.VIAJE.VEHICULO.DOMINIOVEHICULO leaves VIAJE.VEHICULO.DOMINIOVEHICULO, whose first
        ' dot is at index 5. That gives VIAJE here and leaves VEHICULO.DOMINIOVEHICULO.
        nIndiceTexto = cTexto.IndexOf(".")
        If nIndiceTexto >= 0 Then
            'SI CONTIENE EL TEXTO INICIAL REMOVIDO, EN CASO CONTRARIO ES UNA SOLA PROPIEDAD
            cTextoMetodo1 = cTexto.Substring(0, nIndiceTexto)
            ' When the dot is the last character, the start index equals the string length.
            ' Substring accepts that start and returns an empty string, so a trailing dot gives an
            ' empty next segment instead of raising.
            cTexto = cTexto.Substring(nIndiceTexto + 1)
        Else
            'SOLO TEXTO ES LA PROPIEDAD
            cTextoMetodo1 = cTexto
            cTexto = ""
        End If
        ' The third cut continues the example. VEHICULO.DOMINIOVEHICULO has its dot at index 8,
        ' which gives VEHICULO for cTextoMetodo2 and leaves DOMINIOVEHICULO.
        nIndiceTexto = cTexto.IndexOf(".")
        If nIndiceTexto >= 0 Then
            'SI CONTIENE EL TEXTO INICIAL REMOVIDO, EN CASO CONTRARIO ES UNA SOLA PROPIEDAD
            cTextoMetodo2 = cTexto.Substring(0, nIndiceTexto)
            cTexto = cTexto.Substring(nIndiceTexto + 1)
        Else
            'SOLO TEXTO ES LA PROPIEDAD
            cTextoMetodo2 = cTexto
            cTexto = ""
        End If
        ' The fourth and last cut. In the example DOMINIOVEHICULO has no dot, so it becomes
        ' cTextoMetodo3 whole. Apart from the error message, only the vehicle branch of the
        ' single-note Test query reads this fourth segment.
        nIndiceTexto = cTexto.IndexOf(".")
        If nIndiceTexto >= 0 Then
            'SI CONTIENE EL TEXTO INICIAL REMOVIDO, EN CASO CONTRARIO ES UNA SOLA PROPIEDAD
            cTextoMetodo3 = cTexto.Substring(0, nIndiceTexto)
            ' With five segments, for example A.B.C.D.E, cTexto keeps E after this line and
            ' nothing reads it again.
            cTexto = cTexto.Substring(nIndiceTexto + 1)
        Else
            'SOLO TEXTO ES LA PROPIEDAD
            cTextoMetodo3 = cTexto
            cTexto = ""
        End If

        ' Each Case lists the rc and rh spellings of one service call, and some list singular and
        ' plural forms as well. Both sides are upper-cased, so the caller's casing does not
        ' matter. A name that matches no Case falls through and returns the empty string set
        ' above, with no error set. Select Case runs only the first Case that matches, so a name
        ' listed under two Cases is served by the earlier one.
        Select Case cMetodo
            ' These Case expressions are ToUpper calls, not constants. Select Case therefore
            ' evaluates them one after another at run time until one equals cMetodo, so the order
            ' of the Cases is also their precedence. cMetodo and each literal go through the same
            ' ToUpper, so they are converted alike under the current culture.
            Case "rhConsultarReceptorValidos".ToUpper, "rhConsultarReceptoresValidos".ToUpper, "rcConsultarReceptorValidos".ToUpper, "rcConsultarReceptoresValidos".ToUpper
                ' Test mode reads rhAFIPTest types and the xrh response fields. The Else branch
                ' mirrors it with rhAFIP types and the xrhReal fields. PropertyInfo.GetValue
                ' raises when the object is not of the type the property came from, so a
                ' PropertyInfo from one set must only be used with an object of the same set. Any
                ' change must be made in both branches.
                If Modo = ModoFiscal.Test Then
                    ' One Try covers every read in this mode branch. An exception from reflection,
                    ' from array indexing or from a member holding Nothing therefore ends in the
                    ' same Catch, with the same error code.
                    Try
                        ' The first segment chooses between the error array and a direct property
                        ' of the whole response.
                        Select Case cTextoMetodo
                            Case "arrayErrores".ToUpper, "Errores".ToUpper
                                ' The second segment is either the count keyword or the name of
                                ' one property of a single error entry.
                                Select Case cTextoMetodo1
                                    ' ERRORES.ITEMCANTIDAD returns the number of error entries.
                                    ' Valid indices for the other names are 0 to that count minus
                                    ' 1. Example: a count of "2" allows nIndice 0 and 1. This
                                    ' branch has no Nothing check, so an absent array takes the
                                    ' error path instead of returning "0".
                                    Case "itemcantidad".ToUpper
                                        ' CStr turns the array Length into plain digits. The count
                                        ' touches no entry, so nIndice is ignored on this path,
                                        ' and nSubIndice is ignored throughout the method.
                                        rhLeerPropiedad = CStr(xrhRespuestaConsultarReceptoresValidos.arrayErrores.Length)
                                    Case Else
                                        ' Any other second segment names a CodigoDescripcionType
                                        ' property of the entry at nIndice. GetProperty returns
                                        ' Nothing for an unknown name, and the GetValue call on it
                                        ' then raises, which ends in error 199. An nIndice past
                                        ' the end raises IndexOutOfRangeException and ends the
                                        ' same way.
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The second argument of GetValue is the index list of an
                                        ' indexed property. Nothing is passed because these are
                                        ' plain properties. nIndice picks the array entry before
                                        ' any property is read.
                                        Dim oValor1 As Object = pi.GetValue(xrhRespuestaConsultarReceptoresValidos.arrayErrores(nIndice), Nothing)
                                        ' A property that holds Nothing raises
                                        ' NullReferenceException on ToString. An empty optional
                                        ' field of an error entry therefore shows up as error 199,
                                        ' not as an empty string.
                                        rhLeerPropiedad = oValor1.ToString
                                End Select
                            Case Else
                                ' A one-segment path names a property of the whole response. An
                                ' array property yields its type name, such as System.String[],
                                ' not its items. Arrays are reached through the ITEMCANTIDAD and
                                ' index branches above.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.consultarReceptoresValidosReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' If no response has been stored, the target passed to GetValue is
                                ' Nothing. GetValue then raises TargetException for an instance
                                ' property, and the Catch records it as error 199.
                                oValor = pi.GetValue(xrhRespuestaConsultarReceptoresValidos, Nothing)
                                ' ToString uses the current culture of the process for numbers and
                                ' dates. A decimal 1234.5 can come back as "1234,5" under a
                                ' comma-decimal culture, so callers parsing the text must use the
                                ' same culture. A property holding Nothing raises here, so an
                                ' absent optional field is reported as error 199 rather than as an
                                ' empty string.
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        ' Every failure in this method uses the same code, 199, so the code alone
                        ' does not tell which step failed; the message does. The two error fields
                        ' are written only on failure, and a later successful read leaves the
                        ' previous error in place. Callers must clear or compare them before
                        ' trusting them. The return value stays empty here, because in each path
                        ' the assignment is the last step before the exception could occur.
                        iUltimoNumeroError = 199
                        ' The segments are joined with no separator, followed by nIndice. Example:
                        ' a failed read of "ERRORES.CODIGOX" at index 1 gives the exception text,
                        ' then " error propiedad", then "ERRORESCODIGOX1". Empty segments add
                        ' nothing, so a one-segment path "FOO" at index 0 ends in "FOO0".
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' This is the production copy of the Test block above. Its Catch writes the
                    ' same code and the same message layout, so the error fields alone do not show
                    ' which mode was active.
                    Try
                        Select Case cTextoMetodo
                            Case "arrayErrores".ToUpper, "Errores".ToUpper
                                Select Case cTextoMetodo1
                                    Case "itemcantidad".ToUpper
                                        ' Production count of error entries; same rules as the
                                        ' Test branch, read from the xrhReal response.
                                        rhLeerPropiedad = CStr(xrhrealRespuestaConsultarReceptoresValidos.arrayErrores.Length)
                                    Case Else
                                        ' Production entry read, using the rhAFIP type so that it
                                        ' matches the xrhReal response object.
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' A negative nIndice raises IndexOutOfRangeException just
                                        ' as an index past the end does. Both end in error 199,
                                        ' and the message ends with the index that was asked for.
                                        Dim oValor1 As Object = pi.GetValue(xrhrealRespuestaConsultarReceptoresValidos.arrayErrores(nIndice), Nothing)
                                        rhLeerPropiedad = oValor1.ToString
                                End Select
                            Case Else
                                ' GetProperty returns Nothing for a name the production return
                                ' type does not have. The GetValue call that follows then raises,
                                ' and the Catch records error 199 with the joined path in the
                                ' message.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.consultarReceptoresValidosReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhrealRespuestaConsultarReceptoresValidos, Nothing)
                                ' Only ToString is applied. Enum values come back as their member
                                ' names, Boolean values as True or False, and numbers and dates in
                                ' the current culture.
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' The stored error description is returned directly; the mode and the path are
            ' ignored.
            Case "rcErrorDescripcion1".ToUpper, "rhErrorDescripcion1".ToUpper

                ' The stored value comes back without any lookup or Try, so these two names never
                ' set error 199.
                rhLeerPropiedad = rcErrorDescripcion1

            ' The stored error code is returned directly; the mode and the path are ignored.
            Case "rcErrorCodigo1".ToUpper, "rhErrorCodigo1".ToUpper

                ' This is the same direct return as the description above. Nothing in this method
                ' writes either stored field, so both show whatever the class stored before the
                ' call.
                rhLeerPropiedad = rcErrorCodigo1

            ' Status query. Both modes accept the same three path forms: a count of status
            ' entries, one property of a status entry, or one property of the whole response.
            Case "rcConsultarRemitoEstado".ToUpper, "rhConsultarRemitoEstado".ToUpper
                ' Test pairs rhAFIPTest.InfoEstadoRemitoType with
                ' xrhrespuestaconsultarEstadoremito. Production pairs rhAFIP.InfoEstadoRemitoType
                ' with xrhRealrespuestaconsultarEstadoremito. A type must not be mixed with the
                ' other mode's response, or GetValue raises.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "estado".ToUpper, "estados".ToUpper, "arrayestado".ToUpper, "arrayrestados".ToUpper, "arrayestados".ToUpper
                                ' ESTADOS.ITEMCANTIDAD returns the number of status entries.
                                ' ESTADOS.<name> reads an InfoEstadoRemitoType property of entry
                                ' nIndice, counting from zero.
                                Select Case cTextoMetodo1
                                    Case "itemcantidad".ToUpper
                                        ' There is no Nothing check here. A stored response
                                        ' without a status array, or no stored response, ends in
                                        ' error 199 instead of returning "0".
                                        rhLeerPropiedad = CStr(xrhrespuestaconsultarEstadoremito.arrayEstados.Length)
                                    Case Else
                                        ' An unknown property name, or an index at or above the
                                        ' count, ends in error 199.
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.InfoEstadoRemitoType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim oValor1 As Object = pi.GetValue(xrhrespuestaconsultarEstadoremito.arrayEstados(nIndice), Nothing)
                                        ' Example: ESTADOS.<name> with nIndice 0 reads the first
                                        ' status entry. With a count of "4", nIndice 3 is the last
                                        ' valid entry and 4 ends in error 199.
                                        rhLeerPropiedad = oValor1.ToString
                                End Select
                            Case Else
                                ' A first segment other than the five status aliases is read as a
                                ' property of the whole status response. A name that does not
                                ' exist there ends in error 199.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.ConsultarEstadosRemitoReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhrespuestaconsultarEstadoremito, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "estado".ToUpper, "estados".ToUpper, "arrayestado".ToUpper, "arrayrestados".ToUpper, "arrayestados".ToUpper
                                Select Case cTextoMetodo1
                                    Case "itemcantidad".ToUpper
                                        ' The production count comes from the xrhReal response.
                                        ' Like the Test count, it has no Nothing check, so an
                                        ' absent array raises.
                                        rhLeerPropiedad = CStr(xrhRealrespuestaconsultarEstadoremito.arrayEstados.Length)
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.InfoEstadoRemitoType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production entry read takes its type from rhAFIP, so
                                        ' GetValue accepts the xrhReal entry. Indexing rules match
                                        ' the Test branch.
                                        Dim oValor1 As Object = pi.GetValue(xrhRealrespuestaconsultarEstadoremito.arrayEstados(nIndice), Nothing)
                                        rhLeerPropiedad = oValor1.ToString
                                End Select
                            Case Else
                                ' A production top-level read on ConsultarEstadosRemitoReturnType.
                                ' An absent stored response raises TargetException and becomes
                                ' error 199.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.ConsultarEstadosRemitoReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRealrespuestaconsultarEstadoremito, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' All six spellings read the same stored field, xrhrespuestaconsultarremitoemisor
            ' (xrhRealrespuestaconsultarremitoemisor in production). The by-issuer, by-authorizer
            ' and by-receiver forms therefore share their paths and data.
            Case "rcConsultarRemitoPorEmisor".ToUpper, "rcConsultarRemitoPorAutorizador".ToUpper,
                 "rcConsultarRemitoPorReceptor".ToUpper, "rhConsultarRemitoPorEmisor".ToUpper,
                 "rhConsultarRemitoPorAutorizador".ToUpper, "rhConsultarRemitoPorReceptor".ToUpper
                ' Test reads xrhrespuestaconsultarremitoemisor with rhAFIPTest types. Production
                ' reads xrhRealrespuestaconsultarremitoemisor with rhAFIP types. Both accept the
                ' same path forms.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            ' REMITOS.ITEMCANTIDAD returns the number of notes in the response.
                            ' REMITOS.<name> reads an InfoRemitoType property of entry nIndice.
                            ' Example: a count of "3" allows nIndice 0 to 2.
                            Case "remito".ToUpper, "remitos".ToUpper, "arrayremito".ToUpper, "arrayremitos".ToUpper
                                Select Case cTextoMetodo1
                                    Case "itemcantidad".ToUpper
                                        ' Unlike the goods and legend counts further down, this
                                        ' count has no Nothing check. An absent array raises and
                                        ' ends in error 199.
                                        rhLeerPropiedad = CStr(xrhrespuestaconsultarremitoemisor.arrayRemitos.Length)
                                    Case Else
                                        ' An unknown property name makes GetProperty return
                                        ' Nothing, and the GetValue call on it raises. The result
                                        ' is error 199 with a message ending in the joined
                                        ' segments and nIndice.
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.InfoRemitoType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        Dim oValor1 As Object = pi.GetValue(xrhrespuestaconsultarremitoemisor.arrayRemitos(nIndice), Nothing)
                                        ' Example: REMITOS.<name> with nIndice 2 reads the third
                                        ' note in the array. A property that holds Nothing raises
                                        ' on ToString and is reported as error 199.
                                        rhLeerPropiedad = oValor1.ToString
                                End Select
                            Case Else
                                ' A top-level read on ConsultarRemitosReturnType, used for any
                                ' first segment other than the four note-array aliases. An
                                ' array-valued property yields its type name, not its items.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.ConsultarRemitosReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhrespuestaconsultarremitoemisor, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "remito".ToUpper, "remitos".ToUpper, "arrayremito".ToUpper, "arrayremitos".ToUpper
                                Select Case cTextoMetodo1
                                    Case "itemcantidad".ToUpper
                                        ' The production count of notes. Like the Test count, it
                                        ' has no Nothing check, so a response without notes ends
                                        ' in error 199 rather than "0".
                                        rhLeerPropiedad = CStr(xrhRealrespuestaconsultarremitoemisor.arrayRemitos.Length)
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.InfoRemitoType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production entry read takes its type from
                                        ' rhAFIP.InfoRemitoType, so it matches the xrhReal note
                                        ' objects. It follows the same zero-based indexing.
                                        Dim oValor1 As Object = pi.GetValue(xrhRealrespuestaconsultarremitoemisor.arrayRemitos(nIndice), Nothing)
                                        rhLeerPropiedad = oValor1.ToString
                                End Select
                            Case Else
                                ' A production top-level read on ConsultarRemitosReturnType, for
                                ' first segments that are not note-array aliases.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.ConsultarRemitosReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRealrespuestaconsultarremitoemisor, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

            ' The single-note query and the last-issued query read the same stored response, so
            ' the path forms below apply to both.
            Case "rcConsultarRemito".ToUpper, "rhConsultarRemito".ToUpper, "rcconsultarUltimoRemitoEmitido".ToUpper, "rhconsultarUltimoRemitoEmitido".ToUpper

                ' Test reads xrhRespuestaConsultarRemito with rhAFIPTest types. Production reads
                ' xrhRealRespuestaConsultarRemito with rhAFIP types.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            ' A first segment of QR writes the image bytes to the file path in
                            ' cValor and returns an empty string. File.WriteAllBytes creates the
                            ' file or overwrites an existing one. A Nothing QR array, an empty or
                            ' invalid path or a missing folder raises and ends in error 199.
                            Case "qr".ToUpper
                                ' An empty result comes back both when the bytes were written and
                                ' when the write failed. Callers tell the two apart only through
                                ' iUltimoNumeroError and strUltimoMensajeError.
                                File.WriteAllBytes(cValor, xrhRespuestaConsultarRemito.remitoOutput.qr)
                            ' EVENTO.<name> reads a CodigoDescripcionType property of the event.
                            ' GetValue raises when the event is Nothing, which ends in error 199.
                            Case "evento".ToUpper
                                ' This Select Case has only Case Else. Every second segment, an
                                ' empty one included, is taken as the property name on the event
                                ' object.
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        oValor = pi.GetValue(xrhRespuestaConsultarRemito.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select

                            ' REMITO and REMITOOUTPUT are aliases for the output block. The second
                            ' segment chooses the part inside it.
                            Case "remito".ToUpper, "remitooutput".ToUpper
                                ' Here the second segment chooses among the QR image, the note
                                ' body, goods lines, contingencies, legends, receptor type, trip
                                ' data, authorization data, or any other RemitoOutputType
                                ' property.
                                Select Case cTextoMetodo1
                                    ' REMITO.QR saves the same bytes as a top-level QR, to the
                                    ' path in cValor, and returns an empty string.
                                    Case "qr".ToUpper
                                        File.WriteAllBytes(cValor, xrhRespuestaConsultarRemito.remitoOutput.qr)

                                    ' REMITO.REMITO.<name> and its aliases read a RemitoBaseType
                                    ' property of the note body.
                                    Case "remito".ToUpper, "remitooutput".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                ' Example: REMITO.REMITO.<name> looks up <name> on
                                                ' RemitoBaseType and reads it from
                                                ' remitoOutput.remito. A path that stops at
                                                ' REMITO.REMITO leaves the name empty and ends in
                                                ' error 199.
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIPTest.RemitoBaseType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                oValor = pi1.GetValue(xrhRespuestaConsultarRemito.remitoOutput.remito, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    ' For goods lines, ITEMCANTIDAD returns "0" when the array is
                                    ' Nothing, so a loop from 0 to count minus 1 runs no times for
                                    ' a note without goods. Any other third segment reads a
                                    ' MercaderiaType property of the line at nIndice.
                                    Case "arraymercaderia".ToUpper, "arraymercaderias".ToUpper, "mercaderia".ToUpper, "mercaderias".ToUpper
                                        ' The third segment is either the count keyword or the
                                        ' name of one MercaderiaType property of a goods line.
                                        Select Case cTextoMetodo2
                                            Case "itemcantidad".ToUpper
                                                ' Only the array is checked. If remitoOutput or
                                                ' remito is Nothing, this access raises and error
                                                ' 199 is set.
                                                If xrhRespuestaConsultarRemito.remitoOutput.remito.arrayMercaderia Is Nothing Then
                                                    ' Returning "0" instead of raising lets a caller run
                                                    ' its count loop safely on a note without goods
                                                    ' lines.
                                                    rhLeerPropiedad = "0"
                                                Else
                                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarRemito.remitoOutput.remito.arrayMercaderia.Length)
                                                End If
                                            Case Else
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIPTest.MercaderiaType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' Goods lines are read with the path
                                                ' REMITO.MERCADERIAS.<name> and nIndice. Example:
                                                ' with a count of "3", nIndice 0, 1 and 2 read the
                                                ' three lines, and 3 ends in error 199.
                                                oValor = pi1.GetValue(xrhRespuestaConsultarRemito.remitoOutput.remito.arrayMercaderia(nIndice), Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    ' Contingencies hang directly off remitoOutput, not off remito
                                    ' as goods lines do. The count is "0" when the array is
                                    ' absent.
                                    Case "arraycontingencia".ToUpper, "arraycontingencias".ToUpper, "contingencia".ToUpper, "contingencias".ToUpper
                                        Select Case cTextoMetodo2
                                            Case "itemcantidad".ToUpper
                                                ' Only the contingency array is checked. An absent
                                                ' remitoOutput still raises on this access and sets
                                                ' error 199.
                                                If xrhRespuestaConsultarRemito.remitoOutput.arrayContingencias Is Nothing Then
                                                    rhLeerPropiedad = "0"
                                                Else
                                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarRemito.remitoOutput.arrayContingencias.Length)
                                                End If

                                            Case Else
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIPTest.ContingenciaType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' Example: REMITO.CONTINGENCIAS.<name> with nIndice
                                                ' 1 reads the second contingency in
                                                ' remitoOutput.arrayContingencias.
                                                oValor = pi1.GetValue(xrhRespuestaConsultarRemito.remitoOutput.arrayContingencias(nIndice), Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select


                                    ' Legends follow the contingency pattern: the count is "0"
                                    ' when the array is absent, and otherwise LeyendaType
                                    ' properties are read from the item at nIndice.
                                    Case "arrayleyendas".ToUpper, "arrayleyendas".ToUpper, "leyenda".ToUpper, "leyendas".ToUpper
                                        Select Case cTextoMetodo2
                                            Case "itemcantidad".ToUpper
                                                ' Only the legends array is checked. An absent
                                                ' remitoOutput raises here and ends in error 199.
                                                If xrhRespuestaConsultarRemito.remitoOutput.arrayLeyendas Is Nothing Then
                                                    rhLeerPropiedad = "0"
                                                Else
                                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarRemito.remitoOutput.arrayLeyendas.Length)
                                                End If
                                            Case Else
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIPTest.LeyendaType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' Example: REMITO.LEYENDAS.<name> with nIndice 0
                                                ' reads the first legend. A property that holds
                                                ' Nothing raises on ToString and ends in error 199.
                                                oValor = pi1.GetValue(xrhRespuestaConsultarRemito.remitoOutput.arrayLeyendas(nIndice), Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select
                                    ' TIPORECEPTOR always returns an empty string in this branch.
                                    Case "tiporeceptor".ToUpper
                                        ' No lookup runs here, so this path can never raise or set
                                        ' an error.
                                        rhLeerPropiedad = ""
                                    ' VIAJE.<name> reads a ViajeType property.
                                    ' VIAJE.VEHICULO.<name> goes into the vehicle, whose Item
                                    ' holds rail or road data.
                                    Case "viaje".ToUpper

                                        ' Under VIAJE, the third segment either opens the vehicle,
                                        ' whose data needs a cast, or names a plain ViajeType
                                        ' property read by reflection.
                                        Select Case cTextoMetodo2
                                            Case "VEHICULO".ToUpper

                                                ' Each cast is tried on its own Try. Item holds
                                                ' either rail or road data, so the cast that does
                                                ' not match its type raises and leaves that field
                                                ' Nothing. If viaje, vehiculo or Item is Nothing,
                                                ' both fields end Nothing and the result stays
                                                ' empty. Failures caught here only clear the field;
                                                ' they never set error 199.
                                                Try
                                                    ' These fields are class members. Both are
                                                    ' reassigned on every call that reaches this point,
                                                    ' in the Try or in the Catch, so a vehicle from an
                                                    ' earlier note never carries over into this read.
                                                    xrhferroviario = CType(xrhRespuestaConsultarRemito.remitoOutput.remito.viaje.vehiculo.Item, rhAFIPTest.FerroviarioType)
                                                Catch ex As Exception
                                                    xrhferroviario = Nothing
                                                End Try

                                                Try
                                                    ' CType to a class that the object is not raises
                                                    ' InvalidCastException, and this Catch absorbs it.
                                                    ' The road field is set independently of whether the
                                                    ' rail cast above succeeded.
                                                    xrhautomotor = CType(xrhRespuestaConsultarRemito.remitoOutput.remito.viaje.vehiculo.Item, rhAFIPTest.AutomotorType)
                                                Catch ex As Exception
                                                    xrhautomotor = Nothing
                                                End Try

                                                ' Rail data: locomotive or wagon IDs are joined with
                                                ' no separator. Example: {"L1","L2"} gives "L1L2",
                                                ' so the caller cannot split the result back into
                                                ' IDs. Any other fourth segment leaves the result
                                                ' unchanged.
                                                If xrhferroviario Is Nothing Then
                                                Else
                                                    ' Example: REMITO.VIAJE.VEHICULO.LOCOMOTORA joins
                                                    ' the locomotive IDs. REMITO.VIAJE.VEHICULO alone
                                                    ' leaves the fourth segment empty, matches nothing,
                                                    ' and returns an empty string with no error.
                                                    Select Case cTextoMetodo3

                                                        ' ARRAYIDLOCOMOTORA, LOCOMOTORA and IDLOCOMOTORA are
                                                        ' three spellings of the same locomotive read.
                                                        Case "arrayidlocomotora".ToUpper, "locomotora".ToUpper, "idlocomotora".ToUpper
                                                            rhLeerPropiedad = String.Join("", xrhferroviario.arrayIdLocomotora)
                                                        ' Wagon IDs are joined the same way as locomotive
                                                        ' IDs, with no separator. ARRAYIDVAGON, VAGON and
                                                        ' IDVAGON all match.
                                                        Case "arrayIdVagon".ToUpper, "vagon".ToUpper, "idvagon".ToUpper
                                                            rhLeerPropiedad = String.Join("", xrhferroviario.arrayIdVagon)

                                                    End Select
                                                End If
                                                ' Road data. This block runs after the rail block,
                                                ' so if both fields were set, a name matched here
                                                ' would replace the rail result.
                                                If xrhautomotor Is Nothing Then
                                                Else
                                                    ' The fourth segment chooses the trailer plates, the
                                                    ' driver key or the vehicle plate from the road
                                                    ' data.
                                                    Select Case cTextoMetodo3

                                                        ' Trailer plates are joined with no separator.
                                                        ' Example: {"A1","B2"} gives "A1B2".
                                                        Case "arrayDominioAcoplado".ToUpper, "DominioAcoplado".ToUpper, "idlocomotora".ToUpper
                                                            rhLeerPropiedad = String.Join("", xrhautomotor.arrayDominioAcoplado)
                                                        Case "cuitConductor".ToUpper
                                                        ' DOMINIOVEHICULO returns the stored plate string as
                                                        ' it is.
                                                        Case "dominioVehiculo".ToUpper
                                                            ' No ToString is applied, so the plate string goes
                                                            ' back exactly as the response holds it.
                                                            rhLeerPropiedad = xrhautomotor.dominioVehiculo

                                                    End Select
                                                End If
                                            Case Else
                                                ' Any other third segment under VIAJE is read as a
                                                ' ViajeType property. An absent viaje raises here
                                                ' and ends in error 199.
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIPTest.ViajeType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' Example: REMITO.VIAJE.<name>, for any name other
                                                ' than VEHICULO, reads that ViajeType property from
                                                ' remitoOutput.remito.viaje. Any fourth segment is
                                                ' ignored.
                                                oValor = pi1.GetValue(xrhRespuestaConsultarRemito.remitoOutput.remito.viaje, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    ' DATOSAUTORIZACION, DATOSEMISION and DATOSAUTAFIP are aliases
                                    ' for the authorization data block. The third segment names
                                    ' the DatosAutAFIPType property.
                                    Case "datosautorizacion".ToUpper, "datosemision".ToUpper, "datosAUTAFIP".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                ' The authorization block sits on remitoOutput
                                                ' itself, not on remito. An absent datosAutAFIP
                                                ' raises TargetException in GetValue and ends in
                                                ' error 199.
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIPTest.DatosAutAFIPType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                oValor = pi1.GetValue(xrhRespuestaConsultarRemito.remitoOutput.datosAutAFIP, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select


                                    ' Any other second segment is read as a RemitoOutputType
                                    ' property of the output block.
                                    Case Else
                                        Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIPTest.RemitoOutputType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' Example: REMITO.<name> with a name not listed above is
                                        ' read straight from the output block. A property holding
                                        ' an array or an object yields its type name.
                                        oValor = pi1.GetValue(xrhRespuestaConsultarRemito.remitoOutput, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            ' Any other first segment is read as a ConsultarRemitoReturnType
                            ' property of the whole response.
                            Case Else
                                ' Any first segment other than QR, EVENTO, REMITO or REMITOOUTPUT
                                ' is looked up on ConsultarRemitoReturnType and read from the
                                ' whole stored response.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.ConsultarRemitoReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRespuestaConsultarRemito, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    ' Production branch. It accepts the same paths as Test except under VIAJE,
                    ' where every third segment, VEHICULO included, is read straight from
                    ' ViajeType with no rail or road split.
                    Try
                        Select Case cTextoMetodo
                            Case "qr".ToUpper
                                ' The image goes to cValor and the method returns an empty string.
                                ' A Nothing QR array or a bad path ends in error 199.
                                File.WriteAllBytes(cValor, xrhRealRespuestaConsultarRemito.remitoOutput.qr)
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production event read uses
                                        ' rhAFIP.CodigoDescripcionType so it matches
                                        ' xrhRealRespuestaConsultarRemito.evento. An absent event
                                        ' raises and sets error 199.
                                        oValor = pi.GetValue(xrhRealRespuestaConsultarRemito.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select

                            Case "remito".ToUpper, "remitooutput".ToUpper
                                Select Case cTextoMetodo1
                                    Case "qr".ToUpper
                                        ' In production, REMITO.QR writes the same image bytes as
                                        ' a top-level QR, to the file named in cValor, and returns
                                        ' an empty string.
                                        File.WriteAllBytes(cValor, xrhRealRespuestaConsultarRemito.remitoOutput.qr)

                                    Case "remito".ToUpper, "remitooutput".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                ' The production note-body read uses
                                                ' rhAFIP.RemitoBaseType, so the PropertyInfo belongs
                                                ' to the same type set as the xrhReal object.
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIP.RemitoBaseType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                oValor = pi1.GetValue(xrhRealRespuestaConsultarRemito.remitoOutput.remito, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    Case "arraymercaderia".ToUpper, "arraymercaderias".ToUpper, "mercaderia".ToUpper, "mercaderias".ToUpper
                                        Select Case cTextoMetodo2
                                            Case "itemcantidad".ToUpper
                                                ' This checks only the goods array. An absent
                                                ' remitoOutput or remito raises and sets error 199.
                                                If xrhRealRespuestaConsultarRemito.remitoOutput.remito.arrayMercaderia Is Nothing Then
                                                    ' A production goods count of "0" when the goods
                                                    ' array is absent, so caller loops run no times.
                                                    rhLeerPropiedad = "0"
                                                Else
                                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarRemito.remitoOutput.remito.arrayMercaderia.Length)
                                                End If

                                            Case Else
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIP.MercaderiaType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' The production goods line read at nIndice,
                                                ' counting from zero. An index at or above the count
                                                ' ends in error 199.
                                                oValor = pi1.GetValue(xrhRealRespuestaConsultarRemito.remitoOutput.remito.arrayMercaderia(nIndice), Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    Case "arraycontingencia".ToUpper, "arraycontingencias".ToUpper, "contingencia".ToUpper, "contingencias".ToUpper
                                        Select Case cTextoMetodo2
                                            Case "itemcantidad".ToUpper
                                                ' Production contingencies. Only the array is
                                                ' checked, so an absent remitoOutput still raises.
                                                If xrhRealRespuestaConsultarRemito.remitoOutput.arrayContingencias Is Nothing Then
                                                    rhLeerPropiedad = "0"
                                                Else
                                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarRemito.remitoOutput.arrayContingencias.Length)
                                                End If
                                            Case Else
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIP.ContingenciaType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' The production contingency entry read uses
                                                ' rhAFIP.ContingenciaType with zero-based nIndice.
                                                oValor = pi1.GetValue(xrhRealRespuestaConsultarRemito.remitoOutput.arrayContingencias(nIndice), Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select


                                    Case "arrayleyendas".ToUpper, "arrayleyendas".ToUpper, "leyenda".ToUpper, "leyendas".ToUpper
                                        Select Case cTextoMetodo2
                                            Case "itemcantidad".ToUpper
                                                ' Production legends. The count is "0" when the
                                                ' array is absent, as in the Test branch.
                                                If xrhRealRespuestaConsultarRemito.remitoOutput.arrayLeyendas Is Nothing Then
                                                    rhLeerPropiedad = "0"
                                                Else
                                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarRemito.remitoOutput.arrayLeyendas.Length)
                                                End If
                                            Case Else
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIP.LeyendaType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' The production legend read uses
                                                ' rhAFIP.LeyendaType. A property that holds Nothing
                                                ' raises on ToString and ends in error 199.
                                                oValor = pi1.GetValue(xrhRealRespuestaConsultarRemito.remitoOutput.arrayLeyendas(nIndice), Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select


                                    Case "tiporeceptor".ToUpper
                                        ' As in Test, this path returns an empty string without
                                        ' touching the response.
                                        rhLeerPropiedad = ""
                                    ' Production VIAJE.<name>: any third segment is read as a
                                    ' ViajeType property, with no fourth-segment handling.
                                    Case "viaje".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIP.ViajeType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' Example: in production, REMITO.VIAJE.VEHICULO
                                                ' reads the vehicle property itself and returns its
                                                ' ToString. For a type that does not override
                                                ' ToString, that is the type name. A fourth segment
                                                ' is ignored.
                                                oValor = pi1.GetValue(xrhRealRespuestaConsultarRemito.remitoOutput.remito.viaje, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    Case "datosautorizacion".ToUpper, "datosemision".ToUpper, "datosAUTAFIP".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIP.DatosAutAFIPType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' The production authorization data is read from
                                                ' remitoOutput.datosAutAFIP with
                                                ' rhAFIP.DatosAutAFIPType. It accepts the same three
                                                ' aliases as Test.
                                                oValor = pi1.GetValue(xrhRealRespuestaConsultarRemito.remitoOutput.datosAutAFIP, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select


                                    Case Else
                                        Dim pi1 As System.Reflection.PropertyInfo = GetType(rhAFIP.RemitoOutputType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' A production fallback for second segments under REMITO
                                        ' that are not listed above, read as RemitoOutputType
                                        ' properties.
                                        oValor = pi1.GetValue(xrhRealRespuestaConsultarRemito.remitoOutput, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select

                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.ConsultarRemitoReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' A production top-level read on ConsultarRemitoReturnType for any
                                ' other first segment. An absent stored response raises
                                ' TargetException.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarRemito, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

            ' Contingency report response. It accepts EVENTO.<name>, RESULTADO, or a single
            ' OperacionReturnType property of the whole response.
            Case "rcInformarContingencia".ToUpper, "rhInformarContingencia".ToUpper
                ' Test reads xrhRespuestaInformarContingencia and production reads
                ' xrhRealRespuestaInformarContingencia. Only the first two segments are ever
                ' looked at.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' Example: EVENTO.<name> reads <name> from the event of
                                        ' the contingency response. A path ending at EVENTO leaves
                                        ' the name empty and ends in error 199.
                                        oValor = pi.GetValue(xrhRespuestaInformarContingencia.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select

                            ' RESULTADO ignores any further segments and returns the result as
                            ' text.
                            Case "resultado".ToUpper
                                ' This Select has only Case Else, so any second segment, or none,
                                ' leads to the same read of resultado.
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' resultado is read directly, not through reflection. If
                                        ' it is a reference holding Nothing, ToString raises and
                                        ' error 199 is set.
                                        rhLeerPropiedad = xrhRespuestaInformarContingencia.resultado.ToString
                                End Select
                            Case Else
                                ' A first segment other than EVENTO or RESULTADO is looked up on
                                ' OperacionReturnType and read from the whole contingency
                                ' response.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRespuestaInformarContingencia, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production event read pairs
                                        ' rhAFIP.CodigoDescripcionType with
                                        ' xrhRealRespuestaInformarContingencia.evento.
                                        oValor = pi.GetValue(xrhRealRespuestaInformarContingencia.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The production result is read directly from
                                        ' xrhRealRespuestaInformarContingencia, and its text comes
                                        ' from ToString alone.
                                        rhLeerPropiedad = xrhRealRespuestaInformarContingencia.resultado.ToString
                                End Select
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' A production top-level read on rhAFIP.OperacionReturnType. An
                                ' absent stored response raises TargetException and sets error
                                ' 199.
                                oValor = pi.GetValue(xrhRealRespuestaInformarContingencia, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Trip change response, read with the same three path forms as the contingency report.
            Case "rcModificarViaje".ToUpper, "rhModificarViaje".ToUpper
                ' Test reads xrhRespuestaModificarViaje and production reads
                ' xrhRealRespuestaModificarViaje. Both use OperacionReturnType for top-level
                ' reads.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' Example: EVENTO.<name> after a trip change reads <name>
                                        ' from xrhRespuestaModificarViaje.evento. An absent event
                                        ' raises and sets error 199.
                                        oValor = pi.GetValue(xrhRespuestaModificarViaje.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The trip-change result is read without reflection.
                                        ' Further segments are ignored.
                                        rhLeerPropiedad = xrhRespuestaModificarViaje.resultado.ToString
                                End Select
                            Case Else
                                ' A first segment other than EVENTO or RESULTADO becomes an
                                ' OperacionReturnType property of the trip-change response.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRespuestaModificarViaje, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production trip-change event read pairs
                                        ' rhAFIP.CodigoDescripcionType with the xrhReal event.
                                        oValor = pi.GetValue(xrhRealRespuestaModificarViaje.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The production trip-change result comes from
                                        ' xrhRealRespuestaModificarViaje.resultado through
                                        ' ToString.
                                        rhLeerPropiedad = xrhRealRespuestaModificarViaje.resultado.ToString
                                End Select
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' A production top-level read of the trip-change response. Unknown
                                ' names end in error 199.
                                oValor = pi.GetValue(xrhRealRespuestaModificarViaje, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

            ' Goods reception response. Only one-segment paths are read, as OperacionReturnType
            ' properties of the stored registration response. Further segments are ignored.
            Case "rcRegistrarRecepcionMercaderia".ToUpper, "rcRegistrarRecepcionMercadaeria".ToUpper, "rcRegistrarRecepcion".ToUpper,
                "rhRegistrarRecepcionMercadaeria".ToUpper, "rhRegistrarRecepcion".ToUpper, "rhRegistrarRecepcionMercaderia".ToUpper
                ' Test reads xrhRespuestaRegistrar and production reads xrhRealRespuestaRegistrar.
                ' Only the first segment is used as a property name, so EVENTO.<name> has no
                ' special handling here.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Example: a one-segment path such as RESULTADO is looked up by
                                ' name on OperacionReturnType and read from xrhRespuestaRegistrar.
                                ' An absent stored response raises and sets error 199.
                                oValor = pi.GetValue(xrhRespuestaRegistrar, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production reception read uses rhAFIP.OperacionReturnType
                                ' and xrhRealRespuestaRegistrar. A second segment is never looked
                                ' at.
                                oValor = pi.GetValue(xrhRealRespuestaRegistrar, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Reentry reads the same stored field as the reception case above,
            ' xrhRespuestaRegistrar (xrhRealRespuestaRegistrar in production). It adds the
            ' EVENTO.<name> and RESULTADO forms.
            Case "rhRegistrarReingreso".ToUpper, "rcRegistrarReingreso".ToUpper
                ' Test branch of reentry. EVENTO and RESULTADO are handled before the generic
                ' property lookup.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The reentry event comes from
                                        ' xrhRespuestaRegistrar.evento, the same object the
                                        ' reception case reads. A reentry read right after a
                                        ' reception call therefore shows the reception data.
                                        oValor = pi.GetValue(xrhRespuestaRegistrar.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The reentry result is read without reflection from the
                                        ' shared registration response.
                                        rhLeerPropiedad = xrhRespuestaRegistrar.resultado.ToString
                                End Select
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Any other first segment is an OperacionReturnType property of
                                ' the shared registration response.
                                oValor = pi.GetValue(xrhRespuestaRegistrar, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production reentry event read from
                                        ' xrhRealRespuestaRegistrar.evento uses
                                        ' rhAFIP.CodigoDescripcionType.
                                        oValor = pi.GetValue(xrhRealRespuestaRegistrar.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The production reentry result comes from
                                        ' xrhRealRespuestaRegistrar.resultado through ToString.
                                        rhLeerPropiedad = xrhRealRespuestaRegistrar.resultado.ToString
                                End Select
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' A production reentry top-level read. Unknown names end in error
                                ' 199.
                                oValor = pi.GetValue(xrhRealRespuestaRegistrar, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            Case "rcRegistrarRecepcionMercadaeria".ToUpper, "rcRegistrarRecepcion".ToUpper,
                "rhRegistrarRecepcionMercadaeria".ToUpper, "rhRegistrarRecepcion".ToUpper

                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        oValor = pi.GetValue(xrhRespuestaRegistrar.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        rhLeerPropiedad = xrhRespuestaRegistrar.resultado.ToString
                                End Select
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.MercaderiaKgType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRegistrarRecepcionMercaderia, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        oValor = pi.GetValue(xrhRealRespuestaRegistrar.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        rhLeerPropiedad = xrhRealRespuestaRegistrar.resultado.ToString
                                End Select
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.MercaderiaKgType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRealRegistrarRecepcionMercaderia, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Authorization response. It accepts RESULTADO, EVENTO.<name>, or a single
            ' OperacionReturnType property.
            Case "rcAutorizarRemito".ToUpper, "rhAutorizarRemito".ToUpper
                ' Test reads xrhRespuestaAutorizar and production reads xrhRealRespuestaAutorizar.
                ' RESULTADO and EVENTO are distinct names, so their order here does not change any
                ' result.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The authorization result is read directly. Any second
                                        ' segment is ignored.
                                        rhLeerPropiedad = xrhRespuestaAutorizar.resultado.ToString
                                End Select
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' Example: EVENTO.<name> reads <name> from the
                                        ' authorization event. A name the event type lacks ends in
                                        ' error 199.
                                        oValor = pi.GetValue(xrhRespuestaAutorizar.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case Else
                                ' Other first segments are OperacionReturnType properties of the
                                ' authorization response.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRespuestaAutorizar, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The production authorization result comes from
                                        ' xrhRealRespuestaAutorizar through ToString.
                                        rhLeerPropiedad = xrhRealRespuestaAutorizar.resultado.ToString
                                End Select
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production authorization event read pairs
                                        ' rhAFIP.CodigoDescripcionType with
                                        ' xrhRealRespuestaAutorizar.evento.
                                        oValor = pi.GetValue(xrhRealRespuestaAutorizar.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case Else
                                ' A production authorization top-level read. An absent stored
                                ' response raises TargetException.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRealRespuestaAutorizar, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

            ' Cancellation response, read with the same three path forms as authorization.
            Case "rcAnularRemito".ToUpper, "rhAnularRemito".ToUpper
                ' Test reads xrhRespuestaAnularRemito and production reads
                ' xrhRealRespuestaAnularRemito.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The cancellation result is read directly. If no
                                        ' cancellation response is stored, this access raises and
                                        ' sets error 199.
                                        rhLeerPropiedad = xrhRespuestaAnularRemito.resultado.ToString
                                End Select
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' Example: EVENTO.<name> reads <name> from the
                                        ' cancellation event with zero lookups by index. nIndice
                                        ' is not used.
                                        oValor = pi.GetValue(xrhRespuestaAnularRemito.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case Else
                                ' Other first segments are OperacionReturnType properties of the
                                ' cancellation response.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRespuestaAnularRemito, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "resultado".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' The production cancellation result comes from
                                        ' xrhRealRespuestaAnularRemito.resultado.
                                        rhLeerPropiedad = xrhRealRespuestaAnularRemito.resultado.ToString
                                End Select
                            Case "evento".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production cancellation event read uses
                                        ' rhAFIP.CodigoDescripcionType.
                                        oValor = pi.GetValue(xrhRealRespuestaAnularRemito.evento, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case Else
                                ' A production cancellation top-level read. Unknown names end in
                                ' error 199.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.OperacionReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRealRespuestaAnularRemito, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Generation response. The rc, ra and rh spellings all read the same stored response.
            Case "rcremitoGenerar".ToUpper, "rcEmitirRemito".ToUpper, "rcGenerarRemito".ToUpper, "rcRemitoGenerar".ToUpper,
                "raremitoGenerar".ToUpper, "raEmitirRemito".ToUpper, "raGenerarRemito".ToUpper,
                "rhRemitoGenerar".ToUpper
                ' Test reads xrhRespuestaRemito and production reads xrhRealRespuestaRemito, with
                ' RemitoReturnType for top-level reads.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            ' In Test mode, a top-level QR returns this fixed text and writes no
                            ' file. REMITOOUTPUT.QR below still writes the image.
                            Case "qr".ToUpper
                                rhLeerPropiedad = "no soportado remito azucar"
                            ' The authorization data is reachable with one segment here or under
                            ' REMITOOUTPUT. Both forms read remitoOutput.datosAutAFIP, using the
                            ' next segment as the property name.
                            Case "datosautorizacion".ToUpper, "datosemision".ToUpper, "datosAutAFIP".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        ' Example: DATOSEMISION.<name> reads <name> from
                                        ' remitoOutput.datosAutAFIP. A path ending at DATOSEMISION
                                        ' leaves the name empty and ends in error 199.
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.DatosAutAFIPType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        oValor = pi.GetValue(xrhRespuestaRemito.remitoOutput.datosAutAFIP, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select

                            ' Only REMITOOUTPUT opens the output block in this case. A first
                            ' segment of REMITO goes to Case Else and is looked up on
                            ' RemitoReturnType.
                            Case "remitooutput".ToUpper
                                ' Under REMITOOUTPUT, the second segment chooses the QR image, the
                                ' note body, the authorization data, or any other RemitoOutputType
                                ' property.
                                Select Case cTextoMetodo1
                                    ' REMITOOUTPUT.QR writes the image to cValor in both modes and
                                    ' returns an empty string.
                                    Case "qr".ToUpper
                                        ' Unlike the top-level QR in Test, this path writes the
                                        ' bytes to cValor. File.WriteAllBytes replaces an existing
                                        ' file.
                                        File.WriteAllBytes(cValor, xrhRespuestaRemito.remitoOutput.qr)
                                    Case "remito".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                ' Example: REMITOOUTPUT.REMITO.<name> reads <name>
                                                ' from remitoOutput.remito as a RemitoBaseType
                                                ' property.
                                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.RemitoBaseType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                oValor = pi.GetValue(xrhRespuestaRemito.remitoOutput.remito, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    Case "datosautorizacion".ToUpper, "datosemision".ToUpper, "datosAutAFIP".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                ' This reads the same data as the one-segment
                                                ' DATOSEMISION form, one level deeper, with the
                                                ' third segment as the property name.
                                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.DatosAutAFIPType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                oValor = pi.GetValue(xrhRespuestaRemito.remitoOutput.datosAutAFIP, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    Case Else
                                        ' Other second segments under REMITOOUTPUT are
                                        ' RemitoOutputType properties. An array-valued one yields
                                        ' its type name.
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.RemitoOutputType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        oValor = pi.GetValue(xrhRespuestaRemito.remitoOutput, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case Else
                                ' A top-level read on RemitoReturnType. Here REMITO is not an
                                ' alias of REMITOOUTPUT, so it is looked up as a property name.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.RemitoReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRespuestaRemito, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            ' In production, a top-level QR writes the image to cValor and returns
                            ' an empty string, unlike the Test branch, which returns fixed text.
                            Case "qr".ToUpper
                                File.WriteAllBytes(cValor, xrhRealRespuestaRemito.remitoOutput.qr)
                            Case "datosautorizacion".ToUpper, "datosemision".ToUpper, "datosAutAFIP".ToUpper
                                Select Case cTextoMetodo1
                                    Case Else
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.DatosAutAFIPType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        ' The production one-segment authorization read pairs
                                        ' rhAFIP.DatosAutAFIPType with
                                        ' xrhRealRespuestaRemito.remitoOutput.datosAutAFIP.
                                        oValor = pi.GetValue(xrhRealRespuestaRemito.remitoOutput.datosAutAFIP, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select

                            Case "remitooutput".ToUpper
                                Select Case cTextoMetodo1
                                    Case "qr".ToUpper
                                        ' The production REMITOOUTPUT.QR writes the same bytes as
                                        ' the top-level QR in this branch.
                                        File.WriteAllBytes(cValor, xrhRealRespuestaRemito.remitoOutput.qr)
                                    Case "remito".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                ' The production note-body read uses
                                                ' rhAFIP.RemitoBaseType on
                                                ' xrhRealRespuestaRemito.remitoOutput.remito.
                                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.RemitoBaseType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                oValor = pi.GetValue(xrhRealRespuestaRemito.remitoOutput.remito, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    Case "datosautorizacion".ToUpper, "datosemision".ToUpper, "datosAutAFIP".ToUpper
                                        Select Case cTextoMetodo2
                                            Case Else
                                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.DatosAutAFIPType).GetProperty(cTextoMetodo2, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                                ' The production authorization data under
                                                ' REMITOOUTPUT uses the third segment as the
                                                ' property name.
                                                oValor = pi.GetValue(xrhRealRespuestaRemito.remitoOutput.datosAutAFIP, Nothing)
                                                rhLeerPropiedad = oValor.ToString
                                        End Select

                                    Case Else
                                        ' The production fallback for other REMITOOUTPUT second
                                        ' segments.
                                        Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.RemitoOutputType).GetProperty(cTextoMetodo1, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                        oValor = pi.GetValue(xrhRealRespuestaRemito.remitoOutput, Nothing)
                                        rhLeerPropiedad = oValor.ToString
                                End Select
                            Case Else
                                ' A production top-level read on rhAFIP.RemitoReturnType. An
                                ' absent stored response raises TargetException.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.RemitoReturnType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                oValor = pi.GetValue(xrhRealRespuestaRemito, Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try

                End If
            ' The catalog lookups from here on share one shape: a single segment, either
            ' ITEMCANTIDAD for the count or a property name for entry nIndice. No second segment
            ' is read.
            Case "rcConsultarCodigoDomicilio".ToUpper, "rhConsultarCodigoDomicilio".ToUpper
                ' Test reads xrhRespuestaConsultarCodigosDomicilio and production reads
                ' xrhRealRespuestaConsultarCodigosDomicilio. Any second segment is ignored.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                ' The check covers only the whole response, giving "0" when none
                                ' is stored. If a response exists but its array is Nothing,
                                ' reading Length raises and error 199 is set instead.
                                If xrhRespuestaConsultarCodigosDomicilio Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarCodigosDomicilio.arrayDomicilios.Length)
                                End If
                            Case Else
                                ' Entries are read as CodigoDescripcionType. A zero-based nIndice
                                ' at or above the count raises IndexOutOfRangeException and ends
                                ' in error 199. Example: a count of "5" allows 0 to 4.
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' When no response is stored, this read raises on the Nothing
                                ' response and sets error 199, while the count above returns "0"
                                ' for the same state.
                                oValor = pi.GetValue(xrhRespuestaConsultarCodigosDomicilio.arrayDomicilios(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                ' Production check on the whole response. A stored response with a
                                ' Nothing array still raises on Length.
                                If xrhRealRespuestaConsultarCodigosDomicilio Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    ' Example: a stored production response with five address
                                    ' entries returns "5", so valid nIndice values run from 0 to
                                    ' 4.
                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarCodigosDomicilio.arrayDomicilios.Length)
                                End If

                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production entry read uses rhAFIP.CodigoDescripcionType so
                                ' it matches the xrhReal address entries.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarCodigosDomicilio.arrayDomicilios(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try

                End If
            ' Emission points use the catalog shape, with entries in arrayPuntosEmision.
            Case "rcConsultarPuntoEmision".ToUpper, "rhConsultarPuntoEmision".ToUpper
                ' Test reads xrhRespuestaConsultarPuntoEmision and production reads
                ' xrhRealRespuestaConsultarPuntoEmision.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                ' "0" is returned only when no response is stored at all.
                                If xrhRespuestaConsultarPuntoEmision Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    ' A stored response whose arrayPuntosEmision is Nothing raises
                                    ' here and sets error 199 instead of returning "0".
                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarPuntoEmision.arrayPuntosEmision.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Example: with a count of "2", a property name at nIndice 1 reads
                                ' the second emission point. A failure at index 2 leaves a message
                                ' ending in the name and 2.
                                oValor = pi.GetValue(xrhRespuestaConsultarPuntoEmision.arrayPuntosEmision(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarPuntoEmision Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    ' The production count follows the same rule: "0" only when no
                                    ' response is stored at all.
                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarPuntoEmision.arrayPuntosEmision.Length)
                                End If

                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production emission-point entry read uses the rhAFIP type
                                ' set.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarPuntoEmision.arrayPuntosEmision(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

            ' Voucher types use the catalog shape, with entries in arrayCodigoDescripcion.
            Case "rcConsultarTipoComprobante".ToUpper, "rhConsultarTipoComprobante".ToUpper

                ' Test reads xrhRespuestaConsultarTipoComprobante and production reads
                ' xrhRealRespuestaConsultarTipoComprobante.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarTipoComprobante Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarTipoComprobante.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Entries are CodigoDescripcionType objects, read at zero-based
                                ' nIndice. An index past the end ends in error 199.
                                oValor = pi.GetValue(xrhRespuestaConsultarTipoComprobante.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarTipoComprobante Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarTipoComprobante.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production voucher-type entry read pairs
                                ' rhAFIP.CodigoDescripcionType with the xrhReal array.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarTipoComprobante.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Contingency types use the catalog shape, with entries in arrayCodigoDescripcion.
            Case "rcConsultarTipoContingencia".ToUpper, "rhConsultarTipoContingencia".ToUpper
                ' Test reads xrhRespuestaConsultarTipoContingencia and production reads
                ' xrhRealRespuestaConsultarTipoContingencia.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarTipoContingencia Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarTipoContingencia.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Example: a count of "3" allows nIndice 0 to 2 on this
                                ' contingency-type array. A property name missing from
                                ' CodigoDescripcionType ends in error 199.
                                oValor = pi.GetValue(xrhRespuestaConsultarTipoContingencia.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarTipoContingencia Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarTipoContingencia.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production contingency-type entry read uses the rhAFIP type,
                                ' so it matches the xrhReal entries.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarTipoContingencia.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

            ' Packaging types accept four spellings, singular and plural, with rc and rh prefixes.
            Case "rhConsultarTipoEmbalaje".ToUpper, "rcConsultarTipoEmbalaje".ToUpper, "rhConsultarTiposEmbalaje".ToUpper, "rcConsultarTiposEmbalaje".ToUpper
                ' Test reads xrhrespuestaconsultarTiposEmbalaje and production reads
                ' xrhRealrespuestaconsultarTiposEmbalaje.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhrespuestaconsultarTiposEmbalaje Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhrespuestaconsultarTiposEmbalaje.arrayCodigoDescripcion.Length)
                                End If

                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Packaging entries are CodigoDescripcionType objects read at
                                ' zero-based nIndice. A property that holds Nothing raises on
                                ' ToString.
                                oValor = pi.GetValue(xrhrespuestaconsultarTiposEmbalaje.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealrespuestaconsultarTiposEmbalaje Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRealrespuestaconsultarTiposEmbalaje.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production packaging entry read pairs
                                ' rhAFIP.CodigoDescripcionType with the xrhReal array.
                                oValor = pi.GetValue(xrhRealrespuestaconsultarTiposEmbalaje.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Sales units use the catalog shape. Only the two spellings listed match.
            Case "rhconsultarUnidadesVenta".ToUpper, "rcconsultarUnidadesVenta".ToUpper
                ' Test reads xrhrespuestaconsultarUnidadesVenta and production reads
                ' xrhRealrespuestaconsultarUnidadesVenta.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhrespuestaconsultarUnidadesVenta Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhrespuestaconsultarUnidadesVenta.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Sales-unit entries are read as CodigoDescripcionType. An nIndice
                                ' at or above the count ends in error 199.
                                oValor = pi.GetValue(xrhrespuestaconsultarUnidadesVenta.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealrespuestaconsultarUnidadesVenta Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRealrespuestaconsultarUnidadesVenta.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production sales-unit entry read uses the rhAFIP type set.
                                oValor = pi.GetValue(xrhRealrespuestaconsultarUnidadesVenta.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Only the rc spelling is listed, so an rh name for this query matches no Case and
            ' returns an empty string with no error. Entries are read as
            ' CodigoDescripcionStringType.
            Case "rcConsultarGrupoCarne".ToUpper
                ' Test reads xrhRespuestaConsultarGrupoCarne and production reads
                ' xrhRealRespuestaConsultarGrupoCarne, with entries in arrayGruposCarne.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarGrupoCarne Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarGrupoCarne.arrayGruposCarne.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The entry type is CodigoDescripcionStringType, so property names
                                ' must be looked up on that type. A name that exists only on
                                ' CodigoDescripcionType ends in error 199.
                                oValor = pi.GetValue(xrhRespuestaConsultarGrupoCarne.arrayGruposCarne(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarGrupoCarne Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarGrupoCarne.arrayGruposCarne.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production meat-group entry read pairs
                                ' rhAFIP.CodigoDescripcionStringType with the xrhReal array.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarGrupoCarne.arrayGruposCarne(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If
            ' Only the rc spelling is listed. Entries are read as CodigoDescripcionStringType.
            Case "rcConsultarTipoCarne".ToUpper
                ' Test reads xrhRespuestaConsultarTipoCarne and production reads
                ' xrhRealRespuestaConsultarTipoCarne, with entries in arrayTiposCarne.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarTipoCarne Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarTipoCarne.arrayTiposCarne.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Example: a count of "4" allows nIndice 0 to 3. Each entry is
                                ' read as a CodigoDescripcionStringType property.
                                oValor = pi.GetValue(xrhRespuestaConsultarTipoCarne.arrayTiposCarne(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarTipoCarne Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarTipoCarne.arrayTiposCarne.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production meat-type entry read uses the rhAFIP type, so it
                                ' matches the xrhReal entries.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarTipoCarne.arrayTiposCarne(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try

                End If
            ' Status types. Entries are read as CodigoDescripcionStringType rather than
            ' CodigoDescripcionType.
            Case "rcConsultarTipoEstado".ToUpper, "rcConsultarTiposEstado".ToUpper, "rcconsultarcategoriatipoestado".ToUpper,
                 "rcconsultarcategoriatiposestado".ToUpper, "rhConsultarTipoEstado".ToUpper
                ' Test reads xrhRespuestaConsultarTipoEstado and production reads
                ' xrhRealRespuestaConsultarTipoEstado. The five spellings listed all lead here.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarTipoEstado Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarTipoEstado.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' Status-type entries are read at zero-based nIndice as
                                ' CodigoDescripcionStringType properties. Unknown names or indices
                                ' end in error 199.
                                oValor = pi.GetValue(xrhRespuestaConsultarTipoEstado.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarTipoEstado Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarTipoEstado.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production status-type entry read pairs
                                ' rhAFIP.CodigoDescripcionStringType with the xrhReal array.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarTipoEstado.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

            ' Goods types accept four spellings. Entries are read as CodigoDescripcionStringType,
            ' and the count is "0" only when no response is stored.
            Case "rcConsultarTipoMercaderia".ToUpper, "rhConsultarTipoMercaderia".ToUpper,
                 "rcConsultarTiposMercaderia".ToUpper, "rhConsultarTiposMercaderia".ToUpper

                ' Test reads xrhRespuestaConsultarTipoMercaderia and production reads
                ' xrhRealRespuestaConsultarTipoMercaderia.
                If Modo = ModoFiscal.Test Then
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRespuestaConsultarTipoMercaderia Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRespuestaConsultarTipoMercaderia.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIPTest.CodigoDescripcionStringType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' A stored response with a Nothing arrayCodigoDescripcion raises
                                ' here, as it does in the count, and sets error 199.
                                oValor = pi.GetValue(xrhRespuestaConsultarTipoMercaderia.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                Else
                    Try
                        Select Case cTextoMetodo
                            Case "itemcantidad".ToUpper
                                If xrhRealRespuestaConsultarTipoMercaderia Is Nothing Then
                                    rhLeerPropiedad = "0"
                                Else
                                    rhLeerPropiedad = CStr(xrhRealRespuestaConsultarTipoMercaderia.arrayCodigoDescripcion.Length)
                                End If
                            Case Else
                                Dim pi As System.Reflection.PropertyInfo = GetType(rhAFIP.CodigoDescripcionStringType).GetProperty(cTextoMetodo, Reflection.BindingFlags.Public Or Reflection.BindingFlags.instance Or Reflection.BindingFlags.IgnoreCase)
                                ' The production goods-type entry read uses the rhAFIP type set
                                ' and the same zero-based indexing.
                                oValor = pi.GetValue(xrhRealRespuestaConsultarTipoMercaderia.arrayCodigoDescripcion(nIndice), Nothing)
                                rhLeerPropiedad = oValor.ToString
                        End Select
                    Catch Ex As Exception
                        iUltimoNumeroError = 199
                        strUltimoMensajeError = Ex.Message & " error propiedad" & cTextoMetodo & cTextoMetodo1 &
                                                        cTextoMetodo2 & cTextoMetodo3 & nIndice.ToString
                        bResultado = False
                    End Try
                End If

        End Select

    End Function
#End Region

End Class
